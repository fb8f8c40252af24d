''' <summary>
''' Technical data of the SH units: sizes 6 and 9, register types A to C, Speed2 only. Placeholder
''' values, not product data: the source holds no data for these units, so every value is taken from
''' CFDataCH for the same size and register. The keys of the size 9 adiabatic path have no sibling:
''' V_Nenn_Kuehlen and Pel_ZUL_Nom_Kuehlen repeat V_Nenn and Pel_ZUL_Nom, and Gerippte_Oberflaeche
''' is the media area at which the evaporative cooler runs at its design load.
''' </summary>
Public Class CFDataSH : Inherits CFDataTopVent
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"SH-6A", "SH-6B", "SH-6C", "SH-9A", "SH-9B", "SH-9C"}},
        {"V_Nenn", {6000, 6000, 6000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.628, 0.628, 0.628}},
        {"V_min", {3100, 3100, 3100, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", {825, 864, 943, 1524, 1588, 1720}},
        {"dp_SD", {0, 0, 0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", {360, 340, 300, 190, 170, 130}},
        {"ke-Wert", {2.07, 2.07, 2.07, 3.5, 3.5, 3.5}},
        {"Pel_Steuerung", {50, 50, 50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", {537, 537, 537, 946, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", {953, 953, 953, 1674, 1674, 1674}},
        {"Schalldruck_Aussenluft", {42, 42, 42, 45, 45, 45}},
        {"Lp_ZUL_Nom", {55, 55, 55, 58, 58, 58}},
        {"ED_SD", {3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", {0.0063, 0.0063, 0.0063, 0.015, 0.015, 0.015}},
        {"Anschlussleistung", {2.23, 2.23, 2.23, 3.33, 3.33, 3.33}},
        {"Stromaufnahme_max", {4.17, 4.17, 4.17, 5.87, 5.87, 5.87}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {610, 609, 616, 779, 778, 791}},
        {"G_SD", {20, 20, 20, 20, 20, 20}},
        {"G_MehrGewicht_V3", {85, 85, 85, 101, 101, 101}},
        {"G_Hydraulik_V3", {13.5, 13.5, 13.5, 15.3, 15.3, 15.3}},
        {"Wasserinhalt_Register", {4.6, 4.6, 7.9, 7.4, 7.4, 12.4}},
        {"Wandabstand_max", {12, 12, 12, 15, 15, 15}},
        {"Wandabstand_min", {6, 6, 6, 7, 7, 7}},
        {"Geraeteabstand_max", {23, 23, 23, 31, 31, 31}},
        {"Geraeteabstand_min", {12, 12, 12, 14, 14, 14}},
        {"Wandabstand_max_NK", {15, 15, 15, 20, 20, 20}},
        {"Wandabstand_min_NK", {6, 6, 6, 7, 7, 7}},
        {"Geraeteabstand_max_NK", {30, 30, 30, 41, 41, 41}},
        {"Geraeteabstand_min_NK", {12, 12, 12, 14, 14, 14}},
        {"f_Hydraulik_Heizen", {1.2, 1.2, 1.2, 1.3, 1.3, 1.4}},
        {"dp_Hydraulik_Heizen", {23, 23, 23, 23, 23, 23}},
        {"V_Nenn_Kuehlen", {6000, 6000, 6000, 9000, 9000, 9000}},
        {"Gerippte_Oberflaeche", {0.74, 0.74, 0.74, 1.11, 1.11, 1.11}},
        {"Pel_ZUL_Nom_Kuehlen", {825, 864, 943, 1524, 1588, 1720}}
    }

    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)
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
