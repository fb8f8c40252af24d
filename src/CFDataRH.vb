''' <summary>
''' Technical data of the RH units (heat recovery RX; 6B, 6C, 9B, 9C, 9D). Placeholder values, not
''' product data: the source holds no data for these units, so every value is taken from CFDataRHC
''' for the same size and heating register (second register C), and the water content from RHC's
''' heating register.
''' </summary>
Public Class CFDataRH : Inherits CFDataRoofVent
    ''' <summary>
    ''' As in CFDataRC, the register type selects the column; RH adds register B for both sizes.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp)
    End Sub

    ''' <summary>
    ''' Five columns in the order 6B, 6C, 9B, 9C, 9D. Within a size only the register-dependent
    ''' values differ: Pel_Nom_ges, Pel_ZUL_Nom, dp_ZUL_Max_Optionen, G_Gesamt and
    ''' Wasserinhalt_Register. The B columns hold the same numbers as CFDataR's column for that
    ''' size, except that CFDataR has no water content, and the C and D columns repeat CFDataRC.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {NameOf(Gtyp), {"RH-6B-RX", "RH-6C-RX", "RH-9B-RX", "RH-9C-RX", "RH-9D-RX"}},
        {NameOf(V_Nenn), {5500, 5500, 8000, 8000, 8000}},
        {NameOf(Ausblasdurchmesser), {0.5, 0.5, 0.628, 0.628, 0.628}},
        {NameOf(V_min), {3100, 3100, 5000, 5000, 5000}},
        {NameOf(RWZ_Nom), {0.77, 0.77, 0.78, 0.78, 0.78}},
        {NameOf(RWZ_Ref), {0.75, 0.75, 0.75, 0.75, 0.75}},
        {NameOf(Pel_Nom_ges), {2.22, 2.28, 3.44, 3.58, 3.69}},
        {NameOf(Pel_ZUL_Nom), {1183, 1251, 1844, 1990, 2100}},
        {NameOf(dp_SD_AUL), {10, 10, 10, 10, 10}},
        {NameOf(dp_SD_ZUL), {22, 22, 26, 26, 26}},
        {NameOf(dp_ZUL_Max_Optionen), {80, 50, 170, 130, 100}},
        {NameOf(Pel_FOL_Nom), {1032, 1032, 1594, 1594, 1594}},
        {NameOf(dp_SD_ABL), {0, 0, 0, 0, 0}},
        {NameOf(dp_SD_FOL), {50, 50, 53, 53, 53}},
        {NameOf(dp_FOL_Max_Optionen), {190, 190, 300, 300, 300}},
        {NameOf(ke), {2.2, 2.2, 3.8, 3.8, 3.8}},
        {NameOf(Pel_reg), {50, 50, 50, 50, 50}},
        {NameOf(BeaufschlagteFlaeche_Nom), {480, 480, 797, 797, 797}},
        {NameOf(Lp_AUL_Nom), {44, 44, 44, 44, 44}},
        {NameOf(ED_SD_AUL), {3, 3, 3, 3, 3}},
        {NameOf(Lp_ABL_Nom), {44, 44, 42, 42, 42}},
        {NameOf(ED_SD_ABL), {2, 2, 2, 2, 2}},
        {NameOf(Lp_ZUL_Nom), {51, 51, 51, 51, 51}},
        {NameOf(ED_SD_ZUL), {15, 15, 15, 15, 15}},
        {NameOf(Lp_FOL_Nom), {56, 56, 55, 55, 55}},
        {NameOf(ED_SD_FOL), {11, 11, 11, 11, 11}},
        {NameOf(kp_ZUL), {0.0105, 0.0105, 0.0167, 0.0167, 0.0167}},
        {NameOf(kp_FOL), {0.0105, 0.0105, 0.0167, 0.0167, 0.0167}},
        {NameOf(Anschlussleistung), {4.6, 4.6, 8.6, 8.6, 8.6}},
        {NameOf(Stromaufnahme_max), {7.9, 7.9, 14.5, 14.5, 14.5}},
        {NameOf(Spannung), {"3x400", "3x400", "3x400", "3x400", "3x400"}},
        {NameOf(Frequenz), {50, 50, 50, 50, 50}},
        {NameOf(G_Gesamt), {912, 919, 1196, 1206, 1225}},
        {NameOf(G_SD_aussen), {82, 82, 110, 110, 110}},
        {NameOf(G_SD_innen), {53, 53, 80, 80, 80}},
        {NameOf(Wasserinhalt_Register), {4.6, 7.6, 7.4, 11.7, 18.1}},
        {NameOf(Wandabstand_max), {11, 11, 14, 14, 14}},
        {NameOf(Wandabstand_min), {6, 6, 7, 7, 7}},
        {NameOf(Geraeteabstand_max), {22, 22, 28, 28, 28}},
        {NameOf(Geraeteabstand_min), {11, 11, 13, 13, 13}}
    }

    ''' <summary>
    ''' Indexes run size first, then register: B and C for size 6, and B, C and D for size 9. Size 6
    ''' with TYP_D has no column.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_B),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_C),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_B),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_C),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_D)
    }

    ''' <summary>
    ''' Index2 (always -1) and ValueDbl come from CFDataRoofVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        Dim nIndex As Integer
        Try
            ' For GROESSE_6, GROESSE_RX and TYP_C this gives 1, so Pel_Nom_ges reads 2.28 and
            ' Wasserinhalt_Register reads 7.6, where TYP_B (column 0) gives 2.22 and 4.6.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Any lookup failure, whether a -1 index or an unknown key, is reported as a plain
            ' Exception with the value name and index in its message.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        ' Compares size, heat recovery and register on each entry; the first full match returns,
        ' and -1 means no column.
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRWZahl = i_eRWZahl And oEntry.eRegisterTyp = i_eRegisterTyp Then Return oEntry.nIndex
        Next
        Return -1
    End Function
End Class
