''' <summary>
''' Dialog that turns a typed key into a portfolio value through the shared portfolio manager
''' singleton. An empty key gives the current portfolio, and any other key gives the manager's
''' decrypted result. Validate shows that portfolio's text, or "?" for Unknown. The label's
''' TextChanged enables OK only when its text isn't "?". PortFolio recomputes on every read, using
''' the key typed at that moment.
''' </summary>
Public Class FUnlockPortfolio

#Region "Properties"
  Public ReadOnly Property PortFolio() As CFPortfolioManager.EPortfolio
    Get
      Dim key As String = txtKey.Text
      If (key.Length > 0) Then
        Dim decryptedPortfolio As CFPortfolioManager.EPortfolio = CFPortfolioManager.GetInstance().GetDecryptedPortfolio(key)
        Return decryptedPortfolio
      Else
        Return CFPortfolioManager.GetInstance().GetCurrentPortfolio()
      End If
    End Get
  End Property
#End Region

  Private Sub FUnlockPortfolio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    CHelper.UpdateLanguage(Me)
  End Sub

  Private Sub bnValidateKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnValidateKey.Click
    If Not Me.PortFolio = CFPortfolioManager.EPortfolio.Unknown Then
      lblResult.Text = CFPortfolioManager.GetInstance().GetPortfolioAsText(Me.PortFolio)
    Else
      lblResult.Text = "?"
    End If
  End Sub

  Private Sub bnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnOK.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub lblResult_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResult.TextChanged
    If Not lblResult.Text = "?" Then
      bnOK.Enabled = True
    Else
      bnOK.Enabled = False
    End If
  End Sub
End Class
