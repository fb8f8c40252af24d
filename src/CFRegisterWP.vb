Imports System.Collections.Generic

Partial Public Class CFRegisterWP
	Inherits CFRegisterBase

#Region " Const "
	''' <summary>
	''' Heating and cooling share the upper value 24. The cooling warning limit below is 23, one
	''' under that maximum, so raising or lowering the cooling maximum leaves the warning at 23.
	''' </summary>
	Private Const INDEX_HEATING_MIN_T_IN_REGISTER_WP As Integer = 11
	Private Const INDEX_HEATING_MAX_T_IN_REGISTER_WP As Integer = 24
	Private Const INDEX_COOLING_MIN_T_IN_REGISTER_WP As Integer = 14
	Private Const INDEX_COOLING_MAX_T_IN_REGISTER_WP As Integer = 24
	'  Kühlen Max. Grenze
	Private Const LIMIT_COOLING_MAX_T_IN_REGISTER_WP_WARNING As Integer = 23
#End Region

#Region "Properties"

	Private m_eWPTyp As EWPTyp

	''' <summary>
	''' Shared, so one set of tables serves every CFRegisterWP instance and assigning a field
	''' changes it for all. Each outdoor-unit type carries the same five tables.
	''' </summary>
	Public Shared dicHeizleistung_LG40 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_LG40 As CDictDblArray
	Public Shared dicKuehlleistung_LG40 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_LG40 As CDictDblArray
	Public Shared dicEERKuehlen_LG40 As CDictDblArray

	Public Shared dicHeizleistung_LG56 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_LG56 As CDictDblArray
	Public Shared dicKuehlleistung_LG56 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_LG56 As CDictDblArray
	Public Shared dicEERKuehlen_LG56 As CDictDblArray

	Public Shared dicHeizleistung_LG33 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_LG33 As CDictDblArray
	Public Shared dicKuehlleistung_LG33 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_LG33 As CDictDblArray
	Public Shared dicEERKuehlen_LG33 As CDictDblArray

	Public Shared dicHeizleistung_VRF33 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_VRF33 As CDictDblArray
	Public Shared dicKuehlleistung_VRF33 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_VRF33 As CDictDblArray
	Public Shared dicEERKuehlen_VRF33 As CDictDblArray

	Public Shared dicHeizleistung_VRF67 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_VRF67 As CDictDblArray
	Public Shared dicKuehlleistung_VRF67 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_VRF67 As CDictDblArray
	Public Shared dicEERKuehlen_VRF67 As CDictDblArray

	Public Shared dicHeizleistung_VRF40 As CDictDblArray
	Public Shared dicLeistungsaufnahmeHeizen_VRF40 As CDictDblArray
	Public Shared dicKuehlleistung_VRF40 As CDictDblArray
	Public Shared dicLeistungsaufnahmeKuehlen_VRF40 As CDictDblArray
	Public Shared dicEERKuehlen_VRF40 As CDictDblArray

#End Region

