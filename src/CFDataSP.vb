''' <summary>
''' Serves fixed per-variant data for one configured unit. Here the column of the shared dicValues
''' arrays is chosen by the unit size and the EWPTyp value alone. Value calls GetIndex with those
''' two stored fields and returns the boxed entry stored under the requested key, and ValueDbl
''' converts it to Double. The fan speed reachable through Index2 plays no part in the lookup. Some
''' entries hold NIM, so numeric reads can yield NaN.
''' </summary>
Public Class CFDataSP
    Inherits CFDataTopVent
    Implements IData


    ''' <summary>
    ''' Placed in dicValues entries such as Anlaufstrom_WP and Registerinhalt_Verdampfer at indexes
    ''' 0 to 3. ValueDbl then returns NaN, which has to be checked with Double.IsNaN because NaN
    ''' never compares equal.
    ''' </summary>
    Public Const NIM As Double = System.Double.NaN
    Public Const FEHLT As Double = 0

    ''' <summary>
    ''' Forwards the size and EWPTyp value to the base together with a fixed string as the third
    ''' argument.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, _
                   ByVal i_nWPTyp As EWPTyp)
        MyBase.New(i_nGeraeteGroesse, i_nWPTyp, "dummy")
    End Sub

    ''' <summary>
    ''' Stores the fan speed, but GetIndex in this class ignores it, so changing Index2 never
    ''' changes which column Value reads.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return m_eFanSpeed
        End Get
        Set(ByVal Value As Integer)
            m_eFanSpeed = Value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the column from size and EWPTyp on each call and indexes the array under the key.
    ''' A missing key, or -1 from an unlisted pair, is rethrown as a plain Exception naming the key
    ''' and the index.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eWPTyp)
            Return dicValues(i_strValue).GetValue(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Works only for numeric entries. Strings such as Gtyp or Typ_Kaeltemittel fail the implicit
    ''' conversion with InvalidCastException, while NIM entries come back as NaN.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function

    Private Shared DEFAULT_VALUES() As Object = New Object() { _
        NIM, _
        NIM, _
        NIM, _
        0.0, _
        0.0, _
        0.0, _
        NIM, _
        NIM, _
        NIM, _
        0.0, _
        0.0, _
        0.0 _
     }

    ''' <summary>
    ''' Each array has nine entries ordered by nIndex in oIndexEntries. Example: size 9 with
    ''' TYP_Q_BG9 gives index 6, so Gtyp is SP-9-Q, Anzahl_WP is 2 and Text_Anzahl_WP is 2x. Some
    ''' arrays mix boxed Integer and Double; G_Kaeltemittel, for instance, holds 11 and 11.4. Value
    ''' can therefore return different runtime types per variant, and ValueDbl unifies them.
    ''' </summary>
    Public Shared dicValues As Dictionary(Of String, Object()) = New Dictionary(Of String, Object()) From { _
        {"Gtyp", New Object() {"SP-6-J", "SP-6-L", "SP-9-L", "SP-9-N", "SP-6-P", "SP-9-P", "SP-9-Q", "SP-6-P (SH33)", "SP-9-P (SH56)"}},
        {"V_Nenn", New Object() {6000, 6000, 9000, 9000, 6000, 9000, 9000, 6000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.628, 0.628, 0.5, 0.628, 0.628, 0.5, 0.628}},
        {"V_min", New Object() {3100, 3100, 5000, 5000, 3100, 5000, 5000, 3100, 5000}},
        {"Anzahl_WP", New Object() {1, 1, 1, 1, 1, 1, 2, 1, 1}},
        {"Text_Anzahl_WP", New Object() {"", "", "", "", "", "", "2x", "", ""}},
        {"Pel_Nom_ges", New Object() {1268, 1268, 2231, 2331, 1170, 2320, 2320, 1170, 2320}},
        {"Pel_ZUL_Nom", New Object() {1108, 1108, 2071, 2071, 1091, 2243, 2243, 1091, 2243}},
        {"dp_SD", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", New Object() {240, 240, 70, 70, 128, 32, 32, 128, 32}},
        {"ke-Wert", New Object() {2.07, 2.07, 3.5, 3.5, 2.07, 3.5, 3.5, 2.07, 3.5}},
        {"Pel_Steuerung", New Object() {160, 160, 160, 260, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 946, 946, 537, 946, 946, 537, 946}},
        {"Schalldruck_Aussenluft", New Object() {47, 47, 50, 50, 47, 50, 50, 47, 50}},
        {"Lp_ZUL_Nom", New Object() {55, 55, 59, 59, 55, 59, 59, 55, 59}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.0063, 0.0063, 0.015, 0.015, 0.0063, 0.015, 0.015, 0.0063, 0.015}},
        {"Schalldruckpegel_WP", New Object() {59, 63, 63, 67, 59, 59, 63, 60, 67}},
        {"Anschlussleistung", New Object() {2.16, 2.16, 3.36, 3.36, 2.08, 3.18, 3.18, 2.08, 3.18}},
        {"Stromaufnahme_max", New Object() {3.74, 3.74, 5.87, 5.87, 3.56, 5.26, 5.26, 3.56, 5.26}},
        {"Anschlussleistung_WP", New Object() {16.5, 20.6, 20.6, 34.0, 16.8, 16.8, 15.9, 15.9, 28.4}},
        {"Stromaufnahme_max_WP", New Object() {26.4, 33.1, 33.1, 54.5, 26.9, 26.9, 25.5, 25.5, 45.5}},
        {"Anlaufstrom_WP", New Object() {NIM, NIM, NIM, NIM, 5.9, 5.9, 5.9, 5.9, 11.8}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {717, 717, 919, 924, 717, 924, 924, 717, 924}},
        {"G_SD", New Object() {20, 20, 20, 20, 20, 20, 20, 20, 20}},
        {"G_MehrGewicht_V3", New Object() {85, 85, 101, 101, 85, 101, 101, 85, 101}},
        {"G_Hydraulik_V3", New Object() {13.5, 13.5, 15.3, 15.3, 13.5, 15.3, 15.3, 13.5, 15.3}},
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
        {"Geraeteabstand_min", New Object() {12, 12, 14, 14, 12, 14, 14, 12, 14}}
     }

    ''' <summary>
    ''' Maps each supported size and EWPTyp pair to its column. An unlisted pair, such as size 6
    ''' with TYP_N, makes GetIndex return -1.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = New IndexEntry() { _
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_J), _
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_L), _
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_L), _
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_N), _
        New IndexEntry(4, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_P_BG6), _
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_P_BG9), _
        New IndexEntry(6, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_Q_BG9), _
        New IndexEntry(7, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_SH33_BG6), _
        New IndexEntry(8, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_SH56_BG9) _
    }


    ''' <summary>
    ''' Scans linearly and returns the first row matching both size and EWPTyp. It returns -1 when
    ''' none matches, and Value's array access then turns that into an exception.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                     ByVal i_eWPTyp As EWPTyp) As Integer
        For Each indexEntry As IndexEntry In oIndexEntries
            If indexEntry.eGeraeteGroesse = i_eGeraeteGroesse And _
               indexEntry.eWPTyp = i_eWPTyp Then
                Return indexEntry.nIndex
            End If
        Next
        Return -1
    End Function

End Class
