Option Explicit On
Option Strict On

''' <summary>
''' One result tab: CFOutput keeps the eight outputs in this form, fills, clears and copies them.
''' </summary>
Public Interface IOutput
    ReadOnly Property TabIndex() As Integer
    ReadOnly Property RtbType() As CFRichTextBoxBase.ERtbType
    ReadOnly Property RtbTextBox() As System.Windows.Forms.RichTextBox
    ReadOnly Property RtbImage() As System.Drawing.Image
    Sub ClearData()
    Function FillData(ByVal i_oResult As CFCalculate.TResult, ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean
    Sub LockUpdates()
    Sub UnlockUpdates()
End Interface
