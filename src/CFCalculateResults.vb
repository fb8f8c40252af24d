' Defines concrete calculation classes that each pick fixed settings for a shared base class and
' add no calculation logic of their own. Each parameterless constructor passes Private constants
' to MyBase.New: a value from EGeraeteGroessen plus one or two ERegisterTyp values, a single
' CFDataTopVentGas size, or a size plus an EWPTyp value. All calculation logic and state therefore
' live in the base classes. The class name suffix repeats the constants, so CFCalculateTHC_9_AD
' passes GROESSE_9, TYP_A and TYP_D. Four TP classes also shrink the inherited m_arDevicePortFolio
' array to one slot after the base constructor has run. CFCalculateTopVentGas differs from the
' rest: it forwards a results dictionary and a data object to CFCalculateResults.
Imports System.Math
Imports Milazo.RenteRa.TopVent
Imports Milazo.RenteRa.TopVentGas

''' <summary>
''' The nine CFCalculateTHC_Base subclasses share one shape: one size constant plus two
''' register-type constants, all handed to the base constructor. To add a combination, copy one of
''' them and keep the name suffix and the three constants in step, because callers choose a variant
''' by class and nothing checks the two against each other.
''' </summary>
Public Class CFCalculateTHC_9_CD : Inherits CFCalculateTHC_Base

    ''' <summary>
    ''' These constants are Private, so every class can reuse the same three names without clashing.
    ''' They are compile-time values, so each instance of one class gets identical settings.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D
    Public Sub New()
        ' MyBase.New must be the first statement of a VB constructor, so the base sees these
        ' values before any subclass code could run. The values are passed by position, and that
        ' position is the only thing separating the first register type from the second.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' Both register constants are TYP_C here. The base still receives two arguments, with the same
''' value in each position, not a single register.
''' </summary>
Public Class CFCalculateTHC_9_CC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' Same pattern as CFCalculateTHC_9_CD, with TYP_B in the first register position instead of TYP_C.
''' </summary>
Public Class CFCalculateTHC_9_BD : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' Pairs TYP_B with TYP_C. Among the size-9 classes, TYP_A, TYP_B and TYP_C each appear first, once
''' with TYP_C and once with TYP_D second.
''' </summary>
Public Class CFCalculateTHC_9_BC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' TYP_A first and TYP_D second; the suffix AD mirrors that order.
''' </summary>
Public Class CFCalculateTHC_9_AD : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' TYP_A first and TYP_C second at GROESSE_9. CFCalculateTHC_6_AC repeats this pair at GROESSE_6.
''' </summary>
Public Class CFCalculateTHC_9_AC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' The three size-6 classes in this group all use TYP_C as the second register and differ only in
''' the first. No size-6 class here pairs with TYP_D.
''' </summary>
Public Class CFCalculateTHC_6_CC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' GROESSE_6 with TYP_B then TYP_C. It differs from CFCalculateTHC_9_BC only in the size constant.
''' </summary>
Public Class CFCalculateTHC_6_BC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' GROESSE_6 with TYP_A then TYP_C, completing the size-6 set of the two-register group.
''' </summary>
Public Class CFCalculateTHC_6_AC : Inherits CFCalculateTHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' The six CFCalculateTH_Base subclasses pass one register type instead of two, so their base
''' constructor takes only a size and a single ERegisterTyp. Between them they cover TYP_A, TYP_B
''' and TYP_C at both GROESSE_6 and GROESSE_9.
''' </summary>
Public Class CFCalculateTH_6_A : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A


    ''' <summary>
    ''' Passes two arguments, matching the single-register signature of CFCalculateTH_Base; the
    ''' two-register form used above would not match it.
    ''' </summary>
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateTH_6_B : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' GROESSE_9 with TYP_B. Only the size constant separates it from CFCalculateTH_6_B.
''' </summary>
Public Class CFCalculateTH_9_B : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateTH_9_A : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' TYP_C at GROESSE_6, alongside the TYP_A and TYP_B variants above.
''' </summary>
Public Class CFCalculateTH_6_C : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateTH_9_C : Inherits CFCalculateTH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The three CFCalculateTC_Base subclasses use the same size-plus-one-register constructor as the
''' TH group. Their register set differs: TYP_C at both sizes, and TYP_D only at GROESSE_9.
''' </summary>
Public Class CFCalculateTC_6_C : Inherits CFCalculateTC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The only single-register TYP_D variant in this group; there is no size-6 counterpart.
''' </summary>
Public Class CFCalculateTC_9_D : Inherits CFCalculateTC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' GROESSE_9 with TYP_C. Together with CFCalculateTC_9_D, it covers both register types this group
''' offers at that size.
''' </summary>
Public Class CFCalculateTC_9_C : Inherits CFCalculateTC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The nine CFCalculateMHC_Base subclasses cover exactly the same size and register-pair
''' combinations as the CFCalculateTHC_Base group. When a combination is added to or removed from
''' one group, the matching class in the other is the one to check.
''' </summary>
Public Class CFCalculateMHC_9_AD : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        ' Same three-argument order as the THC classes: size, first register type, second register
        ' type.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

Public Class CFCalculateMHC_9_AC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

''' <summary>
''' TYP_B first and TYP_D second; it matches CFCalculateTHC_9_BD except for the base class.
''' </summary>
Public Class CFCalculateMHC_9_BD : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

