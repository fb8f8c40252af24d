''' <summary>
''' Technical data of the R units (sizes 6 and 9, heat recovery RX, no register). Placeholder
''' values, not product data: the source holds no data for these units, so every value is taken from
''' CFDataRHC for the same size (its first column, RHC-6BC-RX and RHC-9BC-RX).
''' </summary>
Public Class CFDataR : Inherits CFDataRoofVent
    ''' <summary>
    ''' Takes no register type; the data has one column per size, all for heat recovery RX.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl)
        MyBase.New(i_nGeraeteGroesse, i_nRWZahl)
    End Sub

    ''' <summary>
    ''' Keys are built with NameOf, so each equals the name of the member it refers to, such as
    ''' "V_Nenn". Renaming that member renames the key, and callers that still pass the old string
    ''' get the wrapped KeyNotFoundException. There is no Wasserinhalt_Register key here, unlike
    ''' CFDataRC and CFDataRH.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {NameOf(Gtyp), {"R-6-RX", "R-9-RX"}},
        {NameOf(V_Nenn), {5500, 8000}},
        {NameOf(Ausblasdurchmesser), {0.5, 0.628}},
        {NameOf(V_min), {3100, 5000}},
        {NameOf(RWZ_Nom), {0.77, 0.78}},
        {NameOf(RWZ_Ref), {0.75, 0.75}},
        {NameOf(Pel_Nom_ges), {2.22, 3.44}},
        {NameOf(Pel_ZUL_Nom), {1183, 1844}},
        {NameOf(dp_SD_AUL), {10, 10}},
        {NameOf(dp_SD_ZUL), {22, 26}},
        {NameOf(dp_ZUL_Max_Optionen), {80, 170}},
        {NameOf(Pel_FOL_Nom), {1032, 1594}},
        {NameOf(dp_SD_ABL), {0, 0}},
        {NameOf(dp_SD_FOL), {50, 53}},
        {NameOf(dp_FOL_Max_Optionen), {190, 300}},
        {NameOf(ke), {2.2, 3.8}},
        {NameOf(Pel_reg), {50, 50}},
        {NameOf(BeaufschlagteFlaeche_Nom), {480, 797}},
        {NameOf(Lp_AUL_Nom), {44, 44}},
        {NameOf(ED_SD_AUL), {3, 3}},
        {NameOf(Lp_ABL_Nom), {44, 42}},
        {NameOf(ED_SD_ABL), {2, 2}},
        {NameOf(Lp_ZUL_Nom), {51, 51}},
        {NameOf(ED_SD_ZUL), {15, 15}},
        {NameOf(Lp_FOL_Nom), {56, 55}},
        {NameOf(ED_SD_FOL), {11, 11}},
        {NameOf(kp_ZUL), {0.0105, 0.0167}},
        {NameOf(kp_FOL), {0.0105, 0.0167}},
        {NameOf(Anschlussleistung), {4.6, 8.6}},
        {NameOf(Stromaufnahme_max), {7.9, 14.5}},
        {NameOf(Spannung), {"3x400", "3x400"}},
        {NameOf(Frequenz), {50, 50}},
        {NameOf(G_Gesamt), {912, 1196}},
        {NameOf(G_SD_aussen), {82, 110}},
        {NameOf(G_SD_innen), {53, 80}},
        {NameOf(Wandabstand_max), {11, 14}},
        {NameOf(Wandabstand_min), {6, 7}},
        {NameOf(Geraeteabstand_max), {22, 28}},
        {NameOf(Geraeteabstand_min), {11, 13}}
    }

    ''' <summary>
    ''' The register is stored as NONE, but GetIndex never compares it, so only size and RX decide
    ''' the column.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.NONE),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.NONE)
    }

    ''' <summary>
    ''' Index2 (always -1) and ValueDbl come from CFDataRoofVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        Dim nIndex As Integer
        Try
            ' For GROESSE_9 with GROESSE_RX this gives 1, so V_Nenn reads 8000 and G_Gesamt reads
            ' 1196. Any other heat recovery value gives -1, and the array access throws.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRWZahl)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl) As Integer
        ' Size and heat recovery value must both match; the first match wins, and -1 means no
        ' column.
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRWZahl = i_eRWZahl Then Return oEntry.nIndex
        Next
        Return -1
    End Function
End Class
