''' <summary>
''' SH variants: size, then register type, passed unchanged to CFCalculateSH_Base.
''' </summary>
Public Class CFCalculateSH_6_A : Inherits TopVent.CFCalculateSH_Base

    ''' <summary>
    ''' The two constants are the only difference between SH variants; the body holds just the
    ''' constructor, so all results are produced in CFCalculateSH_Base.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        ' Size goes first, register type second; both are constants, so the constructor needs no
        ' arguments from its caller.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' Within one size the A, B and C classes differ only in REGISTER_TYP.
''' </summary>
Public Class CFCalculateSH_6_B : Inherits TopVent.CFCalculateSH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateSH_6_C : Inherits TopVent.CFCalculateSH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

''' <summary>
''' Size 9 takes the same three register types as size 6, six SH classes in total.
''' </summary>
Public Class CFCalculateSH_9_A : Inherits TopVent.CFCalculateSH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateSH_9_B : Inherits TopVent.CFCalculateSH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateSH_9_C : Inherits TopVent.CFCalculateSH_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' C is the last register type at size 9 as at size 6; no SH class passes TYP_D.
    ''' </summary>
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        ' Each further register type would need its own class with its own pair of constants, as
        ' each existing one has.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class
