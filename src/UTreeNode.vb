''' <summary>
''' Node of the device tree: an energy node, an air-handling node or a device leaf. Its text is
''' the part of CCommon.GetFullPath it stands for, so FullPath equals the device's full path. The
''' device is kept in Tag.
''' </summary>
Public Class UTreeNode
    Inherits System.Windows.Forms.TreeNode

    Private m_bEnergyNode As Boolean
    Private m_bAirHandlingNode As Boolean

    Public Sub New(ByVal i_bEnergyNode As Boolean, ByVal i_bAirHandlingNode As Boolean, ByVal i_tDevice As CCommon.TDeviceDescription)
        MyBase.New()
        m_bEnergyNode = i_bEnergyNode
        m_bAirHandlingNode = i_bAirHandlingNode
        Tag = i_tDevice
        UpdateLanguage()
    End Sub

    ''' <summary>
    ''' Energy and air-handling texts are translated, so they are taken again after a language change.
    ''' </summary>
    Public Sub UpdateLanguage()
        Dim tDevice As CCommon.TDeviceDescription = CType(Tag, CCommon.TDeviceDescription)
        If m_bEnergyNode Then
            Text = CCommon.EnergyToDescription(tDevice.Energy)
        ElseIf m_bAirHandlingNode Then
            Text = CCommon.AirHandlingToDescription(tDevice.AirHandling)
        Else
            Text = CCommon.FamiliyToDescription(tDevice.Family) & " " & tDevice.Description
        End If
    End Sub

End Class
