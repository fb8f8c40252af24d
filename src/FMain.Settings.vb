' Handles the main form's exit, help and closing events, and stores user settings under the
' application's user section. On closing, the current language and, when valid, the device
' description are saved first. Only then, if data is flagged dirty, does a yes/no prompt decide
' whether closing goes ahead. LoadSettings reads the same keys back: it applies the language at
' once and keeps the device name as a string.
Imports RENVAREL.Controls
Imports Milazo.Debug

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "## Declaration"

#End Region

#Region "## Main-Events"

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles miFileExit.Click

        'Fenster schließen
        Me.Close()

    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share this handler.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles miHelpManual.Click, tsBnHelp.Click

        OpenDoku()

    End Sub

    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Save Data
        SaveCurrentSettings()

        If m_bDirtyFlag Then
            'Sicherheitsabfrage
            Dim strMsg As String = CFRessourcenmanager.GetInstance().GetText("MsgProjektDatenSpeichern", CFRessourcenmanager.EResourceTypes.ResText)
            Dim strTitel As String = CFRessourcenmanager.GetInstance().GetText("TitelProjektDatenSpeichern", CFRessourcenmanager.EResourceTypes.ResText)

            Dim eRes As MsgBoxResult = MsgBox(strMsg, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), strTitel)

            If eRes = MsgBoxResult.Yes Then
                ' Answering Yes cancels the close so the form stays open; No lets it close.
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

#End Region

#Region "## Settings"

    Private Sub SaveCurrentSettings()

        'Save Application Settings
        Dim eLang As CFRessourcenmanager.ESprache
        eLang = CFRessourcenmanager.GetInstance().GetLanguage()
        CCommon.SetInteger(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_LANGUAGE, eLang)
        ' Skipped when the device is not valid, which leaves any earlier stored name in place.
        If m_eCurrentDevice.Valid Then CCommon.SetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_DEVICE, m_eCurrentDevice.Description)

    End Sub

    Private Sub LoadSettings()

        'Init Application settings
        ' Language
        Dim eLang As CFRessourcenmanager.ESprache = CCommon.GetInteger(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_LANGUAGE, 1, Integer.MinValue, Integer.MaxValue)
        ' The stored value is applied as the active language; it defaults to 1 and any integer is
        ' accepted.
        CFRessourcenmanager.GetInstance().SetLanguage(eLang)

        ' Only the name is kept here; it is an empty string when no device is stored.
        m_strCurrentDevice = CCommon.GetString(CCommon.APPLICATION_NAME, CCommon.SEC_USER, CCommon.KEY_DEVICE, "")

    End Sub


#End Region

End Class
