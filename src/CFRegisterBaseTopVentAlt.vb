''' <summary>
''' Holds fixed coefficient tables for three TopVent device kinds (DHV, DKV, NHV) and computes
''' results for them. The shared constructor builds the tables once: each key maps to an array whose
''' position is a column. The GetIndex functions find the column for a combination of device size,
''' register type and fan speed. The heating and cooling register classes store that combination
''' when they are built and use it to read one coefficient per key. CFRegisterTopVentOXYVAP is
''' separate from the tables: it runs a psychrometric evaporative-cooling model and writes eight
''' results under caller-supplied keys, or NaN when the inputs are outside the model's validity
''' range.
''' </summary>
Public Class CFRegisterBaseTopVentAlt
    Inherits CFRegisterBase
    'Die Konstante 'NOC' ist für Parameter vorgesehen, die nicht berücksichtigt werden sollen (NOC = No Consideration).
    Public Const NOC As Double = Double.NaN
    'Die Konstante 'NIM' ist für Parameter vorgesehen, der noch implementiert werden muss (NIM = Not Implemented).
    Public Const NIM As Double = Double.NaN


    ''' <summary>
    ''' Coefficient tables keyed by coefficient name, such as "kTH" or "kK". Within one dictionary
    ''' every array has the same length, so a single column index is valid for every key: 18 columns
    ''' for DHV and NHV, 6 for both DKV tables. The tables are filled only by the shared constructor
    ''' and are not changed anywhere in this code.
    ''' </summary>
    Public Shared dicHeizenDHV As CDictDblArray
    Public Shared dicHeizenDKV As CDictDblArray
    Public Shared dicKuehlenDKV As CDictDblArray
    Public Shared dicKondensatMengeDKV As CDictDblArray
    Public Shared dicHeizenNHV As CDictDblArray

    ''' <summary>
    ''' Lookup lists that map size, register type and fan speed to a column. The DHV list is ordered
    ''' by size (6, 9, 10), then type (A, B, C), then speed (1, 2), so its index is 6·size + 2·type
    ''' + speed; for example, GROESSE_10, TYP_B, Speed1 gives 6·2 + 2·1 + 0 = 14.
    ''' </summary>
    Public Shared oIndexEntriesDHV As CFRegisterBaseTopVent.IndexEntry()
    Public Shared oIndexEntriesDKV As CFRegisterBaseTopVent.IndexEntry()
    Public Shared oIndexEntriesNHV As CFRegisterBaseTopVent.IndexEntry()


    ''' <summary>
    ''' Runs once, before the first use of any shared member of the class, so every table and index
    ''' list is ready before GetIndex or a register class reads it. The tables are built before the
    ''' index lists, and the NHV list is assigned last because it only copies the DHV reference.
    ''' </summary>
    Shared Sub New()
        ' One builder variable is reused for each table; each New CDictDblArray starts a fresh
        ' dictionary before the field takes its reference.
        Dim d As CDictDblArray

        '========================================================================
        '== DHV ================================================================
        '========================================================================

        d = New CDictDblArray
        '                          0     1     2     3     4     5     6     7     8     9    10    11    12    13    14    15    16    17
        d.Add("kTH", New Double() {0.645, 0.690, 0.485, 0.545, 0.205, 0.270, 0.595, 0.645, 0.485, 0.535, 0.190, 0.245, 0.615, 0.660, 0.510, 0.555, 0.220, 0.270})
        '                          0      1       2      3       4      5       6       7       8       9      10      11      12     13      14     15      16      17
        d.Add("kFH", New Double() {0, -0.0025, 0.000, 0.000, -0.0025, 0.000, -0.0025, -0.0025, -0.0025, -0.0025, 0.000, 0.000, -0.0025, 0.000, 0.000, -0.0025, 0.000, 0.000})
        '                          0      1      2      3      4      5      6      7      8      9     10     11     12     13     14     15     16     17
        d.Add("kVH", New Double() {0.3925, 0.345, 0.565, 0.5025, 0.855, 0.7925, 0.445, 0.4, 0.565, 0.5025, 0.8675, 0.815, 0.425, 0.38, 0.54, 0.49, 0.8425, 0.7925})
        '                           0     1     2     3     4     5     6     7     8     9    10    11    12    13    14    15    16    17
        d.Add("kSH", New Double() {-0.273333333, -0.246666667, -0.386666667, -0.353333333, -0.466666667, -0.466666667, -0.313333333, -0.286666667, -0.393333333, -0.36, -0.473333333, -0.473333333, -0.3, -0.273333333, -0.373333333, -0.346666667, -0.466666667, -0.473333333})
        ' New Double(17) {} has upper bound 17, so it holds 18 zeros; this matches the other
        ' 18-column arrays, so a lookup of "mediumH" at any valid column returns 0.
        d.Add("mediumH", New Double(17) {})
        '                           0     1     2     3     4     5     6     7     8     9    10    11    12    13    14    15    16    17
        d.Add("kH", New Double() {-1.2, -0.95, -1.85, -1.67, -3.1, -2.88, -1.23, -1.309, -1.71, -1.175, -3.59, -3.34, -1.27, -1.25, -1.85, -1.56, -3.64, -3.255})
        '                            0         1         2         3         4         5        6        7          8        9         10       11       12       13      14       15       16       17
        d.Add("kPH", New Double() {0.0000014, 0.0000014, 0.0000014, 0.0000014, 0.0000006, 0.0000003, 0.0000003, 0.0000003, 0.0000003, 0.0000003, 0.0000001, 0.0000001, 0.0000002, 0.0000001, 0.0000001, 0.0000001, 0.0000001, 0.0000001})
        ' From here on d is replaced, so dicHeizenDHV keeps the finished DHV heating table.
        dicHeizenDHV = d


        '========================================================================
        '== DKV ================================================================
        '========================================================================

        d = New CDictDblArray
        ' DKV cooling coefficients in 6 columns that follow oIndexEntriesDKV: GROESSE_6/TYP_C,
        ' GROESSE_9/TYP_C and GROESSE_9/TYP_D, each at Speed1 and Speed2.
        d.Add("kTK", New Double() {0.291666667, 0.35, 0.3, 0.375, 0.125, 0.2})
        d.Add("kFK", New Double() {0.051666667, 0.056666667, 0.053333333, 0.056666667, 0.041666667, 0.05})
        d.Add("kVK", New Double() {0.725, 0.666666667, 0.725, 0.641666667, 0.890833333, 0.8275})
        d.Add("kSK", New Double() {0.566666667, 0.55, 0.583333333, 0.533333333, 0.583333333, 0.583333333})
        ' Six zeros (upper bound 5), the same length as the other DKV columns.
        d.Add("mediumK", New Double(5) {})
        d.Add("kK", New Double() {-4.75, -5.2, -4.2, -4.9, -3.5, -4.85})
        d.Add("kPK", New Double() {0.000002, 0.000002, 0.0000003, 0.0000003, 0.0000003, 0.0000002})
        dicKuehlenDKV = d


        ' DKV heating uses the same key names as the DHV heating table but only the 6 DKV columns.
        ' For example, column 4 (GROESSE_9, TYP_D, Speed1) gives kTH 0.09 and kH -3.59.
        d = New CDictDblArray
        '                           0      1      2      3      4      5
        d.Add("kTH", New Double() {0.21, 0.255, 0.21, 0.265, 0.09, 0.130})
        '                             0       1       2        3       4       5
        d.Add("kFH", New Double() {-0.0025, 0.000, -0.0025, 0.000, 0.000, 0.000})
        '                           0     1     2     3     4     5
        d.Add("kVH", New Double() {0.85, 0.8075, 0.85, 0.7975, 0.965, 0.93})
        '                             0        1        2        3        4        5
        d.Add("kSH", New Double() {-0.466666667, -0.466666667, -0.473333333, -0.466666667, -0.42, -0.44})
        ' Six zeros (upper bound 5), the same length as the other DKV heating columns.
        d.Add("mediumH", New Double(5) {})
        '                           0     1     2     3      4       5
        d.Add("kH", New Double() {-3.1, -2.88, -3.59, -3.34, -3.59, -3.34})
        '                              0           1            2           3            4            5
        d.Add("kPH", New Double() {0.0000006, 0.0000003, 0.0000001, 0.0000001, 0.0000001, 0.0000001})
        dicHeizenDKV = d


        ' Condensate coefficients for DKV use separate keys with an "m" suffix and add
        ' "MaxKondensatMenge". That value is 60 for the GROESSE_6 columns (0, 1) and 150 for every
        ' GROESSE_9 column (2 to 5).
        d = New CDictDblArray
        '                            0          1          2          3          4          5
        d.Add("kTKm", New Double() {3.11, 3.608333333, 5.108333333, 6.233333333, 5.816666667, 7.141666667})
        '                              0          1          2          3          4          5
        d.Add("kFKm", New Double() {0.911666667, 1.055, 1.526666667, 1.816666667, 1.75, 2.133333333})
        '                              0          1          2          3          4          5
        d.Add("kVKm", New Double() {-2.016666667, -2.416666667, -3.416666667, -4.225, -3.558333333, -4.516666667})
        '                               0           1          2          3          4          5
        d.Add("kSKm", New Double() {-1.583333333, -1.966666667, -2.716666667, -3.5, -2.35, -3.183333333})
        ' Six zeros (upper bound 5), the same length as the other condensate columns.
        d.Add("mediumKm", New Double(5) {})
        '                              0           1          2          3          4          5
        d.Add("kKm", New Double() {-99.0#, -112.0#, -163.0#, -198.0#, -187.0#, -226.50#})
        '                                        0     1      2      3      4      5
        d.Add("MaxKondensatMenge", New Double() {60.0#, 60.0#, 150.0#, 150.0#, 150.0#, 150.0#})
        ' Stored in its own dictionary, so condensate keys never clash with the cooling keys in
        ' dicKuehlenDKV.
        dicKondensatMengeDKV = d


        '========================================================================
        '== NHV ================================================================
        '========================================================================

        d = New CDictDblArray
        '                          0     1     2     3     4     5     6     7     8     9    10    11    12    13    14    15    16    17
        d.Add("kTH", New Double() {0.645, 0.690, 0.485, 0.545, 0.205, 0.270, 0.595, 0.645, 0.485, 0.535, 0.190, 0.245, 0.615, 0.660, 0.510, 0.555, 0.220, 0.270})
        '                          0      1       2      3       4      5       6       7       8       9      10      11      12     13      14     15      16      17
        d.Add("kFH", New Double() {0, -0.0025, 0.000, 0.000, -0.0025, 0.000, -0.0025, -0.0025, -0.0025, -0.0025, 0.000, 0.000, -0.0025, 0.000, 0.000, -0.0025, 0.000, 0.000})
        '                          0      1      2      3      4      5      6      7      8      9     10     11     12     13     14     15     16     17
        d.Add("kVH", New Double() {0.3925, 0.345, 0.565, 0.5025, 0.855, 0.7925, 0.445, 0.4, 0.565, 0.5025, 0.8675, 0.815, 0.425, 0.38, 0.54, 0.49, 0.8425, 0.7925})
        '                           0     1     2     3     4     5     6     7     8     9    10    11    12    13    14    15    16    17
        d.Add("kSH", New Double() {-0.273333333, -0.246666667, -0.386666667, -0.353333333, -0.466666667, -0.466666667, -0.313333333, -0.286666667, -0.393333333, -0.36, -0.473333333, -0.473333333, -0.3, -0.273333333, -0.373333333, -0.346666667, -0.466666667, -0.473333333})
        ' Eighteen zeros (upper bound 17), matching the DHV layout.
        d.Add("mediumH", New Double(17) {})
        '                            0     1     2     3     4     5     6     7     8     9    10    11    12     13     14    15     16    17
        d.Add("kH", New Double() {-1.26, -1.085, -1.940, -1.830, -3.18, -3.08, -1.51, -1.62, -2.06, -1.52, -3.950, -3.770, -1.575, -1.540, -2.196, -1.920, -4.050, -3.75})
        '                          0          1          2          3          4          5         6          7          8          9         10         11         12         13         14         15         16         17
        d.Add("kPH", New Double() {0.000001, 0.000001, 0.0000012, 0.0000013, 0.0000006, 0.0000002, 0.0000002, 0.0000002, 0.0000002, 0.0000002, 0.0000001, 0.0000001, 0.0000002, 0.0000001, 0.0000001, 0.0000001, 0.0000001, 0.0000001})
        ' kTH, kFH, kVH and kSH are identical to the DHV table column for column; only kH and kPH
        ' differ. Because the columns mean the same thing, the NHV index list below reuses the DHV
        ' array. It must be assigned after oIndexEntriesDHV, or it would copy Nothing.
        dicHeizenNHV = d


        'Index der zulässigen i_eGeraeteGroesse, i_eRegisterTyp, i_eFanSpeed
        'für die Interpolation der Werte der DHV
        oIndexEntriesDHV = {
            New CFRegisterBaseTopVent.IndexEntry( 0, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry( 1, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry( 2, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry( 3, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry( 4, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry( 5, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry( 6, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry( 7, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry( 8, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry( 9, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(10, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(11, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(12, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(13, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(14, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(15, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(16, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(17, CFDataTopVent.EGeraeteGroessen.GROESSE_10, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)
        }

        'Index der zulässigen i_eGeraeteGroesse, i_eRegisterTyp, i_eFanSpeed
        'für die Interpolation der Werte der DKV
        oIndexEntriesDKV = {
            New CFRegisterBaseTopVent.IndexEntry(0, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(1, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(2, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(3, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
            New CFRegisterBaseTopVent.IndexEntry(4, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed1), New CFRegisterBaseTopVent.IndexEntry(5, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)
        }

        'Index der zulässigen i_eGeraeteGroesse, i_eRegisterTyp, i_eFanSpeed
        'für die Interpolation der Werte der NHV
        oIndexEntriesNHV = oIndexEntriesDHV
    End Sub


    ''' <summary>
    ''' Passes results and data straight to the base class; the shared tables need no instance
    ''' state.
    ''' </summary>
    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub


    ''' <summary>
    ''' Record that pairs a column number with a device size, a nominal-volume value and a register
    ''' type.
    ''' </summary>
    Public Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
        Public eVNenn As CFDataTopVent.EVNenn
        Public eRegisterTyp As CFDataTopVent.ERegisterTyp
        ''' <summary>
        ''' Copies the four arguments into the fields unchanged; nothing is checked.
        ''' </summary>
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eVNenn As CFDataTopVent.EVNenn, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
            Me.nIndex = i_nIndex
            Me.eGeraeteGroesse = i_eGeraeteGroesse
            Me.eVNenn = i_eVNenn
            Me.eRegisterTyp = i_eRegisterTyp
        End Sub
    End Structure


    ''' <summary>
    ''' Searches oIndexEntriesDHV in order and returns the first column whose size, register type
    ''' and fan speed all match, or -1 if none match. Example: GROESSE_9, TYP_B, Speed2 gives 9, and
    ''' column 9 of dicHeizenDHV holds kTH 0.535 and kH -1.175.
    ''' </summary>
    Public Shared Function GetIndexDHV(i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oIndexEntry As CFRegisterBaseTopVent.IndexEntry In oIndexEntriesDHV
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse _
                And oIndexEntry.eRegisterTyp = i_eRegisterTyp _
                And oIndexEntry.eFanSpeed = i_eFanSpeed Then
                Return oIndexEntry.nIndex
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Same search over the six DKV entries. Only register types C and D, and size 10 not at all,
    ''' can match; any other combination returns -1. Example: GROESSE_6, TYP_C, Speed2 gives 1, so
    ''' kK is -5.2 and MaxKondensatMenge is 60.
    ''' </summary>
    Public Shared Function GetIndexDKV(i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oIndexEntry As CFRegisterBaseTopVent.IndexEntry In oIndexEntriesDKV
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse _
                And oIndexEntry.eRegisterTyp = i_eRegisterTyp _
                And oIndexEntry.eFanSpeed = i_eFanSpeed Then
                Return oIndexEntry.nIndex
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' oIndexEntriesNHV holds the same array as oIndexEntriesDHV, so this returns exactly what
    ''' GetIndexDHV returns for the same arguments.
    ''' </summary>
    Public Shared Function GetIndexNHV(i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oIndexEntry As CFRegisterBaseTopVent.IndexEntry In oIndexEntriesNHV
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse _
                And oIndexEntry.eRegisterTyp = i_eRegisterTyp _
                And oIndexEntry.eFanSpeed = i_eFanSpeed Then
                Return oIndexEntry.nIndex
            End If
        Next
        Return -1
    End Function

End Class


''' <summary>
''' Heating register that reads its coefficients from the shared tables of CFRegisterBaseTopVentAlt
''' instead of computing them. Which table and column are used depends only on the four values given
''' to the constructor.
''' </summary>
Public Class CFRegisterTopVentHeizenAlt
    Inherits CFRegisterHeating

    ''' <summary>
    ''' Chooses the heating table: DHV, DKV or NHV. Any other value makes every keyed lookup return
    ''' NaN.
    ''' </summary>
    Protected m_eDeviceType As CCommon.ETopVentDeviceTypes

    ''' <summary>
    ''' Together these three values pick the column through the matching GetIndex function. They are
    ''' stored unchecked, so a combination missing from the list produces index -1 only when a value
    ''' is read.
    ''' </summary>
    Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
    Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp
    Protected m_eFanSpeed As CCommon.EFanSpeed

    ''' <summary>
    ''' Stores the selection after the base constructor has run; no table is read here.
    ''' </summary>
    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData,
                   ByVal i_eDeviceType As CCommon.ETopVentDeviceTypes,
                   ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen,
                   ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp,
                   ByVal i_eFanSpeed As CCommon.EFanSpeed)
        MyBase.New(i_dicResults, i_oData)
        m_eDeviceType = i_eDeviceType
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
        m_eFanSpeed = i_eFanSpeed
    End Sub
    ''' <summary>
    ''' The overload that takes a nominal volume ignores both of its arguments and returns -1.0.
    ''' Only the overload without a volume reads the tables.
    ''' </summary>
    Protected Overrides Function GetValueHeizen(i_strKey As String, i_dblVNenn As Double) As Double
        Return -1.0
    End Function
    ''' <summary>
    ''' Sends the key to the table for the device type and uses the column found for the stored
    ''' selection. A DHV, GROESSE_10, TYP_A, Speed1 register reads column 12, so "kH" gives -1.27.
    ''' An index of -1 is passed to Value unchanged.
    ''' </summary>
    Protected Overrides Function GetValueHeizen(i_strKey As String) As Double
        Select Case m_eDeviceType
            Case CCommon.ETopVentDeviceTypes.DHV
                Return CFRegisterBaseTopVentAlt.dicHeizenDHV.Value(i_strKey, Me.GetIndexDHV())
            Case CCommon.ETopVentDeviceTypes.DKV
                Return CFRegisterBaseTopVentAlt.dicHeizenDKV.Value(i_strKey, Me.GetIndexDKV())
            Case CCommon.ETopVentDeviceTypes.NHV
                Return CFRegisterBaseTopVentAlt.dicHeizenNHV.Value(i_strKey, Me.GetIndexNHV())
            Case Else
                Return Double.NaN
        End Select
    End Function
    ''' <summary>
    ''' Each wrapper supplies the stored selection, so callers inside the class cannot pass a
    ''' mismatched combination.
    ''' </summary>
    Private Function GetIndexDHV() As Integer
        Return CFRegisterBaseTopVentAlt.GetIndexDHV(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
    End Function
    Private Function GetIndexDKV() As Integer
        Return CFRegisterBaseTopVentAlt.GetIndexDKV(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
    End Function
    Private Function GetIndexNHV() As Integer
        Return CFRegisterBaseTopVentAlt.GetIndexNHV(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
    End Function
End Class


''' <summary>
''' Cooling register that reads its cooling and condensate coefficients from the shared DKV tables.
''' Only device type DKV has such tables; every other type gets NaN from both lookups.
''' </summary>
Public Class CFRegisterTopVentKuehlenAlt
    Inherits CFRegisterCooling

    ''' <summary>
    ''' Set once in the constructor. The device type only decides between a DKV lookup and NaN; the
    ''' other three values pick the DKV column.
    ''' </summary>
    Protected m_eDeviceType As CCommon.ETopVentDeviceTypes
    Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
    Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp
    Protected m_eFanSpeed As CCommon.EFanSpeed

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData,
                   ByVal i_eDeviceType As CCommon.ETopVentDeviceTypes,
                   ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen,
                   ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp,
                   ByVal i_eFanSpeed As CCommon.EFanSpeed)
        MyBase.New(i_dicResults, i_oData)
        m_eDeviceType = i_eDeviceType
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
        m_eFanSpeed = i_eFanSpeed
    End Sub
    ''' <summary>
    ''' Returns -1.0 for any key and nominal volume; the table lookup happens in the overload
    ''' without a volume.
    ''' </summary>
    Protected Overrides Function GetValueKuehlen(i_strKey As String, i_dblVNenn As Double) As Double
        Return -1.0
    End Function
    ''' <summary>
    ''' For a DKV register built with GROESSE_9, TYP_D and Speed2, the column is 5, so "kK" gives
    ''' -4.85 and "kTK" gives 0.2.
    ''' </summary>
    Protected Overrides Function GetValueKuehlen(i_strKey As String) As Double
        Select Case m_eDeviceType
            Case CCommon.ETopVentDeviceTypes.DKV : Return CFRegisterBaseTopVentAlt.dicKuehlenDKV.Value(i_strKey, Me.GetIndexDKV())
            Case Else : Return Double.NaN
        End Select
    End Function
    ''' <summary>
    ''' Returns -1.0 for any key and nominal volume; the condensate table is read only by the
    ''' overload without a volume.
    ''' </summary>
    Protected Overrides Function GetValueKondensatMenge(i_strKey As String, i_dblVNenn As Double) As Double
        Return -1.0
    End Function
    ''' <summary>
    ''' Uses the same column as the cooling lookup but reads dicKondensatMengeDKV. For column 5,
    ''' "kKm" gives -226.5 and "MaxKondensatMenge" gives 150.
    ''' </summary>
    Protected Overrides Function GetValueKondensatMenge(i_strKey As String) As Double
        Select Case m_eDeviceType
            Case CCommon.ETopVentDeviceTypes.DKV : Return CFRegisterBaseTopVentAlt.dicKondensatMengeDKV.Value(i_strKey, Me.GetIndexDKV())
            Case Else : Return Double.NaN
        End Select
    End Function
    ''' <summary>
    ''' Shared by both keyed lookups, so cooling and condensate values always come from the same
    ''' column.
    ''' </summary>
    Private Function GetIndexDKV() As Integer
        Return CFRegisterBaseTopVentAlt.GetIndexDKV(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
    End Function
End Class


''' <summary>
''' Evaporative-cooling model: it works out the wet-bulb temperature, the saturation efficiency and
''' the resulting supply-air state, then stores eight values under keys supplied by the caller.
''' </summary>
Public Class CFRegisterTopVentOXYVAP
    Inherits CFRegisterBase

#Region "Attributes"
    Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
    Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp
#End Region

#Region "Construction, Destruction"
    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_dicResults, i_oData)
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
    End Sub
#End Region

#Region "Methods, Implementation"
    ''' <summary>
    ''' The string parameters are result keys, not values. V_Nenn_Kuehlen becomes the airflow and
    ''' Gerippte_Oberflaeche the area passed to OXYVAP, and each of the eight results is stored
    ''' under the key in the same position.
    ''' </summary>
    Public Sub Calculate(V_Nenn_Kuehlen As Double, T_Mischluft As Double, Rh_Mischluft As Double, Gerippte_Oberflaeche As Double,
                         i_strT_Zuluft_Kuehlen As String, i_strRh_Zuluft_Kuehlen As String, i_strDruckverlust_Kuehlen As String,
                         i_strWasserverbrauch_Kuehlen As String, i_strSaettigungseffizienz_Kuehlen As String, i_strKuehlleistung_sensibel As String,
                         i_strRh_Zuluft_Absolut As String, i_strRh_Anstieg_Absolut As String)
        ' Fixed at standard sea-level pressure in hPa. It lies inside the 700 to 1100 range that
        ' OXYVAP checks, so pressure alone never makes this call return Nothing.
        Dim AmbientPressure As Double = 1013.25
        Dim OxyVapValues As Double()

        ' Returns Nothing when the temperature or absolute-humidity checks fail; otherwise it
        ' returns eight values in the order the Add calls below expect.
        OxyVapValues = OXYVAP(T_Mischluft, Rh_Mischluft, AmbientPressure, Gerippte_Oberflaeche, V_Nenn_Kuehlen)
        ' Outside the validity range of the model every result is reported as NaN.
        If OxyVapValues Is Nothing Then
            ' Exactly eight entries are needed, because the Add calls read positions 0 to 7; a
            ' shorter array would fail with an index error.
            OxyVapValues = New Double() {Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN, Double.NaN}
        End If
        'Zulufttemperatur aus Modellrechnung       [Grad Celsius]
        Add(i_strT_Zuluft_Kuehlen, OxyVapValues(0))
        'Relative Feuchte, Zuluft                  [%]
        Add(i_strRh_Zuluft_Kuehlen, OxyVapValues(1))
        'Druckverlust                              [Pa]
        Add(i_strDruckverlust_Kuehlen, OxyVapValues(2))
        'Wasserverbrauch                           [kg/h]
        Add(i_strWasserverbrauch_Kuehlen, OxyVapValues(3))
        'Sättigungswirkungsgrad                    [%]
        Add(i_strSaettigungseffizienz_Kuehlen, OxyVapValues(4))
        'Kühlleistung
        Add(i_strKuehlleistung_sensibel, OxyVapValues(5))
        'Absolute Feuchte, Zuluft                  [g/kg]
        Add(i_strRh_Zuluft_Absolut, OxyVapValues(6))
        'Anstieg der absoluten Feuchte             [g/kg]
        Add(i_strRh_Anstieg_Absolut, OxyVapValues(7))
    End Sub

    ''' <summary>
    ''' Returns the specific enthalpy of moist air in kJ per kg of dry air from temperature (°C),
    ''' relative humidity (%) and pressure (hPa). Example: 20 °C, 50 %, 1013.25 hPa gives SV ≈ 2339
    ''' Pa, AF ≈ 0.00726 kg/kg and an enthalpy of about 38.6 kJ/kg.
    ''' </summary>
    Private Function T_RH_p(T As Double, RH As Double, p As Double) As Double
        Dim c1, c2, c3, c4, c5, c6, SV, KT, SaV, AF As Double
        c1 = -5800.2206
        c2 = 1.3914993
        c3 = -0.048640239
        c4 = 0.000041765768
        c5 = -0.000000014452093
        c6 = 6.5459673
        KT = T + 273.15
        ' Saturation vapour pressure over water in Pa as a function of absolute temperature. The
        ' same expression appears in T_AH_p and WB, so changes to the constants must be made in
        ' all three places.
        SV = Math.Exp(c1 / KT + c2 + c3 * KT + c4 * Math.Pow(KT, 2) + c5 * Math.Pow(KT, 3) + c6 * Math.Log(KT))
        SaV = RH / 100 * SV
        ' 100 * p converts hPa to Pa, and 0.621945 is the ratio of the molar masses of water and
        ' dry air, so AF is in kg of water per kg of dry air. The denominator reaches zero when
        ' the vapour pressure equals the total pressure.
        AF = 0.621945 * SaV / (100 * p - SaV)
        ' Sensible heat of dry air plus latent heat (2501) and sensible heat (1.86·T) of the
        ' vapour, per kg of dry air.
        Return 1.006 * T + AF * (2501 + 1.86 * T)
        'KT = Temperatur in Kelvin, RH = Feuchte, T = Temperatur in Grad Celsius, SV = Sättigungsdampfdruck,
        'SaV = Dampfdruck, AF = Absolutfeuchte
        'c1...c6 = Konstanten
    End Function

    ''' <summary>
    ''' Inverse of the humidity part of T_RH_p: it turns absolute humidity in g/kg back into
    ''' relative humidity in %. Example: 7.26 g/kg at 20 °C and 1013.25 hPa gives about 50 %.
    ''' </summary>
    Private Function T_AH_p(T As Double, AH As Double, p As Double) As Double
        Dim c1, c2, c3, c4, c5, c6, KT, AF, SV, SaV, RH As Double
        c1 = -5800.2206
        c2 = 1.3914993
        c3 = -0.048640239
        c4 = 0.000041765768
        c5 = -0.000000014452093
        c6 = 6.5459673
        KT = T + 273.15
        ' The input is in g/kg, while the partial-pressure formula needs kg/kg.
        AF = AH / 1000
        SV = Math.Exp(c1 / KT + c2 + c3 * KT + c4 * Math.Pow(KT, 2) + c5 * Math.Pow(KT, 3) + c6 * Math.Log(KT))
        SaV = AF * (100 * p) / (0.621945 + AF)
        ' The result is not capped, so a supersaturated input gives more than 100 %.
        RH = 100 * SaV / SV
        Return RH
        'KT = Temperatur in Kelvin, RH = Feuchte, T = Temperatur in Grad Celsius, SV = Sättigungsdampfdruck,
        'SaV = Dampfdruck, AF = Absolutfeuchte
        'c1...c6 = Konstanten
    End Function


    ''' <summary>
    ''' Solves h = 1.006·T + x·(2501 + 1.86·T) for x and returns it in g/kg. Example: h = 38.6 at T
    ''' = 20 gives about 7.3 g/kg, which undoes the T_RH_p example.
    ''' </summary>
    Private Function AH_from_h(h As Double, T As Double) As Double
        Return 1000 * (h - 1.006 * T) / (2501 + 1.86 * T)
    End Function

    ''' <summary>
    ''' Wet-bulb temperature in °C, found by Newton iteration with a numerical derivative. It
    ''' returns the sentinel -999999 if no step falls below eps within NoOfIter steps.
    ''' </summary>
    Private Function WB(T_in As Double, DP_or_RH As Double, T_water As Double, p As Double) As Double
        Dim c1, c2, c3, c4, c5, c6, SV, SV_w, AF, KT, KT_w, SV2, SV3 As Double
        Dim eps, ResVal1, TWB, TWB1, TWB2, dTWB, KT3, SV4, ArrayPos As Double
        Dim NoOfIter As Integer
        c1 = -5800.2206
        c2 = 1.3914993
        c3 = -0.048640239
        c4 = 0.000041765768
        c5 = -0.000000014452093
        c6 = 6.5459673
        ' The iteration stops once a step changes the estimate by less than 0.01 K, and it runs at
        ' most 10 steps.
        eps = 0.01
        NoOfIter = 10
        KT = T_in + 273.15
        SV = Math.Exp(c1 / KT + c2 + c3 * KT + c4 * Math.Pow(KT, 2) + c5 * Math.Pow(KT, 3) + c6 * Math.Log(KT))
        ' The second argument is used here as relative humidity in percent.
        SV_w = DP_or_RH / 100 * SV
        AF = 0.621945 * SV_w / (100 * p - SV_w)
        ' T_water is both the starting estimate and the water temperature in the 4.186·T_water
        ' terms. OXYVAP passes 0, so iteration starts at 0 °C and those terms drop out.
        TWB = T_water

        For ArrayPos = 1 To NoOfIter
            KT_w = TWB + 273.15
            SV2 = Math.Exp(c1 / KT_w + c2 + c3 * KT_w + c4 * Math.Pow(KT_w, 2) + c5 * Math.Pow(KT_w, 3) + c6 * Math.Log(KT_w))
            ' The energy-balance residual, multiplied by (100p − SV2) so there is no division. It
            ' is zero when the heat released by cooling the air from T_in to TWB equals the latent
            ' heat needed to raise the air's humidity to saturation at TWB.
            ResVal1 = (100 * p - SV2) * ((2501 + 1.86 * T_in - 4.186 * T_water) * AF + 1.006 * (T_in - TWB)) - 0.621945 * SV2 * (2501 + 1.86 * TWB - 4.186 * T_water)
            ' Forward difference of 0.001 K for estimating the slope of the residual.
            TWB1 = TWB + 0.001
            KT3 = TWB1 + 273.15
            SV3 = Math.Exp(c1 / KT3 + c2 + c3 * KT3 + c4 * Math.Pow(KT3, 2) + c5 * Math.Pow(KT3, 3) + c6 * Math.Log(KT3))
            SV4 = (100 * p - SV3) * ((2501 + 1.86 * T_in - 4.186 * T_water) * AF + 1.006 * (T_in - TWB1)) - 0.621945 * SV3 * (2501 + 1.86 * TWB1 - 4.186 * T_water)
            ' Newton step TWB − R/R′, where R′ = (R(TWB+0.001) − R(TWB))/0.001.
            TWB2 = TWB - ResVal1 / ((SV4 - ResVal1) / (TWB1 - TWB))
            dTWB = Math.Abs(TWB2 - TWB)
            If dTWB < eps Then
                Exit For
            End If
            TWB = TWB2
        Next

        ' After 10 full steps dTWB still holds the last step size, so a run that did not converge
        ' fails this test and returns the sentinel.
        If dTWB < eps Then
            Return TWB2
        Else
            Return -999999
        End If

        'KT = Temperatur in Kelvin, T_water = Wassertemperatur in Grad Celsius, DP_or_RH = Feuchte, T = Temperatur in Grad Celsius, SV = Sättigungsdampfdruck,
        'SV_w = Dampfdruck, AF = Absolutfeuchte, p = Atmosphärendruck in hPa
        'c1...c6 = Konstanten
        'ResVal1 = Residuum
        'TWB = Feuchtkugeltemperatur
        'dTWB = Temperaturdifferenz
        'eps = Konvergenzkriterium
        'NoOfIter = Anzahl der Iterationen
    End Function

    ''' <summary>
    ''' Computes the eight results from mixed-air temperature (°C), relative humidity (%), pressure
    ''' (hPa), area and airflow. Every value is computed first; the result array is built only if
    ''' the validity checks pass, otherwise the function returns Nothing.
    ''' </summary>
    Public Function OXYVAP(T_Mischluft As Double, RF_Mischluft As Double, AmbientPressure As Double,
                           Area As Double, Airflow As Double) As Double()
        Dim result As Double() = Nothing
        Dim TWB, m_2, Ew, DP, X_Mischluft, T_2, RH_T_2, X_RH_T_2, RH_Zuluft, AH, Q, X_Delta, DeltaX As Double
        ' Wet-bulb temperature of the incoming air; WB starts its iteration at 0 °C.
        TWB = WB(T_Mischluft, RF_Mischluft, 0, AmbientPressure)
        ' Scales airflow by a constant divided by Area, so m_2 rises as the area shrinks.
        m_2 = Airflow * (9 * 55 / 100 * 5 / 100 / Area) 'm2
        ' Efficiency is a cubic in TWB times (2000/m_2)^0.1261, capped at 100 %. Example: TWB = 20
        ' and m_2 = 2000 give about 87 %.
        Ew = Math.Min(100, (-0.002116 * Math.Pow(TWB, 3) + 0.1344 * Math.Pow(TWB, 2) - 2.5883 * TWB + 101.9167) * Math.Pow(2000 / m_2, 0.1261)) 'Sättigungswirkungsgrad in %
        ' Enthalpy of saturated air at the wet-bulb temperature. Adiabatic humidification keeps
        ' enthalpy roughly constant, so this value stands for both the incoming and the supply
        ' air.
        DP = T_RH_p(TWB, 100, AmbientPressure) 'Enthalpie bei Sättigung
        ' Absolute humidity of the incoming air, recovered from that enthalpy at its own
        ' temperature.
        X_Mischluft = AH_from_h(DP, T_Mischluft) 'Absolutfeuchte der Mischluft
        ' The air approaches TWB by the efficiency share of the gap. Example: 30 °C, TWB 20 °C and
        ' Ew 87 % give 21.3 °C.
        T_2 = T_Mischluft - Ew / 100 * (T_Mischluft - TWB) 'Zulufttemperatur in Grad Celsius
        ' Same call and arguments as DP, so the value equals DP.
        RH_T_2 = T_RH_p(TWB, 100, AmbientPressure)
        ' Supply-air absolute humidity at T_2 with the same enthalpy. It is higher than
        ' X_Mischluft because T_2 is lower.
        X_RH_T_2 = AH_from_h(RH_T_2, T_2) 'Absolutfeuchte der Zuluft
        ' Converts that humidity to relative humidity at T_2.
        RH_Zuluft = T_AH_p(T_2, X_RH_T_2, AmbientPressure) 'Relative Feuchte der Zuluft
        ' Linear in Airflow and in the temperature drop, so a zero drop gives zero water use.
        AH = 1.2 * Airflow * (T_Mischluft - T_2) * 0.4022391043582567 / 1000 'Wasserverbrauch
        ' A fixed multiple of AH, so it goes to zero along with the water use.
        Q = AH / 1.4394242303078768 'Kühlleistung
        X_Delta = X_RH_T_2 - X_Mischluft  'Anstieg der Absolutfeuchte
        ' Quadratic in m_2, equal to 3.9 when m_2 = 0. It fills position 2 of the result array,
        ' which Calculate stores under the pressure-drop key.
        DeltaX = 0.00001027 * Math.Pow(m_2, 2) + 0.004286 * m_2 + 3.9  'Druckverlust in Pascal
        ' Validity range: the air must not be colder than its wet bulb, must be between 1 and 50
        ' °C, the pressure must be between 700 and 1100 hPa, and the absolute humidity between 1
        ' and 25 g/kg. If any check fails, result stays Nothing.
        If T_Mischluft >= TWB And T_Mischluft >= 1 And T_Mischluft <= 50 Then 'Temperaturbereich
            If AmbientPressure >= 700 And AmbientPressure <= 1100 Then    'Druck
                If X_Mischluft >= 1 And X_Mischluft <= 25 Then 'Absolutfeuchte
                    'Ergebnis zusammenstellen
                    result = {
                         T_2,                           'Zulufttemperatur aus Modellrechnung       [Grad Celsius]
                         RH_Zuluft,                     'Relative Feuchte, Zuluft                  [%]
                         DeltaX,                        'Druckverlust                              [Pa]
                         AH,                            'Wasserverbrauch                           [kg/h]
                         Ew,                            'Sättigungswirkungsgrad                    [%]
                         Q,                             'Kühlleistung
                         X_RH_T_2,                      'Absolute Feuchte, Zuluft                  [g/kg]
                         X_Delta                        'Anstieg der absoluten Feuchte             [g/kg]
                            }
                End If
            End If
        End If
        ' Nothing signals out-of-range input; Calculate replaces it with eight NaN values.
        Return result
    End Function
#End Region
End Class
