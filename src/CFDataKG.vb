' Supplies the fixed technical values of one device variant from a lookup table, keyed by a text
' name. Each key in dicValues maps to an array whose positions are variant columns. oIndexEntries
' ties a size and ERueckwaermzahl pair to a column, and GetIndex searches it. Value combines the
' two to pick one cell, using the pair that the constructor stored in the base class, so an
' instance always reads the same column.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Collections.Generic

Public Class CFDataKG
    Inherits CFDataRoofVentGas
    Implements IData

    ''' <summary>
    ''' Only stores the pair. A combination absent from oIndexEntries is accepted here and fails
    ''' only when Value is first called.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl)

        MyBase.new(i_nGeraeteGroesse, i_eRWZahl)
    End Sub

#Region "Eigenschaften"

    ''' <summary>
    ''' Reads always give -1 and writes are discarded, so this class carries no second index through
    ''' the interface.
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
    ''' Shared by all instances and publicly writable, so a change here affects every CFDataKG.
    ''' Every row holds one element, matching the single entry in oIndexEntries. A new variant needs
    ''' one more element in every row plus an IndexEntry pointing at it.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"KG-9Z--K1"}},
        {"V_Nenn", New Object() {11000}},
        {"Ausblasdurchmesser", New Object() {0.628}},
        {"V_min", New Object() {5000}},
        {"RWZ_Nom", New Object() {0.57}},
        {"RWZ_Ref", New Object() {0.75}},
        {"Pel_Nom_ges", New Object() {7.26}},
        {"Pel_ZUL_Nom", New Object() {3451}},
        {"dp_SD_AUL", New Object() {20}},
        {"dp_SD_ZUL", New Object() {49}},
        {"dp_ZUL_Max_Optionen", New Object() {120}},
        {"Pel_FOL_Nom", New Object() {3761}},
        {"dp_SD_ABL", New Object() {0}},
        {"dp_SD_FOL", New Object() {100}},
        {"dp_FOL_Max_Optionen", New Object() {50}},
        {"ke", New Object() {3.49}},
        {"Pel_reg", New Object() {50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {1283}},
        {"Lp_AUL_Nom", New Object() {59}},
        {"ED_SD_AUL", New Object() {3}},
        {"Lp_ABL_Nom", New Object() {59}},
        {"ED_SD_ABL", New Object() {2}},
        {"Lp_ZUL_Nom", New Object() {69}},
        {"ED_SD_ZUL", New Object() {15}},
        {"Lp_FOL_Nom", New Object() {73}},
        {"ED_SD_FOL", New Object() {11}},
        {"kp_ZUL", New Object() {0.012}},
        {"kp_FOL", New Object() {0.012}},
        {"Anschlussleistung", New Object() {11.39}},
        {"Stromaufnahme_max", New Object() {20.75}},
        {"Spannung", New Object() {"3x400"}},
        {"Frequenz", New Object() {50}},
        {"G_Gesamt", New Object() {1147}},
        {"G_SD_aussen", New Object() {110}},
        {"G_SD_innen", New Object() {80}},
        {"Wasserinhalt_Register", New Object() {8.7}},
        {"Wandabstand_max", New Object() {18}},
        {"Wandabstand_min", New Object() {8}},
        {"Geraeteabstand_max", New Object() {36}},
        {"Geraeteabstand_min", New Object() {16}}
    }

    Private Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1)
    }

    ''' <summary>
    ''' For GROESSE_9 with GROESSE_K1 the column is 0, so Value("V_Nenn") returns the boxed Integer
    ''' 11000. An unknown key, or a pair for which GetIndex gives -1 and the array read goes out of
    ''' range, ends in the catch.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim i As Integer ' Index bestimmen

        Try
            i = GetIndex(m_eGeraeteGroesse, m_eRWZahl)
            Return dicValues.Item(i_strValue)(i)
        Catch exc As Exception
            ' The new exception keeps only the original message, not its type or stack. For
            ' example, a wrong key gives "Value('Foo'), Index:'0', Exc:" followed by the
            ' dictionary's own message.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, i, exc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Cells are boxed Integer or Double depending on the literal, and CDbl turns either into
    ''' Double. Text cells such as Gtyp or Spannung make CDbl throw outside the wrapping done in
    ''' Value.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Me.Value(i_strValue))
    End Function


    ''' <summary>
    ''' Linear search in which the first entry matching both fields wins, and -1 means no match.
    ''' Only GROESSE_9 with GROESSE_K1 gives 0.
    ''' </summary>
    Public Shared Function GetIndex(ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl) As Integer
        For Each index As IndexEntry In oIndexEntries
            If (index.eGeraeteGroesse = i_eGeraeteGroesse And index.eRWZahl = i_eRWZahl) Then
                Return index.nIndex
            End If
        Next
        Return -1
    End Function

#End Region

End Class
