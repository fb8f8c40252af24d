''' <summary>
''' The size-9 SHC variants with heating register B or C. The A and size-6 variants are in
''' TopVent/CFCalculateTopVent.vb.
''' </summary>
Public Class CFCalculateSHC_9_BC : Inherits TopVent.CFCalculateSHC_Base

    ''' <summary>
    ''' These four classes cover size 9 only, pairing a first register of B or C with a second
    ''' register of C or D.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    ''' <summary>
    ''' REGISTER_TYP goes to the base as second argument and REGISTER_TYP2 as third; both are fixed,
    ''' so the constructor takes no arguments.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateSHC_9_BD : Inherits TopVent.CFCalculateSHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    ''' <summary>
    ''' Only REGISTER_TYP2 separates this class from CFCalculateSHC_9_BC.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateSHC_9_CC : Inherits TopVent.CFCalculateSHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    ''' <summary>
    ''' Both register constants hold TYP_C, so the same type fills both register slots of the base
    ''' constructor.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateSHC_9_CD : Inherits TopVent.CFCalculateSHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    ''' <summary>
    ''' The last pair, C with D, mirrors 9_BD with a different first register.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class
