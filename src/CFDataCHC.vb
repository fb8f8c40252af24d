''' <summary>
''' Serves fixed per-variant data for one configured unit. Each key of the shared dicValues table
''' maps to an array of nine values. The position in that array is found by matching the instance's
''' size, two register types and fan speed against oIndexEntries. Value calls GetIndex with those
''' four stored fields and returns the boxed entry at that position, and ValueDbl converts the
''' result to Double. Lookups succeed only while the fan speed, which Index2 reads and writes,
''' equals Speed2, the only speed in the table.
''' </summary>
Public Class CFDataCHC
    Inherits CFDataTopVent
    Implements IData


    ''' <summary>
    ''' NaN never compares equal to anything, itself included, so a value equal to NIM has to be
    ''' tested with Double.IsNaN rather than with =.
    ''' </summary>
    Public Const NIM As Double = System.Double.NaN
    Public Const FEHLT As Double = 0

    ''' <summary>
    ''' Only forwards to the base. The fan speed is not among the arguments, so Index2 governs it
    ''' separately from construction.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp, ByVal i_nRegisterTyp2 As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp, i_nRegisterTyp2)
    End Sub

    ''' <summary>
    ''' Exposes the fan speed as a plain Integer for IData. Any integer is accepted on set, but
    ''' GetIndex finds a row only when the value equals Speed2.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return m_eFanSpeed
        End Get
        Set(ByVal Value As Integer)
            m_eFanSpeed = Value
        End Set
    End Property

    ''' <summary>
    ''' Resolves the column on every call, so later changes to the fields or to Index2 take effect
    ''' immediately. A missing or differently cased key throws KeyNotFoundException. An unmatched
    ''' combination yields -1, which makes GetValue throw. Both cases are rethrown as a plain
    ''' Exception whose message carries the key, the index and the inner message, e.g.
    ''' Value('V_Nenn'), Index:'-1', Exc:...
    ''' </summary>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eRegisterTyp2, m_eFanSpeed)
            Return dicValues(i_strValue).GetValue(nIndex)
        Catch ex As Exception
            ' Only the inner exception's message is kept; its type and stack trace are not
            ' attached as InnerException.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Relies on implicit conversion of the boxed Integer or Double to Double. String entries such
    ''' as Gtyp or Spannung fail that conversion with InvalidCastException, so read those through
    ''' Value instead.
    ''' </summary>
    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function

    ''' <summary>
    ''' Holds nine entries, matching the nine column positions of dicValues.
    ''' </summary>
    Private Shared DEFAULT_VALUES() As Object = New Object() { _
        0.0, _
        0.0, _
        0.0, _
        0.0, _
        0.0, _
        0.0, _
        0.0, _
        0.0, _
        0.0 _
     }

    ''' <summary>
    ''' Every array holds nine entries in the order of the nIndex values in oIndexEntries. Adding a
    ''' variant therefore means appending to every array and adding a matching index row. Example:
    ''' size 9 with register types B and D at Speed2 gives index 6, so Gtyp yields CHC-9BD and
    ''' Pel_ZUL_Nom yields 2220. As a public shared field it is common to all instances.
    ''' </summary>
    Public Shared dicValues As Dictionary(Of String, Object()) = New Dictionary(Of String, Object()) From { _
        {"Gtyp", New Object() {"CHC-6AC", "CHC-6BC", "CHC-6CC",
                               "CHC-9AC", "CHC-9AD", "CHC-9BC",
                               "CHC-9BD", "CHC-9CC", "CHC-9CD"}},
        {"V_Nenn", New Object() {6000, 6000, 6000,
                                 9000, 9000, 9000,
                                 9000, 9000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.5,
                                             0.628, 0.628, 0.628,
                                             0.628, 0.628, 0.628}},
        {"V_min", New Object() {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", New Object() {1108, 1151, 1240, 1998, 2145, 2071, 2220, 2220, 2374}},
        {"dp_SD", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", New Object() {190, 170, 130, 80, 40, 60, 20, 20, 0}},
        {"ke-Wert", New Object() {2.07, 2.07, 2.07, 3.5, 3.5, 3.5, 3.5, 3.5, 3.5}},
        {"Pel_Steuerung", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 537, 946, 946, 946, 946, 946, 946}},
        {"BeaufschlagteFlaeche_Nom_NK", New Object() {953, 953, 953, 1674, 1674, 1674, 1674, 1674, 1674}},
        {"Schalldruck_Aussenluft", New Object() {43, 43, 43, 47, 47, 47, 47, 47, 47}},
        {"Lp_ZUL_Nom", New Object() {55, 55, 55, 59, 59, 59, 59, 59, 59}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.0063, 0.0063, 0.0063, 0.015, 0.015, 0.015, 0.015, 0.015, 0.015}},
        {"Anschlussleistung", New Object() {2.43, 2.43, 2.43, 3.53, 3.53, 3.53, 3.53, 3.53, 3.53}},
        {"Stromaufnahme_max", New Object() {4.17, 4.17, 4.17, 5.87, 5.87, 5.87, 5.87, 5.87, 5.87}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {678, 677, 684, 867, 886, 866, 885, 879, 898}},
        {"G_SD", New Object() {20, 20, 20, 20, 20, 20, 20, 20, 20}},
        {"G_MehrGewicht_V3", New Object() {85, 85, 85, 101, 101, 101, 101, 101, 101}},
        {"G_Hydraulik_V3", New Object() {26.9, 26.9, 26.9, 30.5, 30.5, 30.5, 30.5, 30.5, 30.5}},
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
        {"f_Hydraulik_Heizen", New Object() {1.2, 1.2, 1.2, 1.3, 1.3, 1.3, 1.3, 1.4, 1.4}},
        {"dp_Hydraulik_Heizen", New Object() {23, 23, 23, 23, 23, 23, 23, 23, 23}},
        {"f_Hydraulik_Kuehlen", New Object() {1.2, 1.2, 1.2, 1.4, 1.7, 1.4, 1.7, 1.4, 1.7}},
        {"dp_Hydraulik_Kuehlen", New Object() {23, 23, 23, 23, 23, 23, 23, 23, 23}}
     }

    ''' <summary>
    ''' Only the combinations listed here resolve to a column. For example, size 6 with a second
    ''' register of TYP_D has no row, so GetIndex returns -1 for it.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry2 = New IndexEntry2() { _
        New IndexEntry2(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_D, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(6, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(7, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, Milazo.RenteRa.CCommon.EFanSpeed.Speed2), _
        New IndexEntry2(8, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D, Milazo.RenteRa.CCommon.EFanSpeed.Speed2) _
    }


    ''' <summary>
    ''' Scans linearly and returns the first matching row's nIndex, so a duplicate row further down
    ''' could never be reached. And evaluates all four comparisons without short-circuiting, which
    ''' has no side effects here. The -1 result for no match is left to the caller's array access to
    ''' turn into an error.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                     ByVal i_eRegisterTyp As ERegisterTyp, _
                                     ByVal i_eRegisterTyp2 As ERegisterTyp, _
                                     ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each indexEntry2 As IndexEntry2 In oIndexEntries
            If indexEntry2.eGeraeteGroesse = i_eGeraeteGroesse And _
               indexEntry2.eRegisterTyp = i_eRegisterTyp And _
               indexEntry2.eRegisterTyp2 = i_eRegisterTyp2 And _
               indexEntry2.eFanSpeed = i_eFanSpeed Then
                Return indexEntry2.nIndex
            End If
        Next
        Return -1
    End Function

End Class
