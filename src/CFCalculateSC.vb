''' <summary>
''' SC variants: C at both sizes, D only at size 9.
''' </summary>
Public Class CFCalculateSC_6_C : Inherits TopVent.CFCalculateSC_Base

    ''' <summary>
    ''' An SC variant is defined by size and register type alone; the class adds nothing else, so
    ''' its results come from CFCalculateSC_Base.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateSC_9_C : Inherits TopVent.CFCalculateSC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class

Public Class CFCalculateSC_9_D : Inherits TopVent.CFCalculateSC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' TYP_D is paired only with size 9; the size-6 SC class uses C.
    ''' </summary>
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        ' Size is passed before register type, as in every single-register variant here.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
    End Sub
End Class
