''' <summary>
''' Fixes this unit to size SV with register type D. The PVC base class does all the
''' calculation.
''' </summary>
Public Class CFCalculatePVC_10D_SV
	Inherits CFCalculatePVCBase

#Region " Constants "

	Private Const GERAETE_GROESSE As CFDataProcessVent.EGeraeteGroessen = CFDataProcessVent.EGeraeteGroessen.GROESSE_SV
	Private Const REGISTER_TYP As CFDataProcessVent.ERegisterTyp = CFDataProcessVent.ERegisterTyp.TYP_D

#End Region 'Constants

#Region " Constructors / Destructors / Initializations "

	Public Sub New()
		MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
	End Sub

#End Region 'Constructors / Destructors / Initializations

End Class
