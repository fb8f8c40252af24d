''' <summary>
''' Fixes the heating-only calculation to size HV and register type B by passing both constants to
''' CFCalculatePVHBase, whose Calculate runs unchanged.
''' </summary>
Public Class CFCalculatePVH_10B_HV
	Inherits CFCalculatePVHBase

#Region " Constants "

	Private Const GERAETE_GROESSE As CFDataProcessVent.EGeraeteGroessen = CFDataProcessVent.EGeraeteGroessen.GROESSE_HV
	Private Const REGISTER_TYP As CFDataProcessVent.ERegisterTyp = CFDataProcessVent.ERegisterTyp.TYP_B

#End Region 'Constants

#Region " Constructors / Destructors / Initializations "

	Public Sub New()
           MyBase.New(GERAETE_GROESSE, REGISTER_TYP)

	End Sub

#End Region 'Constructors / Destructors / Initializations

End Class
