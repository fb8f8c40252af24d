' Serves catalog data for three unit variants by column: each named row in dicValues holds one
' value per variant, and oIndexEntries maps a combination of size, register type and fan speed to
' a column number. Value takes the size, register type and fan speed held by the base class,
' resolves the column through GetIndex and returns that row's entry at the column. ValueDbl
' converts that result to Double. Every entry uses Speed2, so the fan speed set through Index2
' must stay Speed2 for any lookup to succeed.
Option Strict On

Imports Milazo.ENUM

Public Class CFDataMC : Inherits CFDataTopVent : Implements IData

#Region "Labels -> Dictionary"

    ''' <summary>
    ''' NaN never compares equal to anything, itself included, so a test against this constant needs
    ''' Double.IsNaN rather than =.
    ''' </summary>
    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0R

    Private Shared DEFAULT_VALUES() As Object = New Object() {FEHLT, FEHLT, FEHLT}

    ''' <summary>
    ''' Each row must hold exactly one entry per column, in the order given by nIndex in
    ''' oIndexEntries; a shorter row makes Value throw for the missing column. Entries keep their
    ''' own boxed types, so in ke-Wert 2.2 is a Double but 3 is an Integer.
    ''' </summary>
    Public Shared dicValues As New System.Collections.Generic.Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"MC-6-C", "MC-9-C", "MC-9-D"}},
        {"V_Nenn", New Object() {6000, 9000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.628, 0.628}},
        {"V_min", New Object() {3100, 5000, 5000}},
        {"Pel_ZUL_Nom", New Object() {1062, 1360, 1482}},
        {"dp_ZUL_Max_Optionen", New Object() {89, 420, 381}},
        {"ke-Wert", New Object() {2.2, 3, 3}},
        {"Pel_Steuerung", New Object() {80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 946, 946}},
        {"Lp_ZUL_Nom", New Object() {59, 59, 59}},
        {"ED_SD", New Object() {3, 3, 3}},
        {"kp_ZUL", New Object() {0.02, 0.03, 0.03}},
        {"Anschlussleistung", New Object() {1.9, 3.6, 3.6}},
        {"Stromaufnahme_max", New Object() {3, 5.9, 5.9}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50}},
        {"G_Gesamt", New Object() {253, 332, 343}},
        {"Wasserinhalt_Register", New Object() {7.9, 12.4, 19.2}},
        {"Wandabstand_max", New Object() {12, 15, 15}},
        {"Wandabstand_min", New Object() {6, 7, 7}},
        {"Geraeteabstand_max", New Object() {23, 31, 31}},
        {"Geraeteabstand_min", New Object() {12, 14, 14}}
    }

#End Region

    ''' <summary>
    ''' GetIndex returns the nIndex stored in the matching entry, not its array position. Example:
    ''' GROESSE_9 with TYP_C and Speed2 gives column 1, so Gtyp yields "MC-9-C" and V_Nenn 9000;
    ''' GROESSE_6 with TYP_D matches nothing and gives -1.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = New IndexEntry() {
      New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}


#Region "Constructor"

    Public Sub New(ByVal i_nGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_nRegisterTyp As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

#End Region

#Region "IData implementation"

    ''' <summary>
    ''' Exposes the fan speed as its integer value; setting any speed other than Speed2 leaves
    ''' GetIndex without a match.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            Return CInt(m_eFanSpeed)
        End Get
        Set(value As Integer)
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set
    End Property

    Overridable Overloads Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer

        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)

            ' A missing key raises KeyNotFoundException and an index of -1 raises
            ' IndexOutOfRangeException; the dictionary compares keys case-sensitively.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' nIndex is declared outside Try so the message can report it; the new exception
            ' carries only the original message, not its type.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Overridable Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Numeric rows convert whether boxed as Integer or Double, but text rows such as Gtyp or
        ' Spannung throw InvalidCastException.
        Return CDbl(Value(i_strValue))
    End Function

#End Region

#Region "GetIndex"

    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                  ByVal i_eRegisterTyp As ERegisterTyp, _
                                  ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        Dim ie As IndexEntry

        For Each ie In oIndexEntries
            If ie.eGeraeteGroesse = i_eGeraeteGroesse And _
               ie.eRegisterTyp = i_eRegisterTyp And _
               ie.eFanSpeed = i_eFanSpeed Then
                Return ie.nIndex
            End If
        Next

        Return -1
    End Function

#End Region

End Class
