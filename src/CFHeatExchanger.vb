' Provides heat-pump performance lookups and a heating register with fixed results. CFRegisterWP
' picks one of six tabulated heat-pump models from the unit's type enum. It keeps per-model
' outdoor-temperature limits and five value tables in WPTABLES. It answers heating output, heating
' power input, cooling output and cooling power input by rounding and clamping the outdoor and
' register-inlet temperatures, then turning the outdoor value into a row key and the inlet value
' into a column index. The constructor must set m_eWPTyp before any lookup, since every lookup
' reads WPTABLES(m_eWPTyp). CFRegisterR overrides the heating register's value getters with 0 and
' writes a fixed set of results in Calculate.
Imports BaseDataDefinitions

Partial Public Class CFRegisterWP : Inherits CFRegisterBase

    ''' <summary>
    ''' There is one entry per EWPTyp member, so WPTABLES(m_eWPTyp) finds a table for every value
    ''' the constructors assign. The CTableMinMax arguments follow its constructor order as min/max
    ''' pairs: heating output, heating input, cooling output, cooling input, EER. The VRF models
    ''' clamp heating outdoor temperatures to -25..15 and cooling to -5..48. The LG models use
    ''' -30..15 and 10..52.
    ''' </summary>
    Public WPTABLES As New Dictionary(Of EWPTyp, CWPTable) _
        From {
        {EWPTyp.VRF33,
         New CWPTable("VRF33", New CTableMinMax(-25, 15, -25, 15, -5, 48, -5, 48, 10, 39), dicHeizleistung_VRF33,
                        dicLeistungsaufnahmeHeizen_VRF33, dicKuehlleistung_VRF33, dicLeistungsaufnahmeKuehlen_VRF33,
                        dicEERKuehlen_VRF33)},
        {EWPTyp.VRF40,
         New CWPTable("VRF40", New CTableMinMax(-25, 15, -25, 15, -5, 48, -5, 48, 10, 39), dicHeizleistung_VRF40,
                        dicLeistungsaufnahmeHeizen_VRF40, dicKuehlleistung_VRF40, dicLeistungsaufnahmeKuehlen_VRF40,
                        dicEERKuehlen_VRF40)},
        {EWPTyp.VRF67,
         New CWPTable("VRF67", New CTableMinMax(-25, 15, -25, 15, -5, 48, -5, 48, 10, 39), dicHeizleistung_VRF67,
                        dicLeistungsaufnahmeHeizen_VRF67, dicKuehlleistung_VRF67, dicLeistungsaufnahmeKuehlen_VRF67,
                        dicEERKuehlen_VRF67)},
        {EWPTyp.LG33,
         New CWPTable("LG33", New CTableMinMax(-30, 15, -30, 15, 10, 52, 10, 52, 10, 39), dicHeizleistung_LG33,
                        dicLeistungsaufnahmeHeizen_LG33, dicKuehlleistung_LG33, dicLeistungsaufnahmeKuehlen_LG33,
                        dicEERKuehlen_LG33)},
        {EWPTyp.LG40,
         New CWPTable("LG40", New CTableMinMax(-30, 15, -30, 15, 10, 52, 10, 52, 10, 39), dicHeizleistung_LG40,
                        dicLeistungsaufnahmeHeizen_LG40, dicKuehlleistung_LG40, dicLeistungsaufnahmeKuehlen_LG40,
                        dicEERKuehlen_LG40)},
        {EWPTyp.LG56,
         New CWPTable("LG56", New CTableMinMax(-30, 15, -30, 15, 10, 52, 10, 52, 10, 39), dicHeizleistung_LG56,
                        dicLeistungsaufnahmeHeizen_LG56, dicKuehlleistung_LG56, dicLeistungsaufnahmeKuehlen_LG56,
                        dicEERKuehlen_LG56)}
    }

    ''' <summary>
    ''' Inclusive outdoor-temperature bounds, in whole degrees, for each table of one model; the
    ''' lookup methods clamp the rounded outdoor temperature to these before building a row key.
    ''' </summary>
    Public Class CTableMinMax
        ''' <summary>
        ''' GetT_Aussen_Heizen uses this as the lower clamp for both heating lookups.
        ''' </summary>
        Friend ReadOnly Property Ta_Min_HeizLeistung As Integer

        ''' <summary>
        ''' Upper clamp paired with Ta_Min_HeizLeistung in GetT_Aussen_Heizen.
        ''' </summary>
        Friend ReadOnly _
            Property Ta_Max_HeizLeistung _
            As Integer

        ''' <summary>
        ''' LeistungsaufnahmeHeizen clamps through GetT_Aussen_Heizen, which reads the HeizLeistung
        ''' pair rather than this one.
        ''' </summary>
        Friend ReadOnly _
            Property Ta_Min_LeistungsaufnahmeHeizen _
            As Integer

        Friend ReadOnly _
            Property Ta_Max_LeistungsaufnahmeHeizen _
            As Integer

        ''' <summary>
        ''' GetT_Aussen_Kuehlen uses this as the lower clamp for both cooling lookups.
        ''' </summary>
        Friend ReadOnly _
            Property Ta_Min_KuehlLeistung _
            As Integer

        ''' <summary>
        ''' Upper clamp paired with Ta_Min_KuehlLeistung in GetT_Aussen_Kuehlen.
        ''' </summary>
        Friend ReadOnly _
            Property Ta_Max_KuehlLeistung _
            As Integer

        ''' <summary>
        ''' LeistungsaufnahmeKuehlen clamps through GetT_Aussen_Kuehlen, which reads the
        ''' KuehlLeistung pair rather than this one.
        ''' </summary>
        Friend ReadOnly _
            Property Ta_Min_LeistungsaufnahmeKuehlen _
            As Integer

        Friend ReadOnly _
            Property Ta_Max_LeistungsaufnahmeKuehlen _
            As Integer

        ''' <summary>
        ''' All six models in WPTABLES give 10..39 for this pair.
        ''' </summary>
        Friend ReadOnly Property Ta_Min_EERKuehlen As Integer

        Friend ReadOnly Property Ta_Max_EERKuehlen As Integer

        ''' <summary>
        ''' Each argument is stored unchanged. A minimum above its maximum would make the clamps
        ''' return the maximum for every input, since the minimum is applied first and then
        ''' overridden by the maximum check.
        ''' </summary>
        Public Sub New(
         i_nTa_Min_HeizLeistung As Integer,
         i_nTa_Max_HeizLeistung As Integer,
         i_nTa_Min_LeistungsaufnahmeHeizen As Integer,
         i_nTa_Max_LeistungsaufnahmeHeizen As Integer,
         i_nTa_Min_KuehlLeistung As Integer,
         i_nTa_Max_KuehlLeistung As Integer,
         i_nTa_Min_LeistungsaufnahmeKuehlen As Integer,
         i_nTa_Max_LeistungsaufnahmeKuehlen As Integer,
         i_nTa_Min_EERKuehlen As Integer,
         i_nTa_Max_EERKuehlen As Integer)

            _Ta_Min_HeizLeistung = i_nTa_Min_HeizLeistung
            _Ta_Max_HeizLeistung = i_nTa_Max_HeizLeistung
            _Ta_Min_LeistungsaufnahmeHeizen = i_nTa_Min_LeistungsaufnahmeHeizen
            _Ta_Max_LeistungsaufnahmeHeizen = i_nTa_Max_LeistungsaufnahmeHeizen
            _Ta_Min_KuehlLeistung = i_nTa_Min_KuehlLeistung
            _Ta_Max_KuehlLeistung = i_nTa_Max_KuehlLeistung
            _Ta_Min_LeistungsaufnahmeKuehlen = i_nTa_Min_LeistungsaufnahmeKuehlen
            _Ta_Max_LeistungsaufnahmeKuehlen = i_nTa_Max_LeistungsaufnahmeKuehlen
            _Ta_Min_EERKuehlen = i_nTa_Min_EERKuehlen
            _Ta_Max_EERKuehlen = i_nTa_Max_EERKuehlen

        End Sub
    End Class

    ''' <summary>
    ''' Bundles one model's name, its temperature limits and its five value tables. The lookups
    ''' index these tables with a row key from GetKey and a zero-based column derived from the
    ''' register-inlet temperature.
    ''' </summary>
    Public Class CWPTable
        ''' <summary>
        ''' Model label as given in WPTABLES, e.g. "VRF33".
        ''' </summary>
        Friend ReadOnly Property WPType As String
        Friend ReadOnly _
            Property MinMax _
            As CTableMinMax
        Friend ReadOnly Property HeizLeistung As CDictDblArray
        Friend ReadOnly Property LeistunsaufnahmeHeizen As CDictDblArray
        Friend ReadOnly Property KuehlLeistung As CDictDblArray
        Friend ReadOnly Property LeistunsaufnahmeKuehlen As CDictDblArray
        Friend ReadOnly Property EERKuehlen As CDictDblArray

        ''' <summary>
        ''' Assigns each argument to the matching read-only backing field; nothing is validated
        ''' here.
        ''' </summary>
        Public Sub New(
         i_strWPType As String,
         i_oMinMax As CTableMinMax,
         i_dicHeizLeistung As CDictDblArray,
         i_dicLeistunsaufnahmeHeizen As CDictDblArray,
         i_dicKuehlLeistung As CDictDblArray,
         i_dicLeistunsaufnahmeKuehlen As CDictDblArray,
         i_dicEERKuehlen As CDictDblArray)
            _WPType = i_strWPType
            _MinMax = i_oMinMax
            _HeizLeistung = i_dicHeizLeistung
            _LeistunsaufnahmeHeizen = i_dicLeistunsaufnahmeHeizen
            _KuehlLeistung = i_dicKuehlLeistung
            _LeistunsaufnahmeKuehlen = i_dicLeistunsaufnahmeKuehlen
            _EERKuehlen = i_dicEERKuehlen
        End Sub
    End Class

    ''' <summary>
    ''' Internal model keys for WPTABLES; the two constructors translate the roof-unit and top-unit
    ''' type enums into these.
    ''' </summary>
    Public Enum EWPTyp
        VRF33
        VRF40
        VRF67
        LG33
        LG40
        LG56
    End Enum

    ''' <summary>
    ''' Maps a roof-unit heat-pump type to a table model. TYP_P_BG6 and TYP_P_BG9 both map to LG40,
    ''' and TYP_Q_BG9 and TYP_SH33_BG6 both map to LG33. Any other value matches no Case, so
    ''' m_eWPTyp keeps whatever it already held.
    ''' </summary>
    Public Sub New(
        i_dicResults As CDictObject,
        i_oData As IData,
        i_eWPTyp As CFDataRoofVent.EWPTyp)
        ' The base constructor runs before the model is chosen.
        MyBase.New(i_dicResults, i_oData)

        Select Case i_eWPTyp
            Case CFDataRoofVent.EWPTyp.TYP_J
                m_eWPTyp = EWPTyp.VRF33
            Case CFDataRoofVent.EWPTyp.TYP_L
                m_eWPTyp = EWPTyp.VRF40
            Case CFDataRoofVent.EWPTyp.TYP_N
                m_eWPTyp = EWPTyp.VRF67
            Case CFDataRoofVent.EWPTyp.TYP_P_BG6
                m_eWPTyp = EWPTyp.LG40
            Case CFDataRoofVent.EWPTyp.TYP_P_BG9
                m_eWPTyp = EWPTyp.LG40
            Case CFDataRoofVent.EWPTyp.TYP_Q_BG9
                m_eWPTyp = EWPTyp.LG33
            Case CFDataRoofVent.EWPTyp.TYP_SH33_BG6
                m_eWPTyp = EWPTyp.LG33
            Case CFDataRoofVent.EWPTyp.TYP_SH56_BG9
                m_eWPTyp = EWPTyp.LG56
        End Select

    End Sub

    ''' <summary>
    ''' Same mapping as the roof-unit constructor, applied to the top-unit type enum; the two Select
    ''' blocks must be kept in step when types are added.
    ''' </summary>
    Public Sub New(
        i_dicResults As CDictObject,
        i_oData As IData,
        i_eWPTyp As CFDataTopVent.EWPTyp)
        MyBase.New(i_dicResults, i_oData)

        Select Case i_eWPTyp
            Case CFDataTopVent.EWPTyp.TYP_J
                m_eWPTyp = EWPTyp.VRF33
            Case CFDataTopVent.EWPTyp.TYP_L
                m_eWPTyp = EWPTyp.VRF40
            Case CFDataTopVent.EWPTyp.TYP_N
                m_eWPTyp = EWPTyp.VRF67
            Case CFDataTopVent.EWPTyp.TYP_P_BG6
                m_eWPTyp = EWPTyp.LG40
            Case CFDataTopVent.EWPTyp.TYP_P_BG9
                m_eWPTyp = EWPTyp.LG40
            Case CFDataTopVent.EWPTyp.TYP_Q_BG9
                m_eWPTyp = EWPTyp.LG33
            Case CFDataTopVent.EWPTyp.TYP_SH33_BG6
                m_eWPTyp = EWPTyp.LG33
            Case CFDataTopVent.EWPTyp.TYP_SH56_BG9
                m_eWPTyp = EWPTyp.LG56
        End Select

    End Sub

    ''' <summary>
    ''' Builds the row key for the value tables. D2 pads the digits to two places and keeps the
    ''' sign, so -5 gives "-05" and -25 gives "-25". Non-negative values get a leading space
    ''' instead, so 4 gives " 04" and 15 gives " 15". Every key within the clamped ranges is
    ''' therefore three characters wide.
    ''' </summary>
    Public Function GetKey(i_nT_Aussen As Integer) As String

        If i_nT_Aussen < 0 Then
            Return String.Format("{0:D2}", i_nT_Aussen)
        End If
        ' The leading space takes the place of the minus sign, so positive keys have the same
        ' width as negative ones.
        Return String.Format(" {0:D2}", i_nT_Aussen)

    End Function

    ''' <summary>
    ''' Rounds to whole degrees with Math.Round's default to-even rule, so 2.5 gives 2 and 3.5 gives
    ''' 4. It then clamps to the model's heating-output limits. For a VRF model, -30.2 rounds to -30
    ''' and clamps to -25, and 17 clamps to 15.
    ''' </summary>
    Public Function GetT_Aussen_Heizen(i_dblT_Aussen As Double) As Integer

        Dim nT_Aussen As Integer = CInt(Math.Round(i_dblT_Aussen, 0))
        Dim oTable As CWPTable = WPTABLES(m_eWPTyp)

        If nT_Aussen < oTable.MinMax.Ta_Min_HeizLeistung Then
            nT_Aussen = oTable.MinMax.Ta_Min_HeizLeistung
        End If
        If nT_Aussen > oTable.MinMax.Ta_Max_HeizLeistung Then
            nT_Aussen = oTable.MinMax.Ta_Max_HeizLeistung
        End If

        Return nT_Aussen

    End Function

    ''' <summary>
    ''' Rounds the same way as GetT_Aussen_Heizen, then clamps between
    ''' INDEX_HEATING_MIN_T_IN_REGISTER_WP and 24 for every model. The caller subtracts that minimum
    ''' to get the column, so columns run from 0 to 24 minus the minimum.
    ''' </summary>
    Public Function GetT_In_Register_WP_Heizen(i_dblT_In_Register_WP As Double) As Integer

        Dim nT_In_Register_WP As Integer = CInt(Math.Round(i_dblT_In_Register_WP, 0))

        If nT_In_Register_WP < INDEX_HEATING_MIN_T_IN_REGISTER_WP Then
            nT_In_Register_WP = INDEX_HEATING_MIN_T_IN_REGISTER_WP
        End If

        ' The ceiling of 24 is fixed here and is not taken from CTableMinMax.
        If nT_In_Register_WP > 24 Then
            nT_In_Register_WP = 24
        End If

        Return nT_In_Register_WP

    End Function

    ''' <summary>
    ''' Cooling counterpart of GetT_Aussen_Heizen, clamping to the KuehlLeistung pair. For an LG
    ''' model, 8.7 rounds to 9, clamps to 10 and later gives key " 10".
    ''' </summary>
    Public Function GetT_Aussen_Kuehlen(i_dblT_Aussen As Double) As Integer

        Dim nT_Aussen As Integer = CInt(Math.Round(i_dblT_Aussen, 0))
        Dim oTable As CWPTable = WPTABLES(m_eWPTyp)

        If nT_Aussen < oTable.MinMax.Ta_Min_KuehlLeistung Then
            nT_Aussen = oTable.MinMax.Ta_Min_KuehlLeistung
        End If
        If nT_Aussen > oTable.MinMax.Ta_Max_KuehlLeistung Then
            nT_Aussen = oTable.MinMax.Ta_Max_KuehlLeistung
        End If

        Return nT_Aussen

    End Function

    ''' <summary>
    ''' Cooling counterpart of GetT_In_Register_WP_Heizen. INDEX_COOLING_MIN_T_IN_REGISTER_WP is
    ''' both the floor and the column origin; the ceiling stays 24.
    ''' </summary>
    Public Function GetT_In_Register_WP_Kuehlen(i_dblT_In_Register_WP As Double) As Integer

        Dim nT_In_Register_WP As Integer = CInt(Math.Round(i_dblT_In_Register_WP, 0))

        If nT_In_Register_WP < INDEX_COOLING_MIN_T_IN_REGISTER_WP Then
            nT_In_Register_WP = INDEX_COOLING_MIN_T_IN_REGISTER_WP
        End If

        If nT_In_Register_WP > 24 Then
            nT_In_Register_WP = 24
        End If

        Return nT_In_Register_WP

    End Function

    ''' <summary>
    ''' Heating output for an outdoor and a register-inlet temperature. Both are rounded and
    ''' clamped; the outdoor value becomes the row key and the inlet value becomes a column offset.
    ''' Nothing is interpolated, so outdoor inputs of 3.4 and 3.6 read rows " 03" and " 04".
    ''' </summary>
    Public Function Heizleistung(
     i_dblT_Aussen As Double, i_dblT_In_Register_WP As Double) As Double

        Dim nT_Aussen As Integer = GetT_Aussen_Heizen(i_dblT_Aussen)
        Dim nT_In_Register_WP As Integer = GetT_In_Register_WP_Heizen(i_dblT_In_Register_WP)

        If _
         nT_Aussen = Integer.MinValue Or nT_Aussen = Integer.MinValue _
         Or nT_In_Register_WP = Integer.MinValue Or nT_In_Register_WP = Integer.MaxValue Then

            Return Double.NaN

        End If

        Dim strKey As String = GetKey(nT_Aussen)
        ' An inlet temperature at the clamp floor reads column 0, and each further degree moves
        ' one column right.
        Dim nIndex As Integer = nT_In_Register_WP - INDEX_HEATING_MIN_T_IN_REGISTER_WP

        ' The result is the stored cell value, returned as CDictDblArray.Value yields it for this
        ' key and column.
        Return WPTABLES(m_eWPTyp).HeizLeistung.Value(strKey, nIndex)

    End Function

    ''' <summary>
    ''' Heating power input, built like Heizleistung with the same clamps, key and column but read
    ''' from LeistunsaufnahmeHeizen. The two heating results for one input pair therefore come from
    ''' the same cell position.
    ''' </summary>
    Public Function LeistungsaufnahmeHeizen(
     i_dblT_Aussen As Double, i_dblT_In_Register_WP As Double) As Double

        Dim nT_Aussen As Integer = GetT_Aussen_Heizen(i_dblT_Aussen)
        Dim nT_In_Register_WP As Integer = GetT_In_Register_WP_Heizen(i_dblT_In_Register_WP)

        If _
         nT_Aussen = Integer.MinValue Or nT_Aussen = Integer.MinValue _
         Or nT_In_Register_WP = Integer.MinValue Or nT_In_Register_WP = Integer.MaxValue Then

            Return Double.NaN

        End If

        Dim strKey As String = GetKey(nT_Aussen)
        Dim nIndex As Integer = nT_In_Register_WP - INDEX_HEATING_MIN_T_IN_REGISTER_WP

        Return WPTABLES(m_eWPTyp).LeistunsaufnahmeHeizen.Value(strKey, nIndex)

    End Function

    ''' <summary>
    ''' Cooling output, using the cooling clamps for both temperatures and a column offset from
    ''' INDEX_COOLING_MIN_T_IN_REGISTER_WP, read from KuehlLeistung.
    ''' </summary>
    Public Function Kuehlleistung(
     i_dblT_Aussen As Double, i_dblT_In_Register_WP As Double) As Double

        Dim nT_Aussen As Integer = GetT_Aussen_Kuehlen(i_dblT_Aussen)
        Dim nT_In_Register_WP As Integer = GetT_In_Register_WP_Kuehlen(i_dblT_In_Register_WP)

        If _
         nT_Aussen = Integer.MinValue Or nT_Aussen = Integer.MinValue _
         Or nT_In_Register_WP = Integer.MinValue Or nT_In_Register_WP = Integer.MaxValue Then

            Return Double.NaN

        End If

        Dim strKey As String = GetKey(nT_Aussen)
        ' The cooling floor is the column origin here, so a column number means a different inlet
        ' temperature than in the heating tables whenever the two floors differ.
        Dim nIndex As Integer = nT_In_Register_WP - INDEX_COOLING_MIN_T_IN_REGISTER_WP

        Return WPTABLES(m_eWPTyp).KuehlLeistung.Value(strKey, nIndex)

    End Function

    ''' <summary>
    ''' Cooling power input, taken from the same cell position as Kuehlleistung for the same inputs
    ''' but read from LeistunsaufnahmeKuehlen.
    ''' </summary>
    Public Function LeistungsaufnahmeKuehlen(
     i_dblT_Aussen As Double, i_dblT_In_Register_WP As Double) As Double

        Dim nT_Aussen As Integer = GetT_Aussen_Kuehlen(i_dblT_Aussen)
        Dim nT_In_Register_WP As Integer = GetT_In_Register_WP_Kuehlen(i_dblT_In_Register_WP)

        If _
         nT_Aussen = Integer.MinValue Or nT_Aussen = Integer.MinValue _
         Or nT_In_Register_WP = Integer.MinValue Or nT_In_Register_WP = Integer.MaxValue Then

            Return Double.NaN

        End If

        Dim strKey As String = GetKey(nT_Aussen)
        Dim nIndex As Integer = nT_In_Register_WP - INDEX_COOLING_MIN_T_IN_REGISTER_WP

        Return WPTABLES(m_eWPTyp).LeistunsaufnahmeKuehlen.Value(strKey, nIndex)

    End Function

