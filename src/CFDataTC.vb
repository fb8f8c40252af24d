''' <summary>
''' Technical data of the TC units: sizes 6 and 9 with register C, size 9 with register D, fan
''' speeds 1 and 2. Placeholder values, not product data: the source holds no data for these units,
''' so every value is taken from CFDataTHC for the same size and cooling register (THC-6CC, 9CC,
''' 9CD), and the water content from THC's cooling register. Columns 0 to 2 are Speed1, 3 to 5
''' Speed2; Speed1 repeats the Speed2 values except V_Nenn, which takes the lower air flow class of
''' the register tables.
''' </summary>
Public Class CFDataTC : Inherits CFDataTopVent
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"TC-6C", "TC-9C", "TC-9D", "TC-6C", "TC-9C", "TC-9D"}},
        {"V_Nenn", {4500, 7000, 7000, 6000, 9000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.628, 0.628, 0.5, 0.628, 0.628}},
        {"V_min", {3100, 5000, 5000, 3100, 5000, 5000}},
        {"Pel_ZUL_Nom", {1104, 1474, 1601, 1104, 1474, 1601}},
        {"dp_SD", {10, 10, 10, 10, 10, 10}},
        {"dp_Filterung_FK", {57, 49, 49, 57, 49, 49}},
        {"dp_Filterung_FFK", {65, 54, 54, 65, 54, 54}},
        {"dp_ZUL_Max_Optionen", {73, 405, 366, 73, 405, 366}},
        {"ke-Wert", {2.2, 3, 3, 2.2, 3, 3}},
        {"Pel_Steuerung", {80, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", {537, 946, 946, 537, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", {953, 1674, 1674, 953, 1674, 1674}},
        {"Lp_ZUL_Nom", {60, 60, 60, 60, 60, 60}},
        {"ED_SD", {3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", {0.02, 0.03, 0.03, 0.02, 0.03, 0.03}},
        {"Anschlussleistung", {1.9, 3.6, 3.6, 1.9, 3.6, 3.6}},
        {"Stromaufnahme_max", {3, 5.9, 5.9, 3, 5.9, 5.9}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {233, 329, 340, 233, 329, 340}},
        {"G_FK", {20, 24, 24, 20, 24, 24}},
        {"G_FFK", {10, 13, 13, 10, 13, 13}},
        {"G_SD", {15, 20, 20, 15, 20, 20}},
        {"Wasserinhalt_Register", {7.9, 12.4, 19.2, 7.9, 12.4, 19.2}},
        {"Wandabstand_max", {12, 15, 15, 12, 15, 15}},
        {"Wandabstand_min", {6, 7, 7, 6, 7, 7}},
        {"Geraeteabstand_max", {23, 31, 31, 23, 31, 31}},
        {"Geraeteabstand_min", {12, 14, 14, 12, 14, 14}},
        {"Wandabstand_max_NK", {15, 20, 20, 15, 20, 20}},
        {"Wandabstand_min_NK", {6, 7, 7, 6, 7, 7}},
        {"Geraeteabstand_max_NK", {30, 41, 41, 30, 41, 41}},
        {"Geraeteabstand_min_NK", {12, 14, 14, 12, 14, 14}},
        {"Lf_Filter", {2, 2, 2, 2, 2, 2}}
    }

    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed1),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)
    }

    ''' <summary>
    ''' Index2 (the fan speed) and ValueDbl come from CFDataTopVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        Dim nIndex As Integer
        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then Return oEntry.nIndex
        Next
        Return -1
    End Function
End Class
