''' <summary>
''' Numeric input with a heating value (1) and a cooling value (2) and a unit. SetLimits gives the
''' range and the default of both values.
''' </summary>
Public Class UInputNumeric
    Inherits UInputBase
    Implements IInput

    ''' <summary>
    ''' Edit field of one value. Value reads the text as a number, 0 when it is none.
    ''' </summary>
    Public Class UNumericEdit
        Inherits TextBox

        ''' <summary>
        ''' Set only through BaseType; when True the Value setter rounds before writing the text.
        ''' </summary>
        Friend m_bInteger As Boolean = False

        Public Property Value() As Double
            Get
                ' A failed TryParse leaves 0, so empty or invalid text reads the same as a typed
                ' 0; only IsInRange tells them apart.
                Dim dValue As Double = 0
                Double.TryParse(Text, dValue)
                Return dValue
            End Get
            Set(ByVal value As Double)
                If m_bInteger Then
                    ' Math.Round rounds halves to even: 2.5 shows "2", 3.5 shows "4". This only
                    ' shapes the shown text; the getter still parses any decimals the user types.
                    Text = Math.Round(value).ToString()
                Else
                    Text = value.ToString()
                End If
            End Set
        End Property

        Friend Function IsInRange(ByVal i_dMin As Double, ByVal i_dMax As Double) As Boolean
            Dim dValue As Double
            ' Both bounds count as inside. Text that does not parse fails even when 0 lies in the
            ' range, e.g. an empty field with range 0 .. 10.
            Return Double.TryParse(Text, dValue) AndAlso dValue >= i_dMin AndAlso dValue <= i_dMax
        End Function
    End Class

    ''' <summary>
    ''' Value 1 goes into column 1 and value 2 into column 2 of PanelMain, with the unit label in
    ''' column 3.
    ''' </summary>
    Public ReadOnly edValue1 As New UNumericEdit With {.Dock = DockStyle.Fill}
    Public ReadOnly edValue2 As New UNumericEdit With {.Dock = DockStyle.Fill}
    Private ReadOnly lblUnit As Label = NewLabel()

    ''' <summary>
    ''' Only exactly GetType(Integer) switches the edits to whole numbers; any other type, including
    ''' Long, keeps decimals.
    ''' </summary>
    Private m_tBaseType As System.Type = GetType(Double)
    ''' <summary>
    ''' {Min1, Max1, Default1, Min2, Max2, Default2}
    ''' </summary>
    Private m_adLimits As Double() = New Double(5) {}
    ''' <summary>
    ''' ValidateInput reads these flags, not the edits' Enabled state.
    ''' </summary>
    Private m_bEnable1 As Boolean = True
    Private m_bEnable2 As Boolean = True
    ''' <summary>
    ''' Read by Enable1 and Enable2 to pick the background colour, so they must be set before those
    ''' setters run.
    ''' </summary>
    Private m_bMust1 As Boolean = False
    Private m_bMust2 As Boolean = False
    Private m_bShow1 As Boolean = True
    Private m_bShow2 As Boolean = True
    ''' <summary>
    ''' lblUnit stays empty until UpdateLanguage runs; setting UnitId or UnitDef alone does not
    ''' change the label.
    ''' </summary>
    Private m_strUnitId As String = ""
    Private m_strUnitDef As String = ""

    Public Sub New()
        CreateLayout()
        PanelMain.Controls.Add(edValue1, 1, 0)
        PanelMain.Controls.Add(edValue2, 2, 0)
        PanelMain.Controls.Add(lblUnit, 3, 0)
    End Sub

    ''' <summary>
    ''' GetType(Integer) shows the values without decimals.
    ''' </summary>
    Public Property BaseType() As System.Type
        Get
            Return m_tBaseType
        End Get
        Set(ByVal value As System.Type)
            m_tBaseType = value
            ' The existing text is not reformatted here; the rounding takes effect at the next
            ' Value set, e.g. through SetDefault.
            edValue1.m_bInteger = (value Is GetType(Integer))
            edValue2.m_bInteger = edValue1.m_bInteger
        End Set
    End Property

    Public Property Enable1() As Boolean
        Get
            Return m_bEnable1
        End Get
        Set(ByVal value As Boolean)
            m_bEnable1 = value
            ' The colour is set again each time, using the must flag stored last.
            ShowState(edValue1, value, m_bMust1)
        End Set
    End Property

    Public Property Enable2() As Boolean
        Get
            Return m_bEnable2
        End Get
        Set(ByVal value As Boolean)
            m_bEnable2 = value
            ShowState(edValue2, value, m_bMust2)
        End Set
    End Property

    Private Shared Sub ShowState(ByVal i_oEdit As TextBox, ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean)
        i_oEdit.Enabled = i_bEnable
        ' Disabled wins over must: a disabled field that must be filled still shows
        ' DEF_COLOR_DISABLED.
        If Not i_bEnable Then
            i_oEdit.BackColor = DEF_COLOR_DISABLED
        ElseIf i_bMust Then
            i_oEdit.BackColor = DEF_COLOR_MUST
        Else
            i_oEdit.BackColor = DEF_COLOR_ENABLED
        End If
    End Sub

    Public Property Show1() As Boolean Implements IInput.Show1
        Get
            Return m_bShow1
        End Get
        Set(ByVal value As Boolean)
            m_bShow1 = value
            ' Only the edit is hidden, the unit label stays; a hidden value is also skipped by
            ' ValidateInput.
            edValue1.Visible = value
        End Set
    End Property

    Public Property Show2() As Boolean Implements IInput.Show2
        Get
            Return m_bShow2
        End Get
        Set(ByVal value As Boolean)
            m_bShow2 = value
            edValue2.Visible = value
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

    Public Overrides Sub UpdateLanguage()
        MyBase.UpdateLanguage()
        lblUnit.Text = CHelper.GetText(m_strUnitId, m_strUnitDef, CFRessourcenmanager.EResourceTypes.ResUnit)
    End Sub

    Public Sub EnableEdit(ByVal i_bEnable1 As Boolean, ByVal i_bMust1 As Boolean, ByVal i_bEnable2 As Boolean, ByVal i_bMust2 As Boolean, ByVal i_bHideWhenDisabled As Boolean)
        ' The must flags are stored first because the Enable1 and Enable2 setters colour the edits
        ' with them.
        m_bMust1 = i_bMust1
        m_bMust2 = i_bMust2
        Enable1 = i_bEnable1
        Enable2 = i_bEnable2
        ' The whole control hides only when hiding is asked for and both values are disabled; e.g.
        ' enabling just value 2 keeps it visible.
        Visible = Not i_bHideWhenDisabled OrElse i_bEnable1 OrElse i_bEnable2
    End Sub

    Public Sub EnableEdit(ByVal i_bEnable As Boolean, ByVal i_bMust As Boolean, Optional ByVal i_bHideWhenDisabled As Boolean = False) Implements IInput.EnableEdit
        ' One enable and must pair is applied to both values.
        EnableEdit(i_bEnable, i_bMust, i_bEnable, i_bMust, i_bHideWhenDisabled)
    End Sub

    ''' <summary>
    ''' Takes the range and default of both values and shows the defaults.
    ''' </summary>
    Public Sub SetLimits(ByVal i_adLimits As Double())
        ' The array itself is kept. It needs at least six entries, since SetDefault reads index 5
        ' at once. Until this runs all limits are 0, so every shown and enabled value must be
        ' exactly 0.
        m_adLimits = i_adLimits
        SetDefault()
    End Sub

    ''' <summary>
    ''' Every shown and enabled value must be a number within its range.
    ''' </summary>
    Public Function ValidateInput() As Boolean Implements IInput.ValidateInput
        Dim bOK As Boolean = True
        If m_bShow1 AndAlso m_bEnable1 Then
            bOK = CheckValue(edValue1, m_adLimits(0), m_adLimits(1))
        End If
        If m_bShow2 AndAlso m_bEnable2 Then
            ' And, not AndAlso, so value 2 is still checked and reported even when value 1 already
            ' failed; a single failure keeps the result False. With neither value shown and
            ' enabled the result is True.
            bOK = bOK And CheckValue(edValue2, m_adLimits(3), m_adLimits(4))
        End If
        Return bOK
    End Function

    ''' <summary>
    ''' A value outside its range is reported with the program's message MsgUngueltigeEingabe
    ''' (field, range) and refused.
    ''' </summary>
    Private Function CheckValue(ByVal i_edValue As UNumericEdit, ByVal i_dMin As Double, ByVal i_dMax As Double) As Boolean
        If i_edValue.IsInRange(i_dMin, i_dMax) Then
            Return True
        End If
        Dim oRes As CFRessourcenmanager = CFRessourcenmanager.GetInstance()
        ' E.g. limits 5 and 30 with unit text "K" give "5 .. 30 K", with the numbers in the
        ' current culture's format.
        Dim strRange As String = String.Format("{0} .. {1} {2}", i_dMin, i_dMax, lblUnit.Text)
        ' The resource text is used as a format string with the field caption as {0} and the range
        ' as {1}.
        MessageBox.Show(String.Format(oRes.GetText("MsgUngueltigeEingabe", CFRessourcenmanager.EResourceTypes.ResText), LabelDesription.Text, strRange), oRes.GetText("TitelProgramm", CFRessourcenmanager.EResourceTypes.ResText), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return False
    End Function

    Public Function SetDefault() As Boolean Implements IInput.SetDefault
        ' Written through Value, so integer mode rounds the defaults. Hidden and disabled edits
        ' get their default too.
        edValue1.Value = m_adLimits(2)
        edValue2.Value = m_adLimits(5)
        Return True
    End Function

End Class
