''' <summary>
''' Header row of an input table: the captions of the heating column (1) and the cooling column (2).
''' </summary>
Public Class UInputCaption
    Inherits UInputBase
    Implements IInput

    ''' <summary>
    ''' The two caption labels sit in table columns 1 and 2, above the heating and cooling values of
    ''' the input rows; the unit column 3 stays empty.
    ''' </summary>
    Private ReadOnly lblCaption1 As Label = NewLabel()
    Private ReadOnly lblCaption2 As Label = NewLabel()

    ''' <summary>
    ''' Each column caption has its own key pair. UpdateLanguage is overridden without calling the
    ''' base, so the inherited TextId and TextDef are not used and the description label in column 0
    ''' gets no text.
    ''' </summary>
    Public Property TextId1() As String = ""
    Public Property TextDef1() As String = ""
    Public Property TextId2() As String = ""
    Public Property TextDef2() As String = ""
    ''' <summary>
    ''' UnitDef and UnitId only satisfy IInput; nothing in this class reads them.
    ''' </summary>
    Public Property UnitDef() As String = "" Implements IInput.UnitDef
    Public Property UnitId() As String = "" Implements IInput.UnitId

    Public Sub New()
        CreateLayout()
        PanelMain.Controls.Add(lblCaption1, 1, 0)
        PanelMain.Controls.Add(lblCaption2, 2, 0)
    End Sub

    Public Overrides Sub UpdateLanguage()
        lblCaption1.Text = CHelper.GetText(TextId1, TextDef1)
        lblCaption2.Text = CHelper.GetText(TextId2, TextDef2)
    End Sub

    ''' <summary>
    ''' The value is read straight from the label, so it reports False while the control or its
    ''' parent is hidden, not only after Show1 = False.
    ''' </summary>
    Public Property Show1() As Boolean Implements IInput.Show1
        Get
            Return lblCaption1.Visible
        End Get
        Set(ByVal value As Boolean)
            lblCaption1.Visible = value
        End Set
    End Property

    Public Property Show2() As Boolean Implements IInput.Show2
        Get
            Return lblCaption2.Visible
        End Get
        Set(ByVal value As Boolean)
            lblCaption2.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' A header row has nothing to edit, so EnableEdit does nothing and ValidateInput and
    ''' SetDefault always succeed.
    ''' </summary>
    Public Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False) Implements IInput.EnableEdit
    End Sub

    Public Function ValidateInput() As Boolean Implements IInput.ValidateInput
        Return True
    End Function

    Public Function SetDefault() As Boolean Implements IInput.SetDefault
        Return True
    End Function

End Class
