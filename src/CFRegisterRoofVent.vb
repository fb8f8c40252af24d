' Holds coefficient tables and per-coil column lookups for roof-unit coils.
' CFRegisterBaseRoofVentGas works alone: it turns a glycol share into a nominal output from a
' small table, scales it to the air volume, and writes T_Zuluft and the heating output into the
' results. CFRegisterBaseRoofVentLW and CFRegisterBaseRoofVentK only fill shared coefficient
' tables in their static constructors, one value per column under each key, and all tables of one
' class use the same column numbering. CFRegisterLKW maps its type, size, ERueckwaermzahl value
' and coil type to a column and reads the LW cooling and condensate tables through it.
Option Strict Off
Option Explicit On

''' <summary>
''' Gets its heating output from dicKesselleistung alone. Unlike the coil classes in this file, it
''' has no column lookup and no coefficient overrides.
''' </summary>
Public Class CFRegisterBaseRoofVentGas
  Inherits CFRegisterBase

#Region " Static "

  ''' <summary>
  ''' Threshold for the HinweisZuluft_Heizen notice in Calculate. Both it and T_Zuluft are rounded
  ''' to one decimal before they are compared.
  ''' </summary>
  Private Const LIMIT_MAX_T_ZUL As Double = 60
  ''' <summary>
  ''' Used when the caller asks for the standard medium. "34" is a key of dicKesselleistung, so the
  ''' standard path always finds a row.
  ''' </summary>
  Private Const STANDARD_GLYKOL_ANTEIL As Double = 34

  ''' <summary>
  ''' Positions inside each dicKesselleistung row. Every row holds exactly four values in this
  ''' order.
  ''' </summary>
  Private Const INDEX_GLYKOLANTEIL As Integer = 0 
  Private Const INDEX_MIN_T_AUSSENT As Integer = 1
  Private Const INDEX_MAX_BELASTUNG_TOPGAS As Integer = 2
  Private Const INDEX_HEIZLEISTUNG As Integer = 3
  ''' <summary>
  ''' Keyed by the glycol share written as a plain integer string, the same form GetHeizLeistung
  ''' builds. Column 0 repeats the key as a number. Only these ten shares exist, and from 34 upward
  ''' the last two columns stay at 90 and 70.
  ''' </summary>
  Public Shared dicKesselleistung As New CDictDblArray() From {
    { "0", New Double() {0.0, 0.0, 100.000, 78.0}},
    {"10", New Double() {10,   -3, 97.059, 75.0}},
    {"15", New Double() {15,   -6, 95.588, 74.0}},
    {"20", New Double() {20,  -10, 94.118, 73.0}},
    {"25", New Double() {25,  -13, 92.647, 72.0}},
    {"30", New Double() {30,  -18, 91.176, 71.0}},
    {"34", New Double() {34,  -20,     90, 70.0}},
    {"35", New Double() {35,  -21,     90, 70.0}},
    {"40", New Double() {40,  -26,     90, 70.0}},
    {"44", New Double() {44,  -30,     90, 70.0}} 
    }

  #End Region

#Region " Constructors "

  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
    MyBase.New(i_dicResults, i_oData)
  End Sub

  #End Region

#Region " Public Methods "

  ''' <summary>
  ''' Returns the INDEX_HEIZLEISTUNG column for the chosen glycol share, or NaN if the share is not
  ''' a key. Example: the standard path gives key "34" and returns 70.0. A medium whose text is "25"
  ''' returns 72.0 and also adds the HinweisEinfrierGefahrHeizMedium notice with -13.
  ''' </summary>
  Public Function GetHeizLeistung(ByVal i_nUseStandard As Boolean, ByVal i_eMedium As CCommon.EMedium) As Double
    Dim nGlykolAnteil As Integer
    ''Check if the heating medium is not water only
    If i_nUseStandard Then
      ' Rounding 34 to zero decimals leaves 34. CInt turns it into the integer whose text form
      ' matches the table keys.
      nGlykolAnteil = CInt(Math.Round(CFRegisterBaseRoofVentGas.STANDARD_GLYKOL_ANTEIL, 0))
    Else
      ' Expects the medium text to be a number. Under Option Strict Off, CInt parses the string
      ' and rounds any fraction to the nearest integer, with halves going to even. It throws
      ' InvalidCastException for text that is not numeric.
      nGlykolAnteil = CInt(CCommon.GetMediumValueAsText(i_eMedium))
    End If

    ' Integer formatting with no padding or decimals, so 25 becomes "25", which is how the table
    ' keys are written.
    Dim strKey As String = String.Format("{0}", nGlykolAnteil)
    If CFRegisterBaseRoofVentGas.dicKesselleistung.ContainsKey(strKey) Then
      ' The notice is raised only for a medium the caller chose, never for the standard share. Its
      ' value is the INDEX_MIN_T_AUSSENT column formatted with no decimals, so key "0" still adds
      ' it, with 0.
      If i_nUseStandard = False Then
        AddHinweis("HinweisEinfrierGefahrHeizMedium", CFRegisterBaseRoofVentGas.dicKesselleistung(strKey)(CFRegisterBaseRoofVentGas.INDEX_MIN_T_AUSSENT), CFormatHelper.EFormat.F0)
      End If
      Return CFRegisterBaseRoofVentGas.dicKesselleistung(strKey)(CFRegisterBaseRoofVentGas.INDEX_HEIZLEISTUNG)
    Else
      ' An unknown share such as 12 returns NaN and adds no notice.
      Return Double.NaN
    End If
  End Function

  ''' <summary>
  ''' Takes the nominal output from GetHeizLeistung and scales it by Luftvolumenfaktor^0.65. It then
  ''' converts the result into a temperature rise of the air stream and adds that rise to
  ''' T_ZuluftPWT_Heizen.
  ''' </summary>
  Public Overridable Sub Calculate(ByVal V_Nenn As Double, ByVal T_ZuluftPWT_Heizen As Double, ByVal T_Raum_Heizen As Double, ByVal Volumenstrom As Double, _
                                   ByVal Luftvolumenfaktor As Double, ByVal GlykolAnteilNominalBenutzen As Boolean, ByVal Medium_Heizen As CCommon.EMedium, _
                                   ByVal i_strT_Zuluft As String, ByVal i_strHeizleistung As String)
    ' Exponent for the air-volume scaling. It is also stored under "yH_Register_Heizen", so the
    ' results record which exponent was applied.
    Dim kZuluftWaerme As Double = 0.65
    ' NaN here (an unknown glycol share) turns every derived value below into NaN, and all of them
    ' are still stored.
    Dim Heizleistung_Nom As Double = GetHeizLeistung(GlykolAnteilNominalBenutzen, Medium_Heizen)

    ' Example: a nominal 70 with Luftvolumenfaktor 1 stays 70. With 0.5, the factor is 0.5^0.65 ≈
    ' 0.637, giving about 44.6. A negative factor raised to this non-integer power gives NaN.
    Dim Heizleistung_Vi As Double = Heizleistung_Nom * Luftvolumenfaktor ^ kZuluftWaerme

    ' Divides the output by the air's heat-capacity flow. Volumenstrom / 3600 turns an hourly flow
    ' into a per-second flow, which is then multiplied by the density and heat-capacity constants.
    ' A Volumenstrom of 0 makes the divisor 0, which in Double arithmetic gives infinity (or NaN
    ' for zero output) rather than an exception.
    Dim dT_Register_Heizen As Double = Heizleistung_Vi / (Volumenstrom / 3600 * CConstants.DICHTE_LUFT * CConstants.WAERMEKAPAZITAET_LUFT)
    ' T_Zuluft is the temperature after the PWT stage plus this coil's rise.
    Dim T_Zuluft As Double = (T_ZuluftPWT_Heizen + dT_Register_Heizen)

    ' Because both sides are rounded to one decimal, 60.04 does not trigger the notice but 60.06
    ' (rounded to 60.1) does. A NaN T_Zuluft compares False and never triggers it, while an
    ' infinite one does.
    If Math.Round(T_Zuluft, 1) > Math.Round(LIMIT_MAX_T_ZUL, 1) Then
      AddHinweis("HinweisZuluft_Heizen", CFormatHelper.Format(LIMIT_MAX_T_ZUL, CFormatHelper.EStdFormat.Strom))
    End If

    ' The caller supplies the keys for the two main results. The three results after them use
    ' fixed keys, so every Calculate call on one results dictionary uses those same three keys.
    Add(i_strT_Zuluft, T_Zuluft)
    Add(i_strHeizleistung, Heizleistung_Vi)
    Add("yH_Register_Heizen", kZuluftWaerme)
    Add("Heizleistung_Nom", Heizleistung_Nom)
    Add("dT_Register_Heizen", dT_Register_Heizen)
  End Sub

#End Region

End Class

''' <summary>
''' Stores coefficients only. The static constructor fills five shared tables with ten columns each
''' (0 to 9), and CFRegisterLKW reads the cooling and condensate tables by column.
''' </summary>
Public Class CFRegisterBaseRoofVentLW
  Inherits CFRegisterBase

#Region " Structures "

  ''' <summary>
  ''' Lookup row that ties a column number to a device type, size, ERueckwaermzahl value and coil
  ''' type. It has the same fields as CFRegisterBaseRoofVentK.IndexEntry, and CFRegisterLKW uses
  ''' that K structure to find columns in these tables.
  ''' </summary>
  Public Structure IndexEntry
    Public nIndex As Integer
    Public eType As CCommon.ERoofVentDeviceTypes
    Public eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Public eRWZahl As CFDataRoofVent.ERueckwaermzahl
    Public eRegisterTyp As CFDataRoofVent.ERegisterTyp

    Public Sub New(ByVal i_nIndex As Integer, ByVal i_eType As CCommon.ERoofVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
      Me.nIndex = i_nIndex
      Me.eType = i_eType
      Me.eGeraeteGroesse = i_eGeraeteGroesse
      Me.eRWZahl = i_eRWZahl
      Me.eRegisterTyp = i_eRegisterTyp
    End Sub
  End Structure

  #End Region

#Region " Properties "

  ''' <summary>
  ''' Each table maps a coefficient key to one Double per column. A column number selects the same
  ''' position in every row of every table here, so any new row must hold ten values.
  ''' </summary>
  Public Shared dicK_ZuluftTemperatur_Heizen As CDictDblArray
  Public Shared dicK_DruckverlustWasser_Heizen As CDictDblArray

  Public Shared dicK_ZuluftTemperatur_Kuehlen As CDictDblArray
  Public Shared dicK_DruckverlustWasser_Kuehlen As CDictDblArray

  Public Shared dicK_KondensatMenge As CDictDblArray

#End Region

#Region " Constructors "

  ''' <summary>
  ''' Runs once, before the first use of a shared member, so the tables are complete before any coil
  ''' reads them. Heating rows are filled across all ten columns. Cooling and condensate rows are
  ''' zero in columns 0 to 5 and filled only in 6 to 9.
  ''' </summary>
  Shared Sub New()
    dicK_ZuluftTemperatur_Heizen = New CDictDblArray()
    dicK_ZuluftTemperatur_Heizen.Add("kT", _
             New Double() {0.640, _
                           0.540, _
                           0.273333333, _
                           0.693333333, _
                           0.600, _
                           0.340, _
                           0.260, _
                           0.140, _
                           0.326666667, _
                           0.200})

    dicK_ZuluftTemperatur_Heizen.Add("kF", _
             New Double() {0.000, _
                           0.000, _
                           -0.001176471, _
                           0.000, _
                           -0.001176471, _
                           -0.001176471, _
                           0.000, _
                           0.000, _
                           -0.008235294, _
                           -0.001176471})

    dicK_ZuluftTemperatur_Heizen.Add("kV", _
             New Double() {0.406, _
                           0.518, _
                           0.798, _
                           0.352, _
                           0.458, _
                           0.736, _
                           0.808, _
                           0.918, _
                           0.744, _
                           0.870})

    dicK_ZuluftTemperatur_Heizen.Add("kS", _
             New Double() {-0.286666667, _
                           -0.360000000, _
                           -0.440000000, _
                           -0.253333333, _
                           -0.326666667, _
                           -0.433333333, _
                           -0.440000000, _
                           -0.393333333, _
                           -0.440000000, _
                           -0.420000000})

    ' The array has upper bound 9, so this row is ten zeros, one per column like the rows around
    ' it.
    dicK_ZuluftTemperatur_Heizen.Add("medium", New Double(9) {})

    dicK_ZuluftTemperatur_Heizen.Add("k", _
             New Double() {-0.700, _
                           -0.850, _
                           -0.950, _
                           -0.650, _
                           -0.820, _
                           -1.000, _
                           -0.880, _
                           -0.600, _
                           -0.700, _
                           -0.750})

    ' Columns 6 and 8 hold equal values, and so do 7 and 9.
    dicK_DruckverlustWasser_Heizen = New CDictDblArray()
    dicK_DruckverlustWasser_Heizen.Add("kP", _
             New Double() {0.0000042, _
                           0.000005, _
                           0.00000125, _
                           0.0000011, _
                           0.00000105, _
                           0.00000055, _
                           0.00000056, _
                           0.00000037, _
                           0.00000056, _
                           0.00000037})

    ''..............................................................................
    ''. Kühlen
    dicK_ZuluftTemperatur_Kuehlen = New CDictDblArray()
    ' In this row and every other cooling and condensate row, positions 0 to 5 are zero and only 6
    ' to 9 are filled, which is the range CFRegisterLKW's GetIndex can return.
    dicK_ZuluftTemperatur_Kuehlen.Add("kT", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.325, _
                           0.1625, _
                           0.4375, _
                           0.25625})

    dicK_ZuluftTemperatur_Kuehlen.Add("kF", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.046666667, _
                           0.040, _
                           0.050, _
                           0.048333333})

    dicK_ZuluftTemperatur_Kuehlen.Add("kV", _
           New Double() {0.000, _
                         0.000, _
                         0.000, _
                         0.000, _
                         0.000, _
                         0.000, _
                         0.683333333, _
                         0.845833333, _
                         0.591666667, _
                         0.721833333})

    dicK_ZuluftTemperatur_Kuehlen.Add("kS", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.566666667, _
                           0.616666667, _
                           0.516666667, _
                           0.650})

    ' Ten zeros, the same shape as the heating "medium" row.
    dicK_ZuluftTemperatur_Kuehlen.Add("medium", New Double(9) {})

    dicK_ZuluftTemperatur_Kuehlen.Add("k", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           -3.800, _
                           -2.750, _
                           -5.000, _
                           -4.050})

    dicK_DruckverlustWasser_Kuehlen = New CDictDblArray()
    ' Columns 6 to 9 share the heating kP of the KC coils of the same type (columns 7 and 8 of
    ' CFRegisterBaseRoofVentK), so they take those coils' cooling kP as well.
    dicK_DruckverlustWasser_Kuehlen.Add("kP", _
        New Double() {0.000, _
                      0.000, _
                      0.000, _
                      0.000, _
                      0.000, _
                      0.000, _
                      0.00000065, _
                      0.0000004, _
                      0.00000065, _
                      0.0000004})

    ''..............................................................................
    ''.Kondensatmenge
    dicK_KondensatMenge = New CDictDblArray()
    ' Keys in this table carry a Km suffix, so they never coincide with the keys of the
    ' temperature tables. A condensate lookup has to ask for "kTKm", not "kT".
    dicK_KondensatMenge.Add("kTKm", _
      New Double() {0.000, _
                    0.000, _
                    0.000, _
                    0.000, _
                    0.000, _
                    0.000, _
                    5.3125, _
                    6.365625, _
                    6.375, _
                    7.99125})

    dicK_KondensatMenge.Add("kFKm", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           1.403333333, _
                           1.716666667, _
                           1.683333333, _
                           2.133333333})

    dicK_KondensatMenge.Add("kVKm", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           -3.8125, _
                           -4.308333333, _
                           -4.7525, _
                           -5.6})

    dicK_KondensatMenge.Add("kSKm", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           -3.116666667, _
                           -3.066666667, _
                           -4.083333333, _
                           -4.233333333})

    ' Ten zeros, matching the "medium" rows of the temperature tables.
    dicK_KondensatMenge.Add("mediumKm", New Double(9) {})
    dicK_KondensatMenge.Add("kKm", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           -153.750, _
                           -187.550, _
                           -182.500, _
                           -233.410})

    ' Per-column limit: 150 for each of columns 6 to 9 and 0 for columns 0 to 5.
    dicK_KondensatMenge.Add("MaxKondensatMenge", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           150.000, _
                           150.000, _
                           150.000, _
                           150.000})
  End Sub

  ''' <summary>
  ''' Only forwards to CFRegisterBase. The tables are shared by the class, not built per instance.
  ''' </summary>
  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
    MyBase.New(i_dicResults, i_oData)
  End Sub

  #End Region

End Class

''' <summary>
''' Same layout as CFRegisterBaseRoofVentLW but with sixteen columns (0 to 15), so every row here
''' must hold sixteen values.
''' </summary>
Public Class CFRegisterBaseRoofVentK
  Inherits CFRegisterBase

#Region " Structures "

  ''' <summary>
  ''' CFRegisterLKW uses this structure to find its columns, although it reads the LW tables. Only
  ''' nIndex leaves a lookup, so the structure chosen does not decide which table is read.
  ''' </summary>
  Public Structure IndexEntry
    Public nIndex As Integer
    Public eType As CCommon.ERoofVentDeviceTypes
    Public eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Public eRWZahl As CFDataRoofVent.ERueckwaermzahl
    Public eRegisterTyp As CFDataRoofVent.ERegisterTyp

    Public Sub New(ByVal i_nIndex As Integer, ByVal i_eType As CCommon.ERoofVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
      Me.nIndex = i_nIndex
      Me.eType = i_eType
      Me.eGeraeteGroesse = i_eGeraeteGroesse
      Me.eRWZahl = i_eRWZahl
      Me.eRegisterTyp = i_eRegisterTyp
    End Sub
  End Structure

  #End Region

#Region " Properties "

  ''' <summary>
  ''' Same key-to-column arrangement as the LW tables, with column numbers running 0 to 15.
  ''' </summary>
  Public Shared dicK_ZuluftTemperatur_Heizen As CDictDblArray
  Public Shared dicK_DruckverlustWasser_Heizen As CDictDblArray

  Public Shared dicK_ZuluftTemperatur_Kuehlen As CDictDblArray
  Public Shared dicK_DruckverlustWasser_Kuehlen As CDictDblArray

  Public Shared dicK_KondensatMenge As CDictDblArray

#End Region

#Region " Constructors "

  ''' <summary>
  ''' Cooling and condensate rows are filled only in columns 6, 7, 8, 11, 14 and 15.
  ''' MaxKondensatMenge is the one condensate row with values in every column.
  ''' </summary>
  Shared Sub New()
    dicK_ZuluftTemperatur_Heizen = New CDictDblArray()
    dicK_ZuluftTemperatur_Heizen.Add("kT", _
             New Double() {0.733333333, _
                           0.613333333, _
                           0.366666667, _
                           0.366666667, _
                           0.593333333, _
                           0.326666667, _
                           0.353333333, _
                           0.313333333, _
                           0.193333333, _
                           0.720, _
                           0.600, _
                           0.353333333, _
                           0.680, _
                           0.586666667, _
                           0.313333333, _
                           0.193333333})

    dicK_ZuluftTemperatur_Heizen.Add("kF", _
             New Double() {0.000, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           0.000, _
                           -0.001176471, _
                           -0.001176471, _
                           -0.001176471, _
                           0.000, _
                           -0.001176471, _
                           -0.001176471, _
                           0.000})

    dicK_ZuluftTemperatur_Heizen.Add("kV", _
             New Double() {0.308, _
                           0.446, _
                           0.706, _
                           0.362, _
                           0.466, _
                           0.744, _
                           0.720, _
                           0.756, _
                           0.878, _
                           0.318, _
                           0.460, _
                           0.720, _
                           0.368, _
                           0.474, _
                           0.756, _
                           0.878})

    dicK_ZuluftTemperatur_Heizen.Add("kS", _
             New Double() {-0.220000000, _
                           -0.313333333, _
                           -0.426666667, _
                           -0.260000000, _
                           -0.333333333, _
                           -0.440000000, _
                           -0.426666667, _
                           -0.440000000, _
                           -0.420000000, _
                           -0.226666667, _
                           -0.326666667, _
                           -0.426666667, _
                           -0.260000000, _
                           -0.340000000, _
                           -0.440000000, _
                           -0.420000000})

    ' Upper bound 15 gives sixteen zeros, one per column.
    dicK_ZuluftTemperatur_Heizen.Add("medium", New Double(15) {})
    dicK_ZuluftTemperatur_Heizen.Add("k", _
             New Double() {-0.650, _
                           -0.800, _
                           -0.980, _
                           3.100, _
                           -0.880, _
                           -1.000, _
                           -0.950, _
                           -0.880, _
                           -0.500, _
                           -0.500, _
                           -0.800, _
                           -0.950, _
                           -0.700, _
                           -0.780, _
                           -0.880, _
                           -0.500})

    dicK_DruckverlustWasser_Heizen = New CDictDblArray()
    dicK_DruckverlustWasser_Heizen.Add("kP", _
         New Double() {0.000003, _
                       0.0000028, _
                       0.00000125, _
                       0.0000011, _
                       0.00000105, _
                       0.00000055, _
                       0.00000125, _
                       0.00000056, _
                       0.00000037, _
                       0.0000032, _
                       0.0000027, _
                       0.00000125, _
                       0.00000115, _
                       0.00000108, _
                       0.00000056, _
                       0.00000037})

    ''..............................................................................
    ''. Kühlen
    dicK_ZuluftTemperatur_Kuehlen = New CDictDblArray()
    ' In every heating, cooling and condensate row, columns 11, 14 and 15 repeat columns 6, 7 and
    ' 8, except in the cooling kP row below. An edit to one column of such a pair does not carry
    ' over to the other.
    dicK_ZuluftTemperatur_Kuehlen.Add("kT", _
       New Double() {0.000, _
                     0.000, _
                     0.000, _
                     0.000, _
                     0.000, _
                     0.000, _
                     0.450, _
                     0.425, _
                     0.243750000, _
                     0.000, _
                     0.000, _
                     0.450, _
                     0.000, _
                     0.000, _
                     0.425, _
                     0.243750000})

    dicK_ZuluftTemperatur_Kuehlen.Add("kF", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.048333333, _
                       0.050000000, _
                       0.046666667, _
                       0.000, _
                       0.000, _
                       0.048333333, _
                       0.000, _
                       0.000, _
                       0.050000000, _
                       0.046666667})

    dicK_ZuluftTemperatur_Kuehlen.Add("kV", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.558333333, _
                       0.608333333, _
                       0.775000000, _
                       0.000, _
                       0.000, _
                       0.558333333, _
                       0.000, _
                       0.000, _
                       0.608333333, _
                       0.775000000})

    dicK_ZuluftTemperatur_Kuehlen.Add("kS", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.483333333, _
                       0.516666667, _
                       0.583333333, _
                       0.000, _
                       0.000, _
                       0.483333333, _
                       0.000, _
                       0.000, _
                       0.516666667, _
                       0.583333333})

    ' Sixteen zeros, the same shape as the heating "medium" row.
    dicK_ZuluftTemperatur_Kuehlen.Add("medium", New Double(15) {})
    dicK_ZuluftTemperatur_Kuehlen.Add("k", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           -4.500, _
                           -4.950, _
                           -3.700, _
                           0.000, _
                           0.000, _
                           -4.500, _
                           0.000, _
                           0.000, _
                           -4.950, _
                           -3.700})

    dicK_DruckverlustWasser_Kuehlen = New CDictDblArray()
    ' Here column 14 holds 0.00000068, while its counterpart column 7 holds 0.00000065.
    dicK_DruckverlustWasser_Kuehlen.Add("kP", _
             New Double() {0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.000, _
                           0.00000155, _
                           0.00000065, _
                           0.0000004, _
                           0.000, _
                           0.000, _
                           0.00000155, _
                           0.000, _
                           0.000, _
                           0.00000068, _
                           0.0000004})

    ''..............................................................................
    ''..Kondensatmenge
    dicK_KondensatMenge = New CDictDblArray()
    dicK_KondensatMenge.Add("kTKm", _
                    New Double() {0.000, _
                                  0.000, _
                                  0.000, _
                                  0.000, _
                                  0.000, _
                                  0.000, _
                                  3.96375, _
                                  6.24375, _
                                  7.726875, _
                                  0.000, _
                                  0.000, _
                                  3.96375, _
                                  0.000, _
                                  0.000, _
                                  6.24375, _
                                  7.726875})

    dicK_KondensatMenge.Add("kFKm", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       1.091666667, _
                       1.641666667, _
                       2.066666667, _
                       0.000, _
                       0.000, _
                       1.091666667, _
                       0.000, _
                       0.000, _
                       1.641666667, _
                       2.066666667})

    dicK_KondensatMenge.Add("kVKm", _
                 New Double() {0.000, _
                               0.000, _
                               0.000, _
                               0.000, _
                               0.000, _
                               0.000, _
                               -2.958333333, _
                               -4.6, _
                               -5.391666667, _
                               0.000, _
                               0.000, _
                               -2.958333333, _
                               0.000, _
                               0.000, _
                               -4.6, _
                               -5.391666667})

    dicK_KondensatMenge.Add("kSKm", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       -2.616666667, _
                       -3.9, _
                       -4.033333333, _
                       0.000, _
                       0.000, _
                       -2.616666667, _
                       0.000, _
                       0.000, _
                       -3.9, _
                       -4.033333333})

    ' Sixteen zeros, one per column, matching the other "medium" rows.
    dicK_KondensatMenge.Add("mediumKm", New Double(15) {})
    dicK_KondensatMenge.Add("kKm", _
         New Double() {0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       0.000, _
                       -115.2, _
                       -179.5, _
                       -226.0, _
                       0.000, _
                       0.000, _
                       -115.2, _
                       0.000, _
                       0.000, _
                       -179.5, _
                       -226.0})

    ' Nonzero in all sixteen columns, 90 or 150 each, unlike the LW table, which is zero in
    ' columns 0 to 5.
    dicK_KondensatMenge.Add("MaxKondensatMenge", _
         New Double() {90, _
                       90, _
                       90, _
                       150, _
                       150, _
                       150, _
                       90, _
                       150, _
                       150, _
                       90, _
                       90, _
                       90, _
                       150, _
                       150, _
                       150, _
                       150})
  End Sub

  ''' <summary>
  ''' Only forwards to CFRegisterBase. The shared tables are already built by the static
  ''' constructor.
  ''' </summary>
  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
    MyBase.New(i_dicResults, i_oData)
  End Sub

  #End Region

End Class

''' <summary>
''' Cooling coil for LKW roof units. It reads only the cooling and condensate tables of
''' CFRegisterBaseRoofVentLW, so columns 6 to 9 are the only ones it can reach.
''' </summary>
Public Class CFRegisterLKW
  Inherits CFRegisterCooling

#Region " Properties "

  ''' <summary>
  ''' Lookup keys set by the constructor and compared by GetIndex. None of them is checked when the
  ''' object is built.
  ''' </summary>
  Protected m_eType As CCommon.ERoofVentDeviceTypes
  Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
  Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
  Protected m_eRegisterTyp As CFDataRoofVent.ERegisterTyp

  ''' <summary>
  ''' All four entries have type LKW and ERueckwaermzahl GROESSE_K1, so any other type or value
  ''' finds no column. Size (GROESSE_9 or GROESSE_11) and coil type (TYP_C or TYP_D) choose among
  ''' columns 6 to 9.
  ''' </summary>
  Private Shared oIndexEntries As CFRegisterBaseRoofVentK.IndexEntry() = {
    New CFRegisterBaseRoofVentK.IndexEntry(6, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(7, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_9, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D),
    New CFRegisterBaseRoofVentK.IndexEntry(8, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_C),
    New CFRegisterBaseRoofVentK.IndexEntry(9, CCommon.ERoofVentDeviceTypes.LKW, CFDataRoofVent.EGeraeteGroessen.GROESSE_11, CFDataRoofVent.ERueckwaermzahl.GROESSE_K1, CFDataRoofVent.ERegisterTyp.TYP_D)
  }

#End Region

#Region " Constructors "

  ''' <summary>
  ''' Stores the four keys. An unsupported combination is not rejected here and only shows up as -1
  ''' from GetIndex.
  ''' </summary>
  Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                 ByVal i_eType As CCommon.ERoofVentDeviceTypes, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, _
                 ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
    MyBase.New(i_dicResults, i_oData)
    Me.m_eType = i_eType
    Me.m_eGeraeteGroesse = i_eGeraeteGroesse
    Me.m_eRWZahl = i_eRWZahl
    Me.m_eRegisterTyp = i_eRegisterTyp
  End Sub

#End Region

#Region " Private Methods "

  ''' <summary>
  ''' Reads the LW cooling table at this coil's column. GetIndex is evaluated again on each call, as
  ''' in the two lookups below.
  ''' </summary>
  Protected Overrides Function GetValueZuluftTemperatur(ByVal i_strKey As String) As Double
    Return CFRegisterBaseRoofVentLW.dicK_ZuluftTemperatur_Kuehlen.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String) As Double
    Return CFRegisterBaseRoofVentLW.dicK_KondensatMenge.Value(i_strKey, GetIndex)
  End Function

  Protected Overrides Function GetValueDruckverlustWasser(ByVal i_strKey As String) As Double
    Return CFRegisterBaseRoofVentLW.dicK_DruckverlustWasser_Kuehlen.Value(i_strKey, GetIndex)
  End Function

  ''' <summary>
  ''' All four fields must match, and the first matching entry wins. Example: LKW, GROESSE_11,
  ''' GROESSE_K1, TYP_D returns 9, while LKW, GROESSE_9, GROESSE_K1, TYP_C returns 6.
  ''' </summary>
  Private Function GetIndex() As Integer
    For Each etry As CFRegisterBaseRoofVentK.IndexEntry In oIndexEntries
      If etry.eType = Me.m_eType And _
          etry.eGeraeteGroesse = Me.m_eGeraeteGroesse And _
          etry.eRWZahl = Me.m_eRWZahl And _
          etry.eRegisterTyp = Me.m_eRegisterTyp Then
        Return etry.nIndex
      End If
    Next
    ' No match. The -1 is passed as the column to the LW table lookups.
    Return -1
  End Function

#End Region

End Class
