' Serves catalog data for nine unit variants with two register types each, from named rows that
' also include entries such as dp_SD, G_FK and the _NK distances. Size, first and second register
' type and fan speed, held by the base class, select a column via GetIndex. Value returns that
' row's entry at the column, and ValueDbl converts it to Double. For size 9 the columns are
' grouped by first type, so the C and D variants of one first type sit side by side. All entries
' use Speed2.
Option Strict On

Imports Milazo.ENUM

Public Class CFDataTHC : Inherits CFDataTopVent : Implements IData

#Region "Labels -> Dictionary"

    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0R

    Private Shared DEFAULT_VALUES() As Object = New Object() {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}

    ''' <summary>
    ''' Nine entries per row, in the order 6AC, 6BC, 6CC, 9AC, 9AD, 9BC, 9BD, 9CC, 9CD, as Gtyp
    ''' shows. Wasserinhalt_Register equals heating plus cooling in each column, e.g. column 4 gives
    ''' 7.4 + 19.2 = 26.6.
    ''' </summary>
    Public Shared dicValues As New System.Collections.Generic.Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"THC-6AC", "THC-6BC", "THC-6CC", "THC-9AC", "THC-9AD", "THC-9BC", "THC-9BD", "THC-9CC", "THC-9CD"}},
        {"V_Nenn", New Object() {6000, 6000, 6000, 9000, 9000, 9000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.5, 0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
        {"V_min", New Object() {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", New Object() {960, 988, 1104, 1289, 1410, 1335, 1457, 1474, 1601}},
        {"dp_SD", New Object() {10, 10, 10, 10, 10, 10, 10, 10, 10}},
        {"dp_Filterung_FK", New Object() {57, 57, 57, 49, 49, 49, 49, 49, 49}},
        {"dp_Filterung_FFK", New Object() {65, 65, 65, 54, 54, 54, 54, 54, 54}},
        {"dp_ZUL_Max_Optionen", New Object() {135, 127, 73, 465, 426, 450, 411, 405, 366}},
        {"ke-Wert", New Object() {2.2, 2.2, 2.2, 3, 3, 3, 3, 3, 3}},
        {"Pel_Steuerung", New Object() {80, 80, 80, 80, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 537, 946, 946, 946, 946, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", New Object() {953, 953, 953, 1674, 1674, 1674, 1674, 1674, 1674}},
        {"Lp_ZUL_Nom", New Object() {59, 59, 60, 59, 60, 59, 60, 60, 60}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.02, 0.02, 0.02, 0.03, 0.03, 0.03, 0.03, 0.03, 0.03}},
        {"Anschlussleistung", New Object() {1.9, 1.9, 1.9, 3.6, 3.6, 3.6, 3.6, 3.6, 3.6}},
        {"Stromaufnahme_max", New Object() {3, 3, 3, 5.9, 5.9, 5.9, 5.9, 5.9, 5.9}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {226, 226, 233, 318, 329, 318, 329, 329, 340}},
        {"G_FK", New Object() {20, 20, 20, 24, 24, 24, 24, 24, 24}},
        {"G_FFK", New Object() {10, 10, 10, 13, 13, 13, 13, 13, 13}},
        {"G_SD", New Object() {15, 15, 15, 20, 20, 20, 20, 20, 20}},
        {"Wasserinhalt_Register", New Object() {12.5, 12.5, 15.8, 19.8, 26.6, 19.8, 26.6, 24.8, 31.6}},
        {"Wasserinhalt_Register_Heizen", New Object() {4.6, 4.6, 7.9, 7.4, 7.4, 7.4, 7.4, 12.4, 12.4}},
        {"Wasserinhalt_Register_Kuehlen", New Object() {7.9, 7.9, 7.9, 12.4, 19.2, 12.4, 19.2, 12.4, 19.2}},
        {"Wandabstand_max", New Object() {12, 12, 12, 15, 15, 15, 15, 15, 15}},
        {"Wandabstand_min", New Object() {6, 6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max", New Object() {23, 23, 23, 31, 31, 31, 31, 31, 31}},
        {"Geraeteabstand_min", New Object() {12, 12, 12, 14, 14, 14, 14, 14, 14}},
        {"Wandabstand_max_NK", New Object() {15, 15, 15, 20, 20, 20, 20, 20, 20}},
        {"Wandabstand_min_NK", New Object() {6, 6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max_NK", New Object() {30, 30, 30, 41, 41, 41, 41, 41, 41}},
        {"Geraeteabstand_min_NK", New Object() {12, 12, 12, 14, 14, 14, 14, 14, 14}},
        {"Lf_Filter", New Object() {2, 2, 2, 2, 2, 2, 2, 2, 2}}
    }

#End Region

    ''' <summary>
    ''' Example: GROESSE_9, TYP_B, TYP_D and Speed2 match nIndex 6, so Gtyp yields "THC-9BD" and
    ''' Pel_ZUL_Nom 1457. nIndex is returned as stored, so it must match the column order above, not
    ''' just the array position.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry2 = New IndexEntry2() {
      New IndexEntry2(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(6, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(7, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(8, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}

#Region "Constructor"

    ''' <summary>
    ''' Takes the second register type that the two-type lookup needs; the base receives all three
    ''' arguments.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_nRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_nRegisterTyp2 As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp, i_nRegisterTyp2)
    End Sub

#End Region

#Region "IData implementation"

    ''' <summary>
    ''' CType performs no range check, so any integer is stored; only Speed2 matches a table entry.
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
            ' Uses both register types from the base; a size 6 object with TYP_D as second type
            ' finds no entry and gets -1.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eRegisterTyp2, m_eFanSpeed)

            ' An unknown key, including one that differs only in letter case, raises
            ' KeyNotFoundException, and an index of -1 raises IndexOutOfRangeException.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Rethrows as a plain Exception naming key and index, so callers can tell the two
            ' causes apart only by the message text.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Overridable Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Works for numeric rows whether boxed as Integer or Double, e.g. kp_ZUL 0.03 or Frequenz
        ' 50; Gtyp and Spannung throw InvalidCastException.
        Return CDbl(Value(i_strValue))
    End Function

#End Region

#Region "GetIndex"

    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                  ByVal i_eRegisterTyp As ERegisterTyp, _
                                  ByVal i_eRegisterTyp2 As ERegisterTyp, _
                                  ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        Dim ie As IndexEntry2

        For Each ie In oIndexEntries
            ' Scans in array order and returns the first full match; a duplicate combination would
            ' hide the later entry.
            If ie.eGeraeteGroesse = i_eGeraeteGroesse And _
               ie.eRegisterTyp = i_eRegisterTyp And _
                ie.eRegisterTyp2 = i_eRegisterTyp2 And _
               ie.eFanSpeed = i_eFanSpeed Then
                Return ie.nIndex
            End If
        Next

        Return -1
    End Function

#End Region

End Class
