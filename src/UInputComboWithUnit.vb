' A drop-down input with a description label and a unit label, filled from a delegate that returns
' an Integer-to-String dictionary. Assigning GetListAsProperty calls the delegate at once and
' binds its entries. UpdateLanguage then refreshes both labels from the resource manager and
' rebuilds the binding from the same delegate. EnableEdit switches the combo's colour, enabled
' state and visibility, which decides whether ValidateInput demands a selection. SetDefault
' selects DefaultIndex.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.Collections.Generic

Public Class UInputComboWithUnit
    Inherits UInputBase
    Implements IInput

    ''' <summary>
    ''' Supplies the combo entries: each key becomes the bound value and each string the displayed
    ''' text.
    ''' </summary>
    Public Delegate Function GetList() As Dictionary(Of Integer, String)

    Private m_nDefaultIndex As Integer = 0
    Private m_oGetListFunction As GetList
    Protected m_strUnitId As String = ""
    Protected m_strUnitDef As String = ""
    Public Sub New()
        InitializeComponent()

        PanelMain = tblMain
        LabelDesription = lblDescription
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property GetListAsProperty() As GetList
        Get
            Return m_oGetListFunction
        End Get
        Set(ByVal value As GetList)
            m_oGetListFunction = value
            ' The delegate runs at assignment time, and each bound item is a KeyValuePair(Of
            ' Integer, String), so callers read the chosen key from SelectedItem.Key or
            ' SelectedValue.
            cbValues.DataSource = New BindingSource(m_oGetListFunction(), Nothing)
            cbValues.DisplayMember = "Value"
            cbValues.ValueMember = "Key"
        End Set
    End Property

    Public Overrides Sub UpdateLanguage()
        If (Not IsNothing(Me.lblDescription)) Then
            If (Me.m_strTextId <> "") Then
                Me.lblDescription.Text = CFRessourcenmanager.GetInstance().GetText(m_strTextId, CFRessourcenmanager.EResourceTypes.ResText)
            Else
                Me.lblDescription.Text = m_strTextDef
            End If
        End If


        ' Rebinding is skipped when the combo is empty or when its items did not come from a
        ' delegate.
        If (Me.cbValues.Items.Count > 0) Then
            If (Not IsNothing(Me.m_oGetListFunction)) Then
                'ComboBox neu binden (DataSource löschen) --> Text wird nicht mehr falsch angezeigt
                Dim x As Integer = Me.cbValues.SelectedIndex
                Me.cbValues.DataSource = New BindingSource(m_oGetListFunction(), Nothing)
                Me.cbValues.SelectedIndex = x
            End If
        End If

        ' An empty unit id falls back to the literal UnitDef text, the same rule as the
        ' description label above.
        If (Me.m_strUnitId <> "") Then
            Me.lblUnit.Text = CFRessourcenmanager.GetInstance().GetText(m_strUnitId, CFRessourcenmanager.EResourceTypes.ResUnit)
        Else
            Me.lblUnit.Text = m_strUnitDef
        End If
    End Sub

    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public Property DefaultIndex() As Integer
        Get
            Return Me.m_nDefaultIndex
        End Get
        Set(ByVal value As Integer)
            Me.m_nDefaultIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Show1 and Show2 always report True and ignore assigned values, so callers that set Show2 =
    ''' False leave this control unchanged.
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

    Public Property UnitDef() As String Implements IInput.UnitDef
        Get
            Return m_strUnitDef
        End Get
        Set(ByVal value As String)
            m_strUnitDef = value
        End Set
    End Property
    Public Property UnitId() As String Implements IInput.UnitId
        Get
            Return m_strUnitId
        End Get
        Set(ByVal value As String)
            m_strUnitId = value
        End Set
    End Property

    ''' <summary>
    ''' The third parameter is a hide flag, not a second enable flag: when it is True, a disabled
    ''' combo is also made invisible.
    ''' </summary>
    Public Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False) Implements IInput.EnableEdit
        Me.cbValues.Enabled = i_bEnable
        If (i_bEnable = True) Then
            If (i_bMust = True) Then
                Me.cbValues.BackColor = DEF_COLOR_MUST
            Else
                Me.cbValues.BackColor = DEF_COLOR_ENABLED
            End If
        Else
            Me.cbValues.BackColor = DEF_COLOR_DISABLED
        End If

        If (i_bHideWhenDisabled) Then
            Me.Visible = i_bEnable
        Else
            Me.Visible = True
        End If
    End Sub

    Public Function ValidateInput() As Boolean Implements IInput.ValidateInput
        ' A disabled combo counts as valid, so fields switched off by a caller never block
        ' validation.
        If (Me.cbValues.Enabled = False) Then
            Return True
        End If
        If (IsNothing(Me.cbValues.SelectedItem) = False) Then
            Return True
        End If

        Return False
    End Function

    Public Function SetDefault() As Boolean Implements IInput.SetDefault
        ' An empty list keeps its state and still reports success. Otherwise DefaultIndex must be
        ' below the item count, because ComboBox rejects an out-of-range SelectedIndex.
        If (Me.cbValues.Items.Count > 0) Then
            Me.cbValues.SelectedIndex = Me.m_nDefaultIndex
        End If
        Return True
    End Function

    Public ReadOnly Property Values() As ComboBox
        Get
            Return Me.cbValues
        End Get
    End Property

End Class
