''' <summary>
''' Parameter tables for three unit series (KC, LHW and KH) map a value name to one column per unit
''' variant, and each object reads the column chosen by its EGeraeteGroessen, ERueckwaermzahl and
''' ERegisterTyp values. In each class the shared dicValues holds rows keyed by the NameOf string of
''' a member, and the shared oIndexEntries ties each selector triple to a column index. Value asks
''' GetIndex for that column on every call and then reads the named row at that position; ValueDbl
''' returns the same entry converted to Double. A triple with no entry in oIndexEntries yields -1,
''' so the array read fails and Value rethrows with the name and index in the message. Index2 always
''' reads -1 and ignores writes.
''' </summary>
Public Class CFDataKC : Inherits CFDataRoofVent : Implements IData
    'Klassenvariablen
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {NameOf(Gtyp), {"KC-6-C-K1", "KC-9-C-K1", "KC-9-D-K1"}},
        {NameOf(V_Nenn), {7000, 10500, 10500}},
        {NameOf(Ausblasdurchmesser), {0.5, 0.628, 0.628}},
        {NameOf(V_min), {3100, 5000, 5000}},
        {NameOf(RWZ_Nom), {0.57, 0.57, 0.57}},
        {NameOf(RWZ_Ref), {0.75, 0.75, 0.75}},
        {NameOf(Pel_Nom_ges), {3.45, 6.71, 6.88}},
        {NameOf(Pel_ZUL_Nom), {1698, 3378, 3550}},
        {NameOf(dp_SD_AUL), {16, 17, 17}},
        {NameOf(dp_SD_ZUL), {36, 45, 45}},
        {NameOf(dp_ZUL_Max_Optionen), {340, 180, 130}},
        {NameOf(Pel_FOL_Nom), {1698, 3277, 3277}},
        {NameOf(dp_SD_ABL), {0, 0, 0}},
        {NameOf(dp_SD_FOL), {50, 91, 91}},
        {NameOf(dp_FOL_Max_Optionen), {400, 250, 250}},
        {NameOf(ke), {2.39, 3.43, 3.43}},
        {NameOf(Pel_reg), {50, 50, 50}},
        {NameOf(BeaufschlagteFlaeche_Nom), {661, 1194, 1194}},
        {NameOf(Lp_AUL_Nom), {54, 59, 59}},
        {NameOf(ED_SD_AUL), {3, 3, 3}},
        {NameOf(Lp_ABL_Nom), {54, 59, 59}},
        {NameOf(ED_SD_ABL), {2, 2, 2}},
        {NameOf(Lp_ZUL_Nom), {62, 69, 69}},
        {NameOf(ED_SD_ZUL), {15, 15, 15}},
        {NameOf(Lp_FOL_Nom), {67, 73, 73}},
        {NameOf(ED_SD_FOL), {11, 11, 11}},
        {NameOf(kp_ZUL), {0.005, 0.008, 0.008}},
        {NameOf(kp_FOL), {0.005, 0.008, 0.008}},
        {NameOf(Anschlussleistung), {6.98, 10.78, 10.78}},
        {NameOf(Stromaufnahme_max), {11.67, 17.67, 17.67}},
        {NameOf(Spannung), {"3x400", "3x400", "3x400"}},
        {NameOf(Frequenz), {50, 50, 50}},
        {NameOf(G_Gesamt), {749, 953, 972}},
        {NameOf(G_SD_aussen), {82, 110, 110}},
        {NameOf(G_SD_innen), {53, 80, 80}},
        {NameOf(Wasserinhalt_Register), {7.6, 11.7, 18.1}},
        {NameOf(Wandabstand_max), {12, 17, 17}},
        {NameOf(Wandabstand_min), {6, 8, 8}},
        {NameOf(Geraeteabstand_max), {25, 35, 35}},
        {NameOf(Geraeteabstand_min), {12, 16, 16}}
    }

    'Klassenmethoden
    Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_D)
    }
    ''' <summary>
    ''' Nothing is stored in this class; Value picks its column from the inherited
    ''' m_eGeraeteGroesse, m_eRWZahl and m_eRegisterTyp fields, not from these parameters directly.
    ''' </summary>
    Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp)
    End Sub
    ''' <summary>
    ''' Index2 carries no state here: the getter always returns -1 and the setter discards the
    ''' value, so writing it never changes a lookup.
    ''' </summary>
    Property Index2 As Integer Implements IData.Index2
        Get
            Return -1
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' Declared outside Try so the Catch can put it into the message; -1 there means the
        ' selector triple had no table column.
        Dim nIndex As Integer
        Try
            ' The index is recomputed on every call by a linear scan. Example: GROESSE_9,
            ' GROESSE_K1, TYP_D gives 2, so Value("Pel_ZUL_Nom") returns 3550 and Value("Gtyp")
            ' returns "KC-9-D-K1".
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
            ' Keys are the NameOf strings, matched case-sensitively by the default string
            ' comparer; an unknown name raises KeyNotFoundException and index -1 raises
            ' IndexOutOfRangeException, and both are caught below.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Only the inner message text is kept, not the original exception object or type, so
            ' callers see a plain Exception such as "Value('V_Nenn'), Index:'-1', Exc:..." for an
            ' unmatched triple.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Relies on implicit narrowing from Object, so a numeric entry such as V_Nenn 7000 comes
        ' back as 7000.0, while text rows such as Gtyp or Spannung make the conversion throw here,
        ' outside Value's Try, so that error is not rewrapped.
        Return Value(i_strValue)
    End Function
    'Klassenmethoden
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        ' Entries are checked in array order and the first whose three fields all equal the
        ' arguments wins; And evaluates all three comparisons every time.
        For Each oIndexEntry In oIndexEntries
            ' What is returned is nIndex, not the array position, so nIndex is what must match the
            ' column in every dicValues row.
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eRWZahl = i_eRWZahl And oIndexEntry.eRegisterTyp = i_eRegisterTyp Then Return oIndexEntry.nIndex
        Next
        ' -1 marks a triple with no column, for example GROESSE_6 with TYP_A here; it is returned
        ' rather than thrown, so the failure only surfaces when Value indexes the row. Being
        ' Private, it is reached only through Value.
        Return -1
    End Function
