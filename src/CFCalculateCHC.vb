''' <summary>
''' CHC variants: size, heating register, cooling register, the same nine pairs as THC.
''' </summary>
Public Class CFCalculateCHC_6_AC : Inherits TopVent.CFCalculateCHC_Base

    ''' <summary>
    ''' REGISTER_TYP is passed as the second constructor argument and REGISTER_TYP2 as the third,
    ''' after the size, so the order of the two constants decides which register fills which slot.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    ''' <summary>
    ''' At size 6 the second register is always C; every size-6 class in this file pairs A, B or C
    ''' with C.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        ' All three values are compile-time constants, so the variant is fully set by its type and
        ' the constructor needs no arguments.
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateCHC_6_BC : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' CC keeps two separate constants even though both hold TYP_C, so the same register type fills
''' both register slots of the base constructor.
''' </summary>
Public Class CFCalculateCHC_6_CC : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    ''' <summary>
    ''' The constructor is identical in all nine classes; only the constants above it differ.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateCHC_9_AC : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' D as second register appears only at size 9, where each of A, B and C is paired with both C and
''' D.
''' </summary>
Public Class CFCalculateCHC_9_AD : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
    ''' <summary>
    ''' TYP_D is what separates this class from CFCalculateCHC_9_AC; size and first register are
    ''' equal.
    ''' </summary>
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' Size 9 has six pairs against three at size 6, which gives the nine CHC classes of this file.
''' </summary>
Public Class CFCalculateCHC_9_BC : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateCHC_9_BD : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

Public Class CFCalculateCHC_9_CC : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' Same two register values as the size-6 CC class; only GERAETE_GROESSE differs between them.
    ''' </summary>
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class

''' <summary>
''' The last pairing combines register C with D; no class in this file passes D as the first
''' register.
''' </summary>
Public Class CFCalculateCHC_9_CD : Inherits TopVent.CFCalculateCHC_Base

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
    Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
    End Sub
End Class
