'------------------------------------------------------------------------------------------------------------------
' CFCalculateLKW11C
'------------------------------------------------------------------------------------------------------------------
''' <summary>
''' Size 11, coil type C, heat recovery size GROESSE_K1. The constants repeat the constructor
''' literals.
''' </summary>
Public Class CFCalculateLKW11C : Inherits CFCalculateLKWBase
#Region "Member Constants"
	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_11
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
#End Region

	Public Sub New()
		MyBase.new(CFDataRoofVent.EGeraeteGroessen.GROESSE_11, _
			CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, _
			CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
