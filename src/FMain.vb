' Declares the main window's designer controls and the private state that the form's other partial
' parts work with: the current device, a dirty flag, the calculation results, several helper
' objects, the device array and a debug switch. Option Explicit Off lets code in this file use
' variables without declaring them. Dispose unhooks the form from the language and portfolio
' change events of two managers reached through GetInstance. It then clears the overview grid rows
' and finally disposes the designer components and the base form, in that order.
Option Explicit Off

Imports Milazo.RenteRa.My.Resources
Imports Milazo.RenteRa.CCommon
Imports System.Diagnostics
Imports Milazo.RenteRa.CFCalculate
Imports Milazo.RenteRa.CHardCoding
Imports Milazo.RenteRa.CCommPort
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Container the designer uses for non-visual components; it stays Nothing when there are none,
    ''' which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlDebug As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtbDebug As System.Windows.Forms.RichTextBox
    Friend WithEvents cbSubLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents bnCalculate As RenteRa.UButton
    Friend WithEvents bnSetDefaults As RenteRa.UButton
    Friend WithEvents bnCopyAll As RenteRa.UButton
    Friend WithEvents bnCopyCurrent As RenteRa.UButton
    Friend WithEvents spMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tvDevices As UTree
    Friend WithEvents lblDevice As ULabel
    Friend WithEvents uMediumCooling As UInputCombo
    Friend WithEvents miSprachenIT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenFR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenPL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenCS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenSR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenBG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenUA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenRU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenHR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents uRFInnen As UInputNumeric
    Friend WithEvents miSprachenRO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSprachenHU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wbOutPDF As System.Windows.Forms.WebBrowser
    Friend WithEvents tplPDF As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtbOutPDF As System.Windows.Forms.RichTextBox
    Friend WithEvents bnShowPDF As UButton
    Friend WithEvents tpDebug2 As UTabPage
    Friend WithEvents pnlDebug2 As TableLayoutPanel
    Friend WithEvents rtbDebug2 As RichTextBox
    Friend WithEvents bnCheckExportForAll As Button
    Friend WithEvents tpHXDiagram As UTabPage
    Friend WithEvents pnlHXDiagram As TableLayoutPanel
    Friend WithEvents rtbHXDiagram As RichTextBox
    Friend WithEvents bnPaint As UButton
    Friend WithEvents tpCommon2 As UTabPage
    Friend WithEvents tblCommon2 As UTableLayoutPanelNoFlicker
    Friend WithEvents uTRaum2 As UInputComboWithUnit
    Friend WithEvents uMedium2 As UInputCombo
    Friend WithEvents uTVorRuecklauf As UInputComboWithUnit
    Friend WithEvents colIndex As DataGridViewTextBoxColumn
    Friend WithEvents colDevice As DataGridViewTextBoxColumn
    Friend WithEvents colAnzGeraete As DataGridViewTextBoxColumn
    Friend WithEvents colDrehzahlText As DataGridViewTextBoxColumn
    Friend WithEvents colDrehzahl As DataGridViewTextBoxColumn
    Friend WithEvents colQHeizen As DataGridViewTextBoxColumn
    Friend WithEvents colQKuehlen As DataGridViewTextBoxColumn
    Friend WithEvents colMaxAusblasHoehe As DataGridViewTextBoxColumn
    Friend WithEvents colMaxWurfweite As DataGridViewTextBoxColumn
    Friend WithEvents colHinweisText As DataGridViewTextBoxColumn
    Friend WithEvents colHinweisIds As DataGridViewTextBoxColumn
    Friend WithEvents miSprachenNL As ToolStripMenuItem
    Friend WithEvents miSprachenLT As ToolStripMenuItem
    Friend WithEvents bnDecrypt As Button
    Friend WithEvents bnEncrypt As Button
    Friend WithEvents txtEncyptPlain As TextBox
    Friend WithEvents txtDecryptDecrypted As TextBox
    Friend WithEvents txtEncyptEncypted As TextBox
    Friend WithEvents txtDecryptPlain As TextBox
    Friend WithEvents chkActiveSecurity As CheckBox
    Friend WithEvents miSprachenSI As ToolStripMenuItem

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup runs only when disposing is True; on a finalizer call (False) only the
        ' base class disposal runs.
        If disposing Then
            ' The managers are reached through GetInstance rather than owned by the form, so they
            ' are not disposed with it. Removing these handlers first stops them from keeping a
            ' reference to this form and from calling its handlers once it is gone.
            RemoveHandler CFRessourcenmanager.GetInstance.LanguageChanged, AddressOf HandleLanguageChanged
            RemoveHandler CFPortfolioManager.GetInstance.PortfolioChanged, AddressOf HandlePortfolioChanged
            ' Rows are cleared while the outputs still exist: Mono raises SelectionChanged when a
            ' grid with rows is disposed.
            m_oFacGridOverview.Clear()
            ' Guards the case where no designer component was ever created, so the container was
            ' never assigned.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both the disposing and finalizer paths, and only after the handlers are removed
        ' and the grid rows are cleared.
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private Const CMDLINE_ARG_DEBUG As String = "-DEBUG"

    ''' <summary>
    ''' The current device is held twice, as a description value here and as text in the next field.
    ''' </summary>
    Private m_eCurrentDevice As CCommon.TDeviceDescription
    Private m_strCurrentDevice As String
    Private m_bDirtyFlag As Boolean

    Private m_oResults As List(Of CFCalculate.TResult)

    ''' <summary>
    ''' This helper is the only one Dispose touches directly, clearing its rows before the controls
    ''' are disposed.
    ''' </summary>
    Private m_oFacGridOverview As CFGridOverview
    Private m_oFacProjectData As CFProjectData
    Private m_oFacOutput As CFOutput
    Private m_oFacInOut As CFInOut
    Private m_oCalculate As CFCalculate
    ''' <summary>
    ''' Array of device descriptions; the current device field holds a value of the same type.
    ''' </summary>
    Private m_oDevices() As CCommon.TDeviceDescription

    Private m_bDebugMode As Boolean

End Class
