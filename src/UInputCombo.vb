Imports System.Collections.Generic

''' <summary>
''' Labelled drop-down without a unit. The items come from a delegate, so the list can be fetched
''' again when the language changes.
''' </summary>
Public Class UInputCombo
    Inherits UInputBase
    Implements IInput

    ''' <summary>
    ''' Returns the items as key to display text; the combo shows the Value and reports the Key as
    ''' SelectedValue.
    ''' </summary>
    Public Delegate Function GetList() As Dictionary(Of Integer, String)

    Private ReadOnly cbValues As New ComboBox With {.Dock = DockStyle.Fill, .FormattingEnabled = True}
    ''' <summary>
    ''' SetDefault selects this position, and only when the list has items; it starts at the first
    ''' entry.
    ''' </summary>
    Private m_nDefaultIndex As Integer = 0
    Private m_oGetListFunction As GetList
    ''' <summary>
    ''' Kept apart from cbValues.Enabled, which WinForms reports as False while a parent is
    ''' disabled, so ValidateInput depends only on the last EnableEdit call.
    ''' </summary>
    Private m_bIsEnabled As Boolean = True

    ''' <summary>
    ''' UnitDef and UnitId only satisfy IInput; the combo has no unit label because it spans columns
    ''' 1 to 3.
    ''' </summary>
    Public Property UnitDef() As String = "" Implements IInput.UnitDef
    Public Property UnitId() As String = "" Implements IInput.UnitId

    Public Sub New()
        CreateLayout()
        PanelMain.Controls.Add(cbValues, 1, 0)
        ' Spanning three columns lets the drop-down cover both value columns and the unit column.
        PanelMain.SetColumnSpan(cbValues, 3)
    End Sub

    ''' <summary>
    ''' The designer neither shows this property nor writes it into its generated code, so it has to
    ''' be assigned in code.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property GetListAsProperty() As GetList
        Get
            Return m_oGetListFunction
        End Get
        Set(ByVal value As GetList)
            m_oGetListFunction = value
            ' The delegate is called at once, so it must not be Nothing. A BindingSource over the
            ' Dictionary yields KeyValuePair items, which is why DisplayMember is "Value" and
            ' ValueMember is "Key".
            cbValues.DataSource = New BindingSource(m_oGetListFunction(), Nothing)
            cbValues.DisplayMember = "Value"
            cbValues.ValueMember = "Key"
        End Set
    End Property

    Public Overrides Sub UpdateLanguage()
        MyBase.UpdateLanguage()
        ' Binding the list again shows its texts in the new language.
        If cbValues.Items.Count > 0 AndAlso Not IsNothing(m_oGetListFunction) Then
            ' Keeps the selected position across the rebinding, which assumes the new list has the
            ' same order. For example, index 2 stays on the third entry, and -1 (no selection)
            ' clears the selection again.
            Dim nIndex As Integer = cbValues.SelectedIndex
            cbValues.DataSource = New BindingSource(m_oGetListFunction(), Nothing)
            cbValues.SelectedIndex = nIndex
        End If
    End Sub

    Public Property DefaultIndex() As Integer
        Get
            Return m_nDefaultIndex
        End Get
        Set(ByVal value As Integer)
            ' Stored unchecked; when SetDefault runs it must lie between 0 and the item count
            ' minus 1, or the ComboBox rejects it.
            m_nDefaultIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The enable state of the last EnableEdit.
    ''' </summary>
    Public ReadOnly Property IsEnabled() As Boolean
        Get
            Return m_bIsEnabled
        End Get
    End Property

    ''' <summary>
    ''' Show1 and Show2 always report True and ignore assignments.
    ''' </summary>
    Public Property Show1() As Boolean Implements IInput.Show1
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property Show2() As Boolean Implements IInput.Show2
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' A disabled combo gets the control grey whatever i_bMust says; an enabled one is light yellow
    ''' when it must be filled, otherwise window colour.
    ''' </summary>
    Public Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False) Implements IInput.EnableEdit
        m_bIsEnabled = i_bEnable
        cbValues.Enabled = i_bEnable
        If Not i_bEnable Then
            cbValues.BackColor = DEF_COLOR_DISABLED
        ElseIf i_bMust Then
            cbValues.BackColor = DEF_COLOR_MUST
        Else
            cbValues.BackColor = DEF_COLOR_ENABLED
        End If
        ' The combo is hidden only when it is disabled and i_bHideWhenDisabled is True.
        Visible = Not i_bHideWhenDisabled OrElse i_bEnable
    End Sub

    ''' <summary>
    ''' A disabled combo passes; an enabled one needs a selected item.
    ''' </summary>
    Public Function ValidateInput() As Boolean Implements IInput.ValidateInput
        ' Example: after EnableEdit(True, True) with nothing selected the result is False; after
        ' EnableEdit(False, …) it is True.
        Return Not m_bIsEnabled OrElse Not IsNothing(cbValues.SelectedItem)
    End Function

    Public Function SetDefault() As Boolean Implements IInput.SetDefault
        ' On an empty list nothing is selected, yet the call still reports success.
        If cbValues.Items.Count > 0 Then
            cbValues.SelectedIndex = m_nDefaultIndex
        End If
        Return True
    End Function

    Public ReadOnly Property Values() As ComboBox
        Get
            ' Gives callers the inner ComboBox, for example to read SelectedValue, which holds the
            ' Key of the chosen entry.
            Return cbValues
        End Get
    End Property

End Class
