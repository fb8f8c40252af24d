''' <summary>
''' Fixes the process-vent base calculation to size HV by passing the constant to CFCalculatePVBase,
''' whose Calculate runs unchanged.
''' </summary>
Public Class CFCalculatePV_10_HV
	Inherits CFCalculatePVBase

#Region " Constants "

	Private Const GERAETE_GROESSE As CFDataProcessVent.EGeraeteGroessen = CFDataProcessVent.EGeraeteGroessen.GROESSE_HV

#End Region 'Constants

#Region " Constructors / Destructors / Initializations "

	Public Sub New()
           MyBase.New(GERAETE_GROESSE)
	End Sub

#End Region 'Constructors / Destructors / Initializations

End Class
