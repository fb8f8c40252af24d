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

End Class
