''' <summary>
''' Concrete KHC calculators, each fixing a device size, GROESSE_K1 and a pair of register types by
''' passing them as literals to the CFCalculateKHCBase constructor, which takes a size, an
''' ERueckwaermzahl and two ERegisterTyp values. The classes hold only constants and a parameterless
''' constructor. In every class here the name reads size then first and second register letter, e.g.
''' CFCalculateKHC9BC passes GROESSE_9, TYP_B and TYP_C. No GROESSE_6 class here takes TYP_D.
''' </summary>
Public Class CFCalculateKHC9BC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_B
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	''' <summary>
	''' The fourth argument is the second register type; the literals equal GERAETE_GROESSE,
	''' REGISTER_TYP and REGISTER_TYP2 above.
	''' </summary>
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_B,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' Both registers are TYP_C, so the two register arguments may be equal.
''' </summary>
Public Class CFCalculateKHC9CC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_C,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' TYP_B first with TYP_D second; TYP_D appears only as the second register type in this file.
''' </summary>
Public Class CFCalculateKHC9BD
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_B
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_B,
				   CFDataRoofVent.ERegisterTyp.TYP_D)
	End Sub
End Class
''' <summary>
''' Like CFCalculateKHC9BD, but with TYP_C as the first register.
''' </summary>
Public Class CFCalculateKHC9CD
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_C,
				   CFDataRoofVent.ERegisterTyp.TYP_D)
	End Sub
End Class
''' <summary>
''' TYP_A first with TYP_D second; TYP_A likewise appears only as the first register type here.
''' </summary>
Public Class CFCalculateKHC9AD
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_D
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_A,
				   CFDataRoofVent.ERegisterTyp.TYP_D)
	End Sub
End Class
''' <summary>
''' Same first register as CFCalculateKHC9AD, paired with TYP_C instead of TYP_D.
''' </summary>
Public Class CFCalculateKHC9AC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_9
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_9,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_A,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' First GROESSE_6 variant; it still passes GROESSE_K1, as every class in this file does.
''' </summary>
Public Class CFCalculateKHC6CC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_C,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' GROESSE_6 counterpart of CFCalculateKHC9BC.
''' </summary>
Public Class CFCalculateKHC6BC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_B
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_B,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
''' <summary>
''' GROESSE_6 counterpart of CFCalculateKHC9AC, the last pairing defined here.
''' </summary>
Public Class CFCalculateKHC6AC
	Inherits CFCalculateKHCBase

	Private Const GERAETE_GROESSE As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Private Const REGISTER_TYP As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_A
	Private Const REGISTER_TYP2 As CFDataRoofVent.ERegisterTyp = CFDataRoofVent.ERegisterTyp.TYP_C
	Public Sub New()
		MyBase.New(CFDataRoofVent.EGeraeteGroessen.GROESSE_6,
				   CFDataRoofVent.ERueckwaermzahl.GROESSE_K1,
				   CFDataRoofVent.ERegisterTyp.TYP_A,
				   CFDataRoofVent.ERegisterTyp.TYP_C)
	End Sub
End Class
