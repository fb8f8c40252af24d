' Output page that shows a picture inside the rich text box it inherits, chosen from the device
' family and the computed Gtyp value. When no image name is found, it falls back to a
' not-implemented placeholder. The other IOutput members hand straight through to
' CFRichTextBoxBase.
Option Explicit On
Option Strict On

Partial Public Class CFOutputDimensions
    Inherits CFRichTextBoxBase
    Implements IOutput

    Public Overrides ReadOnly Property TabIndex As Integer Implements IOutput.TabIndex
        Get
            Return MyBase.TabIndex
        End Get
    End Property

    Public ReadOnly Property RtbType As CFRichTextBoxBase.ERtbType Implements IOutput.RtbType
        Get
            ' This page always reports the Image type.
            Return CFRichTextBoxBase.ERtbType.Image
        End Get
    End Property

    Public Overrides ReadOnly Property RtbTextBox As RichTextBox Implements IOutput.RtbTextBox
        Get
            Return MyBase.RtbTextBox
        End Get
    End Property

    Public Overrides ReadOnly Property RtbImage As Image Implements IOutput.RtbImage
        Get
            Return MyBase.RtbImage
        End Get
    End Property

    Public Sub ClearData() Implements IOutput.ClearData
        Clear()
        m_oRtbImage = Nothing
    End Sub

    Public Function FillData(ByVal i_oResult As CFCalculate.TResult, i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean Implements IOutput.FillData

        ' The device comes from the calculation input and Gtyp from its results; together they
        ' select the image.
        Dim oDevice As CCommon.TDeviceDescription = CType(i_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
        Dim eFamily As CCommon.EFamilies = oDevice.Family
        Dim strGtyp As String = CStr(i_oResult.oResults.Value("Gtyp"))

        Dim strImage As String = CFDataCommon.GetImage(eFamily, strGtyp)
        ' A Nothing or empty image name returns the placeholder's result instead of trying to load
        ' an image.
        If IsNothing(strImage) OrElse strImage.Length = 0 Then
            Return AddNotImplemented()
        Else
            Return LoadImageToRtb(strImage)
        End If
    End Function

    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

End Class
