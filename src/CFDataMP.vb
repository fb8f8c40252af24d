''' <summary>
''' Serves technical data for nine MP unit variants from a static table. dicValues maps each
''' parameter name to one value per variant, and oIndexEntries links each pair of unit size and WP
''' type to the column that holds that variant. Value asks GetIndex for the column matching the
''' instance's m_eGeraeteGroesse and m_eWPTyp, then reads that column of the named row, and ValueDbl
''' converts the result to Double. Any failure in that lookup leaves Value as a new Exception naming
''' the parameter and the index. Index2 only stores and returns the fan speed, which plays no part
''' in the lookup here.
''' </summary>
Public Class CFDataMP
    Inherits CFDataTopVent
    Implements IData

    ' Konstanten für die PRODUCT_DATA.xls
    Public Const NIM As Double = Double.NaN       ' Not In Model
    ''' <summary>
    ''' NIM is NaN, which compares unequal to every value including itself, so a caller must test
    ''' for it with Double.IsNaN. FEHLT is 0 and cannot be told apart from a real zero.
    ''' </summary>
    Public Const FEHLT As Double = 0.0#           ' Fehlt / nicht bekannt

    Private Shared DEFAULT_VALUES As Object() = New Object() {
                      NIM,          ' 6 J 
                      NIM,          ' 6 L 
                      NIM,          ' 9 L 
                      FEHLT,        ' 9 N
                      FEHLT,        ' 6 P (BG6)
                      FEHLT,        ' 9 P (BG9)
                      NIM,          ' 9 Q (BG9)
                      NIM,          ' 6 P (SH33 BG6)
                      NIM,          ' 9 P (SH56 BG9)
                      FEHLT,
                      FEHLT,
                      FEHLT}

    ''' <summary>
    ''' Technische Daten
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"MP-6-J", "MP-6-L", "MP-9-L", "MP-9-N", "MP-6-P", "MP-9-P", "MP-9-Q", "MP-6-P (SH33)", "MP-9-P (SH56)"}},
        {"V_Nenn", {6000, 6000, 9000, 9000, 6000, 9000, 9000, 6000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.628, 0.628, 0.5, 0.628, 0.628, 0.5, 0.628}},
        {"V_min", {3100, 3100, 5000, 5000, 3100, 5000, 5000, 3100, 5000}},
        {"Anzahl_WP", {1, 1, 1, 1, 1, 1, 2, 1, 1}},
        {"Text_Anzahl_WP", {"", "", "", "", "", "", "2x", "", ""}},
        {"Pel_Nom_ges", {1290, 1290, 2170, 2170, 1340, 2080, 2080, 1340, 2080}},
        {"Pel_ZUL_Nom", {1259, 1259, 1912, 1912, 1259, 1995, 1995, 1259, 1995}},
        {"dp_ZUL_Max_Optionen", {0, 0, 274, 274, 0, 251, 251, 0, 251}},
        {"ke-Wert", {2.2, 2.2, 3.9, 3.9, 2.2, 3.9, 3.9, 2.2, 3.9}},
        {"Pel_Steuerung", {160, 160, 160, 260, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", {537, 537, 946, 946, 537, 946, 946, 537, 946}},
        {"Lp_ZUL_Nom", {61, 61, 62, 62, 61, 62, 62, 61, 62}},
        {"ED_SD", {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", {0.02, 0.02, 0.01, 0.01, 0.02, 0.01, 0.01, 0.02, 0.01}},
        {"Schalldruckpegel_WP", {59, 63, 63, 67, 59, 59, 63, 60, 67}},
        {"Anschlussleistung", {1.7, 1.7, 3.46, 3.46, 1.5, 2.8, 2.8, 1.5, 2.8}},
        {"Stromaufnahme_max", {3, 3, 5.87, 5.87, 3.3, 5.7, 5.7, 3.3, 5.7}},
        {"Anschlussleistung_WP", {16.5, 20.6, 20.6, 34.0, 16.8, 16.8, 15.9, 15.9, 28.4}},
        {"Stromaufnahme_max_WP", {26.4, 33.1, 33.1, 54.5, 26.9, 26.9, 25.5, 25.5, 45.5}},
        {"Anlaufstrom_WP", {Double.NaN, Double.NaN, Double.NaN, Double.NaN, 5.9, 5.9, 5.9, 5.9, 11.8}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {282, 282, 375, 380, 282, 380, 380, 282, 380}},
        {"G_WP", {227, 277, 277, 430, 255, 255, 215, 215, 305}},
        {"G_Kaeltemittel", {11, 13, 13, 22, 11.4, 11.4, 8.5, 8.5, 14}},
        {"Typ_Kaeltemittel", {"R410A", "R410A", "R410A", "R410A", "R32", "R32", "R32", "R32", "R32"}},
        {"kT", {-0.4, -0.4, -2.0, -2.0, -1.63, -1.63, -4.44, -1.63, -1.63}},
        {"AT", {0.084286, 0.084286, 0.09, 0.09, 0.099714, 0.099714, 0.1, 0.099714, 0.099714}},
        {"BT", {0.35, 0.35, 0.35, 0.35, 0.37667, 0.37667, 0.416667, 0.37667, 0.37667}},
        {"kx", {-2.5, -2.5, -1.7, -1.7, -2.6, -2.6, -2.37, -2.6, -2.6}},
        {"Ax", {0.094254, 0.094254, 0.080997, 0.080997, 0.105081, 0.105081, 0.086131, 0.105081, 0.105081}},
        {"Bx", {0.212856, 0.212856, 0.200501, 0.200501, 0.210436, 0.210436, 0.221186, 0.210436, 0.210436}},
        {"Registerinhalt_Verdampfer", {Double.NaN, Double.NaN, Double.NaN, Double.NaN, 9.5, 17, 17, 9.5, 17}},
        {"Wandabstand_max", {12, 12, 15, 15, 12, 15, 15, 12, 15}},
        {"Wandabstand_min", {6, 6, 7, 7, 6, 7, 7, 6, 7}},
        {"Geraeteabstand_max", {23, 23, 31, 31, 23, 31, 31, 23, 31}},
        {"Geraeteabstand_min", {12, 12, 14, 14, 12, 14, 14, 12, 14}}
    }

    ' Index, eine neue Zeile pro Index!
    ' Tragen Sie hier alle Indizes ein, die verwendet werden sollen (Untermenge aus "PRODUCT_DATA.xls")
    Private Shared oIndexEntries As IndexEntry() = {New IndexEntry(0, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_J),
                                                   New IndexEntry(1, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_L),
                                                   New IndexEntry(2, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_L),
                                                   New IndexEntry(3, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_N),
                                                   New IndexEntry(4, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_P_BG6),
                                                   New IndexEntry(5, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_P_BG9),
                                                   New IndexEntry(6, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_Q_BG9),
                                                   New IndexEntry(7, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_SH33_BG6),
                                                   New IndexEntry(8, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_SH56_BG9)}

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <param name="i_nGeraeteGroesse"></param>
    ''' <param name="i_nWPTyp"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nWPTyp As EWPTyp)
        ' Hinweis: Bemerkung kommt aus Geräteart
        MyBase.New(i_nGeraeteGroesse, i_nWPTyp, "dummy")
    End Sub

    ''' <summary>
    ''' Shadows hides any base member of this name, so calls through a base-class variable do not
    ''' reach this property, while calls through IData do. The setter casts without a range check,
    ''' so any integer is stored as a fan speed, and Value in this class never reads it.
    ''' </summary>
    Public Shadows Property Index2 As Integer Implements IData.Index2
        Get
            ' Index '0' = EFan_Speed.Speed1, '1' = EFan_Speed.Speed2
            ' -> hier muss Speed1 oder Speed2 zurückgegeben werden
            Return (m_eFanSpeed)
        End Get
        Set(value As Integer)
            ' Index '0' = EFan_Speed.Speed1, '1' = EFan_Speed.Speed2
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set

    End Property


    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA.xls' laden
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Shadows Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' Index ermitteln
        Dim nIndex As Integer

        ' The column search and the array read both sit inside the Try. An unmatched variant and
        ' an unknown parameter name therefore end in the same wrapped exception, which keeps only
        ' the original message.
        Try
            ' GetIndex returns -1 when no entry matches and is not checked here. The array read on
            ' the next line then throws, and the message reports Index:'-1'.
            nIndex = CFDataMP.GetIndex(Me.m_eGeraeteGroesse, Me.m_eWPTyp)
            ' Worked example: GROESSE_9 with TYP_Q_BG9 gives index 6, so "V_Nenn" yields 9000 and
            ' "Anzahl_WP" yields 2. The name must match a key exactly, because the dictionary uses
            ' the default case-sensitive string comparer; any other name raises
            ' KeyNotFoundException, which is then wrapped.
            Return CFDataMP.dicValues.Item(i_strValue)(nIndex)

        Catch oExc As Exception
            ' Exception mit zusätzlichen Infos weitergeben
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, oExc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA.xls' laden (als Double)
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Shadows Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' The boxed Integer or Double from the table converts to Double. NaN entries, such as
        ' "Anlaufstrom_WP" in columns 0 to 3, come back as NaN. Text rows such as "Gtyp",
        ' "Spannung" or "Text_Anzahl_WP" make the cast throw outside Value's wrapping.
        Return CType(Me.Value(i_strValue), Double)
    End Function

    ''' <summary>
    ''' Ermittelt den Index auf Basis der übergebenen Gerätegröße und des WP-Typs
    ''' </summary>
    ''' <param name="i_eWPTyp">Der WP-Typ</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp) As Integer
        ' Linear scan in array order, where the first entry matching both size and WP type wins. A
        ' duplicate combination placed later in the array would never be reached.
        For Each oEntry As IndexEntry In oIndexEntries
            ' And evaluates both comparisons, unlike AndAlso, but with plain enum comparisons the
            ' result is the same.
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And
               oEntry.eWPTyp = i_eWPTyp Then

                ' The stored nIndex, not the position in the array, becomes the column, so it must
                ' stay in step with the order of every row in dicValues.
                Return oEntry.nIndex
            End If
        Next
        ' -1 marks a size and WP type pair that has no column, for example GROESSE_6 with TYP_N,
        ' which appears only with size 9.
        Return (-1)
    End Function
End Class
