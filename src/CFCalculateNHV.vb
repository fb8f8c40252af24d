''' <summary>
''' NHV variants: sizes 6, 9 and 10, each with register A, B and C, as for DHV.
''' </summary>
Public Class CFCalculateNHV_6_A : Inherits TopVent.CFCalculateNHV_Base

    ''' <summary>
    ''' Each NHV variant supplies a size and one register type; the class has no other member, so
    ''' any change to the calculation belongs in CFCalculateNHV_Base.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        ' The base receives the size first and the register second, the same order as the
        ' single-register CH and SH variants.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateNHV_6_B : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' C is the highest register type used for NHV; no D variant exists at any size.
''' </summary>
Public Class CFCalculateNHV_6_C : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The size-9 block repeats the A, B and C set unchanged.
''' </summary>
Public Class CFCalculateNHV_9_A : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateNHV_9_B : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateNHV_9_C : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' Size 10 occurs among these TopVent variant classes only for NHV; the CH, SH, CC, SC, CHC, SHC
''' and SP classes stop at size 9.
''' </summary>
Public Class CFCalculateNHV_10_A : Inherits TopVent.CFCalculateNHV_Base

    ''' <summary>
    ''' GROESSE_10 belongs to CFDataTopVent.EGeraeteGroessen like the other sizes, so one base class
    ''' serves all three sizes.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateNHV_10_B : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The last of nine classes: three sizes times three register types.
''' </summary>
Public Class CFCalculateNHV_10_C : Inherits TopVent.CFCalculateNHV_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        ' Like every variant here, the constructor takes no arguments, so a variant is chosen by
        ' creating the matching class rather than by passing values.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class
