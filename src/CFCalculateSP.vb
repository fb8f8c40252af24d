''' <summary>
''' SP heat-pump variants, with the same sizes, heat-pump types and portfolio lines as CP, MP
''' and TP: the J, L, N and SH variants keep one slot in m_arDevicePortFolio.
''' </summary>
Public Class CFCalculateSP6J : Inherits TopVent.CFCalculateSPBase

    ''' <summary>
    ''' SP variants fix a size and a type from CFDataTopVent.EWPTyp instead of a register type; the
    ''' class body holds only the constructor.
    ''' </summary>
    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_J

    Public Sub New()
        ' MyBase.New must come first, so the ReDim below replaces the full list the root set up
        ' during base construction.
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' ReDim without Preserve replaces the four-entry portfolio list with a new one-element
        ' array holding the enum's default value, so ValidatePortfolio passes only for Milazo and
        ' any portfolio with that default value.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class

Public Class CFCalculateSP6L : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class

Public Class CFCalculateSP9L : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' TYP_L serves both sizes, unlike P, which has a separate type per size.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class

Public Class CFCalculateSP9N : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_N

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class

''' <summary>
''' P variants keep the full portfolio list, so ValidatePortfolio passes for each of the four listed
''' portfolios.
''' </summary>
Public Class CFCalculateSP6P : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub
End Class

Public Class CFCalculateSP9P : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub
End Class

''' <summary>
''' Q exists only at size 9 and, like P, keeps the full portfolio list.
''' </summary>
Public Class CFCalculateSP9Q : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_Q_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub
End Class

Public Class CFCalculateSP6P_SH33 : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    ''' <summary>
    ''' The SH types are distinct from TYP_P_BG6 and TYP_P_BG9, although the class names carry P.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH33_BG6

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class

Public Class CFCalculateSP9P_SH56 : Inherits TopVent.CFCalculateSPBase

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH56_BG9

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)
        ' As for J, L and N, the ReDim limits this variant to a one-entry portfolio list.
        ReDim Me.m_arDevicePortFolio(0)
    End Sub
End Class