End Class


''' <summary>
''' A heating register whose value getters all return 0. Its Calculate writes supply temperature,
''' heating output, water quantity and pressure drop without any table lookup.
''' </summary>
Public Class CFRegisterR : Inherits CFRegisterHeating

    Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl

    ''' <summary>
    ''' The base constructor takes the results dictionary and data first; the size and
    ''' recovery-number settings are then stored for this class and its subclasses.
    ''' </summary>
    Public Sub New(
        i_dicResults As CDictObject,
        i_oData As IData,
        i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen,
        i_eRWZahl As CFDataRoofVent.ERueckwaermzahl)

        MyBase.New(i_dicResults, i_oData)

        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRWZahl = i_eRWZahl

    End Sub

    ''' <summary>
    ''' Returns 0 for any key, as do the condensate and water pressure-drop getters below.
    ''' </summary>
    Protected Overrides Function GetValueZuluftTemperatur(i_strKey As String) As Double

        Return 0

    End Function

    Protected Overrides Function GetValueKondensatMenge(i_strKey As String) As Double

        Return 0

    End Function

    Protected Overrides Function GetValueDruckverlustWasser(i_strKey As String) As Double

        Return 0

    End Function

    ''' <summary>
    ''' Writes fixed results under the keys the caller supplies. Supply temperature equals
    ''' T_ZuluftPWT_Heizen, heating output is 0, and water quantity and pressure drop are NaN. For
    ''' example, with T_ZuluftPWT_Heizen at 18.5, the value 18.5 is stored under i_strT_Zuluft.
    ''' </summary>
    Public Overrides Sub Calculate(
     V_Nenn As Double,
     T_ZuluftPWT_Heizen As Double,
     T_Vorlauf As Double,
     T_Ruecklauf As Double,
     T_Raum_Heizen As Double,
     Medium As CCommon.EMedium,
     Volumenstrom As Double,
     Luftvolumenfaktor As Double,
     i_strT_Zuluft As String,
     i_strHeizleistung As String,
     i_strWassermenge_Heizen As String,
     i_strDruckverlust_Heizen As String)

        ' The supply temperature passes through unchanged, consistent with a heating output of 0.
        Dim T_Zuluft As Double = T_ZuluftPWT_Heizen
        Dim Heizleistung As Double = 0
        Dim Kondensatmenge As Double = 0
        ' NaN rather than 0 marks pressure drop and water quantity as having no value.
        Dim Druckverlust As Double = Double.NaN
        Dim Wassermenge As Double = Double.NaN

        Add(i_strT_Zuluft, T_Zuluft)
        Add(i_strHeizleistung, Heizleistung)
        Add(i_strWassermenge_Heizen, Wassermenge)
        Add(i_strDruckverlust_Heizen, Druckverlust)
        ' The fixed key "WaermekapazitaetH" receives Kondensatmenge, which is always 0 here.
        Add("WaermekapazitaetH", Kondensatmenge)

    End Sub

End Class
