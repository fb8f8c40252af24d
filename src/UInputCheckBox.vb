''' <summary>
''' Yes/no input with a heating box (1) and a cooling box (2). CheckedChanged is raised whenever a
''' box changes, also when code sets Checked.
''' </summary>
Public Class UInputCheckBox
    Inherits UInputBase
    Implements IInput

    ''' <summary>
    ''' Event data for CheckedChanged; the fields are public so a handler can read them directly.
    ''' </summary>
    Public Class CheckedChangedEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The box that changed: 1 or 2.
        ''' </summary>
        Public nCheck As Integer
        ''' <summary>
        ''' The new state of the box named by nCheck.
        ''' </summary>
        Public bChecked As Boolean

        Public Sub New(ByVal i_nCheck As Integer, ByVal i_bChecked As Boolean)
            nCheck = i_nCheck
            bChecked = i_bChecked
        End Sub
    End Class

    ''' <summary>
    ''' Declared with ByRef e, so a handler may replace the args object; chkValue_CheckedChanged
    ''' does not read it back after raising.
    ''' </summary>
    Public Event CheckedChanged(ByVal sender As Object, ByRef e As CheckedChangedEventArgs)

    ''' <summary>
    ''' Public fields, so callers can reach the boxes directly; changes made that way still raise
    ''' CheckedChanged through the handlers wired in New.
    ''' </summary>
    Public ReadOnly chkValue1 As New CheckBox With {.Dock = DockStyle.Fill}
    Public ReadOnly chkValue2 As New CheckBox With {.Dock = DockStyle.Fill}
    Private ReadOnly lblUnit As Label = NewLabel()

    ''' <summary>
    ''' Show1 and Show2 keep their own flags instead of reading chkValue.Visible, so the getters
    ''' return the last value set even while the control or its parent is hidden.
    ''' </summary>
    Private m_bShow1 As Boolean = True
    Private m_bShow2 As Boolean = True
    Private m_strUnit As String = ""

    ''' <summary>
    ''' The states SetDefault writes into the heating and cooling boxes.
    ''' </summary>
    Public Property Def1() As Boolean = False
    Public Property Def2() As Boolean = False
    Public Property UnitId() As String = "" Implements IInput.UnitId

    Public Sub New()
        CreateLayout()
        PanelMain.Controls.Add(chkValue1, 1, 0)
        PanelMain.Controls.Add(chkValue2, 2, 0)
        PanelMain.Controls.Add(lblUnit, 3, 0)
        ' Both boxes share one handler, which tells them apart by sender.
        AddHandler chkValue1.CheckedChanged, AddressOf chkValue_CheckedChanged
        AddHandler chkValue2.CheckedChanged, AddressOf chkValue_CheckedChanged
    End Sub

    Private Sub chkValue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Any sender other than chkValue1 is reported as box 2. For example, ticking the cooling
        ' box raises nCheck = 2 with bChecked = True.
        Dim oArgs As New CheckedChangedEventArgs(If(sender Is chkValue1, 1, 2), DirectCast(sender, CheckBox).Checked)
        RaiseEvent CheckedChanged(Me, oArgs)
    End Sub

    Public Property Enable1() As Boolean
        Get
            Return chkValue1.Enabled
        End Get
        Set(ByVal value As Boolean)
            chkValue1.Enabled = value
        End Set
    End Property

    Public Property Enable2() As Boolean
        Get
            Return chkValue2.Enabled
        End Get
        Set(ByVal value As Boolean)
            chkValue2.Enabled = value
        End Set
    End Property

    Public Property Show1() As Boolean Implements IInput.Show1
        Get
            Return m_bShow1
        End Get
        Set(ByVal value As Boolean)
            m_bShow1 = value
            chkValue1.Visible = value
        End Set
    End Property

    Public Property Show2() As Boolean Implements IInput.Show2
        Get
            Return m_bShow2
        End Get
        Set(ByVal value As Boolean)
            m_bShow2 = value
            chkValue2.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Unit text, shown as it stands when no UnitId is set.
    ''' </summary>
    Public Property Unit() As String Implements IInput.UnitDef
        Get
            Return m_strUnit
        End Get
        Set(ByVal value As String)
            m_strUnit = value
        End Set
    End Property

    Public Overrides Sub UpdateLanguage()
        MyBase.UpdateLanguage()
        ' Unlike the description, the unit key is looked up among the ResUnit resources.
        lblUnit.Text = CHelper.GetText(UnitId, m_strUnit, CFRessourcenmanager.EResourceTypes.ResUnit)
    End Sub

    ''' <summary>
    ''' The must flags do not change a checkbox; only the enable states and the hide rule act. For
    ''' example, EnableEdit(False, False, True, False, True) keeps the control visible because box 2
    ''' is enabled; it is hidden only when both boxes are disabled and i_bHideWhenDisabled is True.
    ''' </summary>
    Public Sub EnableEdit(ByVal i_bEnable1 As Boolean, ByVal i_bMust1 As Boolean, ByVal i_bEnable2 As Boolean, ByVal i_bMust2 As Boolean, ByVal i_bHideWhenDisabled As Boolean)
        Enable1 = i_bEnable1
        Enable2 = i_bEnable2
        Visible = Not i_bHideWhenDisabled OrElse i_bEnable1 OrElse i_bEnable2
    End Sub

    Public Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False) Implements IInput.EnableEdit
        ' The IInput form applies one enable state and one must state to both boxes.
        EnableEdit(i_bEnable, i_bMust, i_bEnable, i_bMust, i_bHideWhenDisabled)
    End Sub

    ''' <summary>
    ''' A yes/no box always holds a valid value, so validation always passes.
    ''' </summary>
    Public Function ValidateInput() As Boolean Implements IInput.ValidateInput
        Return True
    End Function

    Public Function SetDefault() As Boolean Implements IInput.SetDefault
        ' Setting Checked raises CheckedChanged for each box whose state actually changes, so
        ' listeners see the defaults as they would see a click.
        chkValue1.Checked = Def1
        chkValue2.Checked = Def2
        Return True
    End Function

End Class
