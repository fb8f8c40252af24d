''' <summary>
''' Serves fixed technical data for one CP unit, chosen by size and heat-pump type, from shared
''' lookup tables. The constructor passes size and type to the base class, and Value reads them back
''' on every call through the inherited fields m_eGeraeteGroesse and m_eWPTyp. GetIndex turns that
''' pair into a column number by scanning oIndexEntries, and Value picks that column from the
''' dicValues array stored under the requested key. ValueDbl is the same lookup converted to Double.
''' Index2 only stores a fan-speed value, which this lookup never reads.
''' </summary>
Public Class CFDataCP
    Inherits CFDataTopVent
    Implements IData

    ''' <summary>
    ''' NaN never equals anything, not even itself, so a value read as NIM must be tested with
    ''' Double.IsNaN rather than compared with = NIM.
    ''' </summary>
    Public Const NIM As Double = Double.NaN     ' Not In Mode
    Public Const FEHLT As Double = 0            ' Werte noch nicht verfügbar

    Private Shared DEFAULT_VALUES As Object() = _
    {
     NIM, NIM, NIM, FEHLT, FEHLT, FEHLT, _
     NIM, NIM, NIM, FEHLT, FEHLT, FEHLT
    }

    ''' <summary>
    ''' Each key maps to nine entries, one per column, and column i belongs to the oIndexEntries row
    ''' whose nIndex is i. A new unit therefore needs a value appended to every array plus a
    ''' matching index entry. For example, size 9 with TYP_Q_BG9 is column 6, which gives V_Nenn
    ''' 9000 and Anzahl_WP 2.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From
         {
        {"Gtyp", New Object() {"CP-6-J", "CP-6-L", "CP-9-L", "CP-9-N", "CP-6-P", "CP-9-P", "CP-9-Q", "CP-6-P (SH33)", "CP-9-P (SH56)"}},
        {"V_Nenn", New Object() {6000, 6000, 9000, 9000, 6000, 9000, 9000, 6000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.628, 0.628, 0.5, 0.628, 0.628, 0.5, 0.628}},
        {"V_min", New Object() {3100, 3100, 5000, 5000, 3100, 5000, 5000, 3100, 5000}},
        {"Anzahl_WP", New Object() {1, 1, 1, 1, 1, 1, 2, 1, 1}},
        {"Text_Anzahl_WP", New Object() {"", "", "", "", "", "", "2x", "", ""}},
        {"Pel_Nom_ges", New Object() {1238, 1238, 2201, 2301, 1140, 2290, 2290, 1140, 2290}},
        {"Pel_ZUL_Nom", New Object() {1108, 1108, 2071, 2071, 1091, 2243, 2243, 1091, 2243}},
        {"dp_SD", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", New Object() {240, 240, 70, 70, 248, 47, 47, 248, 47}},
        {"ke-Wert", New Object() {2.07, 2.07, 3.5, 3.5, 2.07, 3.5, 3.5, 2.07, 3.5}},
        {"Pel_Steuerung", New Object() {130, 130, 130, 230, 50, 50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 946, 946, 537, 946, 946, 537, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", New Object() {953, 953, 1674, 1674, 953, 1674, 1674, 953, 1674}},
        {"Schalldruck_Aussenluft", New Object() {42, 42, 46, 46, 42, 46, 46, 42, 46}},
        {"Lp_ZUL_Nom", New Object() {55, 55, 59, 59, 55, 59, 59, 55, 59}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.0063, 0.0063, 0.015, 0.015, 0.0063, 0.015, 0.015, 0.0063, 0.015}},
        {"Schalldruckpegel_WP", New Object() {59, 63, 63, 67, 59, 59, 63, 60, 67}},
        {"Anschlussleistung", New Object() {2.13, 2.13, 3.33, 3.33, 2.1, 3.4, 3.4, 2.1, 3.4}},
        {"Stromaufnahme_max", New Object() {3.74, 3.74, 5.87, 5.87, 3.2, 5.1, 5.1, 3.2, 5.1}},
        {"Anschlussleistung_WP", New Object() {16.5, 20.6, 20.6, 34.0, 16.8, 16.8, 15.9, 15.9, 28.4}},
        {"Stromaufnahme_max_WP", New Object() {26.4, 33.1, 33.1, 54.5, 26.9, 26.9, 25.5, 25.5, 45.5}},
        {"Anlaufstrom_WP", New Object() {NIM, NIM, NIM, NIM, 5.9, 5.9, 5.9, 5.9, 11.8}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {672, 672, 864, 869, 672, 869, 869, 672, 869}},
        {"G_SD", New Object() {20, 20, 20, 20, 20, 20, 20, 20, 20}},
        {"G_MehrGewicht_V3", New Object() {85, 85, 101, 101, 85, 101, 101, 85, 101}},
        {"G_Hydraulik_V3", New Object() {26.9, 26.9, 30.5, 30.5, 26.9, 30.5, 30.5, 26.9, 30.5}},
        {"G_WP", New Object() {227, 277, 277, 430, 255, 255, 215, 215, 305}},
        {"G_Kaeltemittel", New Object() {11, 13, 13, 22, 11.4, 11.4, 8.5, 8.5, 14}},
        {"Typ_Kaeltemittel", New Object() {"R410A", "R410A", "R410A", "R410A", "R32", "R32", "R32", "R32", "R32"}},
        {"kT", New Object() {-0.4, -0.4, -2.0, -2.0, -1.63, -1.63, -4.44, -1.63, -1.63}},
        {"AT", New Object() {0.084286, 0.084286, 0.09, 0.09, 0.099714, 0.099714, 0.1, 0.099714, 0.099714}},
        {"BT", New Object() {0.35, 0.35, 0.35, 0.35, 0.37667, 0.37667, 0.416667, 0.37667, 0.37667}},
        {"kx", New Object() {-2.5, -2.5, -1.7, -1.7, -2.6, -2.6, -2.37, -2.6, -2.6}},
        {"Ax", New Object() {0.094254, 0.094254, 0.080997, 0.080997, 0.105081, 0.105081, 0.086131, 0.105081, 0.105081}},
        {"Bx", New Object() {0.212856, 0.212856, 0.200501, 0.200501, 0.210436, 0.210436, 0.221186, 0.210436, 0.210436}},
        {"Registerinhalt_Verdampfer", New Object() {NIM, NIM, NIM, NIM, 9.5, 17, 17, 9.5, 17}},
        {"Wandabstand_max", New Object() {12, 12, 15, 15, 12, 15, 15, 12, 15}},
        {"Wandabstand_min", New Object() {6, 6, 7, 7, 6, 7, 7, 6, 7}},
        {"Geraeteabstand_max", New Object() {23, 23, 31, 31, 23, 31, 31, 23, 31}},
        {"Geraeteabstand_min", New Object() {12, 12, 14, 14, 12, 14, 14, 12, 14}},
        {"Wandabstand_max_NK", New Object() {15, 15, 20, 20, 15, 20, 20, 15, 20}},
        {"Wandabstand_min_NK", New Object() {6, 6, 7, 7, 6, 7, 7, 6, 7}},
        {"Geraeteabstand_max_NK", New Object() {30, 30, 41, 41, 30, 41, 41, 30, 41}},
        {"Geraeteabstand_min_NK", New Object() {12, 12, 14, 14, 12, 14, 14, 12, 14}}
    }

    ''' <summary>
    ''' GetIndex scans these rows in order and the first match on size and type wins, so a duplicate
    ''' pair would hide the later row.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
     New IndexEntry(0, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_J),
     New IndexEntry(1, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_L),
     New IndexEntry(2, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_L),
     New IndexEntry(3, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_N),
     New IndexEntry(4, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_P_BG6),
     New IndexEntry(5, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_P_BG9),
     New IndexEntry(6, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_Q_BG9),
     New IndexEntry(7, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_SH33_BG6),
     New IndexEntry(8, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_SH56_BG9)
    }


    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nWPTyp As EWPTyp)
        MyBase.New(i_nGeraeteGroesse, i_nWPTyp, "dummy")
    End Sub

    ''' <summary>
    ''' Reads and writes the inherited m_eFanSpeed as an Integer; CP lookups ignore it, so setting
    ''' it changes no value returned here.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return m_eFanSpeed
        End Get
        Set(ByVal value As Integer)
            m_eFanSpeed = value
        End Set
    End Property

    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            ' A size/type pair with no row yields -1 here, and indexing the array with -1 on the
            ' next line throws; the Catch below reports that failure.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eWPTyp)

            ' A key that is not in dicValues throws KeyNotFoundException. For example,
            ' Value("V_Nenn") for size 6 with TYP_J reads column 0 and returns 6000.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Both kinds of failure end here as a plain Exception carrying the key, the index and
            ' the original message; the original exception is not attached as an inner exception.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Converts the Object returned by Value to Double at run time. Numeric entries widen, NIM
    ''' comes back as NaN, and text such as the Gtyp names or the Spannung value 3x400 throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp) As Integer
        For Each oIndexEntry As IndexEntry In oIndexEntries
            ' And evaluates both comparisons even when the first is false; because these are plain
            ' enum comparisons, that has no side effect.
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eWPTyp = i_eWPTyp Then
                Return oIndexEntry.nIndex
            End If
        Next
        ' No table column has position -1, so callers must treat this result as no match.
        Return -1
    End Function
End Class
