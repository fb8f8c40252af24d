''' <summary>
''' Password gate dialog. OK sets DialogResult to OK only when the typed text equals a fixed
''' constant under String.Compare, which is case-sensitive and culture-aware. Any other text, or
''' Cancel, sets Cancel. Both buttons close the form, so the caller only needs to read DialogResult
''' afterwards.
''' </summary>
Public Class FSecurity

  Private Const SECURITY_PASSWORD As String = "HomerSimpson"

#Region "Public methods"
  Public Sub New()
    '------------------------------------------------------------------------------
    ' This call is required by the Windows Form Designer.
    '------------------------------------------------------------------------------
    InitializeComponent()
  End Sub
#End Region

#Region "Private methods"
  Private Sub bnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnOK.Click
    If String.Compare(Me.txtPassword.Text, SECURITY_PASSWORD) = 0 Then
      DialogResult = Windows.Forms.DialogResult.OK
    Else
      DialogResult = Windows.Forms.DialogResult.Cancel
    End If
    Me.Close()
  End Sub

  Private Sub bnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnCancel.Click
    DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub


#End Region


End Class
