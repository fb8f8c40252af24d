' Fills the specification pane with a text block chosen by device family, device type and
' language. FillData keeps the calculation result, and FillSpecification reads the device from its
' input and the type from its results to find a text entry. The entry holds one resource ID per
' language variant, and the text of the chosen ID is added under a title. The property and lock
' overrides only pass through to the base class, and RtbType reports Text, so the clipboard copy
' appends this pane as RTF.
Option Explicit On


Public Class CFOutputSpecification
    Inherits CFRichTextBoxBase
    Implements IOutput


    ''' <summary>
    ''' New
    ''' </summary>
    ''' <param name="i_nTabIndex">Position (TabIndex) des RichTextBoxControls im Formular.</param>
    ''' <param name="io_rtbText">RichTextBoxControl des Formulars.</param>
    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)

        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputSpecification)

    End Sub


    ''' <summary>
    ''' TabIndex
    ''' </summary>
    Public Overrides ReadOnly Property TabIndex() As Integer Implements IOutput.TabIndex
        Get
            TabIndex = MyBase.TabIndex
        End Get
    End Property

    ''' <summary>
    ''' RtbType
    ''' </summary>
    Public ReadOnly Property RtbType As CFRichTextBoxBase.ERtbType Implements IOutput.RtbType
        Get
            Return CFRichTextBoxBase.ERtbType.Text
        End Get
    End Property

    ''' <summary>
    ''' RtbTextBox
    ''' </summary>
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

    ''' <summary>
    ''' Löschen Ausgabetextbox.
    ''' </summary>
    Public Sub ClearData() Implements IOutput.ClearData
        Clear()
    End Sub

    ''' <summary>
    ''' Füllen Ausgabe
    ''' </summary>
    ''' <param name="i_oResult">Result</param>
    ''' <returns>Erfolg</returns>
    Public Function FillData(ByVal i_oResult As CFCalculate.TResult,
        ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean _
        Implements IOutput.FillData

        ' FillSpecification reads from this stored result, so it must be set first.
        m_oResult = i_oResult

        FillSpecification(i_eSubLanguage)

        ' A trailing empty line follows the specification text, and also follows the
        ' not-implemented text.
        AddText("", CFRichTextBoxBase.EFont.Normal,
                CFRichTextBoxBase.EColor.Normal, True)

        Return True

    End Function

    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub


    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub


    ''' <summary>
    ''' FillSpecification
    ''' </summary>
    Private Function FillSpecification(i_eLanguage As CFRessourcenmanager.ESubLanguage) As Boolean
        Try

            Dim oDevice As CCommon.TDeviceDescription
            ' Any exception raised while reading these values or looking up the entry lands in the
            ' Catch, which adds the not-implemented text instead.
            oDevice = CType(m_oResult.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

            Dim eFamilie As CCommon.EFamilies = oDevice.Family
            Dim strGtyp As String = CType(m_oResult.oResults.Value("Gtyp"), String)
            Dim oTextEntry As CFResourceTextEntries.CResourceTextEntry = CFResourceTextEntries.GetEntry(eFamilie, strGtyp)

            Dim strID As String = ""

            ' Sub-languages apply only when the main language is German, and every other language
            ' uses the generic ID. For example, German with sub-language CH picks strIdSpecCH,
            ' while a non-German language with CH still picks strIdSpec.
            Select Case CFRessourcenmanager.GetInstance().GetLanguage
                Case CFRessourcenmanager.ESprache.German

                    ' A sub-language outside the four cases leaves strID empty, which leads to the
                    ' not-implemented text below.
                    Select Case i_eLanguage

                        Case CFRessourcenmanager.ESubLanguage.Default
                            strID = oTextEntry.strIdSpec
                        Case CFRessourcenmanager.ESubLanguage.DE
                            strID = oTextEntry.strIdSpecDE
                        Case CFRessourcenmanager.ESubLanguage.AT
                            strID = oTextEntry.strIdSpecAT
                        Case CFRessourcenmanager.ESubLanguage.CH
                            strID = oTextEntry.strIdSpecCH

                    End Select

                Case Else
                    strID = oTextEntry.strIdSpec

            End Select

            '---System Spez (Titel in Zentrieren)--- 
            AddIdText("_Titel", CFRichTextBoxBase.EFont.Bold, CFRichTextBoxBase.EColor.Normal, True, True)
            AddText("", CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True)

            If strID <> "" Then
                AddIdText(strID, CFRichTextBoxBase.EFont.Normal, CFRichTextBoxBase.EColor.Normal, True, True)
            Else
                AddNotImplemented()
            End If

        Catch ex As Exception
            AddNotImplemented()
        End Try

        ' Always True; failures appear as text in the pane instead of being reported to the
        ' caller.
        Return True

    End Function


End Class
