''' <summary>
''' Holds one shared choice of regional portfolio and decides which device family and unit-type
''' pairs belong to it. The choice starts as EU and is replaced in the constructor by an encrypted
''' value read from user settings. SetPortFolio can change it, optionally writing the encrypted name
''' back and raising PortfolioChanged. IsActive checks one pair against the PORTFOLIO table, and
''' GetDevicesForPortfolio applies that check to every entry of CCommon.DEVICES. Callers must go
''' through GetInstance, because the constructor is private.
''' </summary>
Public Class CFPortfolioManager
#Region "Enums"

    ''' <summary>
    ''' Stored settings hold the member's name, not its number, so renaming a member stops saved
    ''' values from parsing. Unknown (-1) is the result of a failed or empty decryption, and
    ''' EU_NonEU and CHN take 2 and 3 by implicit increment.
    ''' </summary>
    Public Enum EPortfolio
        Unknown = -1
        Milazo = 0
        EU = 1
        EU_NonEU
        CHN
    End Enum

#End Region

#Region "Delegates"

    ''' <summary>
    ''' The EventArgs is passed ByRef, so a handler can replace the instance the raiser passed in.
    ''' </summary>
    Public Delegate Sub PortfolioChangedEventHandler(ByRef e As EventArgs)
#End Region

#Region "Structures"

    ''' <summary>
    ''' Links one family and unit type to the portfolios in which that device is offered. IsActive
    ''' uses the first entry whose family and unit type both match.
    ''' </summary>
    <Serializable()> _
    Public Structure TPortfolioEntry
        Private m_eFamiliy As CCommon.EFamilies
        Private m_nUnitType As Integer
        ''' <summary>
        ''' Holds the array passed to the constructor. Portfolio hands that same array to callers,
        ''' so changing its elements changes the table entry.
        ''' </summary>
        Private m_arPortfolio() As EPortfolio

        Public Sub New(ByVal i_eFamily As CCommon.EFamilies, ByVal i_nUnitType As Integer, ByVal i_arPortfolio() As EPortfolio)
            m_eFamiliy = i_eFamily
            m_nUnitType = i_nUnitType
            m_arPortfolio = i_arPortfolio
        End Sub

        Public ReadOnly Property Family() As CCommon.EFamilies
            Get
                Return (m_eFamiliy)
            End Get
        End Property

        Public ReadOnly Property UnitType() As Integer
            Get
                Return (m_nUnitType)
            End Get
        End Property

        Public ReadOnly Property Portfolio() As EPortfolio()
            Get
                Return (m_arPortfolio)
            End Get
        End Property

        ''' <summary>
        ''' Linear scan, so duplicate members are harmless. A default-constructed entry has no
        ''' array, and For Each over Nothing throws.
        ''' </summary>
        Public Function IsInPortfolio(ByVal i_ePortfolio As EPortfolio) As Boolean
            For Each eLoopPortfolio As EPortfolio In m_arPortfolio
                If i_ePortfolio = eLoopPortfolio Then Return (True)
            Next
            Return (False)
        End Function
    End Structure
#End Region

