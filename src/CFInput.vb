' Holds a calculation's input values in a CDictObject. The device constructor stores the
' description under the key Device. The dictionary constructor copies each entry into a new
' dictionary, so later key changes don't touch the source.
Option Explicit On

<Serializable()> _
Public Class CFInput

    Private m_dicInput As CDictObject


    Public Sub New()
        m_dicInput = New CDictObject
    End Sub


    Public Sub New(ByVal i_oDevice As CCommon.TDeviceDescription)
        m_dicInput = New CDictObject
        m_dicInput.Add("Device", i_oDevice)
    End Sub

    Public Sub New(ByVal i_oDictionary As CDictObject)
        m_dicInput = New CDictObject

        For Each strKey As String In i_oDictionary.Keys
            m_dicInput.Add(strKey, i_oDictionary(strKey))
        Next
    End Sub


    Public Property Input() As CDictObject
        Get
            Return Me.m_dicInput
        End Get
        Set(ByVal value As CDictObject)
            Me.m_dicInput = value
        End Set
    End Property

End Class
