''' <summary>
''' Gives fixed lookup tables of rated figures for four unit families, each class mapping a size,
''' register type and fan speed combination to one column of its table. Each class holds a Shared
''' dictionary that maps a property name to a row array, and a Shared list of index entries that
''' gives a column number to each supported combination. Value calls GetIndex with the size and
''' register type held by the CFDataTopVent base and the fan speed set through Index2, then returns
''' that column from the named row. ValueDbl converts that result to Double. A name or combination
''' missing from a class's tables comes back as an exception that carries the name and the index.
''' </summary>
Public Class CFDataDHV : Inherits CFDataTopVent : Implements IData 'DHV ADICOOL
    ''' <summary>
    ''' Size and register type go to the base constructor, but fan speed is not a parameter, so
    ''' Index2 must be set before a lookup can reach the intended column.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    'konstanten
    Public Const NIM As Double = Double.NaN
    ''' <summary>
    ''' Marks figures that have no data; every Anschlussleistung column in this class holds it, so
    ''' ValueDbl("Anschlussleistung") returns 0.0 for all 18 columns rather than failing.
    ''' </summary>
    Public Const FEHLT As Double = 0.0
    Private Shared DEFAULT_VALUES() As Object = {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}
    'statische Dictionary zum Aufbau der Datenbank
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
            {"Gtyp", {"DHV-6/A", "DHV-6/B", "DHV-6/C", "DHV-9/A", "DHV-9/B", "DHV-9/C", "DHV-10/A", "DHV-10/B", "DHV-10/C", "DHV-6/A", "DHV-6/B", "DHV-6/C", "DHV-9/A", "DHV-9/B", "DHV-9/C", "DHV-10/A", "DHV-10/B", "DHV-10/C"}},
            {"V_Nenn", {4500, 4300, 3800, 6600, 6600, 6000, 7500, 7500, 6900, 6100, 5900, 5300, 8700, 8700, 7900, 9700, 9700, 8900}},
            {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.63, 0.63, 0.63, 0.63, 0.63, 0.63, 0.5, 0.5, 0.5, 0.63, 0.63, 0.63, 0.63, 0.63, 0.63}},
            {"V_min", {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000, 3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
            {"Pel_Nom_ges", {0.48, 0.48, 0.48, 0.7, 0.7, 0.7, 0.99, 0.99, 0.99, 0.69, 0.69, 0.69, 0.98, 0.98, 0.98, 1.53, 1.53, 1.53}},
            {"BeaufschlagteFlaeche_Nom", {376, 356, 310, 610, 610, 537, 727, 727, 648, 549, 525, 458, 900, 900, 783, 1058, 1058, 931}},
            {"Lp_ZUL_Nom", {47, 47, 47, 52, 52, 52, 61, 61, 61, 53, 53, 53, 58, 58, 58, 68, 68, 68}},
            {"Anschlussleistung", {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}},
            {"Stromaufnahme_max", {0.78, 0.78, 0.78, 1.15, 1.15, 1.15, 1.77, 1.77, 1.77, 1.25, 1.25, 1.25, 1.75, 1.75, 1.75, 3.35, 3.35, 3.35}},
            {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
            {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50}},
            {"G_Gesamt", {97, 97, 97, 148, 148, 148, 182, 182, 182, 97, 97, 97, 148, 148, 148, 182, 182, 182}},
            {"Wasserinhalt_Register", {3.1, 3.1, 6.2, 4.7, 4.7, 9.4, 4.7, 4.7, 9.4, 3.1, 3.1, 6.2, 4.7, 4.7, 9.4, 4.7, 4.7, 9.4}},
            {"Wandabstand_max", {10, 10, 9, 13, 13, 12, 14, 14, 13, 12, 12, 11, 15, 15, 14, 17, 17, 16}},
            {"Wandabstand_min", {5, 5, 5, 5, 5, 5, 7, 7, 6, 6, 6, 6, 7, 7, 7, 8, 8, 7}},
            {"Geraeteabstand_max", {19, 19, 18, 25, 25, 23, 27, 27, 25, 23, 23, 21, 30, 30, 28, 33, 33, 31}},
            {"Geraeteabstand_min", {10, 10, 10, 12, 12, 12, 13, 13, 12, 12, 11, 11, 12, 12, 12, 15, 15, 15}}
            }
    ''' <summary>
    ''' Column map for dicValues: the entry with nIndex k points at position k of every row, so each
    ''' row must list 18 values in this order: sizes 6, 9, 10 with types A, B, C at Speed1, then the
    ''' same at Speed2. Example: size 9, TYP_B, Speed2 is entry 13, giving Gtyp "DHV-9/B" and V_Nenn
    ''' 8700, against 6600 for the same unit at Speed1 (entry 4).
    ''' </summary>
    Private Shared oIndexEntries() As CFDataTopVent.IndexEntry = {New CFDataTopVent.IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(6, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(7, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(8, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(9, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(10, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(11, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(12, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(13, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(14, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(15, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(16, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(17, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)}

    '##########Funktionen für Databasezugriffe##########
    Public Property Index2() As Integer Implements IData.Index2
        Get
            ' Returns the stored fan speed as its integer value; IData callers choose through this
            ' property which speed the lookup uses.
            Return [m_eFanSpeed]
        End Get
        Set(ByVal value As Integer)
            ' Any integer is accepted here; a value that matches no index entry is not rejected
            ' but makes the next Value call fail with Index:'-1'.
            [m_eFanSpeed] = value
        End Set
    End Property
    ''' <summary>
    ''' Resolves the current size, register type and fan speed to a column, then reads that column
    ''' from the row named by i_strValue; the default Dictionary comparer is case-sensitive, so the
    ''' name must match a key exactly.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' Declared outside the Try so that the Catch can report it; it stays 0 if the failure
        ' happens before the assignment.
        Dim iIndex As Integer
        Try
            ' The three fields are read on each call, so changing Index2 between calls on one
            ' instance switches columns with no rebuilding.
            iIndex = GetIndex(Me.[m_eGeraeteGroesse], Me.[m_eRegisterTyp], Me.[m_eFanSpeed])
            ' An unknown name raises KeyNotFoundException and an unmatched combination gives index
            ' -1, which raises IndexOutOfRangeException; both land in the Catch.
            Return dicValues(i_strValue)(iIndex)
        Catch Exc As Exception
            ' Rethrows as a plain Exception whose text holds the requested name, the index and the
            ' original message; only the message text is carried over, not the original exception
            ' object or its type.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, iIndex, Exc.Message))
        End Try
    End Function
    ''' <summary>
    ''' Converts the Object from Value to Double by implicit conversion, so numeric entries such as
    ''' V_Nenn 4500 become 4500.0, while text rows such as Gtyp or Spannung ("3x400") raise a cast
    ''' exception that is not wrapped like the errors from Value.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function
    ''' <summary>
    ''' Scans the index entries in order and returns the nIndex of the first one whose three fields
    ''' all equal the arguments, or -1 when none match.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            ' And evaluates all three comparisons every time; they are plain enum comparisons
            ' without side effects, so the result equals that of AndAlso.
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then
                Return oEntry.nIndex
            End If
        Next
        ' -1 is never a valid array position, so a caller that indexes a row with it gets an
        ' exception rather than a wrong value.
        Return -1
    End Function
End Class

''' <summary>
''' Six-column family covering size 6 type C and size 9 types C and D, each at both fan speeds; any
''' TYP_A, TYP_B or size 10 request finds no index entry.
''' </summary>
Public Class CFDataDKV : Inherits CFDataTopVent : Implements IData 'DKV ADICOOL
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    'konstanten
    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0
    Private Shared DEFAULT_VALUES() As Object = {FEHLT, FEHLT, FEHLT}
    'statische Dictionary zum Aufbau der Datenbank
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
      {"Gtyp", {"DKV-6/C", "DKV-9/C", "DKV-9/D", "DKV-6/C", "DKV-9/C", "DKV-9/D"}},
      {"V_Nenn", {3900, 6600, 6200, 4900, 8700, 8100}},
      {"Ausblasdurchmesser", {0.5, 0.63, 0.63, 0.5, 0.63, 0.63}},
      {"V_min", {3100, 5000, 5000, 3100, 5000, 5000}},
      {"Pel_Nom_ges", {0.7, 1.0, 1.0, 0.98, 1.65, 1.65}},
      {"BeaufschlagteFlaeche_Nom", {319, 610, 561, 416, 900, 811}},
      {"Lp_ZUL_Nom", {51, 60, 60, 57, 67, 67}},
      {"Anschlussleistung", {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}},
      {"Stromaufnahme_max", {1.15, 1.8, 1.8, 1.75, 3.5, 3.5}},
      {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
      {"Frequenz", {50, 50, 50, 50, 50, 50}},
      {"G_Gesamt", {170, 220, 240, 170, 220, 240}},
      {"Wasserinhalt_Register", {6.2, 9.4, 14.2, 6.2, 9.4, 14.2}},
      {"Wandabstand_max", {9, 13, 12, 10, 15, 14}},
      {"Wandabstand_min", {5, 6, 6, 6, 7, 7}},
      {"Geraeteabstand_max", {18, 25, 24, 20, 30, 28}},
      {"Geraeteabstand_min", {10, 12, 12, 11, 14, 13}}
      }
    ''' <summary>
    ''' Columns 0 to 2 are Speed1 and 3 to 5 are Speed2 in the same size and type order, so every
    ''' row in dicValues must hold six values. Example: size 9, TYP_D resolves to 2 at Speed1 and to
    ''' 5 at Speed2, giving V_Nenn 6200 and 8100 and Stromaufnahme_max 1.8 and 3.5.
    ''' </summary>
    Private Shared oIndexEntries() As CFDataTopVent.IndexEntry = {New CFDataTopVent.IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed1),
                                                                  New CFDataTopVent.IndexEntry(3, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}

    '##########Funktionen für Databasezugriffe##########
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return [m_eFanSpeed]
        End Get
        Set(ByVal value As Integer)
            [m_eFanSpeed] = value
        End Set
    End Property
    ''' <summary>
    ''' Overridable here, unlike in CFDataDHV, so a derived class can supply its own lookup;
    ''' ValueDbl calls Value through Me, so an override also changes what ValueDbl returns.
    ''' </summary>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim iIndex As Integer
        Try
            ' Example: size 6, TYP_C, Speed2 gives 3, so Value("G_Gesamt") returns 170 and
            ' Value("Gtyp") returns "DKV-6/C".
            iIndex = GetIndex(Me.[m_eGeraeteGroesse], Me.[m_eRegisterTyp], Me.[m_eFanSpeed])
            Return dicValues(i_strValue)(iIndex)
        Catch Exc As Exception
            ' When the combination is not listed, the message reads as Value('V_Nenn'),
            ' Index:'-1', Exc: followed by the original message text.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, iIndex, Exc.Message))
        End Try
    End Function
    ''' <summary>
    ''' ValueDbl("Anschlussleistung") yields 0.0 here because every column holds FEHLT, not a figure
    ''' from the table.
    ''' </summary>
    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function
    ''' <summary>
    ''' Each class has its own private Shared copy that scans its own oIndexEntries, so one enum
    ''' combination can give different columns per class: size 9, TYP_C, Speed1 is 1 here and 5 in
    ''' CFDataDHV.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then
                Return oEntry.nIndex
            End If
        Next
        Return -1
    End Function
End Class

''' <summary>
''' Three-column family defined only at Speed2; a Speed1 setting matches no entry, so every Value
''' call fails until Index2 holds Speed2. Its table carries many rows that CFDataDHV and CFDataDKV
''' lack (pressures, control power, extra weights, hydraulic factors, the _NK spacing rows), and
''' asking those classes for such names throws.
''' </summary>
Public Class CFDataCC : Inherits CFDataTopVent : Implements IData 'CC VENTCONVECTOR
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    'konstanten
    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0
    Private Shared DEFAULT_VALUES() As Object = {FEHLT, FEHLT, FEHLT}
    'statische Dictionary zum Aufbau der Datenbank
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
      {"Gtyp", {"CC-6-C", "CC-9-C", "CC-9-D"}},
      {"V_Nenn", {6000, 9000, 9000}},
      {"Ausblasdurchmesser", {0.5, 0.628, 0.628}},
      {"V_min", {3100, 5000, 5000}},
      {"Pel_ZUL_Nom", {1045, 1892, 2035}},
      {"dp_SD", {0, 0, 0}},
      {"dp_ZUL_Max_Optionen", {220, 50, 10}},
      {"ke-Wert", {2.07, 3.5, 3.5}},
      {"Pel_Steuerung", {50, 50, 50}},
      {"BeaufschlagteFlaeche_Nom", {537, 946, 946}},
      {"BeaufschlagteFlaeche_Nom_NK", {953, 1674, 1674}},
      {"Schalldruck_Aussenluft", {42, 46, 46}},
      {"Lp_ZUL_Nom", {55, 59, 59}},
      {"ED_SD", {3, 3, 3}},
      {"kp_ZUL", {0.0063, 0.015, 0.015}},
      {"Anschlussleistung", {2.23, 3.33, 3.33}},
      {"Stromaufnahme_max", {4.17, 5.87, 5.87}},
      {"Spannung", {"3x400", "3x400", "3x400"}},
      {"Frequenz", {50, 50, 50}},
      {"G_Gesamt", {647, 824, 843}},
      {"G_SD", {20, 20, 20}},
      {"G_MehrGewicht_V3", {85, 101, 101}},
      {"G_Hydraulik_V3", {13.5, 15.3, 15.3}},
      {"Wasserinhalt_Register", {7.9, 12.4, 19.2}},
      {"Wandabstand_max", {12, 15, 15}},
      {"Wandabstand_min", {6, 7, 7}},
      {"Geraeteabstand_max", {23, 31, 31}},
      {"Geraeteabstand_min", {12, 14, 14}},
      {"Wandabstand_max_NK", {15, 20, 20}},
      {"Wandabstand_min_NK", {6, 7, 7}},
      {"Geraeteabstand_max_NK", {30, 41, 41}},
      {"Geraeteabstand_min_NK", {12, 14, 14}},
      {"f_Hydraulik_Heizen", {1.2, 1.4, 1.7}},
      {"dp_Hydraulik_Heizen", {23, 23, 23}},
      {"f_Hydraulik_Kuehlen", {1.2, 1.4, 1.7}},
      {"dp_Hydraulik_Kuehlen", {23, 23, 23}}
      }
    ''' <summary>
    ''' Positions 0 to 2 line up with the three-value rows; e.g. size 9, TYP_D, Speed2 is 2, giving
    ''' Pel_ZUL_Nom 2035, G_Gesamt 843 and Wasserinhalt_Register 19.2.
    ''' </summary>
    Private Shared oIndexEntries() As CFDataTopVent.IndexEntry = {New CFDataTopVent.IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}

    '##########Funktionen für Databasezugriffe##########

    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return [m_eFanSpeed]
        End Get
        Set(ByVal value As Integer)
            [m_eFanSpeed] = value
        End Set
    End Property
    ''' <summary>
    ''' Row names that contain a hyphen, such as "ke-Wert", must be passed with the hyphen exactly
    ''' as in the key.
    ''' </summary>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim iIndex As Integer
        Try
            iIndex = GetIndex(Me.[m_eGeraeteGroesse], Me.[m_eRegisterTyp], Me.[m_eFanSpeed])
            Return dicValues(i_strValue)(iIndex)
        Catch Exc As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, iIndex, Exc.Message))
        End Try
    End Function
    ''' <summary>
    ''' ValueDbl("dp_SD") returns 0.0 for every column; that zero is a table entry, not the FEHLT
    ''' marker, though both read as 0.0.
    ''' </summary>
    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            ' With only three entries, a size 10 request or a TYP_A or TYP_B request falls through
            ' to -1 even at Speed2.
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then
                Return oEntry.nIndex
            End If
        Next
        Return -1
    End Function
End Class

''' <summary>
''' Six-column family with sizes 6 and 9 and register types A, B and C, again only at Speed2. Its
''' row names match CFDataCC except that f_Hydraulik_Kuehlen and dp_Hydraulik_Kuehlen are absent, so
''' requesting them throws the wrapped KeyNotFoundException.
''' </summary>
Public Class CFDataCH : Inherits CFDataTopVent : Implements IData 'CH CASSETTE
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    'konstanten
    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0
    Private Shared DEFAULT_VALUES() As Object = {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}
    'statische Dictionary zum Aufbau der Datenbank
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
            {"Gtyp", {"CH-6A", "CH-6B", "CH-6C", "CH-9A", "CH-9B", "CH-9C"}},
            {"V_Nenn", {6000, 6000, 6000, 9000, 9000, 9000}},
            {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.628, 0.628, 0.628}},
            {"V_min", {3100, 3100, 3100, 5000, 5000, 5000}},
            {"Pel_ZUL_Nom", {825, 864, 943, 1524, 1588, 1720}},
            {"dp_SD", {0, 0, 0, 0, 0, 0}},
            {"dp_ZUL_Max_Optionen", {360, 340, 300, 190, 170, 130}},
            {"ke-Wert", {2.07, 2.07, 2.07, 3.5, 3.5, 3.5}},
            {"Pel_Steuerung", {50, 50, 50, 50, 50, 50}},
            {"BeaufschlagteFlaeche_Nom", {537, 537, 537, 946, 946, 946}},
            {"BeaufschlagteFlaeche_Nom_NK", {953, 953, 953, 1674, 1674, 1674}},
            {"Schalldruck_Aussenluft", {42, 42, 42, 45, 45, 45}},
            {"Lp_ZUL_Nom", {55, 55, 55, 58, 58, 58}},
            {"ED_SD", {3, 3, 3, 3, 3, 3}},
            {"kp_ZUL", {0.0063, 0.0063, 0.0063, 0.015, 0.015, 0.015}},
            {"Anschlussleistung", {2.23, 2.23, 2.23, 3.33, 3.33, 3.33}},
            {"Stromaufnahme_max", {4.17, 4.17, 4.17, 5.87, 5.87, 5.87}},
            {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
            {"Frequenz", {50, 50, 50, 50, 50, 50}},
            {"G_Gesamt", {610, 609, 616, 779, 778, 791}},
            {"G_SD", {20, 20, 20, 20, 20, 20}},
            {"G_MehrGewicht_V3", {85, 85, 85, 101, 101, 101}},
            {"G_Hydraulik_V3", {13.5, 13.5, 13.5, 15.3, 15.3, 15.3}},
            {"Wasserinhalt_Register", {4.6, 4.6, 7.9, 7.4, 7.4, 12.4}},
            {"Wandabstand_max", {12, 12, 12, 15, 15, 15}},
            {"Wandabstand_min", {6, 6, 6, 7, 7, 7}},
            {"Geraeteabstand_max", {23, 23, 23, 31, 31, 31}},
            {"Geraeteabstand_min", {12, 12, 12, 14, 14, 14}},
            {"Wandabstand_max_NK", {15, 15, 15, 20, 20, 20}},
            {"Wandabstand_min_NK", {6, 6, 6, 7, 7, 7}},
            {"Geraeteabstand_max_NK", {30, 30, 30, 41, 41, 41}},
            {"Geraeteabstand_min_NK", {12, 12, 12, 14, 14, 14}},
            {"f_Hydraulik_Heizen", {1.2, 1.2, 1.2, 1.3, 1.3, 1.4}},
            {"dp_Hydraulik_Heizen", {23, 23, 23, 23, 23, 23}}
            }
    ''' <summary>
    ''' Order is size 6 A, B, C, then size 9 A, B, C; e.g. size 9, TYP_C, Speed2 gives 5, returning
    ''' Wasserinhalt_Register 12.4 and f_Hydraulik_Heizen 1.4, while size 9, TYP_A gives 7.4 and
    ''' 1.3.
    ''' </summary>
    Private Shared oIndexEntries() As CFDataTopVent.IndexEntry = {New CFDataTopVent.IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
                                                                  New CFDataTopVent.IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)}

    '##########Funktionen für Databasezugriffe##########
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return [m_eFanSpeed]
        End Get
        Set(ByVal value As Integer)
            [m_eFanSpeed] = value
        End Set
    End Property
    ''' <summary>
    ''' Not Overridable here, as in CFDataDHV, so derived classes cannot override it the way they
    ''' can in CFDataDKV and CFDataCC.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim iIndex As Integer
        Try
            ' Example: size 6, TYP_B, Speed2 gives 1, so Value("Pel_ZUL_Nom") returns 864 and
            ' Value("G_Gesamt") returns 609.
            iIndex = GetIndex(Me.[m_eGeraeteGroesse], Me.[m_eRegisterTyp], Me.[m_eFanSpeed])
            Return dicValues(i_strValue)(iIndex)
        Catch Exc As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, iIndex, Exc.Message))
        End Try
    End Function
    ''' <summary>
    ''' ValueDbl("Frequenz") gives 50.0, while ValueDbl("Spannung") fails because "3x400" is text.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then
                Return oEntry.nIndex
            End If
        Next
        Return -1
    End Function
End Class
