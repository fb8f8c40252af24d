''' <summary>
''' CH variants: size, then register type, passed unchanged to CFCalculateCH_Base.
''' </summary>
Public Class CFCalculateCH_6_A : Inherits TopVent.CFCalculateCH_Base

    ''' <summary>
    ''' Each CH variant fixes these two constants and nothing else; the class body is only the
    ''' constructor, so all calculation lives in CFCalculateCH_Base.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        ' MyBase.New must be the first statement of a VB constructor, so the base receives size
        ' and register before anything in this class could run.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateCH_6_B : Inherits TopVent.CFCalculateCH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    ''' <summary>
    ''' Only the register constant differs from the 6_A class; the A, B and C classes of one size
    ''' share the same size value.
    ''' </summary>
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateCH_6_C : Inherits TopVent.CFCalculateCH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' The size-9 block repeats the three register types of size 6, giving six CH classes in all.
''' </summary>
Public Class CFCalculateCH_9_A : Inherits TopVent.CFCalculateCH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateCH_9_B : Inherits TopVent.CFCalculateCH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' C is the last register type at both sizes; no class among the CH variants passes TYP_D.
''' </summary>
Public Class CFCalculateCH_9_C : Inherits TopVent.CFCalculateCH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class
