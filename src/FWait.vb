''' <summary>
''' Shows a caption from Info in a small form that centres itself over its owner when it loads.
''' </summary>
Public Class FWait
    Private m_strInfo As String = ""

    Public Property Info() As String
        Get
            Return m_strInfo
        End Get
        Set(ByVal value As String)
            m_strInfo = value
        End Set
    End Property

    Private Sub FWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = m_strInfo
        StartPosition = Windows.Forms.FormStartPosition.Manual
        ' Centre over the owner. An owner 800 wide at x 100 and a form 200 wide give x = 100 + 300
        ' = 400.
        Location = New Point(Owner.Location.X + (Owner.Width - Width) \ 2, Owner.Location.Y + (Owner.Height - Height) \ 2)
    End Sub
End Class