Public Class CFCalculateMHC_9_BC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class


''' <summary>
''' TYP_C first and TYP_D second, the only pair here whose first type is TYP_C and second is not.
''' </summary>
Public Class CFCalculateMHC_9_CD : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

''' <summary>
''' Passes TYP_C in both positions, just as CFCalculateTHC_9_CC does.
''' </summary>
Public Class CFCalculateMHC_9_CC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class


''' <summary>
''' Size-6 variants of this group again all take TYP_C as the second register.
''' </summary>
Public Class CFCalculateMHC_6_CC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class


Public Class CFCalculateMHC_6_BC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

''' <summary>
''' GROESSE_6 with TYP_A and TYP_C, the last of the three size-6 MHC pairs.
''' </summary>
Public Class CFCalculateMHC_6_AC : Inherits CFCalculateMHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub

End Class

''' <summary>
''' The six CFCalculateMH_Base subclasses mirror the CFCalculateTH_Base set: TYP_A, TYP_B and TYP_C
''' at each of GROESSE_6 and GROESSE_9. Each passes the two-argument single-register form.
''' </summary>
Public Class CFCalculateMH_6_A : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class


''' <summary>
''' GROESSE_6 with TYP_B; the same constants as CFCalculateTH_6_B, sent to a different base.
''' </summary>
Public Class CFCalculateMH_6_B : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class

Public Class CFCalculateMH_6_C : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class


''' <summary>
''' The first of the size-9 MH variants; the next two differ only in the register constant.
''' </summary>
Public Class CFCalculateMH_9_A : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class

Public Class CFCalculateMH_9_B : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class

Public Class CFCalculateMH_9_C : Inherits CFCalculateMH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C


    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class


''' <summary>
''' The three CFCalculateMC_Base subclasses mirror the TC set: TYP_C at both sizes, plus TYP_D at
''' GROESSE_9 only.
''' </summary>
Public Class CFCalculateMC_6_C : Inherits CFCalculateMC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class


Public Class CFCalculateMC_9_C : Inherits CFCalculateMC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class

''' <summary>
''' GROESSE_9 with TYP_D; like CFCalculateTC_9_D, it has no size-6 twin.
''' </summary>
Public Class CFCalculateMC_9_D : Inherits CFCalculateMC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub

End Class

''' <summary>
''' Unlike the other classes here, this one takes its inputs through the constructor and derives
''' directly from CFCalculateResults. It therefore cannot be created without a results dictionary
''' and a data object.
''' </summary>
Public Class CFCalculateTopVentGas : Inherits Milazo.RenteRa.CFCalculateResults

    ''' <summary>
    ''' Protected, so derived classes can read or change it. Its value stays GROESSE_3 unless other
    ''' code assigns it, because the constructor below never sets it.
    ''' </summary>
    Protected m_eGeraeteGroesse As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_3

    ''' <summary>
    ''' Forwards both arguments unchanged to CFCalculateResults. This class does no checks of its
    ''' own on them.
    ''' </summary>
    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class


