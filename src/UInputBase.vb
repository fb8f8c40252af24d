''' <summary>
''' Base of the input controls: a one-row table with the description in the first column, the
''' heating and cooling columns after it and the unit in the last column, as in the input tables.
''' </summary>
Public Class UInputBase
    Inherits System.Windows.Forms.UserControl
    Implements ILanguage

    Protected Shared ReadOnly DEF_COLOR_MUST As Color = Color.LightYellow
    Protected Shared ReadOnly DEF_COLOR_ENABLED As Color = SystemColors.Window
    Protected Shared ReadOnly DEF_COLOR_DISABLED As Color = SystemColors.Control

    Protected m_strTextId As String = ""
    Protected m_strTextDef As String = ""

    Protected Property PanelMain() As TableLayoutPanel
    Protected Property LabelDesription() As Label

    Public Property TextDef() As String Implements ILanguage.TextDef
        Get
            Return m_strTextDef
        End Get
        Set(ByVal value As String)
            m_strTextDef = value
        End Set
    End Property

    Public Property TextId() As String Implements ILanguage.TextId
        Get
            Return m_strTextId
        End Get
        Set(ByVal value As String)
            m_strTextId = value
        End Set
    End Property

    Public Overridable Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        If Not IsNothing(LabelDesription) Then
            LabelDesription.Text = CHelper.GetText(m_strTextId, m_strTextDef)
        End If
    End Sub

    ''' <summary>
    ''' Builds the table (description, value 1, value 2, unit) with the description label.
    ''' </summary>
    Protected Sub CreateLayout()
        PanelMain = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .RowCount = 1}
        PanelMain.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        PanelMain.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 65.0!))
        PanelMain.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 65.0!))
        PanelMain.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 30.0!))
        PanelMain.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        LabelDesription = NewLabel()
        PanelMain.Controls.Add(LabelDesription, 0, 0)
        Controls.Add(PanelMain)
    End Sub

    Protected Shared Function NewLabel() As Label
        Return New Label With {.AutoSize = True, .Dock = DockStyle.Fill, .Margin = New Padding(3, 6, 3, 0)}
    End Function

End Class