#Region "Consts"
    ''' <summary>
    ''' List of items for portfolio
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared PORTFOLIO() As TPortfolioEntry = _
{
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 4, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 20, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 19, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 18, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 17, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 1, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 2, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 3, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 0, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 5, New EPortfolio() {EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 6, New EPortfolio() {EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 7, New EPortfolio() {EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 10, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 11, New EPortfolio() {EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 8, New EPortfolio() {EPortfolio.CHN}), _
    New TPortfolioEntry(CCommon.EFamilies.RoofVent, 9, New EPortfolio() {EPortfolio.CHN}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 0, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 1, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 2, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 11, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 12, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 13, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 3, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 4, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 5, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 14, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 15, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 16, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 6, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 7, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 8, New EPortfolio() {EPortfolio.CHN}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 9, New EPortfolio() {EPortfolio.CHN}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVent, 10, New EPortfolio() {EPortfolio.CHN}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVentGas, 0, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVentGas, 1, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.TopVentGas, 2, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.ProcessVent, 0, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.ProcessVent, 1, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}), _
    New TPortfolioEntry(CCommon.EFamilies.ProcessVent, 2, New EPortfolio() {EPortfolio.EU, EPortfolio.EU_NonEU}) _
}

#End Region

#Region "Variables"
    ''' <summary>
    ''' Stays EU when no setting is stored. The constructor sets it to Unknown when a stored value
    ''' fails to decrypt or parse, and with Unknown every non-Milazo device reports inactive,
    ''' because no table entry lists Unknown.
    ''' </summary>
    Private m_ePortfolio As EPortfolio = EPortfolio.EU
    ''' <summary>
    ''' Created on the first GetInstance call and reused afterwards.
    ''' </summary>
    Private Shared m_oInstance As CFPortfolioManager = Nothing
#End Region

#Region "Singelton Declaration"
    ''' <summary>
    ''' An empty setting (the default "" when the key is absent) keeps the EU initial value. Any
    ''' non-empty text goes through GetDecryptedPortfolio.
    ''' </summary>
    Private Sub New()
        ' Local settings
        Dim l_szSettings As String = CCommon.GetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_PORTFOLIO, "")
        If l_szSettings.Length > 0 Then m_ePortfolio = GetDecryptedPortfolio(l_szSettings)
    End Sub

    ''' <summary>
    ''' Encrypts the member name, e.g. "EU_NonEU" rather than "2". This matches what
    ''' GetDecryptedPortfolio expects to parse.
    ''' </summary>
    Private Function GetEncryptedPortfolio(ByVal i_ePortFolio As EPortfolio) As String
        Dim oSecurity As New CSecurity
        Dim strPortFolio As String = System.Enum.GetName(GetType(EPortfolio), i_ePortFolio)
        Dim szEncrypted As String = oSecurity.Encrypt(strPortFolio)
        Return (szEncrypted)
    End Function

    ''' <summary>
    ''' Reverses GetEncryptedPortfolio. Any exception, such as bad ciphertext or text that is not a
    ''' member name, becomes Unknown. Enum.Parse is case-sensitive here and also accepts numeric
    ''' text, so "3" parses to CHN.
    ''' </summary>
    Public Function GetDecryptedPortfolio(ByVal i_strEncrypted As String) As EPortfolio
        Try
            'create a new instance of the primitive class
            Dim oSecurity As New CSecurity
            Dim strPortFolio As String = oSecurity.Decrypt(i_strEncrypted)
            If (strPortFolio.Length > 0) Then
                Dim ePortfolio As EPortfolio = System.Enum.Parse(GetType(EPortfolio), strPortFolio)
                Return (ePortfolio)
            Else
                Return (EPortfolio.Unknown)
            End If
        Catch ex As Exception
            Return (EPortfolio.Unknown)
        End Try
    End Function

    ''' <summary>
    ''' Builds the instance lazily, so the settings read in New happens on first use rather than at
    ''' type load.
    ''' </summary>
    Public Shared Function GetInstance() As CFPortfolioManager
        If IsNothing(m_oInstance) Then
            m_oInstance = New CFPortfolioManager
        End If

        Return m_oInstance
    End Function
#End Region

#Region "Events"
    Public Event PortfolioChanged As PortfolioChangedEventHandler
#End Region

#Region "Member Functions"
    ''' <summary>
    ''' When the value is unchanged nothing happens: no save and no event. Because the field is
    ''' assigned before saving, an exception from SetString or from a handler is caught here, but
    ''' the new portfolio remains current.
    ''' </summary>
    Public Sub SetPortFolio(ByVal i_ePortFolio As EPortfolio, ByVal i_bSave As Boolean, ByVal i_bRaiseEventOnChange As Boolean)
        Try
            If m_ePortfolio <> i_ePortFolio Then
                ' Portfolio has changed
                m_ePortfolio = i_ePortFolio

                ' Save to registry
                If i_bSave Then
                    ' Saving happens before the event, so handlers that reread the setting see the
                    ' new value.
                    Dim szEncrypted As String = GetEncryptedPortfolio(m_ePortfolio)
                    CCommon.SetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_PORTFOLIO, szEncrypted)
                End If

                ' Raise Event
                If (Not i_bRaiseEventOnChange = True) Then Exit Sub

                ' Raised only when the value actually changed and the caller asked for it. Passing
                ' False for the flag lets a caller apply a portfolio silently.
                RaiseEvent PortfolioChanged(New EventArgs)
            End If


        Catch ex As Exception
        End Try
    End Sub

    Public Function GetCurrentPortfolio() As EPortfolio
        Return (m_ePortfolio)
    End Function

    Public Function GetCurrentPortfolioAsText() As String
        Return (GetPortfolioAsText(m_ePortfolio))
    End Function

    ''' <summary>
    ''' Returns the member name, e.g. "Milazo" for 0 or "Unknown" for -1. For a number with no
    ''' member, Enum.GetName returns Nothing.
    ''' </summary>
    Public Function GetPortfolioAsText(ByVal i_ePortFolio As EPortfolio) As String
        Dim szPortfolio As String = System.Enum.GetName(GetType(EPortfolio), i_ePortFolio)
        Return (szPortfolio)
    End Function

    ''' <summary>
    ''' Milazo returns True without a table lookup. Otherwise the first entry whose family and unit
    ''' type match decides, and a pair with no entry is False. Example: RoofVent 5 under EU finds
    ''' {EU_NonEU}, giving False, while RoofVent 8 under CHN finds {CHN}, giving True.
    ''' </summary>
    Public Function IsActive(ByVal i_eFamiliy As CCommon.EFamilies, _
                             ByVal i_nUnitType As Integer, _
                             ByVal i_ePortfolio As EPortfolio) As Boolean

        ' For Milazo application everything is active
        If i_ePortfolio = EPortfolio.Milazo Then Return (True)

        ' Get device
        For Each tPortfolioEntry As TPortfolioEntry In PORTFOLIO
            ' And evaluates both sides, but neither side has side effects, so the result equals
            ' AndAlso.
            If tPortfolioEntry.Family = i_eFamiliy And tPortfolioEntry.UnitType = i_nUnitType Then

                ' Check if device is in portfolio
                Return (tPortfolioEntry.IsInPortfolio(i_ePortfolio))

            End If
        Next
        Return (False)
    End Function

    ''' <summary>
    ''' Returns the devices in CCommon.DEVICES order with Active recomputed for the current
    ''' portfolio. The array grows one slot per device, so its length always equals the number of
    ''' devices.
    ''' </summary>
    Public Function GetDevicesForPortfolio() As CCommon.TDeviceDescription()
        Dim nIndex As Integer = 0
        ' An upper bound of -1 creates a zero-length array rather than Nothing, so an empty
        ' DEVICES returns an empty array.
        Dim arDevices(-1) As CCommon.TDeviceDescription

        For Each p_tDevice As CCommon.TDeviceDescription In CCommon.DEVICES
            ' Always uses the stored m_ePortfolio, so call this again after PortfolioChanged to
            ' get fresh flags.
            p_tDevice.Active = IsActive(p_tDevice.Family, p_tDevice.UnitType, m_ePortfolio)
            ReDim Preserve arDevices(nIndex)
            arDevices.SetValue(p_tDevice, nIndex)

            nIndex = nIndex + 1
        Next

        Return (arDevices)
    End Function
#End Region

End Class