#Region "Placeholder tables"
	''' <summary>
	''' PLACEHOLDERS: the outdoor units' performance data is not in the source. Every table is
	''' filled by one plain rule, not from product data. N is the number in the model's name, taken
	''' as its cooling output in kW; rows are the outdoor temperatures Ta of the model's range (row
	''' keys as GetKey gives them), columns the coil-inlet temperatures Ti (heating 11..24 °C,
	''' cooling and EER 14..24 °C):
	''' heating output 1.1 N (1 + 0.012 (Ta - 7)) (1 - 0.01 (Ti - 20)), its power input that output
	''' divided by the COP 3.6 + 0.05 (Ta - 7) - 0.03 (Ti - 20);
	''' cooling output N (1 - 0.008 (Ta - 35)) (1 + 0.03 (Ti - 19)), EER 3.5 - 0.06 (Ta - 35) +
	''' 0.04 (Ti - 19), its power input the output divided by the EER.
	''' </summary>
	Shared Sub New()
		FillPlaceholders(33, -25, -5, dicHeizleistung_VRF33, dicLeistungsaufnahmeHeizen_VRF33, dicKuehlleistung_VRF33, dicLeistungsaufnahmeKuehlen_VRF33, dicEERKuehlen_VRF33)
		FillPlaceholders(40, -25, -5, dicHeizleistung_VRF40, dicLeistungsaufnahmeHeizen_VRF40, dicKuehlleistung_VRF40, dicLeistungsaufnahmeKuehlen_VRF40, dicEERKuehlen_VRF40)
		FillPlaceholders(67, -25, -5, dicHeizleistung_VRF67, dicLeistungsaufnahmeHeizen_VRF67, dicKuehlleistung_VRF67, dicLeistungsaufnahmeKuehlen_VRF67, dicEERKuehlen_VRF67)
		FillPlaceholders(33, -30, 10, dicHeizleistung_LG33, dicLeistungsaufnahmeHeizen_LG33, dicKuehlleistung_LG33, dicLeistungsaufnahmeKuehlen_LG33, dicEERKuehlen_LG33)
		FillPlaceholders(40, -30, 10, dicHeizleistung_LG40, dicLeistungsaufnahmeHeizen_LG40, dicKuehlleistung_LG40, dicLeistungsaufnahmeKuehlen_LG40, dicEERKuehlen_LG40)
		FillPlaceholders(56, -30, 10, dicHeizleistung_LG56, dicLeistungsaufnahmeHeizen_LG56, dicKuehlleistung_LG56, dicLeistungsaufnahmeKuehlen_LG56, dicEERKuehlen_LG56)
	End Sub

	''' <summary>
	''' One model's five tables over the ranges of its CTableMinMax (heating up to 15 °C, cooling
	''' up to 48 °C for VRF and 52 °C for LG, EER 10..39 °C).
	''' </summary>
	Private Shared Sub FillPlaceholders(N As Double, nTaMinHeizen As Integer, nTaMinKuehlen As Integer,
		ByRef dicHeizleistung As CDictDblArray, ByRef dicLeistungsaufnahmeHeizen As CDictDblArray,
		ByRef dicKuehlleistung As CDictDblArray, ByRef dicLeistungsaufnahmeKuehlen As CDictDblArray, ByRef dicEERKuehlen As CDictDblArray)

		Dim nTaMaxKuehlen As Integer = If(nTaMinKuehlen < 0, 48, 52)
		Dim fnHeizen As Func(Of Integer, Integer, Double) = Function(Ta, Ti) 1.1 * N * (1 + 0.012 * (Ta - 7)) * (1 - 0.01 * (Ti - 20))
		Dim fnCOP As Func(Of Integer, Integer, Double) = Function(Ta, Ti) 3.6 + 0.05 * (Ta - 7) - 0.03 * (Ti - 20)
		Dim fnKuehlen As Func(Of Integer, Integer, Double) = Function(Ta, Ti) N * (1 - 0.008 * (Ta - 35)) * (1 + 0.03 * (Ti - 19))
		Dim fnEER As Func(Of Integer, Integer, Double) = Function(Ta, Ti) 3.5 - 0.06 * (Ta - 35) + 0.04 * (Ti - 19)

		dicHeizleistung = PlaceholderTable(nTaMinHeizen, 15, INDEX_HEATING_MIN_T_IN_REGISTER_WP, fnHeizen)
		dicLeistungsaufnahmeHeizen = PlaceholderTable(nTaMinHeizen, 15, INDEX_HEATING_MIN_T_IN_REGISTER_WP, Function(Ta, Ti) fnHeizen(Ta, Ti) / fnCOP(Ta, Ti))
		dicKuehlleistung = PlaceholderTable(nTaMinKuehlen, nTaMaxKuehlen, INDEX_COOLING_MIN_T_IN_REGISTER_WP, fnKuehlen)
		dicLeistungsaufnahmeKuehlen = PlaceholderTable(nTaMinKuehlen, nTaMaxKuehlen, INDEX_COOLING_MIN_T_IN_REGISTER_WP, Function(Ta, Ti) fnKuehlen(Ta, Ti) / fnEER(Ta, Ti))
		dicEERKuehlen = PlaceholderTable(10, 39, INDEX_COOLING_MIN_T_IN_REGISTER_WP, fnEER)
	End Sub

	Private Shared Function PlaceholderTable(nTaMin As Integer, nTaMax As Integer, nTiMin As Integer, fnValue As Func(Of Integer, Integer, Double)) As CDictDblArray
		Dim dic As New CDictDblArray
		For Ta As Integer = nTaMin To nTaMax
			Dim arValues(INDEX_HEATING_MAX_T_IN_REGISTER_WP - nTiMin) As Double
			For Ti As Integer = nTiMin To INDEX_HEATING_MAX_T_IN_REGISTER_WP
				arValues(Ti - nTiMin) = fnValue(Ta, Ti)
			Next
			' The key format of GetKey: "-05" below zero, " 05" from zero on.
			dic.Add(If(Ta < 0, String.Format("{0:D2}", Ta), String.Format(" {0:D2}", Ta)), arValues)
		Next
		Return dic
	End Function
#End Region

End Class
