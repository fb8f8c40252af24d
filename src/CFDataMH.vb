' Serves catalog data for six unit variants, sizes 6 and 9 each with register types A, B and C,
' from named rows that hold one value per variant. The size, register type and fan speed held by
' the base class pick a column through GetIndex. Value returns that row's entry at the column, and
' ValueDbl converts it to Double. All six entries use Speed2, so with any other fan speed every
' lookup fails.
Option Strict On

Imports Milazo.ENUM

Public Class CFDataMH : Inherits CFDataTopVent : Implements IData

#Region "Labels -> Dictionary"

    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0R

    Private Shared DEFAULT_VALUES() As Object = New Object() {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}

    ''' <summary>
    ''' Rows are indexed 0 to 5 in the order 6A, 6B, 6C, 9A, 9B, 9C. Adding a variant means
    ''' appending to every row and adding an entry with the matching nIndex in oIndexEntries.
    ''' </summary>
    Public Shared dicValues As New System.Collections.Generic.Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"MH-6A", "MH-6B", "MH-6C", "MH-9A", "MH-9B", "MH-9C"}},
        {"V_Nenn", New Object() {6000, 6000, 6000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.5, 0.628, 0.628, 0.628}},
        {"V_min", New Object() {3100, 3100, 3100, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", New Object() {1220, 1220, 1220, 1481, 1542, 1836}},
        {"dp_ZUL_Max_Optionen", New Object() {0, 0, 0, 27, 12, 0}},
        {"ke-Wert", New Object() {5, 5, 5, 5.7, 5.7, 5.7}},
        {"Pel_Steuerung", New Object() {80, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 537, 946, 946, 946}},
        {"Lp_ZUL_Nom", New Object() {60, 60, 60, 60, 60, 62}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.1, 0.1, 0.1, 0.07, 0.07, 0.07}},
        {"Anschlussleistung", New Object() {1.5, 1.5, 1.5, 2.1, 2.1, 2.1}},
        {"Stromaufnahme_max", New Object() {2.9, 2.9, 2.9, 4, 4, 4}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {165, 165, 172, 226, 226, 237}},
        {"Wasserinhalt_Register", New Object() {4.6, 4.6, 7.9, 7.4, 7.4, 12.4}},
        {"Wandabstand_max", New Object() {12, 12, 12, 15, 15, 15}},
        {"Wandabstand_min", New Object() {6, 6, 6, 7, 7, 7}},
        {"Geraeteabstand_max", New Object() {23, 23, 23, 31, 31, 31}},
        {"Geraeteabstand_min", New Object() {12, 12, 12, 14, 14, 14}}
    }

#End Region

    ''' <summary>
    ''' Example: GROESSE_9, TYP_B and Speed2 match nIndex 4, so Pel_ZUL_Nom yields 1542 and Gtyp
    ''' "MH-9B". The table holds no register type D, so such a combination gives -1.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = New IndexEntry() {
      New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
      New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
      New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
      New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
      New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)}


#Region "Constructor"

    Public Sub New(ByVal i_nGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_nRegisterTyp As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

#End Region

#Region "IData implementation"

    ''' <summary>
    ''' Integer view of m_eFanSpeed; CType accepts any integer without checking it against the
    ''' enum's defined values.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            Return CInt(m_eFanSpeed)
        End Get
        Set(value As Integer)
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set
    End Property

    ''' <summary>
    ''' Unlike in CFDataMC, this method is not Overridable, so a subclass cannot override it, and
    ''' ValueDbl here reaches this implementation.
    ''' </summary>
    Overloads Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer

        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)

            ' A missing row raises KeyNotFoundException and a -1 index raises
            ' IndexOutOfRangeException; both reach the caller only as the wrapped message below.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' The rethrown exception names the key and the resolved index, e.g. Index:'-1' when no
            ' entry matched; the original type and stack are dropped.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Gtyp and Spannung hold text and fail conversion; the other rows mix Integer and Double
        ' boxes, which CDbl handles alike.
        Return CDbl(Value(i_strValue))
    End Function

#End Region

#Region "GetIndex"

    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                  ByVal i_eRegisterTyp As ERegisterTyp, _
                                  ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        Dim ie As IndexEntry

        ' Linear scan that returns the first match; if two entries held the same combination, the
        ' earlier one would win.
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
