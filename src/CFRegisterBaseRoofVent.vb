''' <summary>
''' Holds the coefficient tables shared by the RoofVent register calculations, together with a key
''' type that maps a register configuration to a column of those tables. The shared constructor
''' fills three CDictDblArray tables once, before any shared member is first used. Each table maps a
''' coefficient name to an array of 22 values, and one column index picks the same position out of
''' every array. Derived classes such as CFRegisterRC read the tables through the public shared
''' fields, passing a column index they resolve themselves; instances otherwise just forward their
''' results dictionary and data to CFRegisterBase.
''' </summary>
Public Class CFRegisterBaseRoofVent
    Inherits CFRegisterBase

    ''' <summary>
    ''' Coefficients for the supply air temperature calculation, read by derived classes with a
    ''' coefficient name and a column index in the range 0 to 21.
    ''' </summary>
    Public Shared dicR_ZuluftTemperatur As CDictDblArray
    ''' <summary>
    ''' Condensate coefficients and the per-column condensate ceiling, indexed the same way as
    ''' dicR_ZuluftTemperatur so one column index selects matching values in all three tables.
    ''' </summary>
    Public Shared dicR_KondensatMenge As CDictDblArray
    ''' <summary>
    ''' Coefficients for the water-side pressure loss, one value per column under the single key
    ''' "kP".
    ''' </summary>
    Public Shared dicR_DruckverlustWasser As CDictDblArray

    ''' <summary>
    ''' Links a column number of the shared tables to the size, heat recovery figure and register
    ''' type it belongs to. Derived classes build arrays of these and search them to turn their
    ''' configuration into a column.
    ''' </summary>
    Public Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
        Public eRWZahl As CFDataRoofVent.ERueckwaermzahl
        Public eRegisterTyp As CFDataRoofVent.ERegisterTyp

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl, ByVal i_eRegisterTyp As CFDataRoofVent.ERegisterTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRWZahl = i_eRWZahl
            eRegisterTyp = i_eRegisterTyp
        End Sub
    End Structure

    ''' <summary>
    ''' Runs once for the class, before the first access to any shared field, so the tables are
    ''' complete before any register reads them. Every array here must keep exactly 22 entries,
    ''' because all keys are read at the same column index.
    ''' </summary>
    Shared Sub New()
        Dim oDictDblArray As CDictDblArray

        '*** Zulufttemperatur ***

        oDictDblArray = New CDictDblArray
        ' Columns 4 to 6, 10 to 12, 16, 17, 20 and 21 are the ones with non-zero "kF" and
        ' condensate values; the other columns hold zero in those places.
        oDictDblArray.Add("kT", New Double() {0.67, 0.54, 0.26, 0.14, 0.625, 0.358333333, _
                                              0.2, 0.52, 0.25, 0.13, 0.616666667, _
                                              0.333333333, 0.183333333, 0.68, 0.55, _
                                              0.29, 0.641666667, 0.391666667, _
                                              0.53, 0.28, 0.625, 0.375})
        oDictDblArray.Add("kF", New Double() {0, 0, 0, 0, 0.054, 0.051666667, 0.041666667, _
                                              0, 0, 0, 0.05, 0.051666667, 0.04, _
                                              0, 0, 0, 0.052, 0.054545455, 0, 0, _
                                              0.052, 0.052727273})
        oDictDblArray.Add("kV", New Double() {0.4075, 0.52, 0.7975, 0.92, 0.375, _
                                              0.666666667, 0.833333333, 0.53, 0.8125, _
                                              0.925, 0.391666667, 0.683333333, 0.841666667, _
                                              0.3575, 0.5075, 0.775, 0.366666667, _
                                              0.625, 0.52, 0.7875, 0.383333333, 0.583333333})
        ' Unlike the other rows, the sign here differs by column: it is negative in columns with
        ' zero "kF" and positive in the columns with non-zero "kF".
        oDictDblArray.Add("kS", New Double() {-0.29333, -0.366666667, -0.453333333, -0.426666667, _
                                              0.366666667, 0.55, 0.583333333, -0.366666667, _
                                              -0.46, -0.42, 0.383333333, 0.566666667, _
                                              0.583333333, -0.253333, -0.353333333, -0.446666667, _
                                              0.333333333, 0.533333333, -0.36, -0.453333333, _
                                              0.35, 0.533333333})
        ' New Double(21) {} gives 22 elements that all start at zero, matching the length of the
        ' filled rows.
        oDictDblArray.Add("medium", New Double(21) {})
        ' Constant term of the supply air coefficients, one per column like the factors above.
        oDictDblArray.Add("k", New Double() {-1.5, -2, -2, -2, -5, -4.6, -3.8, -2, -2, -2, _
                                              -4.8, -4.6, -3.8, -1.5, -1.5, -1.8, _
                                              -4.7, -5.2, -1.4, -1.8, -4.7, _
                                              -4.6})
        dicR_ZuluftTemperatur = oDictDblArray

        '*** Kondensatmenge ***

        oDictDblArray = New CDictDblArray
        ' Condensate coefficients are non-zero only in the same ten columns that carry a "kF"
        ' value; every other column is zero throughout this table.
        oDictDblArray.Add("kTKm", New Double() {0, 0, 0, 0, 3.508333333, 5.925, 7.075, 0, _
                                                0, 0, 3.416666667, 5.733333333, 6.791666667, 0, 0, _
                                                0, 2.35, 3.883333333, 0, 0, _
                                                2.283333333, 3.75})
        oDictDblArray.Add("kFKm", New Double() {0, 0, 0, 0, 1.116, 1.74, 2.078333333, 0, 0, 0, _
                                                1.086, 1.689166667, 1.993333333, 0, 0, 0, _
                                                0.75, 1.198181818, 0, 0, 0.73, 1.154545455})
        oDictDblArray.Add("kVKm", New Double() {0, 0, 0, 0, -2.533333333, -3.958333333, -4.466666667, 0, _
                                               0, 0, -2.466666667, -3.816666667, -4.266666667, 0, 0, _
                                               0, -1.458333333, -2.625, 0, 0, -1.641666667, -2.233333333})
        oDictDblArray.Add("kSKm", New Double() {0, 0, 0, 0, -2.4, -3.25, -3.15, 0, 0, 0, _
                                               -2.416666667, -3.1, -2.966666667, 0, 0, 0, _
                                               -1.6, -2.166666667, 0, 0, _
                                               -1.633333333, -2.066666667})
        ' 22 zero-filled entries, like "medium" above.
        oDictDblArray.Add("mediumKm", New Double(21) {})
        oDictDblArray.Add("kKm", New Double() {0, 0, 0, 0, -116.5, -191, -225, 0, 0, 0, _
                                               -112, -180, -216, 0, 0, 0, -80, -126, 0, 0, -76, -125})
        ' Columns 0 to 12 hold 150 and columns 13 to 21 hold 90; for example, column 5 reads 150
        ' and column 20 reads 90.
        oDictDblArray.Add("MaxKondensatMenge", New Double() {150, 150, 150, 150, 150, 150, 150, 150, 150, 150, 150, 150, 150, 90, 90, 90, 90, 90, 90, 90, 90, 90})
        dicR_KondensatMenge = oDictDblArray

        '*** Druckverlust Wasser ***

        oDictDblArray = New CDictDblArray
        ' For example, column 5 yields 7.1E-07 and column 16 yields 3.7E-06.
        oDictDblArray.Add("kP", New Double() {1.1E-06, 1.1E-06, 5.8E-07, _
                                              3.7E-07, 1.4E-06, 7.1E-07, _
                                              4.4E-07, 1.1E-06, 5.9E-07, _
                                              3.7E-07, 1.3E-06, 6.7E-07, _
                                              4.4E-07, 3.2E-06, 3.2E-06, _
                                              1.4E-06, 3.7E-06, 1.6E-06, 3.2E-06, _
                                              1.4E-06, 3.8E-06, 1.7E-06})
        dicR_DruckverlustWasser = oDictDblArray
    End Sub

    ''' <summary>
    ''' Adds no state of its own and passes both arguments straight to CFRegisterBase.
    ''' </summary>
    Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

End Class
