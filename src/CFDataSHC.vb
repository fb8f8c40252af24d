''' <summary>
''' Technical data of the SHC units: one column per size, heating and cooling register, Speed2 only.
''' Placeholder values, not product data: the source holds no data for these units, so every value
''' is taken from CFDataCHC for the same size and registers.
''' </summary>
Public Class CFDataSHC : Inherits CFDataTopVent
    ''' <summary>
    ''' Both register types go to the base. The fan speed is not passed and starts at Speed2 from
    ''' CFDataTopVent's field initializer, the only speed this table holds, so a caller that sets
    ''' Index2 to any other speed finds no column.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp, ByVal i_nRegisterTyp2 As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp, i_nRegisterTyp2)
    End Sub

    ''' <summary>
    ''' Every array must have nine entries, one per IndexEntry2 below, in column order, and keys are
    ''' matched exactly, so "ke-Wert" needs its hyphen. In each column Wasserinhalt_Register is the
    ''' sum of the heating and cooling entries; for column 4 that is 7.4 + 19.2 = 26.6.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"SHC-6AC", "SHC-6BC", "SHC-6CC", "SHC-9AC", "SHC-9AD", "SHC-9BC", "SHC-9BD", "SHC-9CC", "SHC-9CD"}},
        {"V_Nenn", {6000, 6000, 6000, 9000, 9000, 9000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
        {"V_min", {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", {1108, 1151, 1240, 1998, 2145, 2071, 2220, 2220, 2374}},
        {"dp_SD", {0, 0, 0, 0, 0, 0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", {190, 170, 130, 80, 40, 60, 20, 20, 0}},
        {"ke-Wert", {2.07, 2.07, 2.07, 3.5, 3.5, 3.5, 3.5, 3.5, 3.5}},
        {"Pel_Steuerung", {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", {537, 537, 537, 946, 946, 946, 946, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", {953, 953, 953, 1674, 1674, 1674, 1674, 1674, 1674}},
        {"Schalldruck_Aussenluft", {43, 43, 43, 47, 47, 47, 47, 47, 47}},
        {"Lp_ZUL_Nom", {55, 55, 55, 59, 59, 59, 59, 59, 59}},
        {"ED_SD", {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", {0.0063, 0.0063, 0.0063, 0.015, 0.015, 0.015, 0.015, 0.015, 0.015}},
        {"Anschlussleistung", {2.43, 2.43, 2.43, 3.53, 3.53, 3.53, 3.53, 3.53, 3.53}},
        {"Stromaufnahme_max", {4.17, 4.17, 4.17, 5.87, 5.87, 5.87, 5.87, 5.87, 5.87}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {678, 677, 684, 867, 886, 866, 885, 879, 898}},
        {"G_SD", {20, 20, 20, 20, 20, 20, 20, 20, 20}},
        {"G_MehrGewicht_V3", {85, 85, 85, 101, 101, 101, 101, 101, 101}},
        {"G_Hydraulik_V3", {26.9, 26.9, 26.9, 30.5, 30.5, 30.5, 30.5, 30.5, 30.5}},
        {"Wasserinhalt_Register", {12.5, 12.5, 15.8, 19.8, 26.6, 19.8, 26.6, 24.8, 31.6}},
        {"Wasserinhalt_Register_Heizen", {4.6, 4.6, 7.9, 7.4, 7.4, 7.4, 7.4, 12.4, 12.4}},
        {"Wasserinhalt_Register_Kuehlen", {7.9, 7.9, 7.9, 12.4, 19.2, 12.4, 19.2, 12.4, 19.2}},
        {"Wandabstand_max", {12, 12, 12, 15, 15, 15, 15, 15, 15}},
        {"Wandabstand_min", {6, 6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max", {23, 23, 23, 31, 31, 31, 31, 31, 31}},
        {"Geraeteabstand_min", {12, 12, 12, 14, 14, 14, 14, 14, 14}},
        {"Wandabstand_max_NK", {15, 15, 15, 20, 20, 20, 20, 20, 20}},
        {"Wandabstand_min_NK", {6, 6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max_NK", {30, 30, 30, 41, 41, 41, 41, 41, 41}},
        {"Geraeteabstand_min_NK", {12, 12, 12, 14, 14, 14, 14, 14, 14}},
        {"f_Hydraulik_Heizen", {1.2, 1.2, 1.2, 1.3, 1.3, 1.3, 1.3, 1.4, 1.4}},
        {"dp_Hydraulik_Heizen", {23, 23, 23, 23, 23, 23, 23, 23, 23}},
        {"f_Hydraulik_Kuehlen", {1.2, 1.2, 1.2, 1.4, 1.7, 1.4, 1.7, 1.4, 1.7}},
        {"dp_Hydraulik_Kuehlen", {23, 23, 23, 23, 23, 23, 23, 23, 23}}
    }

    ''' <summary>
    ''' Size 6 pairs registers A to C only with cooling register C, while size 9 pairs each of A to
    ''' C with both C and D, giving 3 + 6 = 9 columns.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry2 = {
        New IndexEntry2(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(6, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(7, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry2(8, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)
    }

    ''' <summary>
    ''' Index2 (the fan speed) and ValueDbl come from CFDataTopVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        ' Declared outside the Try so the catch can report it: -1 when GetIndex found no column,
        ' or the column number when only the key was missing.
        Dim nIndex As Integer
        Try
            ' Example: size 9, TYP_B, TYP_D at Speed2 matches entry 6, so Value("Gtyp") gives
            ' "SHC-9BD" and Value("Pel_ZUL_Nom") gives 2220.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eRegisterTyp2, m_eFanSpeed)
            ' An unknown key throws KeyNotFoundException and an index of -1 throws
            ' IndexOutOfRangeException; both end in the catch below.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' The rethrown Exception carries only the key, the index and the inner message, so
            ' callers see one exception type for both failures.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' A linear search over nine entries in which the selection must match all four fields; the
    ''' entries are all distinct, so at most one can match.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eRegisterTyp2 As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eRegisterTyp2 = i_eRegisterTyp2 And oEntry.eFanSpeed = i_eFanSpeed Then Return oEntry.nIndex
        Next
        ' Covers any combination not listed, such as size 6 with cooling register TYP_D, or
        ' GROESSE_10.
        Return -1
    End Function
End Class
