''' <summary>
''' Unit weight: the basic weight G_Gesamt of the data plus the weight of each chosen option.
''' </summary>
Public Class CFGewichtBase
    Inherits CFCalculateResults

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Units without weighed options.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal i_strGewicht As String)
        Add(i_strGewicht, DataAsDbl("G_Gesamt"))
    End Sub

    ''' <summary>
    ''' Roof units: outdoor-side and room-side silencer.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal SchalldaempferAussen As Boolean, ByVal SchalldaempferInnen As Boolean, ByVal i_strGewicht As String)
        Dim G As Double = DataAsDbl("G_Gesamt")
        If SchalldaempferAussen Then G += DataAsDbl("G_SD_aussen")
        If SchalldaempferInnen Then G += DataAsDbl("G_SD_innen")
        Add(i_strGewicht, G)
    End Sub

    ''' <summary>
    ''' Units with filter and silencer options: a filter adds G_FK, a flat filter G_FFK.
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Filter As CCommon.EFilter, ByVal Schalldaempfer As Boolean, ByVal i_strGewicht As String)
        Dim G As Double = DataAsDbl("G_Gesamt")
        Select Case Filter
            Case CCommon.EFilter.Filter : G += DataAsDbl("G_FK")
            Case CCommon.EFilter.FlatFilter : G += DataAsDbl("G_FFK")
        End Select
        If Schalldaempfer Then G += DataAsDbl("G_SD")
        Add(i_strGewicht, G)
    End Sub

    ''' <summary>
    ''' Units with silencer and hydraulic assembly; the hydraulic choice is also stored as a flag
    ''' (1 or 0).
    ''' </summary>
    Public Overloads Sub Calculate(ByVal Schalldaempfer As Boolean, ByVal Hydraulikbaugruppe As Boolean, ByVal i_strGewicht As String, ByVal i_strHydraulikGruppeFlag As String)
        Dim G As Double = DataAsDbl("G_Gesamt")
        If Schalldaempfer Then G += DataAsDbl("G_SD")
        If Hydraulikbaugruppe Then G += DataAsDbl("G_Hydraulik_V3")
        Add(i_strGewicht, G)
        Add(i_strHydraulikGruppeFlag, If(Hydraulikbaugruppe, 1, 0))
    End Sub

    ''' <summary>
    ''' SH units with adiabatic cooling: their data hold no weight of their own for it, so they
    ''' are weighed as the other silencer and hydraulic units.
    ''' </summary>
    Public Sub CalculateSH9Adiabatik(ByVal Schalldaempfer As Boolean, ByVal Hydraulikbaugruppe As Boolean, ByVal i_strGewicht As String, ByVal i_strHydraulikGruppeFlag As String)
        Calculate(Schalldaempfer, Hydraulikbaugruppe, i_strGewicht, i_strHydraulikGruppeFlag)
    End Sub

End Class
