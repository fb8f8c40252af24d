' Writes a device-specific list of option texts into a rich text box. FillData keeps the
' calculation result for FillOptions. FillOptions reads the device family and the "Gtyp" value
' from it and fetches the matching CFResourceTextEntries entry. From that entry's options list it
' appends a bold title, then each text followed by a blank line. IDs are resolved in the
' ResOutputOptions resource type. A failure anywhere in the lookup is caught and replaced by the
' common red not-implemented message.
Option Explicit On
Option Strict On
Option Infer Off

Public Class CFOutputOptions
    Inherits CFRichTextBoxBase
    Implements IOutput

    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)
        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputOptions)
    End Sub

#Region "IOutput Members"

    Public Overrides ReadOnly Property TabIndex() As Integer Implements IOutput.TabIndex
        Get
            Return MyBase.TabIndex
        End Get
    End Property
    Public ReadOnly Property RtbType() As ERtbType Implements IOutput.RtbType
        Get
            Return ERtbType.Text
        End Get
    End Property
    Public Overrides ReadOnly Property RtbTextBox() As System.Windows.Forms.RichTextBox Implements IOutput.RtbTextBox
        Get
            Return MyBase.RtbTextBox
        End Get
    End Property
    Public Overrides ReadOnly Property RtbImage() As System.Drawing.Image Implements IOutput.RtbImage
        Get
            Return MyBase.RtbImage
        End Get
    End Property

    Public Sub ClearData() Implements IOutput.ClearData
        Me.Clear()
    End Sub

    ''' <summary>
    ''' FillOptions reads m_oResult, so the assignment must come first. A closing blank line is
    ''' always added, and True is returned whether or not any option text was found.
    ''' </summary>
    Public Function FillData(ByVal i_oResult As CFCalculate.TResult, ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean Implements IOutput.FillData
        m_oResult = i_oResult
        FillOptions()
        AddText("", EFont.Normal, EColor.Normal, True)
        Return True
    End Function

    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

#End Region

    Private Function FillOptions() As Boolean
        Try
            Dim tDevice As CCommon.TDeviceDescription = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)
            Dim eFamily As CCommon.EFamilies = tDevice.Family
            Dim strGtyp As String = CStr(m_oResult.oResults.Value("Gtyp"))
            Dim oTextEntry As CFResourceTextEntries.CResourceTextEntry = CFResourceTextEntries.GetEntry(eFamily, strGtyp)
            ' With no option IDs the section is skipped entirely, including its title.
            If (0 < oTextEntry.arstrIdOptions.Length) Then
                AddIdText("_Titel", EFont.Bold, EColor.Normal, True)        'add text
                AddText("", EFont.Normal, EColor.Normal, True)              'add crlf
                For Each strTextId As String In oTextEntry.arstrIdOptions
                    AddIdText(strTextId, EFont.Normal, EColor.Normal, True)           'add text
                    AddText("", EFont.Normal, EColor.Normal, True)          'add crlf
                Next
            End If
        Catch ex As Exception
            AddNotImplemented()
        End Try

        Return True
    End Function
End Class
