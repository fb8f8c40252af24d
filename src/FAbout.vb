' Fills the About dialog: a logo, a multi-paragraph info text from text resources, the form's
' language, and a label naming the current portfolio. The info text is assembled with
' String.Format and gets fixed tab stops. Literal \t sequences from the resources become real tabs
' before the text is appended. Unlocking a portfolio goes through a modal FUnlockPortfolio dialog,
' and the label is refreshed only when the portfolio actually changes.
Option Explicit On
Option Infer Off
Option Strict On

Public Class FAbout

    Private Sub FAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetPicture()
        SetInfotext()
        CHelper.UpdateLanguage(Me)
        ' SetPortFolio runs after UpdateLanguage, so the composed portfolio text is the label's
        ' final text after loading.
        SetPortFolio()
    End Sub

    Public Sub SetPicture()

        ptbInfo.Image = CFRessourcenmanager.GetInstance.Image("MilazoLogo")

    End Sub

    Public Sub SetInfotext()

        Dim sInfoText As String

        ' Placeholder {0} is the newline, so the seven texts {1} to {7} are separated by one blank
        ' line each; for example, the title, two line breaks, then the version line. The version
        ' resource is itself a format string, filled with the application version.
        sInfoText = CStr(String.Format("{1}{0}{0}{2}" + _
                           "{0}{0}{3}" + _
                           "{0}{0}{4}" + _
                           "{0}{0}{5}" + _
                           "{0}{0}{6}" + _
                           "{0}{0}{7}", _
                           ControlChars.NewLine, _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutTitel", CFRessourcenmanager.EResourceTypes.ResText), _
                           String.Format(CFRessourcenmanager.GetInstance.GetText("MsgAboutVersion", CFRessourcenmanager.EResourceTypes.ResText), My.Application.Info.Version), _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutTechAenderungen", CFRessourcenmanager.EResourceTypes.ResText), _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutCopyright", CFRessourcenmanager.EResourceTypes.ResText), _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutKontakt", CFRessourcenmanager.EResourceTypes.ResText), _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutEmailundTelefon", CFRessourcenmanager.EResourceTypes.ResText), _
                           CFRessourcenmanager.GetInstance.GetText("MsgAboutInternet", CFRessourcenmanager.EResourceTypes.ResText)))

        ' The tab stops at 160 and 340 pixels are set before AppendText, so the appended text is
        ' laid out on them.
        rtbInfo.SelectionTabs = New Integer() {160, 340}
        ' Resource texts contain a backslash followed by t, which VB string literals do not treat
        ' as an escape. For example, "A\tB" becomes A, a tab character, then B.
        sInfoText = sInfoText.Replace("\t", ControlChars.Tab)

        rtbInfo.AppendText(sInfoText)

    End Sub

    Public Sub SetPortFolio()
        Dim sCurrentPortfolio As String
        Dim sPortfolioText As String
        'Portfolio-Anzeige setzen
        sCurrentPortfolio = CFPortfolioManager.GetInstance.GetCurrentPortfolioAsText
        ' The label text is the LblPortfolio resource, one space, then the current portfolio text.
        sPortfolioText = CStr(String.Format("{0} {1}", CFRessourcenmanager.GetInstance.GetText("LblPortfolio", CFRessourcenmanager.EResourceTypes.ResText), sCurrentPortfolio))
        Me.lblPortfolio.Text = sPortfolioText

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub bnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnClose.Click
        Me.Close()
    End Sub

    Private Sub rtbInfo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbInfo.LinkClicked

        ' The clicked link's text is passed unchanged as the command-line argument of
        ' IExplore.exe.
        System.Diagnostics.Process.Start("IExplore.exe", e.LinkText)

    End Sub

    Private Sub bnUnlockPortfolio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnUnlockPortfolio.Click

        ' The Using block disposes the unlock dialog after it closes, whatever result it returned.
        Using oFrm As New FUnlockPortfolio
            If (oFrm.ShowDialog = System.Windows.Forms.DialogResult.OK) Then

                Dim ePortFolio As CFPortfolioManager.EPortfolio

                ePortFolio = oFrm.PortFolio

                ' SetPortFolio is called with both flags True only for a different portfolio, and
                ' only then is the label refreshed. Choosing the current portfolio again changes
                ' nothing.
                If Not ePortFolio = CFPortfolioManager.GetInstance.GetCurrentPortfolio Then
                    CFPortfolioManager.GetInstance.SetPortFolio(ePortFolio, True, True)
                    SetPortFolio()
                End If
            End If
        End Using

        'Das OK wird immer als letztes gesetzt! Somit muss der Fokus dahin gesetzt werden!
        Me.bnClose.Focus()

    End Sub

End Class
