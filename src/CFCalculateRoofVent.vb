' Base for the roof-vent calculators: it holds the device size, ERueckwaermzahl, two register
' types and WP type as protected fields with defaults, and its constructor passes the result
' dictionary and data object unchanged to CFCalculateResults.
Imports Milazo.RenteRa.CFDataRoofVent
''' <summary>CFCalculateResults base class</summary>
Public Class CFCalculateRoofVent
	Inherits CFCalculateResults

#Region "Member"
#Region "Protected"
#Region "Input Data"
	'Raidsystem Input Data
	Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX
	Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
       Protected m_eRegisterTyp2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
	Protected m_eWPTyp As CFDataRoofVent.EWPTyp = CFDataRoofVent.EWPTyp.TYP_J
#End Region

#End Region
#End Region

#Region "Constructor"
	Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
		MyBase.New(i_dicResults, i_oData)
	End Sub
#End Region
End Class
