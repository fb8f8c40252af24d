''' <summary>
''' Serves catalog values for one product model, chosen by a device size and a heat-pump type.
''' dicValues holds one array per property name, with nine positional columns in the order of its
''' Gtyp row. oIndexEntries pairs each size/type combination with a column number. Value runs
''' GetIndex on the size and type fields, which this class reads but does not declare, and then
''' indexes the property array with the result. ValueDbl converts that entry to Double, and Index2
''' only reads and writes the fan-speed field without taking part in the lookup.
''' </summary>
Public Class CFDataTP ' Serielle Tulipan NK
  Inherits CFDataTopVent
  Implements IData

  ''' <summary>
  ''' Marks table entries that have no value for a model. ValueDbl returns it as NaN, which compares
  ''' unequal to everything including itself, so callers must test with Double.IsNaN rather than =.
  ''' </summary>
  Public Const NIM As Double = Double.NaN ' NIM
  ''' <summary>
  ''' Zero, so a value recorded with it cannot be told apart from a real zero once it is read
  ''' through ValueDbl.
  ''' </summary>
  Public Const FEHLT As Double = 0 ' fehlende Werte

  '                                                    TP-6-J    TP-6-L    TP-9-L    TP-9-N      TP-6-P    TP-9-P    TP-9-Q    TP-6-P (SH33)    TP-9-P (SH56)   
  Private Shared DEFAULT_VALUES As Object() = {NIM, NIM, NIM, 0.0, 0.0, 0.0, NIM, NIM, NIM, 0.0, 0.0, 0.0}
  ''' <summary>
  ''' Keyed by property name with the default case-sensitive comparer. Position k in each array
  ''' belongs to column k from oIndexEntries, so adding a model means appending one entry at the
  ''' same position in each array. Entries mix Integer, Double and String. For example, size 9 with
  ''' TYP_Q_BG9 maps to column 6, giving V_Nenn 9000 and Anzahl_WP 2. Because the dictionary is
  ''' Public Shared, a change to it affects every instance.
  ''' </summary>
  Public Shared dicValues As New Dictionary(Of String, Object()) From {
      {"Gtyp", New Object() {"TP-6-J", "TP-6-L", "TP-9-L", "TP-9-N", "TP-6-P", "TP-9-P", "TP-9-Q", "TP-6-P (SH33)", "TP-9-P (SH56)"}},
      {"V_Nenn", New Object() {6000, 6000, 9000, 9000, 6000, 9000, 9000, 6000, 9000}},
      {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.628, 0.628, 0.5, 0.628, 0.628, 0.5, 0.628}},
      {"V_min", New Object() {3100, 3100, 5000, 5000, 3100, 5000, 5000, 3100, 5000}},
      {"Anzahl_WP", New Object() {1, 1, 1, 1, 1, 1, 2, 1, 1}},
      {"Text_Anzahl_WP", New Object() {"", "", "", "", "", "", "2x", "", ""}},
      {"Pel_Nom_ges", New Object() {1040, 1040, 1900, 1900, 1040, 1790, 1790, 1040, 1790}},
      {"Pel_ZUL_Nom", New Object() {992, 992, 1667, 1667, 992, 1740, 1740, 992, 1740}},
      {"dp_SD", New Object() {10, 10, 10, 10, 10, 10, 10, 10, 10}},
      {"dp_Filterung_FK", New Object() {57, 57, 49, 49, 57, 49, 49, 57, 49}},
      {"dp_Filterung_FFK", New Object() {65, 65, 77, 77, 65, 77, 77, 65, 77}},
      {"dp_ZUL_Max_Optionen", New Object() {124, 124, 346, 346, 132, 323, 323, 132, 323}},
      {"ke-Wert", New Object() {2.2, 2.2, 3.9, 3.9, 2.2, 3.9, 3.9, 2.2, 3.9}},
      {"Pel_Steuerung", New Object() {130, 130, 130, 230, 50, 50, 50, 50, 50}},
      {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 946, 946, 537, 946, 946, 537, 946}},
      {"BeaufschlagteFlaeche_Nom_NK", New Object() {953, 953, 1674, 1674, 953, 1674, 1674, 953, 1674}},
      {"Lp_ZUL_Nom", New Object() {59, 59, 61, 61, 59, 60, 60, 59, 60}},
      {"Lf_Filter_FK", New Object() {1, 1, 1, 1, 1, 1, 1, 1, 1}},
      {"Lf_Filter_FFK", New Object() {1, 1, 1, 1, 1, 1, 1, 1, 1}},
      {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
      {"kp_ZUL", New Object() {0.02, 0.02, 0.01, 0.01, 0.02, 0.01, 0.01, 0.02, 0.01}},
      {"Schalldruckpegel_WP", New Object() {59, 63, 63, 67, 59, 59, 63, 60, 67}},
      {"Anschlussleistung", New Object() {1.7, 1.7, 3.43, 3.43, 1.5, 3.3, 3.3, 1.5, 3.3}},
      {"Stromaufnahme_max", New Object() {3, 3, 5.87, 5.87, 2.7, 5.6, 5.6, 2.7, 5.6}},
      {"Anschlussleistung_WP", New Object() {16.5, 20.6, 20.6, 34.0, 16.8, 16.8, 15.9, 15.9, 28.4}},
      {"Stromaufnahme_max_WP", New Object() {26.4, 33.1, 33.1, 54.5, 26.9, 26.9, 25.5, 25.5, 45.5}},
      {"Anlaufstrom_WP", New Object() {NIM, NIM, NIM, NIM, 5.9, 5.9, 5.9, 5.9, 11.8}},
      {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
      {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
      {"G_Gesamt", New Object() {223, 223, 311, 316, 223, 316, 316, 223, 316}},
      {"G_SD", New Object() {15, 15, 20, 20, 15, 20, 20, 15, 20}},
      {"G_FK", New Object() {20, 20, 24, 24, 20, 24, 24, 20, 24}},
      {"G_FFK", New Object() {10, 10, 13, 13, 10, 13, 13, 10, 13}},
      {"G_WP", New Object() {227, 277, 277, 430, 255, 255, 215, 215, 305}},
      {"G_Kaeltemittel", New Object() {11, 13, 13, 22, 11.4, 11.4, 8.5, 8.5, 14}},
      {"Typ_Kaeltemittel", New Object() {"R410A", "R410A", "R410A", "R410A", "R32", "R32", "R32", "R32", "R32"}},
      {"kT", New Object() {-0.4, -0.4, -2.0, -2.0, -1.63, -1.63, -4.44, -1.63, -1.63}},
      {"AT", New Object() {0.084286, 0.084286, 0.09, 0.09, 0.099714, 0.099714, 0.1, 0.099714, 0.099714}},
      {"BT", New Object() {0.35, 0.35, 0.35, 0.35, 0.37667, 0.37667, 0.416667, 0.37667, 0.37667}},
      {"kx", New Object() {-2.5, -2.5, -1.7, -1.7, -2.6, -2.6, -2.37, -2.6, -2.6}},
      {"Ax", New Object() {0.094254, 0.094254, 0.080997, 0.080997, 0.105081, 0.105081, 0.086131, 0.105081, 0.105081}},
      {"Bx", New Object() {0.212856, 0.212856, 0.200501, 0.200501, 0.210436, 0.210436, 0.221186, 0.210436, 0.210436}},
      {"Registerinhalt_Verdampfer", New Object() {NIM, NIM, NIM, NIM, 9.5, 17, 17, 9.5, 17}},
      {"Wandabstand_max", New Object() {12, 12, 15, 15, 12, 15, 15, 12, 15}},
      {"Wandabstand_min", New Object() {6, 6, 7, 7, 6, 7, 7, 6, 7}},
      {"Geraeteabstand_max", New Object() {23, 23, 31, 31, 23, 31, 31, 23, 31}},
      {"Geraeteabstand_min", New Object() {12, 12, 14, 14, 12, 14, 14, 12, 14}},
      {"Wandabstand_max_NK", New Object() {15, 15, 20, 20, 15, 20, 20, 15, 20}},
      {"Wandabstand_min_NK", New Object() {6, 6, 7, 7, 6, 7, 7, 6, 7}},
      {"Geraeteabstand_max_NK", New Object() {30, 30, 41, 41, 30, 41, 41, 30, 41}},
      {"Geraeteabstand_min_NK", New Object() {12, 12, 14, 14, 12, 14, 14, 12, 14}},
      {"Lf_Filter", New Object() {1, 1, 1, 1, 1, 1, 1, 1, 1}}
}

  ''' <summary>
  ''' Column numbers 0 to 8 follow the Gtyp order. GetIndex returns the first entry whose size and
  ''' type both match, so a duplicated pair would shadow later ones.
  ''' </summary>
  Private Shared oIndexEntries As IndexEntry() = {
      New IndexEntry(0, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_J) _
    , New IndexEntry(1, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_L) _
    , New IndexEntry(2, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_L) _
    , New IndexEntry(3, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_N) _
    , New IndexEntry(4, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_P_BG6) _
    , New IndexEntry(5, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_P_BG9) _
    , New IndexEntry(6, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_Q_BG9) _
    , New IndexEntry(7, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_SH33_BG6) _
    , New IndexEntry(8, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_SH56_BG9)
  }

  Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nWPTyp As EWPTyp)
    MyBase.New(i_nGeraeteGroesse, i_nWPTyp, "dummy")
  End Sub

  ''' <summary>
  ''' Converts between Integer and the fan-speed enum without a range check, since CType accepts any
  ''' integer for an enum. Value ignores this field, so each fan speed yields the same numbers here.
  ''' </summary>
  Public Overloads Property Index2 As Integer
    Get
      Return m_eFanSpeed
    End Get
    Set(ByVal value As Integer)
      m_eFanSpeed = CType(value, CCommon.EFanSpeed)
    End Set
  End Property


  ''' <summary>
  ''' A missing key raises KeyNotFoundException, and an unmatched size/type pair leaves index -1,
  ''' which raises IndexOutOfRangeException. Either is replaced by a plain Exception whose message
  ''' holds the key, the index and the original message, so -1 in the text points to an unlisted
  ''' pair.
  ''' </summary>
  Public Overloads Function Value(ByVal i_strValue As String) As Object Implements IData.Value
    Dim nIndex As Integer
    Try
      nIndex = GetIndex(m_eGeraeteGroesse, m_eWPTyp)
      Return dicValues(i_strValue)(nIndex)
    Catch exc As Exception
      Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, exc.Message))
    End Try
  End Function 'Value 

  ''' <summary>
  ''' Numeric entries convert directly, and NIM entries come back as NaN. Text entries such as
  ''' Spannung "3x400", or an empty Text_Anzahl_WP, make CDbl throw InvalidCastException, which
  ''' escapes unwrapped because the conversion sits outside the Try in Value.
  ''' </summary>
  Public Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
    Return CDbl(Value(i_strValue))
  End Function 'ValueDbl 

  ''' <summary>
  ''' Runs a linear scan of oIndexEntries on every Value call, without caching.
  ''' </summary>
  Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eWPTyp As EWPTyp) As Integer
    Dim oIdEntry As IndexEntry

    For Each oIdEntry In oIndexEntries
      ' And evaluates both comparisons without short-circuiting, and both must hold for an entry
      ' to match.
      If (oIdEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIdEntry.eWPTyp = i_eWPTyp) Then
        Return oIdEntry.nIndex
      End If
    Next oIdEntry

    ' Sentinel for an unlisted pair; Value does not check it and relies on the array access
    ' throwing.
    Return -1
  End Function ' GetIndex

End Class
