''' <summary>
''' Technical data of the TH units: sizes 6 and 9, register types A to C, fan speeds 1 and 2.
''' Placeholder values, not product data: the source holds no data for these units, so every value
''' is taken from CFDataTHC for the same size and register (its THC-xxC column), and the water
''' content from THC's heating register. Columns 0 to 5 are Speed1, 6 to 11 Speed2; Speed1 repeats
''' the Speed2 values except V_Nenn, which takes the lower air flow class of the register tables.
''' </summary>
Public Class CFDataTH : Inherits CFDataTopVent
    ''' <summary>
    ''' The single-register table: m_eRegisterTyp2 keeps NONE from the base, and the fan speed
    ''' starts at Speed2 until Index2 is set.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    ''' <summary>
    ''' Every array must have twelve entries in the column order of oIndexEntries. Gtyp and Spannung
    ''' hold strings, so they must be read with Value, because ValueDbl would pass them to CDbl and
    ''' throw.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"TH-6A", "TH-6B", "TH-6C", "TH-9A", "TH-9B", "TH-9C", "TH-6A", "TH-6B", "TH-6C", "TH-9A", "TH-9B", "TH-9C"}},
        {"V_Nenn", {4500, 4500, 4500, 7000, 7000, 7000, 6000, 6000, 6000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.628, 0.628, 0.628, 0.5, 0.5, 0.5, 0.628, 0.628, 0.628}},
        {"V_min", {3100, 3100, 3100, 5000, 5000, 5000, 3100, 3100, 3100, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", {960, 988, 1104, 1289, 1335, 1474, 960, 988, 1104, 1289, 1335, 1474}},
        {"dp_SD", {10, 10, 10, 10, 10, 10, 10, 10, 10, 10, 10, 10}},
        {"dp_Filterung_FK", {57, 57, 57, 49, 49, 49, 57, 57, 57, 49, 49, 49}},
        {"dp_Filterung_FFK", {65, 65, 65, 54, 54, 54, 65, 65, 65, 54, 54, 54}},
        {"dp_ZUL_Max_Optionen", {135, 127, 73, 465, 450, 405, 135, 127, 73, 465, 450, 405}},
        {"ke-Wert", {2.2, 2.2, 2.2, 3, 3, 3, 2.2, 2.2, 2.2, 3, 3, 3}},
        {"Pel_Steuerung", {80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", {537, 537, 537, 946, 946, 946, 537, 537, 537, 946, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", {953, 953, 953, 1674, 1674, 1674, 953, 953, 953, 1674, 1674, 1674}},
        {"Lp_ZUL_Nom", {59, 59, 60, 59, 59, 60, 59, 59, 60, 59, 59, 60}},
        {"ED_SD", {3, 3, 3, 3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", {0.02, 0.02, 0.02, 0.03, 0.03, 0.03, 0.02, 0.02, 0.02, 0.03, 0.03, 0.03}},
        {"Anschlussleistung", {1.9, 1.9, 1.9, 3.6, 3.6, 3.6, 1.9, 1.9, 1.9, 3.6, 3.6, 3.6}},
        {"Stromaufnahme_max", {3, 3, 3, 5.9, 5.9, 5.9, 3, 3, 3, 5.9, 5.9, 5.9}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {226, 226, 233, 318, 318, 329, 226, 226, 233, 318, 318, 329}},
        {"G_FK", {20, 20, 20, 24, 24, 24, 20, 20, 20, 24, 24, 24}},
        {"G_FFK", {10, 10, 10, 13, 13, 13, 10, 10, 10, 13, 13, 13}},
        {"G_SD", {15, 15, 15, 20, 20, 20, 15, 15, 15, 20, 20, 20}},
        {"Wasserinhalt_Register", {4.6, 4.6, 7.9, 7.4, 7.4, 12.4, 4.6, 4.6, 7.9, 7.4, 7.4, 12.4}},
        {"Wandabstand_max", {12, 12, 12, 15, 15, 15, 12, 12, 12, 15, 15, 15}},
        {"Wandabstand_min", {6, 6, 6, 7, 7, 7, 6, 6, 6, 7, 7, 7}},
        {"Geraeteabstand_max", {23, 23, 23, 31, 31, 31, 23, 23, 23, 31, 31, 31}},
        {"Geraeteabstand_min", {12, 12, 12, 14, 14, 14, 12, 12, 12, 14, 14, 14}},
        {"Wandabstand_max_NK", {15, 15, 15, 20, 20, 20, 15, 15, 15, 20, 20, 20}},
        {"Wandabstand_min_NK", {6, 6, 6, 7, 7, 7, 6, 6, 6, 7, 7, 7}},
        {"Geraeteabstand_max_NK", {30, 30, 30, 41, 41, 41, 30, 30, 30, 41, 41, 41}},
        {"Geraeteabstand_min_NK", {12, 12, 12, 14, 14, 14, 12, 12, 12, 14, 14, 14}},
        {"Lf_Filter", {2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2, 2}}
    }

    ''' <summary>
    ''' Layout: the column is 6 for Speed2 (0 for Speed1), plus 3 for size 9 (0 for size 6), plus
    ''' the register's number (TYP_A 0, TYP_B 1, TYP_C 2). GetIndex searches rather than computes,
    ''' so a new column only needs a matching entry here.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(6, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(7, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(8, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(9, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(10, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(11, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)
    }

    ''' <summary>
    ''' Index2 (the fan speed) and ValueDbl come from CFDataTopVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        ' Declared before the Try so the catch can report the index GetIndex produced, including
        ' -1 for a selection that is not listed.
        Dim nIndex As Integer
        Try
            ' Example: size 9 with TYP_B and Index2 set to Speed1 matches entry 4, and
            ' Value("V_Nenn") returns 7000; at Speed2 it matches entry 10 and returns 9000.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
            ' A missing key throws KeyNotFoundException, and an index of -1 throws
            ' IndexOutOfRangeException, since arrays start at 0.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Both cases are rethrown as a plain Exception whose message names the key and the
            ' index.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Matches size, register and fan speed together; the twelve entries are all distinct, so the
    ''' first match is the only one.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            ' And evaluates all three comparisons every time; none of them has side effects, so
            ' the result equals that of AndAlso.
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then Return oEntry.nIndex
        Next
        ' Returned for TYP_D, NONE, GROESSE_10 or any other fan speed.
        Return -1
    End Function
End Class
