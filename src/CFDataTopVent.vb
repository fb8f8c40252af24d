''' <summary>
''' Base of the TopVent data tables. It keeps the selection (size, register types, heat-pump type,
''' fan speed) that each subclass resolves to a column of its own dicValues. Nothing is validated
''' here; a combination a table does not hold fails on the first Value call.
''' </summary>
Public MustInherit Class CFDataTopVent
    Implements IData

    Public Enum EGeraeteGroessen
        GROESSE_6
        GROESSE_9
        GROESSE_10
    End Enum

    Public Enum ERegisterTyp
        NONE = -1
        TYP_A = 0
        TYP_B = 1
        TYP_C = 2
        TYP_D = 3
    End Enum

    Public Enum EWPTyp
        TYP_J
        TYP_L
        TYP_N
        TYP_P_BG6
        TYP_P_BG9
        TYP_Q_BG9
        TYP_SH33_BG6
        TYP_SH56_BG9
    End Enum

    Public Enum ETV_GeraeteGroessen
        TV_2
        TV_4
        TV_5
    End Enum

    Public Enum ETW_GeraeteGroessen
        TW_150
        TW_200
    End Enum

    Public Enum ETW_Register
        TW_Register_0
        TW_Register_1
        TW_Register_2
    End Enum

    ''' <summary>
    ''' Nominal air flow class of the register tables. NONE must differ from every value that
    ''' CFRegisterBaseTopVent.GetVNennIndex returns.
    ''' </summary>
    Public Enum EVNenn
        NONE = -1
        VNENN_4500
        VNENN_6000
        VNENN_7000
        VNENN_9000
    End Enum

    Public Enum EELRegisterTyp
        NONE = -1
    End Enum

    Protected m_eGeraeteGroesse As EGeraeteGroessen
    Protected m_eRegisterTyp As ERegisterTyp = ERegisterTyp.NONE
    Protected m_eRegisterTyp2 As ERegisterTyp = ERegisterTyp.NONE
    Protected m_eWPTyp As EWPTyp
    Protected m_eFanSpeed As CCommon.EFanSpeed = CCommon.EFanSpeed.Speed2

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eRegisterTyp = i_nRegisterTyp
    End Sub

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp, ByVal i_nRegisterTyp2 As ERegisterTyp)
        Me.New(i_nGeraeteGroesse, i_nRegisterTyp)
        m_eRegisterTyp2 = i_nRegisterTyp2
    End Sub

    ''' <summary>
    ''' The remark comes with the unit type and is not kept (the heat-pump classes pass "dummy").
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nWPTyp As EWPTyp, ByVal i_strBemerkung As String)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eWPTyp = i_nWPTyp
    End Sub

    ''' <summary>
    ''' One column of a one-register or heat-pump table. The heat-pump form leaves the register
    ''' type at NONE and the fan speed at Speed2.
    ''' </summary>
    Protected Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As EGeraeteGroessen
        Public eRegisterTyp As ERegisterTyp
        Public eFanSpeed As CCommon.EFanSpeed
        Public eWPTyp As EWPTyp

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = i_eRegisterTyp
            eFanSpeed = i_eFanSpeed
        End Sub

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = ERegisterTyp.NONE
            eFanSpeed = CCommon.EFanSpeed.Speed2
            eWPTyp = i_eWPTyp
        End Sub
    End Structure

    ''' <summary>
    ''' One column of a table with a heating and a cooling register.
    ''' </summary>
    Protected Structure IndexEntry2
        Public nIndex As Integer
        Public eGeraeteGroesse As EGeraeteGroessen
        Public eRegisterTyp As ERegisterTyp
        Public eRegisterTyp2 As ERegisterTyp
        Public eFanSpeed As CCommon.EFanSpeed

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eRegisterTyp2 As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = i_eRegisterTyp
            eRegisterTyp2 = i_eRegisterTyp2
            eFanSpeed = i_eFanSpeed
        End Sub
    End Structure

    ''' <summary>
    ''' The fan speed (CCommon.EFanSpeed as Integer). The calculators set it before reading.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            Return m_eFanSpeed
        End Get
        Set(ByVal value As Integer)
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set
    End Property

    ''' <summary>
    ''' The base holds no table; every subclass reads its own dicValues.
    ''' </summary>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Throw New NotSupportedException(String.Format("Value('{0}'): {1} has no table", i_strValue, Me.GetType().Name))
    End Function

    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Value(i_strValue))
    End Function

End Class