''' <summary>
''' The TG, GV and MG classes use the CFDataTopVentGas size enum, not CFDataTopVent, and pass no
''' register type. Their base constructors take the size as the only argument.
''' </summary>
Public Class CFCalculateTG_9 : Inherits CFCalculateTGBase

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class


''' <summary>
''' GROESSE_6 variant of the TG pair; CFCalculateTG_9 differs only in the size.
''' </summary>
Public Class CFCalculateTG_6 : Inherits CFCalculateTGBase

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class

''' <summary>
''' The GV pair uses GROESSE_5 and GROESSE_3, sizes that none of the TG or MG classes use.
''' </summary>
Public Class CFCalculateGV_5 : Inherits CFCalculateGV_Base

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_5

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class

''' <summary>
''' GROESSE_3 matches the default of m_eGeraeteGroesse in CFCalculateTopVentGas, but this class
''' passes its size explicitly through CFCalculateGV_Base.
''' </summary>
Public Class CFCalculateGV_3 : Inherits CFCalculateGV_Base

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_3

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class

''' <summary>
''' The MG pair covers GROESSE_6 and GROESSE_9, the same sizes as the TG pair.
''' </summary>
Public Class CFCalculateMG_6 : Inherits CFCalculateMG_Base

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class

Public Class CFCalculateMG_9 : Inherits CFCalculateMG_Base

    Private Const GERAETE_GROESSE As CFDataTopVentGas.EGeraeteGroessen = CFDataTopVentGas.EGeraeteGroessen.GROESSE_9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE)
    End Sub

End Class

''' <summary>
''' The CFCalculateTPBase subclasses pass a size and an EWPTyp value, not register types. Some of
''' them then override the base's m_arDevicePortFolio setup.
''' </summary>
Public Class CFCalculateTP9P_SH56 : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH56_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' ReDim without Preserve replaces whatever array the base constructor left in
        ' m_arDevicePortFolio with a new one holding a single element at index 0. Any entries the
        ' base put there are discarded, and that slot starts at the element type's default value.
        ' The statement must stay after MyBase.New, or the base would rebuild the array.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub

End Class

''' <summary>
''' Same single-slot array reset as CFCalculateTP9P_SH56, here for GROESSE_6 and TYP_SH33_BG6.
''' </summary>
Public Class CFCalculateTP6P_SH33 : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH33_BG6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' Runs after MyBase.New for the same reason: the base constructor's array is replaced with
        ' a one-element array.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub

End Class

''' <summary>
''' No ReDim here, so m_arDevicePortFolio keeps whatever size and contents CFCalculateTPBase gave
''' it. The same holds for CFCalculateTP9P and CFCalculateTP6P.
''' </summary>
Public Class CFCalculateTP9Q : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_Q_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub

End Class

Public Class CFCalculateTP9P : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub

End Class

''' <summary>
''' GROESSE_6 with TYP_P_BG6. Like the other P variants without an SH suffix, it leaves the
''' inherited array as the base built it.
''' </summary>
Public Class CFCalculateTP6P : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub

End Class


''' <summary>
''' CFCalculateTP6L and CFCalculateTP9L pass the same TYP_L value and differ only in size. Both cut
''' the inherited array to one slot.
''' </summary>
Public Class CFCalculateTP6L : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' The array is reset after the base constructor, so code that runs later sees exactly one
        ' element in m_arDevicePortFolio.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub

End Class

Public Class CFCalculateTP9L : Inherits CFCalculateTPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' Same reset as in CFCalculateTP6L. After construction, m_arDevicePortFolio has Length 1,
        ' whatever the base constructor allocated for GROESSE_9 and TYP_L.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class