End Class
''' <summary>
''' Same lookup scheme over six columns: GROESSE_9 and GROESSE_11, each with TYP_A, TYP_B and TYP_C,
''' all with GROESSE_K1. Many rows (the dp_SD, ED_SD, kp and G_SD rows) hold 0 in every column, so
''' Value returns 0 for them rather than failing.
''' </summary>
Public Class CFDataLHW : Inherits CFDataRoofVent : Implements IData
    'Klassenvariablen
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {NameOf(Gtyp), {"LHW-9A", "LHW-9B", "LHW-9C", "LHW-11A", "LHW-11B", "LHW-11C"}},
        {NameOf(V_Nenn), {8000, 8000, 8000, 11000, 11000, 11000}},
        {NameOf(Ausblasdurchmesser), {0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
        {NameOf(V_min), {5000, 5000, 5000, 5000, 5000, 5000}},
        {NameOf(RWZ_Nom), {0.63, 0.63, 0.63, 0.57, 0.57, 0.57}},
        {NameOf(RWZ_Ref), {0.63, 0.63, 0.63, 0.63, 0.63, 0.63}},
        {NameOf(Pel_Nom_ges), {6.0, 6.0, 6.0, 8.8, 8.8, 8.8}},
        {NameOf(Pel_ZUL_Nom), {1706, 1776, 1942, 2947, 3012, 3244}},
        {NameOf(dp_SD_AUL), {0, 0, 0, 0, 0, 0}},
        {NameOf(dp_SD_ZUL), {0, 0, 0, 0, 0, 0}},
        {NameOf(dp_ZUL_Max_Optionen), {290, 260, 190, 170, 150, 80}},
        {NameOf(Pel_FOL_Nom), {2088, 2088, 2088, 3244, 3244, 3244}},
        {NameOf(dp_SD_ABL), {0, 0, 0, 0, 0, 0}},
        {NameOf(dp_SD_FOL), {0, 0, 0, 0, 0, 0}},
        {NameOf(dp_FOL_Max_Optionen), {170, 170, 170, 150, 150, 150}},
        {NameOf(ke), {2.46, 2.46, 2.46, 3.43, 3.43, 3.43}},
        {NameOf(Pel_reg), {50, 50, 50, 50, 50, 50}},
        {NameOf(BeaufschlagteFlaeche_Nom), {797, 797, 797, 1283, 1283, 1283}},
        {NameOf(Lp_AUL_Nom), {52, 52, 52, 60, 60, 60}},
        {NameOf(ED_SD_AUL), {0, 0, 0, 0, 0, 0}},
        {NameOf(Lp_ABL_Nom), {49, 49, 49, 60, 60, 60}},
        {NameOf(ED_SD_ABL), {0, 0, 0, 0, 0, 0}},
        {NameOf(Lp_ZUL_Nom), {57, 57, 57, 68, 68, 68}},
        {NameOf(ED_SD_ZUL), {0, 0, 0, 0, 0, 0}},
        {NameOf(Lp_FOL_Nom), {66, 66, 66, 74, 74, 74}},
        {NameOf(ED_SD_FOL), {0, 0, 0, 0, 0, 0}},
        {NameOf(kp_ZUL), {0, 0, 0, 0, 0, 0}},
        {NameOf(kp_FOL), {0, 0, 0, 0, 0, 0}},
        {NameOf(Anschlussleistung), {6.0, 6.0, 6.0, 8.8, 8.8, 8.8}},
        {NameOf(Stromaufnahme_max), {13.0, 13.0, 13.0, 26.0, 26.0, 26.0}},
        {NameOf(Spannung), {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {NameOf(Frequenz), {50, 50, 50, 50, 50, 50, 50}},
        {NameOf(G_Gesamt), {742, 742, 752, 855, 855, 865}},
        {NameOf(G_SD_aussen), {0, 0, 0, 0, 0, 0}},
        {NameOf(G_SD_innen), {0, 0, 0, 0, 0, 0}},
        {NameOf(Wasserinhalt_Register), {4.7, 4.7, 9.4, 4.7, 4.7, 9.4}},
        {NameOf(Wandabstand_max), {14, 14, 14, 16, 16, 16}},
        {NameOf(Wandabstand_min), {7, 7, 7, 8, 8, 8}},
        {NameOf(Geraeteabstand_max), {28, 28, 28, 31, 31, 31}},
        {NameOf(Geraeteabstand_min), {13, 13, 13, 16, 16, 16}}
    }

    'Klassenmethoden
    Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_11, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_11, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_11, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C)
    }
    ''' <summary>
    ''' As in CFDataKC, the arguments pass straight to the base constructor and select the column
    ''' only through the inherited fields.
    ''' </summary>
    Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_eRWZahl, i_nRegisterTyp)
    End Sub
    Property Index2 As Integer Implements IData.Index2
        Get
            Return -1
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            ' Example: GROESSE_11, GROESSE_K1, TYP_A gives 3, so V_Nenn reads 11000, RWZ_Nom 0.57
            ' and Gtyp "LHW-11A"; the same size with TYP_C gives 5 and Wasserinhalt_Register 9.4.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' The index in the message tells a missing name (a valid index 0 to 5) apart from an
            ' unmatched triple (-1).
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Any failure inside Value surfaces first as the wrapped Exception; conversion is
        ' attempted only on a value that was found.
        Return Value(i_strValue)
    End Function
    'Klassenmethoden
    Public Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        ' Public and Shared, so other code can map a triple to a column without an instance;
        ' GROESSE_6 and TYP_D have no entries here and yield -1.
        For Each oIndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eRWZahl = i_eRWZahl And oIndexEntry.eRegisterTyp = i_eRegisterTyp Then Return oIndexEntry.nIndex
        Next
        Return -1
    End Function
End Class
''' <summary>
''' Same scheme again, six columns for GROESSE_6 and GROESSE_9 with TYP_A to TYP_C. Column order in
''' every row follows the nIndex values in oIndexEntries, so adding a variant means adding a value
''' at the same position in each row plus a matching IndexEntry.
''' </summary>
Public Class CFDataKH : Inherits CFDataRoofVent : Implements IData
    'Klassenvariablen
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {NameOf(Gtyp), {"KH-6A--K1", "KH-6B--K1", "KH-6C--K1", "KH-9A--K1", "KH-9B--K1", "KH-9C--K1"}},
        {NameOf(V_Nenn), {7500, 7500, 7500, 11000, 11000, 11000}},
        {NameOf(Ausblasdurchmesser), {0.5, 0.5, 0.5, 0.628, 0.628, 0.628}},
        {NameOf(V_min), {3100, 3100, 3100, 5000, 5000, 5000}},
        {NameOf(RWZ_Nom), {0.57, 0.57, 0.57, 0.57, 0.57, 0.57}},
        {NameOf(RWZ_Ref), {0.75, 0.75, 0.75, 0.75, 0.75, 0.75}},
        {NameOf(Pel_Nom_ges), {3.84, 3.91, 4.08, 7.02, 7.09, 7.33}},
        {NameOf(Pel_ZUL_Nom), {1706, 1776, 1942, 3282, 3349, 3588}},
        {NameOf(dp_SD_AUL), {19, 19, 19, 20, 20, 20}},
        {NameOf(dp_SD_ZUL), {41, 41, 41, 49, 49, 49}},
        {NameOf(dp_ZUL_Max_Optionen), {290, 260, 190, 170, 150, 80}},
        {NameOf(Pel_FOL_Nom), {2088, 2088, 2088, 3691, 3691, 3691}},
        {NameOf(dp_SD_ABL), {0, 0, 0, 0, 0, 0}},
        {NameOf(dp_SD_FOL), {50, 50, 50, 100, 100, 100}},
        {NameOf(dp_FOL_Max_Optionen), {170, 170, 170, 70, 70, 70}},
        {NameOf(ke), {2.46, 2.46, 2.46, 3.43, 3.43, 3.43}},
        {NameOf(Pel_reg), {50, 50, 50, 50, 50, 50}},
        {NameOf(BeaufschlagteFlaeche_Nom), {727, 727, 727, 1283, 1283, 1283}},
        {NameOf(Lp_AUL_Nom), {54, 54, 54, 59, 59, 59}},
        {NameOf(ED_SD_AUL), {3, 3, 3, 3, 3, 3}},
        {NameOf(Lp_ABL_Nom), {54, 54, 54, 59, 59, 59}},
        {NameOf(ED_SD_ABL), {2, 2, 2, 2, 2, 2}},
        {NameOf(Lp_ZUL_Nom), {62, 62, 62, 69, 69, 69}},
        {NameOf(ED_SD_ZUL), {15, 15, 15, 15, 15, 15}},
        {NameOf(Lp_FOL_Nom), {67, 67, 67, 73, 73, 73}},
        {NameOf(ED_SD_FOL), {11, 11, 11, 11, 11, 11}},
        {NameOf(kp_ZUL), {0.0056, 0.0056, 0.0056, 0.012, 0.012, 0.012}},
        {NameOf(kp_FOL), {0.0056, 0.0056, 0.0056, 0.012, 0.012, 0.012}},
        {NameOf(Anschlussleistung), {6.88, 6.88, 6.88, 10.68, 10.68, 10.68}},
        {NameOf(Stromaufnahme_max), {11.67, 11.67, 11.67, 17.67, 17.67, 17.67}},
        {NameOf(Spannung), {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {NameOf(Frequenz), {50, 50, 50, 50, 50, 50, 50}},
        {NameOf(G_Gesamt), {709, 709, 716, 895, 895, 905}},
        {NameOf(G_SD_aussen), {82, 82, 82, 110, 110, 110}},
        {NameOf(G_SD_innen), {53, 53, 53, 80, 80, 80}},
        {NameOf(Wasserinhalt_Register), {4.6, 4.6, 7.6, 7.4, 7.4, 11.7}},
        {NameOf(Wandabstand_max), {14, 14, 14, 18, 18, 18}},
        {NameOf(Wandabstand_min), {7, 7, 7, 8, 8, 8}},
        {NameOf(Geraeteabstand_max), {27, 27, 27, 36, 36, 36}},
        {NameOf(Geraeteabstand_min), {13, 13, 13, 16, 16, 16}}
    }

    'Klassenmethoden
    Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C)
    }
    ''' <summary>
    ''' The selectors are handed to the base unchanged; an unsupported combination is not rejected
    ''' here and only fails on the first Value call.
    ''' </summary>
    Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_eRWZahl, i_nRegisterTyp)
    End Sub
    ''' <summary>
    ''' Always -1 for this table, like the other two classes; the setter keeps nothing.
    ''' </summary>
    Property Index2 As Integer Implements IData.Index2
        Get
            Return -1
        End Get
        Set(value As Integer)
        End Set
    End Property
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            ' Example: GROESSE_9, GROESSE_K1, TYP_B gives 4, so Gtyp reads "KH-9B--K1", V_Nenn
            ' 11000 and Wasserinhalt_Register 7.4; GROESSE_6 with TYP_C gives 2 and
            ' Wasserinhalt_Register 7.6.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' For numeric rows such as kp_ZUL the stored 0.0056 or 0.012 is returned as is; integer
        ' rows widen, so dp_SD_FOL 100 becomes 100.0.
        Return Value(i_strValue)
    End Function
    'Klassenmethoden
    Public Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        ' The scan stops at the first match, so if two entries ever shared a triple the later one
        ' would never be reached.
        For Each oIndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eRWZahl = i_eRWZahl And oIndexEntry.eRegisterTyp = i_eRegisterTyp Then Return oIndexEntry.nIndex
        Next
        ' TYP_D exists only in CFDataKC, so asking this table for it ends here with -1.
        Return -1
    End Function
End Class
