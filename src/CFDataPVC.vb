' Supplies fixed technical values for four device variants, chosen by the size and register type
' stored in the base class. Each row in dicValues holds one value per variant. oIndexEntries maps
' size and register pairs to column numbers, GetIndex resolves the instance's pair, and Value
' reads the cell. The key set has Gtyp_AS, Gtyp_AH, V_max and Lp_ZUL_Option_Nom, but no rows such
' as Ausblasdurchmesser or Pel_FOL_Nom, so asking for those fails here.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Collections.Generic
Public Class CFDataPVC
    Inherits CFDataProcessVent
    Implements IData


    ''' <summary>
    ''' Stores the pair unchecked; an unlisted pair fails only inside Value.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.new(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

#Region "Eigenschaften"

    ''' <summary>
    ''' Reads always give -1 and writes are ignored.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return -1
        End Get

        Set(ByVal Value As Integer)
            Exit Property
        End Set
    End Property

#End Region

#Region "Methoden"

    ''' <summary>
    ''' The columns are GROESSE_SV/TYP_C, GROESSE_SV/TYP_D, GROESSE_HV/TYP_C and GROESSE_HV/TYP_D,
    ''' in that order. In Stromaufnahme_max the 13 entries are boxed Integer while 7.8 is a Double,
    ''' so Value returns different runtime types for one key.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp_AS", New Object() {"PVC-10C-SV-AS", "PVC-10D-SV-AS", "PVC-10C-HV-AS", "PVC-10D-HV-AS"}},
        {"Gtyp_AH", New Object() {"PVC-10C-SV-AH", "PVC-10D-SV-AH", "PVC-10C-HV-AH", "PVC-10D-HV-AH"}},
        {"V_Nenn", New Object() {10000, 10000, 12000, 12000}},
        {"V_min", New Object() {4000, 4000, 4000, 4000}},
        {"V_max", New Object() {12000, 12000, 12000, 12000}},
        {"RWZ_Nom", New Object() {0.61, 0.61, 0.61, 0.61}},
        {"RWZ_Ref", New Object() {0.75, 0.75, 0.75, 0.75}},
        {"Pel_Nom_ges", New Object() {2.4, 2.6, 4.1, 4.4}},
        {"Pel_ZUL_Nom", New Object() {2350, 2550, 4050, 4350}},
        {"dp_ZUL_Max_Optionen", New Object() {420, 320, 580, 500}},
        {"ke", New Object() {4.1, 4.1, 4.9, 4.9}},
        {"Pel_reg", New Object() {50, 50, 50, 50}},
        {"Lp_AUL_Nom", New Object() {71, 71, 78, 78}},
        {"ED_SD_AUL", New Object() {0, 0, 0, 0}},
        {"Lp_ZUL_Nom", New Object() {66, 66, 74, 74}},
        {"ED_SD_ZUL", New Object() {0, 0, 0, 0}},
        {"Lp_ZUL_Option_Nom", New Object() {75, 75, 81, 81}},
        {"ED_SD_Option_ZUL", New Object() {0, 0, 0, 0}},
        {"kp_ZUL", New Object() {0.0105, 0.0105, 0.0167, 0.0167}},
        {"Anschlussleistung", New Object() {4.8, 4.8, 8.2, 8.2}},
        {"Stromaufnahme_max", New Object() {7.8, 7.8, 13, 13}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50}},
        {"G_Gesamt", New Object() {1735, 1754, 1735, 1754}},
        {"Wasserinhalt_Register", New Object() {12.4, 19.4, 12.4, 19.4}}
    }

    Private Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_SV, ERegisterTyp.TYP_C),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_SV, ERegisterTyp.TYP_D),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_HV, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_HV, ERegisterTyp.TYP_D)
    }

    ''' <summary>
    ''' With GROESSE_HV and TYP_D, GetIndex returns 3, so Pel_ZUL_Nom is 4350 and
    ''' Wasserinhalt_Register is 19.4. Unknown keys, or register types such as TYP_A that have no
    ''' entry, end in the wrapped exception.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim i As Integer ' Index bestimmen

        Try
            i = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp)
            Return dicValues.Item(i_strValue)(i)
        Catch exc As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, i, exc.Message))
        End Try
    End Function

    ''' <summary>
    ''' CDbl turns Integer and Double cells into Double, so 13 becomes 13.0. The Gtyp_AS, Gtyp_AH
    ''' and Spannung rows hold text and cannot be converted.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Me.Value(i_strValue))
    End Function


    ''' <summary>
    ''' Linear search in which the first match on both fields wins. -1 signals no match and leads
    ''' Value into its catch.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        For Each index As IndexEntry In oIndexEntries
            If (index.eGeraeteGroesse = i_eGeraeteGroesse And index.eRegisterTyp = i_eRegisterTyp) Then
                Return index.nIndex
            End If
        Next
        Return -1
    End Function

#End Region

End Class
