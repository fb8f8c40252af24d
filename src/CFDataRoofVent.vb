''' <summary>
''' Base of the RoofVent data tables. It keeps the selection (size, heat-recovery class, register
''' types or heat-pump type) that each subclass resolves to a column of its own dicValues. Nothing
''' is validated here; a combination a table does not hold fails on the first Value call.
''' </summary>
Public MustInherit Class CFDataRoofVent
    Implements IData

    ''' <summary>
    ''' A type of its own beside CFDataTopVent.EGeraeteGroessen: the third size here is GROESSE_11
    ''' where TopVent has GROESSE_10, though both hold the value 2.
    ''' </summary>
    Public Enum EGeraeteGroessen
        GROESSE_6
        GROESSE_9
        GROESSE_11
    End Enum

    Public Enum ERueckwaermzahl
        GROESSE_RX
        GROESSE_R2
        GROESSE_K1
        GROESSE_RY
    End Enum

    ''' <summary>
    ''' NONE is -1 rather than the zero value, so a field must be set to NONE on purpose, as the
    ''' fields and IndexEntry below do; a field left alone reads as TYP_A.
    ''' </summary>
    Public Enum ERegisterTyp
        NONE = -1
        TYP_A = 0
        TYP_B = 1
        TYP_C = 2
        TYP_D = 3
    End Enum

    ''' <summary>
    ''' A type of its own, not CFDataTopVent.EWPTyp: CFRegisterWP has constructors that differ only
    ''' in this parameter.
    ''' </summary>
    Public Enum EWPTyp
        ''' <summary>
        ''' Same members in the same order as CFDataTopVent.EWPTyp, so equal names carry equal
        ''' numbers, TYP_J being 0 and TYP_SH56_BG9 being 7.
        ''' </summary>
        TYP_J
        TYP_L
        TYP_N
        TYP_P_BG6
        TYP_P_BG9
        TYP_Q_BG9
        TYP_SH33_BG6
        TYP_SH56_BG9
    End Enum

    Public Enum EELRegisterTyp
        NONE = -1
    End Enum

#Region "Keys"
    ' The table keys that the data classes name through NameOf(...).
    Protected Const Gtyp As String = "Gtyp"
    ''' <summary>
    ''' Each constant holds its own name, so NameOf(V_Nenn) and V_Nenn give the same key; a constant
    ''' whose string differed from its name would make the two lookups disagree.
    ''' </summary>
    Protected Const V_Nenn As String = "V_Nenn"
    Protected Const Ausblasdurchmesser As String = "Ausblasdurchmesser"
    Protected Const V_min As String = "V_min"
    Protected Const RWZ_Nom As String = "RWZ_Nom"
    Protected Const RWZ_Ref As String = "RWZ_Ref"
    Protected Const Pel_Nom_ges As String = "Pel_Nom_ges"
    Protected Const Pel_ZUL_Nom As String = "Pel_ZUL_Nom"
    Protected Const dp_SD_AUL As String = "dp_SD_AUL"
    Protected Const dp_SD_ZUL As String = "dp_SD_ZUL"
    Protected Const dp_ZUL_Max_Optionen As String = "dp_ZUL_Max_Optionen"
    Protected Const Pel_FOL_Nom As String = "Pel_FOL_Nom"
    Protected Const dp_SD_ABL As String = "dp_SD_ABL"
    Protected Const dp_SD_FOL As String = "dp_SD_FOL"
    Protected Const dp_FOL_Max_Optionen As String = "dp_FOL_Max_Optionen"
    Protected Const ke As String = "ke"
    Protected Const Pel_reg As String = "Pel_reg"
    Protected Const BeaufschlagteFlaeche_Nom As String = "BeaufschlagteFlaeche_Nom"
    Protected Const Lp_AUL_Nom As String = "Lp_AUL_Nom"
    Protected Const ED_SD_AUL As String = "ED_SD_AUL"
    Protected Const Lp_ABL_Nom As String = "Lp_ABL_Nom"
    Protected Const ED_SD_ABL As String = "ED_SD_ABL"
    Protected Const Lp_ZUL_Nom As String = "Lp_ZUL_Nom"
    Protected Const ED_SD_ZUL As String = "ED_SD_ZUL"
    Protected Const Lp_FOL_Nom As String = "Lp_FOL_Nom"
    Protected Const ED_SD_FOL As String = "ED_SD_FOL"
    Protected Const kp_ZUL As String = "kp_ZUL"
    Protected Const kp_FOL As String = "kp_FOL"
    Protected Const Anschlussleistung As String = "Anschlussleistung"
    Protected Const Stromaufnahme_max As String = "Stromaufnahme_max"
    Protected Const Spannung As String = "Spannung"
    Protected Const Frequenz As String = "Frequenz"
    Protected Const G_Gesamt As String = "G_Gesamt"
    Protected Const G_SD_aussen As String = "G_SD_aussen"
    Protected Const G_SD_innen As String = "G_SD_innen"
    Protected Const Wasserinhalt_Register As String = "Wasserinhalt_Register"
    Protected Const Wandabstand_max As String = "Wandabstand_max"
    Protected Const Wandabstand_min As String = "Wandabstand_min"
    Protected Const Geraeteabstand_max As String = "Geraeteabstand_max"
    Protected Const Geraeteabstand_min As String = "Geraeteabstand_min"
#End Region

    ''' <summary>
    ''' The selection the subclasses read in Value. A field that no constructor sets keeps its
    ''' default: size and heat-recovery class keep their first member, m_eWPTyp keeps TYP_J, and the
    ''' register types keep NONE from their initializers.
    ''' </summary>
    Protected m_eGeraeteGroesse As EGeraeteGroessen
    Protected m_eRWZahl As ERueckwaermzahl
    Protected m_eRegisterTyp As ERegisterTyp = ERegisterTyp.NONE
    Protected m_eRegisterTyp2 As ERegisterTyp = ERegisterTyp.NONE
    Protected m_eWPTyp As EWPTyp

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eRWZahl = i_nRWZahl
    End Sub

    ''' <summary>
    ''' Each longer constructor runs the next shorter one first and then sets one more field, so the
    ''' four-argument form ends with size, class and both register types set.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)
        Me.New(i_nGeraeteGroesse, i_nRWZahl)
        m_eRegisterTyp = i_nRegisterTyp
    End Sub

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp, ByVal i_nRegisterTyp2 As ERegisterTyp)
        Me.New(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp)
        m_eRegisterTyp2 = i_nRegisterTyp2
    End Sub

    ''' <summary>
    ''' Sets size and heat-pump type only; m_eRWZahl stays GROESSE_RX and both register types stay
    ''' NONE.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nWPTyp As EWPTyp)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eWPTyp = i_nWPTyp
    End Sub

    ''' <summary>
    ''' One column of a table: size with heat-recovery class and one or two register types, or
    ''' size with heat-pump type.
    ''' </summary>
    Protected Structure IndexEntry
        ''' <summary>
        ''' The dicValues column this entry stands for, stored apart from the entry's place in its
        ''' array, so the entries need not sit in column order.
        ''' </summary>
        Public nIndex As Integer
        Public eGeraeteGroesse As EGeraeteGroessen
        Public eRWZahl As ERueckwaermzahl
        Public eRegisterTyp As ERegisterTyp
        Public eRegisterTyp2 As ERegisterTyp
        Public eWPTyp As EWPTyp

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp)
            ' Fills eRegisterTyp2 with NONE, the same value m_eRegisterTyp2 keeps under the
            ' three-argument class constructor, so the entry and the selection agree.
            Me.New(i_nIndex, i_eGeraeteGroesse, i_eRWZahl, i_eRegisterTyp, ERegisterTyp.NONE)
        End Sub

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eRegisterTyp2 As ERegisterTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRWZahl = i_eRWZahl
            eRegisterTyp = i_eRegisterTyp
            eRegisterTyp2 = i_eRegisterTyp2
        End Sub

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            ' Set explicitly because a Structure's fields start at zero, which is TYP_A; eRWZahl
            ' stays GROESSE_RX, as m_eRWZahl does under the heat-pump class constructor.
            eRegisterTyp = ERegisterTyp.NONE
            eRegisterTyp2 = ERegisterTyp.NONE
            eWPTyp = i_eWPTyp
        End Sub
    End Structure

    ''' <summary>
    ''' RoofVent tables have no second selector: reads give -1 and writes are ignored.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            ' Unlike CFDataTopVent, where Index2 is the fan speed, a caller that sets a fan speed
            ' here reads -1 back, and the selection is unchanged.
            Return -1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' The base holds no table; every subclass reads its own dicValues.
    ''' </summary>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' GetType names the concrete subclass in the message, not CFDataRoofVent.
        Throw New NotSupportedException(String.Format("Value('{0}'): {1} has no table", i_strValue, Me.GetType().Name))
    End Function

    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Value is Overridable, so this reads the subclass's table; boxed Integer and Double
        ' entries convert, while a non-numeric string entry makes CDbl throw InvalidCastException.
        Return CDbl(Value(i_strValue))
    End Function

End Class
