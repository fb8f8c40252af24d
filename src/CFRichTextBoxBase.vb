' Provides shared formatting for output panels that write into a WinForms RichTextBox. Resource
' text IDs are looked up through CFRessourcenmanager for the panel's resource type and may be
' filled with values formatted by CFormatHelper. The result is appended at the end of the box with
' a chosen font, colour and tab stops. Derived panels store a calculation result in m_oResult
' before calling the Add* helpers, several of which read named values from it. LockUpdates and
' UnlockUpdates wrap bulk appends by suspending and resuming repainting.
Option Explicit On
Option Strict On
Option Infer Off

Public Class CFRichTextBoxBase

    ''' <summary>
    ''' Selects which of the two fonts built in the constructor AddText applies.
    ''' </summary>
    Public Enum EFont
        Normal
        Bold
    End Enum

    Public Enum EColor
        Normal
        Red
        Blue
    End Enum

    Public Enum ERtbType
        Text
        Image
    End Enum

    Protected m_nTabIndex As Integer
    ''' <summary>
    ''' Declared WithEvents so the LinkClicked handler at the end of the class is attached to the
    ''' assigned box.
    ''' </summary>
    Protected WithEvents m_rtbText As System.Windows.Forms.RichTextBox = Nothing
    Protected m_eResType As CFRessourcenmanager.EResourceTypes

    Public Sub New(ByVal i_nTabIndex As Integer, ByRef io_rtbText As RichTextBox, ByVal i_eResType As CFRessourcenmanager.EResourceTypes)
        m_nTabIndex = i_nTabIndex
        m_rtbText = io_rtbText
        m_eResType = i_eResType
        'set fonts
        ReDim m_oFonts(1)
        ' Index 0 is the regular font and index 1 the bold one. Both copy only the family and size
        ' of the box's font, so any other style the box has is not carried into appended text.
        m_oFonts(0) = New Font(m_rtbText.Font.FontFamily, m_rtbText.Font.Size)
        m_oFonts(1) = New Font(m_rtbText.Font.FontFamily, m_rtbText.Font.Size, FontStyle.Bold)
    End Sub

    Public Overridable ReadOnly Property TabIndex() As Integer
        Get
            Return m_nTabIndex
        End Get
    End Property
    Public Overridable ReadOnly Property RtbTextBox() As System.Windows.Forms.RichTextBox
        Get
            Return m_rtbText
        End Get
    End Property
    Public Overridable ReadOnly Property RtbImage() As Image
        Get
            Return m_oRtbImage
        End Get
    End Property
    Public Overridable ReadOnly Property ResType() As CFRessourcenmanager.EResourceTypes
        Get
            Return m_eResType
        End Get
    End Property
    ''' <summary>
    ''' Only the box text is cleared; tab stops from SetTabs and m_oResult remain for the next fill.
    ''' </summary>
    Public Sub Clear()
        m_rtbText.Clear()
    End Sub
    ''' <summary>
    ''' Positions are in pixels, as RichTextBox.SelectionTabs expects, and every later AddText call
    ''' applies them.
    ''' </summary>
    Public Sub SetTabs(ByVal i_arnTabs() As Integer)
        m_rgnTabs = i_arnTabs
    End Sub


    Public Declare Auto Function SendMessage Lib "user32" (ByVal handle As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    Private Declare Function RedrawWindow Lib "user32" (ByVal hWnd As Long, ByRef lpRect As Long, ByVal hRegion As Long, ByVal RDW_RedrawFlags As Long) As Long
    Private Const WM_SETREDRAW As Long = &HBL
    Private Const RDW_ERASE As Long = &H4L
    Private Const RDW_INVALIDATE As Long = &H1L
    Private Const RDW_ALLCHILDREN As Long = &H80L
    Private Const RDW_UPDATENOW As Long = &H100L

    Public Overridable Sub LockUpdates()
        If Not IsNothing(m_rtbText) Then
            ' WM_SETREDRAW with wParam 0 stops repainting while many appends are made. Each call
            ' must be balanced by UnlockUpdates, or the box stays frozen.
            SendMessage(m_rtbText.Handle, WM_SETREDRAW, 0, CType(0L, IntPtr))
        End If
    End Sub

    Public Overridable Sub UnlockUpdates()
        If Not IsNothing(m_rtbText) Then
            SendMessage(m_rtbText.Handle, WM_SETREDRAW, 1, CType(0L, IntPtr))
            ' Re-enabling redraw does not repaint by itself, so Invalidate(True) redraws the box
            ' and its children with the text appended while locked.
            m_rtbText.Invalidate(True)
        End If
    End Sub

    Protected Function GetText(ByVal i_strTextId As String) As String
        Dim strText As String = CFRessourcenmanager.GetInstance().GetText(i_strTextId, ResType)
        If IsNothing(strText) Then
        End If
        Return strText
    End Function
    Protected Function GetText(ByVal i_strTextId As String, ByVal i_eResType As CFRessourcenmanager.EResourceTypes) As String
        Dim strText As String = CFRessourcenmanager.GetInstance().GetText(i_strTextId, i_eResType)
        If IsNothing(strText) Then
        End If
        Return strText
    End Function
    Protected Function AddNotImplemented() As Boolean
        ' The message comes from the general ResText resources rather than the panel's own, so
        ' every panel shows the same text in bold red.
        AddText(CFRessourcenmanager.GetInstance().GetText("MsgNotImplemented", CFRessourcenmanager.EResourceTypes.ResText), EFont.Bold, EColor.Red, True)
        Return True
    End Function
    Protected Function AddCrLf() As Boolean
        AddText("", EFont.Normal, EColor.Normal, True)
        Return True
    End Function

    ''' <summary>
    ''' With the default flag, each CCommon.CRLF_PLACEHOLDER in the resource text becomes a real
    ''' line break, so one entry can span several lines.
    ''' </summary>
    Protected Function AddIdText(ByVal i_strTextId As String, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True, Optional ByVal i_bReplaceCrLfPlaceHolder As Boolean = True) As String
        Dim strValue As String = GetText(i_strTextId)
        If i_bReplaceCrLfPlaceHolder Then
            strValue = strValue.Replace(CCommon.CRLF_PLACEHOLDER, vbCrLf)
        End If
        Return AddText(strValue, i_eFont, i_eColor, i_bUseCRLF)
    End Function

    ''' <summary>
    ''' Inserts one value, formatted with i_eFormat, at {0} of the template; Nothing gives an empty
    ''' string. A String argument binds to the string overload further down, which is the more
    ''' specific match.
    ''' </summary>
    Protected Function AddIdTextWithValue(ByVal i_strTextId As String, ByVal i_oValue As Object, ByVal i_eFormat As CFormatHelper.EFormat, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        Dim strValue As String
        Dim strText As String

        If IsNothing(i_oValue) Then
            strValue = ""
        Else
            strValue = CFormatHelper.Format(i_oValue, i_eFormat)
        End If
        strText = GetText(i_strTextId)
        strText = String.Format(strText, strValue)
        Return AddText(strText, i_eFont, i_eColor, i_bUseCRLF)
    End Function
    ''' <summary>
    ''' Here the string is a key into m_oResult.oResults, and the value found is formatted with an
    ''' EStdFormat. A Nothing key leaves {0} empty without reading the result.
    ''' </summary>
    Protected Function AddIdTextWithValue(ByVal i_strTextId As String, ByVal i_strValueFromResult As String, ByVal i_eFormat As CFormatHelper.EStdFormat, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        Dim strValue As String
        Dim strText As String

        If IsNothing(i_strValueFromResult) Then
            strValue = ""
        Else
            strValue = CFormatHelper.Format(m_oResult.oResults.Value(i_strValueFromResult), i_eFormat)
        End If
        strText = GetText(i_strTextId)
        strText = String.Format(strText, strValue)
        Return AddText(strText, i_eFont, i_eColor, i_bUseCRLF)
    End Function
    ''' <summary>
    ''' Two result keys fill {0} and {1}. Each Nothing key leaves its placeholder empty.
    ''' </summary>
    Protected Function AddIdTextWithValue(ByVal i_strTextId As String, ByVal i_strValue1FromResult As String, ByVal i_eFormat1 As CFormatHelper.EFormat, ByVal i_strValue2FromResult As String, ByVal i_eFormat2 As CFormatHelper.EStdFormat, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        Dim strValue1 As String
        Dim strValue2 As String
        Dim strText As String

        If IsNothing(i_strValue1FromResult) Then
            strValue1 = ""
        Else
            strValue1 = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue1FromResult), i_eFormat1)
        End If
        If IsNothing(i_strValue2FromResult) Then
            strValue2 = ""
        Else
            strValue2 = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue2FromResult), i_eFormat2)
        End If
        strText = GetText(i_strTextId)
        strText = String.Format(strText, strValue1, strValue2)
        Return AddText(strText, i_eFont, i_eColor, i_bUseCRLF)
    End Function
    Protected Function AddIdTextWithValue(ByVal i_strTextId As String, ByVal i_strValue1FromResult As String, ByVal i_eFormat1 As CFormatHelper.EFormat, ByVal i_strValue2FromResult As String, ByVal i_eFormat2 As CFormatHelper.EFormat, ByVal i_strValue3FromResult As String, ByVal i_eFormat3 As CFormatHelper.EStdFormat, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        Dim strValue1 As String
        Dim strValue2 As String
        Dim strValue3 As String
        Dim strText As String

        If IsNothing(i_strValue1FromResult) Then
            strValue1 = ""
        Else
            strValue1 = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue1FromResult), i_eFormat1)
        End If
        If IsNothing(i_strValue2FromResult) Then
            strValue2 = ""
        Else
            strValue2 = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue2FromResult), i_eFormat2)
        End If
        If IsNothing(i_strValue3FromResult) Then
            strValue3 = ""
        Else
            strValue3 = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue3FromResult), i_eFormat3)
        End If
        strText = GetText(i_strTextId)
        strText = String.Format(strText, strValue1, strValue2, strValue3)
        Return AddText(strText, i_eFont, i_eColor, i_bUseCRLF)
    End Function

    ''' <summary>
    ''' How the string is used depends on the format. DIRECT inserts it unchanged, and E inserts an
    ''' empty string without touching the result. Any other format treats it as a key into
    ''' m_oResult.oResults. For example, DIRECT with "see manual" puts "see manual" at {0}.
    ''' </summary>
    Protected Function AddIdTextWithValue(ByVal i_strTextId As String, ByVal i_strValue As String, ByVal i_eFormat As CFormatHelper.EFormat, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        Dim strValue As String
        Dim strText As String

        If IsNothing(i_strValue) Then
            strValue = ""
        Else
            If i_eFormat = CFormatHelper.EFormat.DIRECT Then                    'kein Formatieren und evtl. auch keine Zahl
                strValue = i_strValue
            ElseIf i_eFormat = CFormatHelper.EFormat.E Then                     'Bonezahlen nicht auf m_oResults
                strValue = ""
            Else
                strValue = CFormatHelper.Format(m_oResult.oResults.Value(i_strValue), i_eFormat)
            End If
        End If
        strText = GetText(i_strTextId)
        strText = String.Format(strText, strValue)
        Return AddText(strText, i_eFont, i_eColor, i_bUseCRLF)
    End Function

    ''' <summary>
    ''' Every value uses the same format and is placed by position, the first at {0}. The template
    ''' must not reference an index beyond the last value, or String.Format throws a
    ''' FormatException. Output always uses the normal font and colour and ends with a line break.
    ''' </summary>
    Protected Function AddIdTextWithValues(ByVal i_strTextId As String, ByVal i_eFormat As CFormatHelper.EFormat, ByVal ParamArray i_oValues() As Object) As String
        Dim arstrValues As New List(Of String)
        Dim strText As String

        For Each oValue As Object In i_oValues
            arstrValues.Add(CFormatHelper.Format(oValue, i_eFormat))
        Next
        strText = GetText(i_strTextId)
        strText = String.Format(strText, arstrValues.ToArray())
        Return AddText(strText, EFont.Normal, EColor.Normal, True)
    End Function

    Protected Function AddText(ByVal i_strText As String, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal, Optional ByVal i_bUseCRLF As Boolean = True) As String
        'add text
        Dim strValue As String

        ' A zero-length selection at the end makes the font, colour and tabs set below apply only
        ' to the text appended next.
        m_rtbText.Select(m_rtbText.TextLength, 0)
        Select Case i_eFont
            Case EFont.Normal
                m_rtbText.SelectionFont = m_oFonts(0)
            Case EFont.Bold
                m_rtbText.SelectionFont = m_oFonts(1)
        End Select
        ' EColor.Normal sets SelectionColor to the box's ForeColor, so the appended text does
        ' not keep a colour left over at the end of the box.
        Select Case i_eColor
            Case EColor.Normal
                m_rtbText.SelectionColor = m_rtbText.ForeColor
            Case EColor.Red
                m_rtbText.SelectionColor = Color.Red
            Case EColor.Blue
                m_rtbText.SelectionColor = Color.Blue
        End Select
        If Not IsNothing(m_rgnTabs) Then
            m_rtbText.SelectionTabs = m_rgnTabs
        End If
        ' Texts carry tabs as the two characters backslash and t, which become real tab
        ' characters. For example, "Name\tValue" moves Value to the next tab stop.
        strValue = i_strText.Replace("\t", vbTab)
        m_rtbText.AppendText(strValue)
        If i_bUseCRLF Then
            m_rtbText.AppendText(vbCrLf)
        End If
        ' Returns the whole box text after appending, not just the new fragment.
        Return m_rtbText.Text
    End Function
    ''' <summary>
    ''' Accepts a result value that is either a list of CHinweis or a single string. For a list, the
    ''' first entry fills the template and each further entry goes on its own line indented by one
    ''' tab; an empty list writes nothing. A non-empty string fills the template once. Either path
    ''' ends with a blank line when anything was written.
    ''' </summary>
    Protected Function AddHinweis(ByVal i_strTextId As String, ByVal i_strValue As String, Optional ByVal i_eFont As EFont = EFont.Normal, Optional ByVal i_eColor As EColor = EColor.Normal) As String
        Dim strText As String = ""

        If TypeOf m_oResult.oResults.Value(i_strValue) Is List(Of CFCalculateResults.CHinweis) Then
            Dim oHinweise As List(Of CFCalculateResults.CHinweis) = CType(m_oResult.oResults.Value(i_strValue), List(Of CFCalculateResults.CHinweis))

            If oHinweise.Count > 0 Then
                Dim bFirst As Boolean = True
                For Each oHinweis As CFCalculateResults.CHinweis In oHinweise
                    If bFirst Then
                        strText = AddIdTextWithValue(i_strTextId, oHinweis.Hinweis, CFormatHelper.EFormat.DIRECT, i_eFont, i_eColor)
                        bFirst = False
                    Else
                        Dim strNextHinweis As String = String.Format("\t{0}", oHinweis.Hinweis)
                        strText = strText & AddText(strNextHinweis, i_eFont, i_eColor, True)
                    End If
                Next
                AddCrLf()
            End If
        Else
            Dim strHinweis As String = CStr(m_oResult.oResults.Value(i_strValue))
            If 0 < strHinweis.Length Then
                strText = AddIdTextWithValue(i_strTextId, strHinweis, CFormatHelper.EFormat.DIRECT, i_eFont, i_eColor)
                AddCrLf()
            End If
        End If
        Return strText
    End Function

    ''' <summary>
    ''' Prefixes the value name according to the panel type. For example, "Power" gives "InputPower"
    ''' for ResOutputInputData and "TechDataPower" for ResOutputTechnicalData; any other type gives
    ''' an empty string.
    ''' </summary>
    Protected Function GetTextIdForValue(ByVal i_strValue As String) As String
        Select Case m_eResType
            Case CFRessourcenmanager.EResourceTypes.ResOutputInputData
                Return "Input" & i_strValue
            Case CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData
                Return "TechData" & i_strValue
        End Select
        Return ""
    End Function

    Protected m_oFonts() As Font
    Protected m_oFontNormal As Font
    Protected m_oFontBold As Font
    Protected m_oFontBoldBlue As Font
    Protected m_oFontBoldRed As Font
    ''' <summary>
    ''' While Nothing, AddText leaves the box's tab stops as they are.
    ''' </summary>
    Protected m_rgnTabs() As Integer = Nothing
    ''' <summary>
    ''' Must be set by a derived FillData before AddHinweis or any overload that reads result keys
    ''' runs.
    ''' </summary>
    Protected m_oResult As CFCalculate.TResult
    Protected m_oRtbImage As Image = Nothing

    Private Sub m_rtbText_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles m_rtbText.LinkClicked
        ' Starts the clicked link text through Process.Start, which opens it with the program the
        ' system associates with it.
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
End Class
