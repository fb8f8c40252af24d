Imports System.Security.Cryptography
Imports System.IO

Public Class CCommon
	' device configuration
	''' <summary>
	''' energy
	''' </summary>
	Public Enum EEnergy
		HeatPump
		Central
		GasFired
		ProcessVent
		AdiabaticCooling
	End Enum

	Public Structure TEnergyDescription
		Private m_eEnergy As EEnergy
		Private m_strTextId As String
		Private m_strTextDef As String
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eEnergy">energy</param>
		''' <param name="i_strTextId">string id</param>
		''' <param name="i_strTextDef">default string</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_strTextId As String, ByVal i_strTextDef As String)
			m_eEnergy = i_eEnergy
			m_strTextId = i_strTextId
			m_strTextDef = i_strTextDef
		End Sub
		''' <summary>
		'''	property for energy
		''' </summary>
		''' <value>Energy</value>
		Friend ReadOnly Property Energy() As EEnergy
			Get
				Return m_eEnergy
			End Get
		End Property
		''' <summary>
		'''	property for text id
		''' </summary>
		''' <value>TextId</value>
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
		''' <summary>
		'''	property for description
		''' </summary>
		''' <value>Description</value>
		Friend ReadOnly Property Description() As String
			Get
				' Every ENERGY entry has a text id, so the resource text is used. The default
				' text is used only when the id is empty.
				If (m_strTextId <> "") Then
					Return CFRessourcenmanager.GetInstance.GetText(m_strTextId, CFRessourcenmanager.EResourceTypes.ResText)
				Else
					Return m_strTextDef
				End If
			End Get
		End Property
	End Structure

	''' <summary>
	''' energy configuration
	''' </summary>
	Public Shared ENERGY() As TEnergyDescription = {
		New TEnergyDescription(EEnergy.HeatPump,	"EEnergy_HeatPump",			"Units with heat pump"),
		New TEnergyDescription(EEnergy.Central,		"EEnergy_Central",			"Units with central energy suppply"),
		New TEnergyDescription(EEnergy.GasFired,	"EEnergy_GasFired",			"Gas fired units"),
		New TEnergyDescription(EEnergy.ProcessVent, "EEnergy_ProcessVent",		"ProcessVent units"),
		New TEnergyDescription(EEnergy.AdiabaticCooling, "EEnergy_AdiabaticCooling", "Adiabatic cooling units")
		}
	''' <summary>
	''' function converts energy to description
	''' </summary>
	''' <param name="i_eGroup">Enengy</param>
	''' <returns>Description</returns>
	Public Shared Function EnergyToDescription(ByVal i_eGroup As EEnergy) As String
		' "???" is returned for a value with no ENERGY entry. It matches no description, so it
		' does not survive a round trip through DescriptionToEnergy.
		For Each oEnergy As TEnergyDescription In ENERGY
			If (oEnergy.Energy = i_eGroup) Then
				Return oEnergy.Description
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function converts description to energy
	''' </summary>
	''' <param name="i_strDescription">Description</param>
	''' <returns>Energy</returns>
	Public Shared Function DescriptionToEnergy(ByVal i_strDescription As String) As EEnergy
		For Each oEnergy As TEnergyDescription In ENERGY
			' The comparison ignores case but runs against the current resource texts. A
			' description written while other texts were loaded will not match and gives -1.
			If (String.Compare(oEnergy.Description, i_strDescription, True) = 0) Then
				Return oEnergy.Energy
			End If
		Next
		' -1 is not a member of EEnergy. Callers must treat it as "not found", because an
		' unknown text would otherwise be taken for a real energy.
		Return -1
	End Function

	''' <summary>
	''' air handling
	''' </summary>
	Public Enum EAirHandling
		SupplyAndExtractingAirHandlingUnits
		SupplyAirUnits
		RecirculationUnits
	End Enum

	''' <summary>
	'''	structure for air handling
	''' </summary>
	Public Structure TAirHandlingDescription
		Private m_eAirHandling As EAirHandling
		Private m_strTextId As String
		Private m_strTextDef As String
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eAirHandling">Air handling</param>
		''' <param name="i_strTextId">string id</param>
		''' <param name="i_strTextDef">default string</param>
		Public Sub New(ByVal i_eAirHandling As EAirHandling, ByVal i_strTextId As String, ByVal i_strTextDef As String)
			m_eAirHandling = i_eAirHandling
			m_strTextId = i_strTextId
			m_strTextDef = i_strTextDef
		End Sub
		''' <summary>
		'''	property for air handling
		''' </summary>
		''' <value>Air handling</value>
		Friend ReadOnly Property AirHandling() As EAirHandling
			Get
				Return m_eAirHandling
			End Get
		End Property
		''' <summary>
		'''	property for string id
		''' </summary>
		''' <value>TextId</value>
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
		''' <summary>
		'''	property for description
		''' </summary>
		''' <value>Description</value>
		Friend ReadOnly Property Description() As String
			Get
				' As with energy, the default text is used only when the text id is empty.
				If (m_strTextId <> "") Then
					Return CFRessourcenmanager.GetInstance.GetText(m_strTextId, CFRessourcenmanager.EResourceTypes.ResText)
				Else
					Return m_strTextDef
				End If
			End Get
		End Property
	End Structure

	''' <summary>
	''' air handling configuration
	''' </summary>
	Public Shared AIRHANDLING() As TAirHandlingDescription = {
		New TAirHandlingDescription(EAirHandling.SupplyAndExtractingAirHandlingUnits, "EAirHandling_SupplyAndExtractingAirHandlingUnits", "Supply and extracting air handling units"),
		New TAirHandlingDescription(EAirHandling.SupplyAirUnits, "EAirHandling_SupplyAirUnits", "Supply air units"),
		New TAirHandlingDescription(EAirHandling.RecirculationUnits, "EAirHandling_RecirculationUnits", "Recirculation units")
		}

	''' <summary>
	''' function air handling into description
	''' </summary>
	''' <param name="i_eAirHandling">Air handling</param>
	''' <returns>Description</returns>
	Public Shared Function AirHandlingToDescription(ByVal i_eAirHandling As EAirHandling) As String
		' "???" marks an air handling value with no AIRHANDLING entry.
		For Each oAirHandling As TAirHandlingDescription In AIRHANDLING
			If (oAirHandling.AirHandling = i_eAirHandling) Then
				Return oAirHandling.Description
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function converts description to air handling
	''' </summary>
	''' <param name="i_strDescription">Descripton</param>
	''' <returns>Air handling</returns>
	Public Shared Function DescriptionToAirHandling(ByVal i_strDescription As String) As EAirHandling
		For Each oAirHandling As TAirHandlingDescription In AIRHANDLING
			If (String.Compare(oAirHandling.Description, i_strDescription, True) = 0) Then
				Return oAirHandling.AirHandling
			End If
		Next
		' As with energy, -1 marks an unknown text and is not a member of EAirHandling.
		Return -1
	End Function

	''' <summary>
	''' families
	''' </summary>
	Public Enum EFamilies
		RoofVent
		TopVentGas
		TopVent
		ProcessVent
	End Enum

	''' <summary>
	''' structure for families
	''' </summary>
	Public Structure TFamilyDescription
		''' <summary>
		''' The description is not translated. It is the exact family word used in device paths.
		''' </summary>
		Private m_eFamily As EFamilies
		Private m_strDescription As String
		Public Sub New(ByVal i_eFamily As EFamilies, ByVal i_strDescription As String)
			m_eFamily = i_eFamily
			m_strDescription = i_strDescription
		End Sub
		''' <summary>
		'''	property for family
		''' </summary>
		''' <value>Family</value>
		Friend ReadOnly Property Family() As EFamilies
			Get
				Return m_eFamily
			End Get
		End Property
		''' <summary>
		'''		property for description
		''' </summary>
		''' <value>Description</value>
		Friend ReadOnly Property Description() As String
			Get
				Return m_strDescription
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for families
	''' </summary>
	Public Shared FAMILIES() As TFamilyDescription = {
		New TFamilyDescription(EFamilies.TopVent, "TopVent"),
		New TFamilyDescription(EFamilies.TopVentGas, "TopVentGas"),
		New TFamilyDescription(EFamilies.RoofVent, "RoofVent"),
		New TFamilyDescription(EFamilies.ProcessVent, "ProcessVent")
		}

	''' <summary>
	''' function family to description
	''' </summary>
	''' <param name="i_eFamily">Family</param>
	''' <returns>Description</returns>
	Public Shared Function FamiliyToDescription(ByVal i_eFamily As EFamilies) As String
		' Family names are fixed, untranslated texts and appear verbatim in device paths.
		For Each oFamily As TFamilyDescription In FAMILIES
			If (oFamily.Family = i_eFamily) Then
				Return oFamily.Description
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function for description to family
	''' </summary>
	''' <param name="i_strDescription">Description</param>
	''' <returns>Family</returns>
	Public Shared Function DescriptionToFamiliy(ByVal i_strDescription As String) As EFamilies
		For Each oFamily As TFamilyDescription In FAMILIES
			If (String.Compare(oFamily.Description, i_strDescription, True) = 0) Then
				Return oFamily.Family
			End If
		Next
		' -1 marks an unknown family name. The names compared here are the fixed FAMILIES
		' texts, not translated ones.
		Return -1
	End Function

	''' <summary>
	'''	structure for device
	''' </summary>
	<Serializable()> Public Structure TDevice
		''' <summary>
		''' The unit type is the value of the family-specific enum (ERoofVentDeviceTypes,
		''' ETopVentDeviceTypes and so on) and has no meaning without the family.
		''' </summary>
		Private m_eEnergy As EEnergy
		Private m_eAirHandling As EAirHandling
		Private m_eFamily As EFamilies
		Private m_nUnitType As Integer
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eEnergy">energy</param>
		''' <param name="i_eAirHandling">air handling</param>
		''' <param name="i_eFamily">family</param>
		''' <param name="i_nUnitType">unit type</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer)
			m_eEnergy = i_eEnergy
			m_eAirHandling = i_eAirHandling
			m_eFamily = i_eFamily
			m_nUnitType = i_nUnitType
		End Sub
		''' <summary>
		'''	property for energy
		''' </summary>
		''' <value>Energy</value>
		Friend Property Energy() As EEnergy
			Get
				Return m_eEnergy
			End Get
			Set(ByVal Value As EEnergy)
				m_eEnergy = Value
			End Set
		End Property
		''' <summary>
		'''	property for air handling
		''' </summary>
		''' <value>Air handling</value>
		Friend Property AirHandling() As EAirHandling
			Get
				Return m_eAirHandling
			End Get
			Set(ByVal Value As EAirHandling)
				m_eAirHandling = Value
			End Set
		End Property
		''' <summary>
		'''	property for family
		''' </summary>
		''' <value>Family</value>
		Friend Property Family() As EFamilies
			Get
				Return m_eFamily
			End Get
			Set(ByVal Value As EFamilies)
				m_eFamily = Value
			End Set
		End Property
		''' <summary>
		'''	property for unit type
		''' </summary>
		''' <value>Unit type</value>
		Friend Property UnitType() As Integer
			Get
				Return m_nUnitType
			End Get
			Set(ByVal Value As Integer)
				m_nUnitType = Value
			End Set
		End Property
	End Structure

	'''  Enum für Roofventtypen. Reihenfolge muss mit der Anzeige in der Combo übereinstimmen (siehe FSetup.GetDeviceTypes)
	Public Enum ERoofVentDeviceTypes
		''' <summary>
		''' These values are stored as TDevice.UnitType and overlap with the other family enums.
		''' A unit type is only meaningful together with its family.
		''' </summary>
		R
		RH
		RC
		RHC
		RP
		KH
		KC
		KHC
		LHW
		LKW
		RG
		KG
		' No device has the RWC types; Type10 and Type11 are other names of RG and KG.
		RWC800
		RWC1200
		RWC1600
		Type10 = RG
		Type11 = KG
	End Enum

	'''  Enum für Topventtypen. Reihenfolge muss mit der Anzeige in der Combo übereinstimmen (siehe FSetup.GetDeviceTypes)
	Public Enum ETopVentDeviceTypes
		MH
		MC
		MHC
		TH
		TC
		THC
		TV
		TW
		DHV
		DKV
		NHV
		SH
		SC
		SHC
		CH
		CC
		CHC
		SP
		MP
		CP
		TP
	End Enum

	'''  Enum für Topventtypen (Geräte mit Gas). Reihenfolge muss mit der Anzeige in der Combo übereinstimmen (siehe FSetup.GetDeviceTypes)
	Public Enum ETopVentGasDeviceTypes
		''' <summary>
		''' INPUTMASK_GENERIC refers to these types by the plain numbers 0, 1 and 2. Reordering
		''' this enum changes which mask each gas unit gets.
		''' </summary>
		MG
		TG
		GV
	End Enum

	'''  Enum für PrcoessVentlufttypen. Reihenfolge muss mit der Anzeige in der Combo übereinstimmen (siehe FSetup.GetDeviceTypes)
	Public Enum EProcessVentDeviceTypes
		PVH
		PVC
		PV
	End Enum

	''' <summary>
	''' ProcessVent unit types in the order of EProcessVentDeviceTypes (PVH, PVC, PV).
	''' </summary>
	Public Enum EUnitTypeProcessVent
		MoveE = 0
		MoveO = 1
		MoveC = 2
	End Enum

	''' <summary>
	''' structure for device description
	''' </summary>
	<Serializable()> Public Structure TDeviceDescription
		''' <summary>
		''' The structure is marked serializable, so renaming or retyping these fields changes
		''' its serialized form.
		''' </summary>
		Private m_bValid As Boolean
		Private m_bActive As Boolean
		Private m_oDevice As TDevice
		Private m_strDescription As String
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eEnergy">Energy</param>
		''' <param name="i_eAirHandling">Air handling</param>
		''' <param name="i_eFamily">Family</param>
		''' <param name="i_nUnitType">Unit type</param>
		''' <param name="i_strDescription">Description</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer, ByVal i_strDescription As String)
			' Catalogue entries start valid and inactive. Only a device read from a path
			' starts active.
			m_oDevice = New TDevice(i_eEnergy, i_eAirHandling, i_eFamily, i_nUnitType)
			m_strDescription = i_strDescription
			m_bActive = False
			m_bValid = True
		End Sub

		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="strFullPath">full path</param>
		Public Sub New(ByVal strFullPath As String)
			' A device read from a path starts active and invalid. It becomes valid only when
			' every part matches a DEVICES entry. An empty path returns at once, leaving the
			' device empty and invalid.
			m_bActive = True
			m_bValid = False
			If (strFullPath.Length = 0) Then
				Exit Sub
			End If
			' The path is split at backslashes, so no energy, air handling, family or type
			' text may contain one. The path must have at least two parts; with exactly two,
			' the device stays invalid.
			Dim astrParts() As String = Split(strFullPath, "\")
			' An unknown energy or air handling text gives -1. That matches no catalogue
			' entry, so the device stays invalid and no exception is raised.
			Dim eEnergy As EEnergy = DescriptionToEnergy(astrParts(0))
			Dim eAirHandling As EAirHandling = DescriptionToAirHandling(astrParts(1))
			Dim bFound As Boolean = False
			If (astrParts.Length > 2) Then
				' The third part is split at the first space into family and type. Family
				' names must therefore never contain a space, and the family word is matched
				' against the fixed FAMILIES names, not against translated text.
				Dim astrFamily() As String = Split(astrParts(2), " ")
				Dim eFamily As EFamilies = DescriptionToFamiliy(astrFamily(0))
				Dim strType As String = ""
				If (astrFamily.Length = 2) Then
					strType = astrFamily(1)
				Else
					' With more than one word after the family, the words are joined again
					' with single spaces, so "TopVent TW Pro" gives the type "TW Pro". A lone
					' family word leaves the type empty, and no catalogue entry has an empty
					' description.
					For nIndex As Integer = 1 To astrFamily.Length - 1 Step 1
						strType = String.Format("{0} {1}", strType, astrFamily(nIndex))
					Next
					strType = strType.Trim
				End If
				' The first matching catalogue entry wins. The unit type and the stored
				' description are copied from the catalogue, so the description takes the
				' catalogue's casing, not the casing of the path.
				For Each oDevice As TDeviceDescription In DEVICES
					If (oDevice.Energy = eEnergy) Then
						If (oDevice.AirHandling = eAirHandling) Then
							If (oDevice.Family = eFamily) Then
								If (String.Compare(oDevice.Description, strType, True) = 0) Then
									m_oDevice = New TDevice(eEnergy, eAirHandling, eFamily, oDevice.UnitType)
									m_strDescription = oDevice.Description
									m_bValid = True
									bFound = True
									Exit For
								End If
							End If
						End If
					End If
				Next
			End If
		End Sub
		''' <summary>
		'''	property for valid flag
		''' </summary>
		''' <value>Valid flag</value>
		Public ReadOnly Property Valid() As Boolean
			Get
				Return m_bValid
			End Get
		End Property
		''' <summary>
		'''	property for active flag
		''' </summary>
		''' <value>Active flag</value>
		Public Property Active() As Boolean
			Get
				Return m_bActive
			End Get
			Set(ByVal Value As Boolean)
				' This is a value type. Setting a property on an element taken by For Each
				' changes only that copy, so catalogue changes must be written through
				' DEVICES(index).
				m_bActive = Value
			End Set
		End Property
		''' <summary>
		'''	property for energy
		''' </summary>
		''' <value>Energy</value>
		Public Property Energy() As EEnergy
			Get
				Return m_oDevice.Energy
			End Get
			Set(ByVal Value As EEnergy)
				m_oDevice.Energy = Value
			End Set
		End Property
		''' <summary>
		'''	property for air handling
		''' </summary>
		''' <value>Air handling</value>
		Public Property AirHandling() As EAirHandling
			Get
				Return m_oDevice.AirHandling
			End Get
			Set(ByVal Value As EAirHandling)
				m_oDevice.AirHandling = Value
			End Set
		End Property
		''' <summary>
		'''	property for family
		''' </summary>
		''' <value>Family</value>
		Public Property Family() As EFamilies
			Get
				Return m_oDevice.Family
			End Get
			Set(ByVal Value As EFamilies)
				m_oDevice.Family = Value
			End Set
		End Property
		''' <summary>
		'''	property for unit type
		''' </summary>
		''' <value>Unit type</value>
		Public Property UnitType() As Integer
			Get
				Return m_oDevice.UnitType
			End Get
			Set(ByVal Value As Integer)
				m_oDevice.UnitType = Value
			End Set
		End Property
		''' <summary>
		'''	property for description
		''' </summary>
		''' <value>Description</value>
		Public Property Description() As String
			Get
				Return m_strDescription
			End Get
			Set(ByVal Value As String)
				m_strDescription = Value
			End Set
		End Property
	End Structure

	''' <summary>
	''' device configuration
	''' </summary>
	Public Shared DEVICES() As TDeviceDescription = {
		New TDeviceDescription(EEnergy.HeatPump, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.RP, "RP"),
		New TDeviceDescription(EEnergy.HeatPump, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.MP, "MP"),
		New TDeviceDescription(EEnergy.HeatPump, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SP, "SP"),
		New TDeviceDescription(EEnergy.HeatPump, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TP, "TP"),
		New TDeviceDescription(EEnergy.HeatPump, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CP, "CP"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.RH, "RH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.RC, "RC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.RHC, "RHC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.R, "R"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.KH, "KH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.KC, "KC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.KHC, "KHC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.LHW, "LHW"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.LKW, "LKW"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.MH, "MH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.MC, "MC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.MHC, "MHC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SH, "SH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SC, "SC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.SupplyAirUnits, EFamilies.TopVent, ETopVentDeviceTypes.SHC, "SHC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TH, "TH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TC, "TC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.THC, "THC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CH, "CH"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CC, "CC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.CHC, "CHC"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TV, "TV"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.TW, "TW Pro"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.DHV, "DHV"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.DKV, "DKV"),
		New TDeviceDescription(EEnergy.Central, EAirHandling.RecirculationUnits, EFamilies.TopVent, ETopVentDeviceTypes.NHV, "NHV"),
		New TDeviceDescription(EEnergy.GasFired, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.RG, "RG"),
		New TDeviceDescription(EEnergy.GasFired, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.RoofVent, ERoofVentDeviceTypes.KG, "KG"),
		New TDeviceDescription(EEnergy.GasFired, EAirHandling.SupplyAirUnits, EFamilies.TopVentGas, ETopVentGasDeviceTypes.MG, "MG"),
		New TDeviceDescription(EEnergy.GasFired, EAirHandling.RecirculationUnits, EFamilies.TopVentGas, ETopVentGasDeviceTypes.TG, "TG"),
		New TDeviceDescription(EEnergy.GasFired, EAirHandling.RecirculationUnits, EFamilies.TopVentGas, ETopVentGasDeviceTypes.GV, "GV"),
		New TDeviceDescription(EEnergy.ProcessVent, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.ProcessVent, EProcessVentDeviceTypes.PVH, "PVH"),
		New TDeviceDescription(EEnergy.ProcessVent, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.ProcessVent, EProcessVentDeviceTypes.PVC, "PVC"),
		New TDeviceDescription(EEnergy.ProcessVent, EAirHandling.SupplyAndExtractingAirHandlingUnits, EFamilies.ProcessVent, EProcessVentDeviceTypes.PV, "PV")
		}

	''' <summary>
	''' function returns the path
	''' </summary>
	''' <param name="i_eEnergy">Energy</param>
	''' <param name="i_eAirHandling">Air handling</param>
	''' <param name="i_eFamily">Family</param>
	''' <param name="i_nUnitType">Unit type</param>
	''' <returns>Family path</returns>
	Public Shared Function GetFullPath(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer) As String
		Dim strPath As String = ""
		For Each oDevice As TDeviceDescription In DEVICES
			If (oDevice.Energy = i_eEnergy) Then
				If (oDevice.AirHandling = i_eAirHandling) Then
					If (oDevice.Family = i_eFamily) Then
						If (oDevice.UnitType = i_nUnitType) Then
							' This builds the same "energy\air handling\family type" form that
							' the path constructor parses back. Unit type numbers overlap
							' between families (R, MH, MG and PVH are all 0), so energy, air
							' handling and family must all match too. The result is an empty
							' string when nothing matches.
							strPath = String.Format("{0}\{1}\{2} {3}", EnergyToDescription(oDevice.Energy), AirHandlingToDescription(oDevice.AirHandling), FamiliyToDescription(oDevice.Family), oDevice.Description)
							Exit For
						End If
					End If
				End If
			End If
		Next
		Return strPath
	End Function

	''' <summary>
	''' function returns the full path
	''' </summary>
	''' <param name="i_strFamily">Famliy</param>
	''' <returns>Full path</returns>
	Public Shared Function GetFullPath(ByVal i_strFamily As String) As String
		Dim strPath As String = ""
		For Each oDevice As TDeviceDescription In DEVICES
			' This search uses the type description only, with a case-sensitive comparison,
			' and takes the first match in DEVICES order. The descriptions must stay unique
			' for the result to be unambiguous.
			If (String.Compare(oDevice.Description, i_strFamily) = 0) Then
				strPath = String.Format("{0}\{1}\{2} {3}", EnergyToDescription(oDevice.Energy), AirHandlingToDescription(oDevice.AirHandling), FamiliyToDescription(oDevice.Family), oDevice.Description)
				Exit For
			End If
		Next
		Return strPath
	End Function

	''' <summary>
	''' input type structure
	''' </summary>
	Public Structure TInputMask
		''' <summary>
		''' Holds the enable and must masks for heating and cooling for one device. Each mask
		''' has one digit per input field.
		''' </summary>
		Private m_oDevice As TDevice
		Private m_strMaskHeatEnable As String
		Private m_strMaskHeatMust As String
		Private m_strMaskCoolEnable As String
		Private m_strMaskCoolMust As String
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eEnergy">energy</param>
		''' <param name="i_eAirHandling">air handling</param>
		''' <param name="i_eFamily">family</param>
		''' <param name="i_nUnitType">unit type</param>
		''' <param name="i_strMaskHeatEnable">heat enable mask</param>
		''' <param name="i_strMaskHeatMust">heat must mask</param>
		''' <param name="i_strMaskCoolEnable">cool enable mask</param>
		''' <param name="i_strMaskCoolMust">cool must mask</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer, ByVal i_strMaskHeatEnable As String, ByVal i_strMaskHeatMust As String, ByVal i_strMaskCoolEnable As String, ByVal i_strMaskCoolMust As String)
			' The masks are stored as given and are not checked for length or content here.
			' IsBitEnabled and HasAnyEnabledFields rely on them being digits.
			m_oDevice = New TDevice(i_eEnergy, i_eAirHandling, i_eFamily, i_nUnitType)
			m_strMaskHeatEnable = i_strMaskHeatEnable
			m_strMaskCoolEnable = i_strMaskCoolEnable
			m_strMaskHeatMust = i_strMaskHeatMust
			m_strMaskCoolMust = i_strMaskCoolMust
		End Sub
		''' <summary>
		'''	property for device
		''' </summary>
		''' <value>Device</value>
		Friend ReadOnly Property Device() As TDevice
			Get
				Return m_oDevice
			End Get
		End Property
		''' <summary>
		'''	property for energy
		''' </summary>
		''' <value>Energy</value>
		Friend ReadOnly Property Energy() As EEnergy
			Get
				Return m_oDevice.Energy
			End Get
		End Property
		''' <summary>
		'''	property for air handling
		''' </summary>
		''' <value>Air handling</value>
		Friend ReadOnly Property AirHandling() As EAirHandling
			Get
				Return m_oDevice.AirHandling
			End Get
		End Property
		''' <summary>
		'''	property for family
		''' </summary>
		''' <value>Family</value>
		Friend ReadOnly Property Family() As EFamilies
			Get
				Return m_oDevice.Family
			End Get
		End Property
		''' <summary>
		'''	property for unit type
		''' </summary>
		''' <value>Unit type</value>
		Friend ReadOnly Property UnitType() As Integer
			Get
				Return m_oDevice.UnitType
			End Get
		End Property
		''' <summary>
		'''	property for heat enable mask
		''' </summary>
		''' <value>Heat enable mask</value>
		Friend ReadOnly Property MaskHeatEnable() As String
			Get
				Return m_strMaskHeatEnable
			End Get
		End Property
		''' <summary>
		'''	property for heat must mask
		''' </summary>
		''' <value>Heat must mask</value>
		Friend ReadOnly Property MaskHeatMust() As String
			Get
				Return m_strMaskHeatMust
			End Get
		End Property
		''' <summary>
		'''	property for cool enable mask
		''' </summary>
		''' <value>Cool enable mask</value>
		Friend ReadOnly Property MaskCoolEnable() As String
			Get
				Return m_strMaskCoolEnable
			End Get
		End Property
		''' <summary>
		'''	property for cool must mask
		''' </summary>
		''' <value>Cool must mask</value>
		Friend ReadOnly Property MaskCoolMust() As String
			Get
				Return m_strMaskCoolMust
			End Get
		End Property
	End Structure

	''' <summary>
	''' structure for generic input mask
	''' </summary>
	Public Structure TInputMaskGeneric
		''' <summary>
		''' Wraps a device's four masks with the medium switches. Entries are found by energy,
		''' air handling, family and unit type, so each such combination should occur only once
		''' in INPUTMASK_GENERIC.
		''' </summary>
		Private m_oInputMask As TInputMask
		Private m_bEnableMediumHeat As Boolean
		Private m_bEnableMediumCool As Boolean
		Private m_bHideMediumWhenDisabled As Boolean
		''' <summary>
		'''		Constructor with medium heating
		''' </summary>
		''' <param name="i_eEnergy">Energy</param>
		''' <param name="i_eAirHandling">AirHandling</param>
		''' <param name="i_eFamily">Family</param>
		''' <param name="i_nUnitType">UnitType</param>
		''' <param name="i_strMaskHeatEnable">HeatingEnable</param>
		''' <param name="i_strMaskHeatMust">MaskHeatMust</param>
		''' <param name="i_bEnableMediumHeat">EnableMediumHeat</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer, ByVal i_strMaskHeatEnable As String, ByVal i_strMaskHeatMust As String, ByVal i_bEnableMediumHeat As Boolean)
			' With heating only, the cooling masks are all zeros of the same length as the
			' heating mask. Cooling fields are then never enabled, and a bit test on them
			' returns False rather than running past the end.
			Dim strMask As String = New String("0"c, i_strMaskHeatEnable.Length)
			m_oInputMask = New TInputMask(i_eEnergy, i_eAirHandling, i_eFamily, i_nUnitType, i_strMaskHeatEnable, i_strMaskHeatMust, strMask, strMask)
			m_bEnableMediumHeat = i_bEnableMediumHeat
			m_bEnableMediumCool = False
			m_bHideMediumWhenDisabled = False
		End Sub
		''' <summary>
		'''		Constructor with medium heating and cooling
		''' </summary>
		''' <param name="i_eEnergy">Energy</param>
		''' <param name="i_eAirHandling">AirHandling</param>
		''' <param name="i_eFamily">Family</param>
		''' <param name="i_nUnitType">UnitType</param>
		''' <param name="i_strMaskHeatEnable">HeatingEnable</param>
		''' <param name="i_strMaskHeatMust">MaskHeatMust</param>
		''' <param name="i_bEnableMediumHeat">EnableMediumHeat</param>
		''' <param name="i_strMaskCoolEnable">CoolingEnable</param>
		''' <param name="i_strMaskCoolMust">MaskCoolMust</param>
		''' <param name="i_bEnableMediumCool">EnableMediumCool</param>
		''' <param name="i_bHideMediumWhenDisabled">HideMediumWhenDisabled</param>
		Public Sub New(ByVal i_eEnergy As EEnergy, ByVal i_eAirHandling As EAirHandling, ByVal i_eFamily As EFamilies, ByVal i_nUnitType As Integer, ByVal i_strMaskHeatEnable As String, ByVal i_strMaskHeatMust As String, ByVal i_bEnableMediumHeat As Boolean, ByVal i_strMaskCoolEnable As String, ByVal i_strMaskCoolMust As String, ByVal i_bEnableMediumCool As Boolean, ByVal i_bHideMediumWhenDisabled As Boolean)
			' Heating and cooling masks are expected to be seven digits each, one per input
			' field, in the same field order. The hide flag decides whether a disabled medium
			' choice is hidden instead of only greyed.
			m_oInputMask = New TInputMask(i_eEnergy, i_eAirHandling, i_eFamily, i_nUnitType, i_strMaskHeatEnable, i_strMaskHeatMust, i_strMaskCoolEnable, i_strMaskCoolMust)
			m_bEnableMediumHeat = i_bEnableMediumHeat
			m_bEnableMediumCool = i_bEnableMediumCool
			m_bHideMediumWhenDisabled = i_bHideMediumWhenDisabled
		End Sub
		''' <summary>
		'''	property for input mask
		''' </summary>
		''' <value>Input mask</value>
		Friend ReadOnly Property InputMask() As TInputMask
			Get
				Return m_oInputMask
			End Get
		End Property
		''' <summary>
		'''	property for medium heat enable
		''' </summary>
		''' <value>Medium heat enable</value>
		Friend ReadOnly Property MediumHeatEnable() As Boolean
			Get
				Return m_bEnableMediumHeat
			End Get
		End Property
		''' <summary>
		'''	property for medium cool enable
		''' </summary>
		''' <value>Medium cool enable</value>
		Friend ReadOnly Property MediumCoolEnable() As Boolean
			Get
				Return m_bEnableMediumCool
			End Get
		End Property
		''' <summary>
		'''	property for medium hide when disabled
		''' </summary>
		''' <value>Medium hide when disabled</value>
		Friend ReadOnly Property MediumHideWhenDisabled() As Boolean
			Get
				Return m_bHideMediumWhenDisabled
			End Get
		End Property
	End Structure

	''' <summary>
	''' input data configuration
	''' </summary>
	Public Shared INPUTMASK_GENERIC() As TInputMaskGeneric = {
		New TInputMaskGeneric(EEnergy.HeatPump,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent,	ERoofVentDeviceTypes.RP,		"1111100",	"1111100",	False,	"1111000",	"1111000",	False,	True),
		New TInputMaskGeneric(EEnergy.HeatPump,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.TP,		"1011000",	"1011000",	False,	"1011100",	"1011100",	False,	True),
		New TInputMaskGeneric(EEnergy.HeatPump,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.CP,		"1011000",	"1011000",	False,	"1011100",	"1011100",	False,	True),
		New TInputMaskGeneric(EEnergy.HeatPump,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.MP,		"1011000",	"1011000",	False,	"1111100",	"1111100",	False,	True),
		New TInputMaskGeneric(EEnergy.HeatPump,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.SP,		"1011000",	"1011000",	False,	"1111100",	"1111100",	False,	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.RH,		"1111111",	"1111111",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.RC,		"1111111",	"1111111",	True,	"1111011",	"1111011",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.RHC,		"1111111",	"1111111",	True,	"1111011",	"1111011",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.R,			"1111100",	"1111100",	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.KH,		"1111111",	"1111111",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.KC,		"1111111",	"1111111",	True,	"1111011",	"1111011",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.KHC,		"1111111",	"1111111",	True,	"1111011",	"1111011",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.LHW,		"1111111",	"1111111",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent, ERoofVentDeviceTypes.LKW,		"1111111",	"1111111",	True,	"1111011",	"1111011",	False,	False),
		New TInputMaskGeneric(EEnergy.GasFired,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent,	ERoofVentDeviceTypes.RG,		"1111100",	"1111100",	False,	"0000000",	"0000000",	False,	True),
		New TInputMaskGeneric(EEnergy.GasFired,			EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.RoofVent,	ERoofVentDeviceTypes.KG,		"1111100",	"1111100",	False,	"0000000",	"0000000",	False,	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.MH,		"1011011",	"1011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.MC,		"1011011",	"1011011",	True,	"1111111",	"1111111",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.MHC,	"1011011",	"1011011",	True,	"1111111",	"1111111",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.SH,		"1011011",	"1011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.SC,		"1011011",	"1011011",	True,	"1111111",	"1111111",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.SupplyAirUnits,						EFamilies.TopVent,	ETopVentDeviceTypes.SHC,	"1011011",	"1011011",	True,	"1111111",	"1111111",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.TH,		"0011011",	"0011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.TC,		"0011011",	"0011011",	True,	"0011111",	"0011111",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.THC,	"0011011",	"0011011",	True,	"0011111",	"0011111",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.CH,		"0011011",	"0011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.CC,		"0011011",	"0011011",	True,	"0011111",	"0011111",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.CHC,	"0011011",	"0011011",	True,	"0011111",	"0011111",	True,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.DHV,	"0011011",	"0011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.DKV,	"0011011",	"0011011",	True,	"0011111",	"0011111",	False,	False),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.NHV,	"0011011",	"0011011",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.TV,		"0000000",	"0000000",	True),
		New TInputMaskGeneric(EEnergy.Central,			EAirHandling.RecirculationUnits,					EFamilies.TopVent,	ETopVentDeviceTypes.TW,		"0000000",	"0000000",	True),
		New TInputMaskGeneric(EEnergy.GasFired,			EAirHandling.SupplyAirUnits,						EFamilies.TopVentGas, 0,					 				"1011000",	"1011000",	False),
		New TInputMaskGeneric(EEnergy.GasFired,			EAirHandling.RecirculationUnits,					EFamilies.TopVentGas, 1,					 				"0011000",	"0011000",	False),
		New TInputMaskGeneric(EEnergy.GasFired,			EAirHandling.RecirculationUnits,					EFamilies.TopVentGas, 2,					 				"0011000",	"0011000",	False),
		New TInputMaskGeneric(EEnergy.ProcessVent,		EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.ProcessVent, EProcessVentDeviceTypes.PVH,		"1111111",	"1111111",	True),
		New TInputMaskGeneric(EEnergy.ProcessVent,		EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.ProcessVent, EProcessVentDeviceTypes.PVC,		"1111111",	"1111111",	True,	"1111011",	"1111011",	False,	False),
		New TInputMaskGeneric(EEnergy.ProcessVent,		EAirHandling.SupplyAndExtractingAirHandlingUnits,	EFamilies.ProcessVent, EProcessVentDeviceTypes.PV,		"1111100",	"1111100",	False)
		}

	''' <summary>
	''' function checks whether any field of the mask is enabled
	''' </summary>
	''' <param name="i_strMask">Mask</param>
	''' <returns>True if any field is enabled</returns>
	Public Shared Function HasAnyEnabledFields(ByVal i_strMask As String) As Boolean
		If (i_strMask.Length = 0) Then
			Return False
		Else
			Dim strBit As String
			' An empty mask and an all-zero mask such as "0000000" both give False. Any
			' non-numeric character throws in CBool.
			For nIndex As Integer = 1 To i_strMask.Length
				strBit = Mid(i_strMask, nIndex, 1)
				If (CBool(strBit)) Then
					Return True
				End If
			Next
			Return False
		End If
	End Function

	''' <summary>
	''' function checks whether a bit of the mask is enabled
	''' </summary>
	''' <param name="i_strMask">Mask</param>
	''' <param name="i_nBit">Bit position (1 based)</param>
	''' <returns>True if the bit is enabled</returns>
	Public Shared Function IsBitEnabled(ByVal i_strMask As String, ByVal i_nBit As Integer) As Boolean
		' The bit position is 1-based. A position beyond the mask length counts as disabled,
		' so shorter masks simply switch off the trailing fields. The position must be at
		' least 1, because Mid rejects a start of 0 or less.
		If (i_strMask.Length < i_nBit) Then
			Return False
		Else
			Dim strBit As String = Mid(i_strMask, i_nBit, 1)
			' CBool turns "0" into False and other digits into True. A non-numeric character
			' throws, so masks must contain digits only.
			Return CBool(strBit)
		End If
	End Function

	''' <summary>
	''' medium type configuration
	''' </summary>
	Public Enum EMedium
		''' <summary>
		''' Each value equals the number in the member name, except EthyleneGlycol00. That one
		''' is 1 so that it stays distinct from Water, which is 0. Both map to "0" in
		''' MEDIUM_VALUES_FULL.
		''' </summary>
		Water = 0
		EthyleneGlycol00 = 1
		EthyleneGlycol10 = 10
		EthyleneGlycol15 = 15
		EthyleneGlycol20 = 20
		EthyleneGlycol25 = 25
		EthyleneGlycol30 = 30
		EthyleneGlycol35 = 35
		EthyleneGlycol40 = 40
		EthyleneGlycol44 = 44
	End Enum

	''' <summary>
	''' structure for medium description
	''' </summary>
	Public Structure TMediumDescription
		Private m_eMedium As EMedium
		Private m_strTextId As String
		''' <summary>
		'''	Constructor
		''' </summary>
		''' <param name="i_eMedium">Medium</param>
		''' <param name="i_strTextId">Description</param>
		Public Sub New(ByVal i_eMedium As EMedium, ByVal i_strTextId As String)
			m_eMedium = i_eMedium
			m_strTextId = i_strTextId
		End Sub
		''' <summary>
		'''	property for medium
		''' </summary>
		''' <value>Medium</value>
		Friend ReadOnly Property Medium() As EMedium
			Get
				Return m_eMedium
			End Get
		End Property
		''' <summary>
		'''	property for text id
		''' </summary>
		''' <value>TextId</value>
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for media
	''' </summary>
	Public Shared MEDIUM_LIST() As TMediumDescription = {
		New TMediumDescription(EMedium.Water,				"EMedium_Water"),
		New TMediumDescription(EMedium.EthyleneGlycol20,	"EMedium_EthyleneGlycol20"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"EMedium_EthyleneGlycol30"),
		New TMediumDescription(EMedium.EthyleneGlycol40,	"EMedium_EthyleneGlycol40")
		}

	''' <summary>
	''' configuration for media for heating system
	''' </summary>
	Public Shared MEDIUM_LIST_K() As TMediumDescription = {
		New TMediumDescription(EMedium.Water,				"EMedium_Water"),
		New TMediumDescription(EMedium.EthyleneGlycol20,	"EMedium_EthyleneGlycol20"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"EMedium_EthyleneGlycol30"),
		New TMediumDescription(EMedium.EthyleneGlycol40,	"EMedium_EthyleneGlycol40"),
		New TMediumDescription(EMedium.EthyleneGlycol44,	"EMedium_EthyleneGlycol44")
		}

	''' <summary>
	''' configuration for proccess vent
	''' </summary>
	Public Shared MEDIUM_LIST_TV() As TMediumDescription = {
		New TMediumDescription(EMedium.Water,				"EMedium_Water"),
		New TMediumDescription(EMedium.EthyleneGlycol25,	"EMedium_EthyleneGlycol25"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"EMedium_EthyleneGlycol30"),
		New TMediumDescription(EMedium.EthyleneGlycol35,	"EMedium_EthyleneGlycol35")
	}

	''' <summary>
	''' configuration for media
	''' </summary>
	Public Shared MEDIUM_LIST_FULL() As TMediumDescription = {
		New TMediumDescription(EMedium.Water,				"EMedium_Water"),
		New TMediumDescription(EMedium.EthyleneGlycol00,	"EMedium_EthyleneGlycol00"),
		New TMediumDescription(EMedium.EthyleneGlycol10,	"EMedium_EthyleneGlycol10"),
		New TMediumDescription(EMedium.EthyleneGlycol15,	"EMedium_EthyleneGlycol15"),
		New TMediumDescription(EMedium.EthyleneGlycol20,	"EMedium_EthyleneGlycol20"),
		New TMediumDescription(EMedium.EthyleneGlycol25,	"EMedium_EthyleneGlycol25"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"EMedium_EthyleneGlycol30"),
		New TMediumDescription(EMedium.EthyleneGlycol35,	"EMedium_EthyleneGlycol35"),
		New TMediumDescription(EMedium.EthyleneGlycol40,	"EMedium_EthyleneGlycol40"),
		New TMediumDescription(EMedium.EthyleneGlycol44,	"EMedium_EthyleneGlycol44")
		}

	''' <summary>
	''' configuration for media values
	''' </summary>
	Public Shared MEDIUM_VALUES_FULL() As TMediumDescription = {
		New TMediumDescription(EMedium.Water,				"0"),
		New TMediumDescription(EMedium.EthyleneGlycol00,	"0"),
		New TMediumDescription(EMedium.EthyleneGlycol10,	"10"),
		New TMediumDescription(EMedium.EthyleneGlycol15,	"15"),
		New TMediumDescription(EMedium.EthyleneGlycol20,	"20"),
		New TMediumDescription(EMedium.EthyleneGlycol25,	"25"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"30"),
		New TMediumDescription(EMedium.EthyleneGlycol35,	"35"),
		New TMediumDescription(EMedium.EthyleneGlycol40,	"40"),
		New TMediumDescription(EMedium.EthyleneGlycol44,	"44")
		}

	''' <summary>
	''' configuration for media (gas)
	''' </summary>
	Public Shared MEDIUM_LIST_GAS() As TMediumDescription = {
		New TMediumDescription(EMedium.EthyleneGlycol00,	"EMedium_EthyleneGlycol00"),
		New TMediumDescription(EMedium.EthyleneGlycol10,	"EMedium_EthyleneGlycol10"),
		New TMediumDescription(EMedium.EthyleneGlycol15,	"EMedium_EthyleneGlycol15"),
		New TMediumDescription(EMedium.EthyleneGlycol20,	"EMedium_EthyleneGlycol20"),
		New TMediumDescription(EMedium.EthyleneGlycol30,	"EMedium_EthyleneGlycol30")
		}

	''' <summary>
	''' function returns the media list
	''' </summary>
	''' <returns>Media list</returns>
	Public Shared Function GetMediumList() As Dictionary(Of Integer, String)
		' Keys are EMedium values taken from MEDIUM_LIST, so they can be cast straight back to
		' EMedium.
		Dim oMediumList As New Dictionary(Of Integer, String)
		For Each oMedium As TMediumDescription In MEDIUM_LIST
			' Dictionary keys are the enum values, not list positions. This list therefore has
			' keys 0, 20, 30 and 40. A medium listed twice would make Add throw.
			oMediumList.Add(oMedium.Medium, CFRessourcenmanager.GetInstance.GetText(oMedium.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oMediumList
	End Function

	''' <summary>
	''' function returns the media list for heating system
	''' </summary>
	''' <returns>Media list for heating system</returns>
	Public Shared Function GetMediumList_K() As Dictionary(Of Integer, String)
		Dim oMediumList As New Dictionary(Of Integer, String)
		' Same key rule as GetMediumList. This list adds EthyleneGlycol44, giving keys 0, 20,
		' 30, 40 and 44.
		For Each oMedium As TMediumDescription In MEDIUM_LIST_K
			oMediumList.Add(oMedium.Medium, CFRessourcenmanager.GetInstance.GetText(oMedium.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oMediumList
	End Function

	''' <summary>
	''' function returns the media list for proccess vent
	''' </summary>
	''' <returns>Media list for process vent</returns>
	Public Shared Function GetMediumList_TV() As Dictionary(Of Integer, String)
		Dim oMediumList As New Dictionary(Of Integer, String)
		' Keys are 0, 25, 30 and 35. The set differs from the other lists, so a stored medium
		' may be missing here.
		For Each oMedium As TMediumDescription In MEDIUM_LIST_TV
			oMediumList.Add(oMedium.Medium, CFRessourcenmanager.GetInstance.GetText(oMedium.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oMediumList
	End Function

	''' <summary>
	''' function returns the media list for gas
	''' </summary>
	''' <returns>Media list for gas</returns>
	Public Shared Function GetMediumList_Gas() As Dictionary(Of Integer, String)
		Dim oMediumList As New Dictionary(Of Integer, String)
		' Water is not offered here. Key 1 (EthyleneGlycol00) stands for zero glycol.
		For Each oMedium As TMediumDescription In MEDIUM_LIST_GAS
			oMediumList.Add(oMedium.Medium, CFRessourcenmanager.GetInstance.GetText(oMedium.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oMediumList
	End Function

	''' <summary>
	''' function returns the medium as text
	''' </summary>
	''' <param name="i_eMedium">Medium</param>
	''' <returns>Medium as text</returns>
	Public Shared Function GetMediumAsText(i_eMedium As EMedium) As String
		' The full list covers every EMedium member, so only a value outside the enum returns
		' "???".
		For Each oMedium As TMediumDescription In MEDIUM_LIST_FULL
			If (oMedium.Medium = i_eMedium) Then
				Return CFRessourcenmanager.GetInstance.GetText(oMedium.TextId, CFRessourcenmanager.EResourceTypes.ResText)
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function returns the medium value in number as text
	''' </summary>
	''' <param name="i_eMedium">Medium</param>
	''' <returns>Medium value in number as text</returns>
	Public Shared Function GetMediumValueAsText(i_eMedium As EMedium) As String
		For Each oMedium As TMediumDescription In MEDIUM_VALUES_FULL
			If (oMedium.Medium = i_eMedium) Then
				' In this table TextId holds the numeric value itself rather than a resource
				' id, so it is returned without translation.
				Return oMedium.TextId
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function returns the room temperature list for heating system
	''' </summary>
	''' <returns>Room temperature list for heating system</returns>
	Public Shared Function GetTRaumList_TV() As Dictionary(Of Integer, String)
		' Keys are positions 0 to 4 and values are the temperatures 0 to 20 in steps of 5. The
		' temperature must be read from the value text, not from the key.
		Dim oTRaumList As New Dictionary(Of Integer, String)
		Dim i As Integer = 0
		oTRaumList.Add(i, String.Format("{0}", 0))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 5))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 10))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 15))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 20))
		i += 1
		Return oTRaumList
	End Function

	''' <summary>
	''' function returns the room temperature list for proccess vent 
	''' </summary>
	''' <returns>Room temperature list for proccess vent</returns>
	Public Shared Function GetTRaumList_TW() As Dictionary(Of Integer, String)
		' This list has no 0 entry. Position 0 here means 5, so the keys do not carry over
		' from GetTRaumList_TV.
		Dim oTRaumList As New Dictionary(Of Integer, String)
		Dim i As Integer = 0
		oTRaumList.Add(i, String.Format("{0}", 5))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 10))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 15))
		i += 1
		oTRaumList.Add(i, String.Format("{0}", 20))
		i += 1
		Return oTRaumList
	End Function

	''' <summary>
	''' function return the flow return list for heating system
	''' </summary>
	''' <returns>Flow return list for heating system</returns>
	Public Shared Function GetFlowReturnList_TV() As Dictionary(Of Integer, String)
		' Keys are list positions, not temperatures. The value text "flow/return" has to be
		' split by the caller to get the numbers.
		Dim oFlowReturnList As New Dictionary(Of Integer, String)
		Dim iMax1 As Integer = 40   'Initialisierung von i 
		Dim iMax2 As Integer = 90	'Initialisierung von i
		Dim iMin1 As Integer = 20   'Initialisierung von k
		Dim iMin2 As Integer = 10	'Initialisierung von k
		Dim iInc As Integer = 5     ' Inkrement von k und i
		Dim i As Integer = 0		' Index für Ausgabe

		'Die maximale Spreizung (Differenz Vorlauf - Rücklauf) darf 20 nicht überschreiten
		'die minimale Spreizung muss mindestens 10 sein
		For iVorlauf As Integer = iMax1 To iMax2 Step iInc
			' iMin1 (20) is the larger spread and iMin2 (10) the smaller, so each flow gets
			' three returns, running from flow-20 up to flow-10. Flow runs from 40 to 90 in
			' steps of 5, which is 11 values. That gives 33 entries keyed 0 to 32, from
			' "40/20", "40/25", "40/30" up to "90/70", "90/75", "90/80".
			For iRuecklauf As Integer = iVorlauf - iMin1 To iVorlauf - iMin2 Step iInc
				oFlowReturnList.Add(i, String.Format("{0}/{1}", iVorlauf, iRuecklauf))
				i += 1
			Next
		Next
		Return oFlowReturnList
	End Function

	''' <summary>
	''' function return the flow return list for proccess vent
	'''  </summary>
	''' <returns>Flow return list for proccess vent</returns>
	Public Shared Function GetFlowReturnList_TW() As Dictionary(Of Integer, String)
		' This builds exactly the same 33 flow/return pairs as GetFlowReturnList_TV, so both
		' lists stay index compatible only while their bounds stay equal.
		Dim oFlowReturnList As New Dictionary(Of Integer, String)
		Dim iMax1 As Integer = 40   'Initialisierung von i 
		Dim iMax2 As Integer = 90	'Initialisierung von i
		Dim iMin1 As Integer = 20   'Initialisierung von k
		Dim iMin2 As Integer = 10	'Initialisierung von k
		Dim iInc As Integer = 5     ' Inkrement von k und i
		Dim i As Integer = 0		' Index für Ausgabe

		'Die maximale Spreizung (Differenz Vorlauf - Rücklauf) darf 20 nicht überschreiten
		'die minimale Spreizung muss mindestens 10 sein
		For iVorlauf As Integer = iMax1 To iMax2 Step iInc
			For iRuecklauf As Integer = iVorlauf - iMin1 To iVorlauf - iMin2 Step iInc
				oFlowReturnList.Add(i, String.Format("{0}/{1}", iVorlauf, iRuecklauf))
				i += 1
			Next
		Next
		Return oFlowReturnList
	End Function

	''' <summary>
	''' configuration for fan speed
	''' </summary>
	Public Enum EFanSpeed
		Speed1
		Speed2
		Speed1and2
		Speed3
	End Enum

	''' <summary>
	''' structure for fan speed description
	''' </summary>
	Public Structure TFanSpeedDescription
		Private m_eFanSpeed As EFanSpeed
		Private m_strTextId As String
		Public Sub New(ByVal i_eFanSpeed As EFanSpeed, ByVal i_strTextId As String)
			m_eFanSpeed = i_eFanSpeed
			m_strTextId = i_strTextId
		End Sub
		Friend ReadOnly Property FanSpeed() As EFanSpeed
			Get
				Return m_eFanSpeed
			End Get
		End Property
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for fan speed
	''' </summary>
	Public Shared FANSPEED_LIST() As TFanSpeedDescription = {
		New TFanSpeedDescription(EFanSpeed.Speed1,		"EFanSpeed_Speed1"),
		New TFanSpeedDescription(EFanSpeed.Speed2,		"EFanSpeed_Speed2"),
		New TFanSpeedDescription(EFanSpeed.Speed1and2,	"EFanSpeed_Speed1and2")
	}

	''' <summary>
	''' configuration fan speed full list
	''' </summary>
	Public Shared FANSPEED_LIST_FULL() As TFanSpeedDescription = {
		New TFanSpeedDescription(EFanSpeed.Speed1,		"EFanSpeed_Speed1"),
		New TFanSpeedDescription(EFanSpeed.Speed2,		"EFanSpeed_Speed2"),
		New TFanSpeedDescription(EFanSpeed.Speed1and2,	"EFanSpeed_Speed1and2"),
		New TFanSpeedDescription(EFanSpeed.Speed3,		"EFanSpeed_Speed3")
	}

	''' <summary>
	''' function return the fan speed list
	''' </summary>
	''' <returns>Fan speed list</returns>
	Public Shared Function GetFanSpeedList() As Dictionary(Of Integer, String)
		Dim oFanSpeedList As New Dictionary(Of Integer, String)
		For Each oFanSpeed As TFanSpeedDescription In FANSPEED_LIST
			' Keys are EFanSpeed values. Speed3 is not in FANSPEED_LIST, so it never appears
			' in this choice.
			oFanSpeedList.Add(oFanSpeed.FanSpeed, CFRessourcenmanager.GetInstance.GetText(oFanSpeed.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oFanSpeedList
	End Function

	''' <summary>
	''' function returns fan as text
	''' </summary>
	''' <param name="i_eFanSpeed">Fan speed</param>
	''' <returns>Fan as text text</returns>
	Public Shared Function GetFanSpeedAsText(i_eFanSpeed As EFanSpeed) As String
		' The full list is searched, so Speed3 can be shown as text even though
		' GetFanSpeedList does not offer it.
		For Each oFanSpeed As TFanSpeedDescription In FANSPEED_LIST_FULL
			If (oFanSpeed.FanSpeed = i_eFanSpeed) Then
				Return CFRessourcenmanager.GetInstance.GetText(oFanSpeed.TextId, CFRessourcenmanager.EResourceTypes.ResText)
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' configuration for mounting
	''' </summary>
	Public Enum EMounting
		Wall
		Ceiling
	End Enum

	''' <summary>
	''' structure for mounting
	''' </summary>
	Public Structure TMountingDescription
		Private m_eMounting As EMounting
		Private m_strTextId As String
		Public Sub New(ByVal i_eMounting As EMounting, ByVal i_strTextId As String)
			m_eMounting = i_eMounting
			m_strTextId = i_strTextId
		End Sub
		Friend ReadOnly Property Mounting() As EMounting
			Get
				Return m_eMounting
			End Get
		End Property
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for mounting
	''' </summary>
	Public Shared MOUNTING_LIST() As TMountingDescription = {
		New TMountingDescription(EMounting.Wall, "EMounting_Wall"),
		New TMountingDescription(EMounting.Ceiling, "EMounting_Ceiling")
		}

	''' <summary>
	''' function returns mounting list
	''' </summary>
	''' <returns>Mounting list</returns>
	Public Shared Function GetMountingList() As Dictionary(Of Integer, String)
		Dim oMountingList As New Dictionary(Of Integer, String)
		For Each oMounting As TMountingDescription In MOUNTING_LIST
			' Keys are EMounting values, 0 and 1, which equal the list positions here.
			oMountingList.Add(oMounting.Mounting, CFRessourcenmanager.GetInstance.GetText(oMounting.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oMountingList
	End Function

	''' <summary>
	''' function returns the mounting as text
	''' </summary>
	''' <param name="i_eMounting">Mounting</param>
	''' <returns>Mounting as text</returns>
	Public Shared Function GetMountingAsText(i_eMounting As EMounting) As String
		' The text is taken from the current resources. "???" appears only for a value outside
		' EMounting.
		For Each oMounting As TMountingDescription In MOUNTING_LIST
			If (oMounting.Mounting = i_eMounting) Then
				Return CFRessourcenmanager.GetInstance.GetText(oMounting.TextId, CFRessourcenmanager.EResourceTypes.ResText)
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' configuration for standard filter list
	''' </summary>
	Public Enum EFilterStandard
		Standard 'nur zur Prüfung ob Optionen vorhanden sind
	End Enum

	''' <summary>
	''' function returns standard filter list
	''' </summary>
	''' <returns>Standard filter list</returns>
	Public Shared Function GetFilterListStandard() As Dictionary(Of Integer, String)
		Dim oFilterList As New Dictionary(Of Integer, String)
		' The single key 0 matches EFilterStandard.Standard.
		oFilterList.Add(0, CFRessourcenmanager.GetInstance.GetText("EFilter_Standard", CFRessourcenmanager.EResourceTypes.ResText))
		Return oFilterList
	End Function

	''' <summary>
	''' configuration for standard filter
	''' </summary>
	Public Enum EFilter
		None
		Filter
		FlatFilter
	End Enum

	''' <summary>
	''' structure for filter description
	''' </summary>
	Public Structure TFilterDescription
		Private m_eFilter As EFilter
		Private m_strTextId As String
		Public Sub New(ByVal i_eFilter As EFilter, ByVal i_strTextId As String)
			m_eFilter = i_eFilter
			m_strTextId = i_strTextId
		End Sub
		Friend ReadOnly Property Filter() As EFilter
			Get
				Return m_eFilter
			End Get
		End Property
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for filter
	''' </summary>
	Public Shared FILTER_LIST() As TFilterDescription = {
		New TFilterDescription(EFilter.None, "EFilter_None"),
		New TFilterDescription(EFilter.Filter, "EFilter_Filter"),
		New TFilterDescription(EFilter.FlatFilter, "EFilter_FlatFilter")
		}

	''' <summary>
	''' configuration for filter (FFK)
	''' </summary>
	Public Shared FILTER_LISTFFK() As TFilterDescription = {
	New TFilterDescription(EFilter.None, "EFilter_None"),
	New TFilterDescription(EFilter.FlatFilter, "EFilter_FlatFilter")
	}

	''' <summary>
	''' function returns the filter list
	''' </summary>
	''' <returns>Filter list</returns>
	Public Shared Function GetFilterList() As Dictionary(Of Integer, String)
		Dim oFilterList As New Dictionary(Of Integer, String)
		For Each oFilter As TFilterDescription In FILTER_LIST
			' Keys are EFilter values, so the selected key converts straight back to EFilter.
			oFilterList.Add(oFilter.Filter, CFRessourcenmanager.GetInstance.GetText(oFilter.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oFilterList
	End Function

	''' <summary>
	''' function returns the filter list for FFK
	''' </summary>
	''' <returns>Filter list FFK</returns>
	Public Shared Function GetFilterListFFK() As Dictionary(Of Integer, String)
		Dim oFilterList As New Dictionary(Of Integer, String)
		For Each oFilter As TFilterDescription In FILTER_LISTFFK
			' Because Filter is left out, this list has keys 0 and 2. A combo index of 1 here
			' means FlatFilter, not key 1.
			oFilterList.Add(oFilter.Filter, CFRessourcenmanager.GetInstance.GetText(oFilter.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oFilterList
	End Function

	''' <summary>
	''' function returns the filter as text
	''' </summary>
	''' <param name="i_eFilter">Filter</param>
	''' <returns>Filter as text</returns>
	Public Shared Function GetFilterAsText(i_eFilter As EFilter) As String
		For Each oFilter As TFilterDescription In FILTER_LIST
			If (oFilter.Filter = i_eFilter) Then
				Return CFRessourcenmanager.GetInstance.GetText(oFilter.TextId, CFRessourcenmanager.EResourceTypes.ResText)
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' configuration for orientation
	''' </summary>
	Public Enum EOrientation
		Vertical
		Horizontal
	End Enum

	''' <summary>
	''' structure for orientation
	''' </summary>
	Public Structure TOrientationDescription
		Private m_eOrientation As EOrientation
		Private m_strTextId As String
		Public Sub New(ByVal i_eOrientation As EOrientation, ByVal i_strTextId As String)
			m_eOrientation = i_eOrientation
			m_strTextId = i_strTextId
		End Sub
		Friend ReadOnly Property Orientation() As EOrientation
			Get
				Return m_eOrientation
			End Get
		End Property
		Friend ReadOnly Property TextId() As String
			Get
				Return m_strTextId
			End Get
		End Property
	End Structure

	''' <summary>
	''' configuration for orientation
	''' </summary>
	Public Shared ORIENTATION_LIST() As TOrientationDescription = {
		New TOrientationDescription(EOrientation.Vertical, "EOrientation_Vertical"),
		New TOrientationDescription(EOrientation.Horizontal, "EOrientation_Horizontal")
		}

	''' <summary>
	''' function returns the orientation list
	''' </summary>
	''' <returns>Orientation list</returns>
	Public Shared Function GetOrientationList() As Dictionary(Of Integer, String)
		Dim oOrientationList As New Dictionary(Of Integer, String)
		For Each oOrientation As TOrientationDescription In ORIENTATION_LIST
			' Keys are EOrientation values, 0 and 1, which equal the list positions here.
			oOrientationList.Add(oOrientation.Orientation, CFRessourcenmanager.GetInstance.GetText(oOrientation.TextId, CFRessourcenmanager.EResourceTypes.ResText))
		Next
		Return oOrientationList
	End Function

	''' <summary>
	''' function returns the orientation text
	''' </summary>
	''' <param name="i_eOrientation">orientation</param>
	''' <returns>Orientation as text</returns>
	Public Shared Function GetOrientationAsText(i_eOrientation As EOrientation) As String
		' "???" is returned only for a value outside EOrientation.
		For Each oOrientation As TOrientationDescription In ORIENTATION_LIST
			If (oOrientation.Orientation = i_eOrientation) Then
				Return CFRessourcenmanager.GetInstance.GetText(oOrientation.TextId, CFRessourcenmanager.EResourceTypes.ResText)
			End If
		Next
		Return "???"
	End Function

	''' <summary>
	''' function returns the registry value as string
	''' </summary>
	''' <param name="i_strApplName">First section name of registry</param>
	''' <param name="i_strSection">Second section name of registry</param>
	''' <param name="i_strName">Name of registry</param>
	''' <param name="i_strDefault">default value of registry</param>
	''' <returns>Registry value</returns>
	Public Shared Function GetString(ByVal i_strApplName As String, ByVal i_strSection As String, ByVal i_strName As String, ByVal i_strDefault As String) As String
		Dim strResult As String
		Dim bOk As Boolean = False
		Try
			' GetSetting reads from the Visual Basic settings area of the current user's
			' registry. Any failure gives the default, so callers cannot tell a missing value
			' from a read error.
			strResult = GetSetting(i_strApplName, i_strSection, i_strName, i_strDefault)
			bOk = True
		Catch oEx As System.Exception
			strResult = i_strDefault
		End Try
		Return strResult
	End Function

	''' <summary>
	''' function writes a registry value as string
	''' </summary>
	''' <param name="i_strApplName">First section name of registry</param>
	''' <param name="i_strSection">Second section name of registry</param>
	''' <param name="i_strName">Name of registry</param>
	''' <param name="i_strValue">Value to be saved</param>
	Public Shared Sub SetString(ByVal i_strApplName As String, ByVal i_strSection As String, ByVal i_strName As String, ByVal i_strValue As String)
		Try
			' Unlike the getters, a failed write is passed on to the caller.
			SaveSetting(i_strApplName, i_strSection, i_strName, i_strValue)
		Catch oEx As System.Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' function writes a registry value as integer
	''' </summary>
	''' <param name="i_strApplName">First section name of registry</param>
	''' <param name="i_strSection">Second section name of registry</param>
	''' <param name="i_strName">Name of registry</param>
	''' <param name="i_nValue">Value to be saved</param>
	Public Shared Sub SetInteger(ByVal i_strApplName As String, ByVal i_strSection As String, ByVal i_strName As String, ByVal i_nValue As Integer)
		Try
			' The integer is stored as text, so GetInteger can read it back through CInt.
			SaveSetting(i_strApplName, i_strSection, i_strName, CStr(i_nValue))
		Catch oEx As System.Exception
			Throw
		End Try
	End Sub

	''' <summary>
	''' function returns the registry value as integer
	''' </summary>
	''' <param name="i_strApplName">First section name of registry</param>
	''' <param name="i_strSection">Second section name of registry</param>
	''' <param name="i_strName">Name of registry</param>
	''' <param name="i_nDefault">default value of registry</param>
	''' <param name="i_nMinimum">Minimum value of registry to be returned</param>
	''' <param name="i_nMaximum">Maximum value of registry to be returned</param>
	''' <returns>Registry value</returns>
	Public Shared Function GetInteger(ByVal i_strApplName As String, ByVal i_strSection As String, ByVal i_strName As String, ByVal i_nDefault As Integer, Optional ByVal i_nMinimum As Integer = Integer.MinValue, Optional ByVal i_nMaximum As Integer = Integer.MaxValue) As Integer
		Dim nResult As Integer
		Dim bOk As Boolean = False
		Try
			' A stored text that is not a number makes CInt throw. That is caught below and
			' turns into the default, so a corrupt setting never reaches the caller.
			nResult = CInt(GetSetting(i_strApplName, i_strSection, i_strName, CStr(i_nDefault)))
			' A bound applies only when it differs from the Integer limit given as its
			' default. A stored value outside the bounds is not clamped; the default is
			' returned instead. For example, a stored 150 with maximum 100 and default 10
			' gives 10.
			If (i_nMinimum > Integer.MinValue) AndAlso (nResult < i_nMinimum) Then
				nResult = i_nDefault
			ElseIf (i_nMaximum < Integer.MaxValue) AndAlso (nResult > i_nMaximum) Then
				nResult = i_nDefault
			Else
				bOk = True
			End If
		Catch oEx As System.Exception
			nResult = i_nDefault
		End Try
		Return nResult
	End Function

	''' <summary>
	''' file filter
	''' </summary>
	Public Shared FILE_FILTER As String = "Hovaldateien (*.hov)|*.hov|Alle Dateien (*.*)|*.*"

	'''  Enum für den Exoprtdateityp DXF/STP/PDF. Reihenfolge muss mit Anzeige in der Combo übereinstimmen (siehe FExportLeistungserklärungAbgas.Init) 
	Public Enum EExportFileTypes
		DXF
		STP
		PDF
	End Enum

	'''  Key Wert zur Ablage des Filepfades in der Registry
	Public Shared SEC_USER As String = "UserSettings"

	'''  Key Wert zur Ablage der Sprache in der Registry
	Public Shared KEY_LANGUAGE As String = "CurrentLanguage"

	'''  Key Wert zur Ablage des Gerätes in der Registry
	Public Shared KEY_DEVICE As String = "CurrentDevice"

	'''  Key Wert zur Ablage der zuletzt geladenen Datei in der Registry
	Public Shared KEY_PORTFOLIO As String = "CurrentPortfolio"

	'''  Application Name
	Public Shared APPLICATION_NAME As String = "HK-Select2023"

	'''  Dateidatum auf Exipiriert, wenn größer als dieses Datum
	Public Shared DATE_EXPIRED As Date = #12/31/2028#

	'''  Kennung für Zeilenumbruch im Bezeichnungs-Array
	Public Shared CRLF_PLACEHOLDER As String = "<cr>"
End Class
