''' <summary>
''' Unit-specific inputs, in two roles. As the container on the main window it holds the panel
''' for the family of the chosen device (Add) and hands SetInputMask, ValidateInput and SetDefaults
''' on to it. As the base of those panels it gives the methods they override and the limit table
''' lookup.
''' </summary>
Public Class UInputUnitBase
    Inherits System.Windows.Forms.UserControl
    Implements ILanguage

    ''' <summary>
    ''' Limits of one input control of one unit type: {Min1, Max1, Default1, Min2, Max2, Default2}.
    ''' </summary>
    Public Structure TInputLimits
        Public UnitType As Integer
        Public Name As String
        Public Values As Double()

        Public Sub New(ByVal nUnitType As Integer, ByVal strName As String, ByVal aValues As Double())
            UnitType = nUnitType
            Name = strName
            Values = aValues
        End Sub
    End Structure

    Protected m_eFamily As CCommon.EFamilies
    Private m_oCurDevice As UInputUnitBase = Nothing

    Public Property TextDef() As String = "" Implements ILanguage.TextDef
    Public Property TextId() As String = "" Implements ILanguage.TextId

    Public Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        CHelper.UpdateLanguage(Me.Controls)
    End Sub

#Region " Container "
    ''' <summary>
    ''' The panel shown for the current device, or Nothing.
    ''' </summary>
    Public ReadOnly Property CurDevice() As UInputUnitBase
        Get
            Return m_oCurDevice
        End Get
    End Property

    ''' <summary>
    ''' Puts in the panel for the device's family; a panel of the same family stays.
    ''' </summary>
    Public Sub Add(ByVal i_tDevice As CCommon.TDeviceDescription)
        If Not IsNothing(m_oCurDevice) AndAlso m_oCurDevice.m_eFamily = i_tDevice.Family Then
            Exit Sub
        End If
        Clear()
        Select Case i_tDevice.Family
            Case CCommon.EFamilies.TopVent
                m_oCurDevice = New UInputUnitTopVent
            Case CCommon.EFamilies.TopVentGas
                m_oCurDevice = New UInputUnitTopVentGas
            Case CCommon.EFamilies.ProcessVent
                m_oCurDevice = New UInputUnitProcessVent
            Case CCommon.EFamilies.RoofVent
                m_oCurDevice = New UInputUnitRoofVentGas
            Case Else
                Exit Sub
        End Select
        m_oCurDevice.Dock = DockStyle.Fill
        Controls.Add(m_oCurDevice)
        CHelper.UpdateLanguage(m_oCurDevice)
    End Sub

    Public Sub SetInputMask(ByVal i_tDevice As CCommon.TDeviceDescription)
        If Not IsNothing(m_oCurDevice) Then
            m_oCurDevice.EnableInput(i_tDevice)
        End If
    End Sub

    Public Sub Clear()
        If Not IsNothing(m_oCurDevice) Then
            Controls.Remove(m_oCurDevice)
            m_oCurDevice.Dispose()
            m_oCurDevice = Nothing
        End If
    End Sub

    Public Function ValidateInput() As Boolean
        Return IsNothing(m_oCurDevice) OrElse m_oCurDevice.ValidateInputValues()
    End Function

    Public Function SetDefaults() As Boolean
        Return IsNothing(m_oCurDevice) OrElse m_oCurDevice.SetDefaultValues()
    End Function
#End Region

#Region " Panel base "
    Protected Overridable Sub EnableInput(ByVal i_eDevice As CCommon.TDeviceDescription)
    End Sub

    Protected Overridable Function SetDefaultValues() As Boolean
        Return True
    End Function

    Protected Overridable Function ValidateInputValues() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The limits of the row for the unit type and control name (without regard to case), or
    ''' zeros when no row matches.
    ''' </summary>
    Protected Function GetLimits(ByVal nUnitType As Integer, ByVal strName As String, ByVal a As TInputLimits()) As Double()
        For Each tLimits As TInputLimits In a
            If tLimits.UnitType = nUnitType AndAlso String.Compare(tLimits.Name, strName, True) = 0 Then
                Return tLimits.Values
            End If
        Next
        Return New Double(5) {}
    End Function
#End Region

End Class
