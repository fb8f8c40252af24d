' Supplies fixed technical values of a single device variant from a one-column table. The
' constructor stores size and ERueckwaermzahl in the base class. GetIndex maps that pair to column
' 0 through oIndexEntries, and Value reads the requested row at that column. Any other pair gives
' -1, so every Value call on such an instance fails with a wrapped exception.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Collections.Generic
Public Class CFDataRG
    Inherits CFDataRoofVentGas
    Implements IData

    ''' <summary>
    ''' Passes the pair through unchecked.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_nRWZahl As CFDataRoofVent.ERueckwaermzahl)
        MyBase.new(i_nGeraeteGroesse, i_nRWZahl)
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
    ''' Every row has one element, matching the single index entry. Among these tables only this one
    ''' has RWZ_Nom_feucht, so asking any of the others for that key fails. A new variant needs an
    ''' extra element in every row and a matching IndexEntry.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"RG-9Z--RY"}},
        {"V_Nenn", New Object() {8000}},
        {"Ausblasdurchmesser", New Object() {0.628}},
        {"V_min", New Object() {5000}},
        {"RWZ_Nom", New Object() {0.74}},
        {"RWZ_Nom_feucht", New Object() {0.84}},
        {"RWZ_Ref", New Object() {0.75}},
        {"Pel_Nom_ges", New Object() {2.75}},
        {"Pel_ZUL_Nom", New Object() {1280}},
        {"dp_SD_AUL", New Object() {10}},
        {"dp_SD_ZUL", New Object() {26}},
        {"dp_ZUL_Max_Optionen", New Object() {350}},
        {"Pel_FOL_Nom", New Object() {1418}},
        {"dp_SD_ABL", New Object() {0}},
        {"dp_SD_FOL", New Object() {53}},
        {"dp_FOL_Max_Optionen", New Object() {320}},
        {"ke", New Object() {3.8}},
        {"Pel_reg", New Object() {50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {797}},
        {"Lp_AUL_Nom", New Object() {40}},
        {"ED_SD_AUL", New Object() {3}},
        {"Lp_ABL_Nom", New Object() {41}},
        {"ED_SD_ABL", New Object() {2}},
        {"Lp_ZUL_Nom", New Object() {48}},
        {"ED_SD_ZUL", New Object() {15}},
        {"Lp_FOL_Nom", New Object() {54}},
        {"ED_SD_FOL", New Object() {11}},
        {"kp_ZUL", New Object() {0.0167}},
        {"kp_FOL", New Object() {0.0167}},
        {"Anschlussleistung", New Object() {8.31}},
        {"Stromaufnahme_max", New Object() {14.2}},
        {"Spannung", New Object() {"3x400"}},
        {"Frequenz", New Object() {50}},
        {"G_Gesamt", New Object() {1251}},
        {"G_SD_aussen", New Object() {110}},
        {"G_SD_innen", New Object() {80}},
        {"Wasserinhalt_Register", New Object() {8.7}},
        {"Wandabstand_max", New Object() {14}},
        {"Wandabstand_min", New Object() {7}},
        {"Geraeteabstand_max", New Object() {28}},
        {"Geraeteabstand_min", New Object() {13}}
    }

    ''' <summary>
    ''' Only GROESSE_9 with GROESSE_RY is listed, so an instance built with GROESSE_K1, the pair
    ''' that CFDataKG uses, finds no column here.
    ''' </summary>
    Private Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_RY)
    }

    ''' <summary>
    ''' For the listed pair, Value("RWZ_Nom") returns 0.74 as a boxed Double, and Value("V_Nenn")
    ''' returns 8000 as a boxed Integer.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim i As Integer ' Index bestimmen

        Try
            i = GetIndex(m_eGeraeteGroesse, m_eRWZahl)
            Return dicValues.Item(i_strValue)(i)
        Catch exc As Exception
            ' Wraps both a missing key and the out-of-range read caused by index -1; only the
            ' message text is kept.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, i, exc.Message))
        End Try
    End Function

    ''' <summary>
    ''' CDbl accepts both boxed numeric types; the Gtyp and Spannung rows hold text and make the
    ''' conversion throw.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Me.Value(i_strValue))
    End Function

    ''' <summary>
    ''' The first entry matching both fields wins; -1 means the pair is not in oIndexEntries.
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
