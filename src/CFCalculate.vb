''' <summary>
''' Chooses and runs the set of calculators that fits the selected device, then gathers their
''' results into a numbered list. Calculate and GetResults both read the device description from the
''' input's "Device" value. They branch on its family and then on its unit type, and walk the
''' matching calculator table, skipping any entry whose ValidatePortfolio is False. The tables are
''' created once per instance, so GetResults must be called after Calculate on the same instance to
''' read what those objects computed. For tables split by fan speed, both steps temporarily rewrite
''' the input's "Drehzahl" value while walking each row and write it back afterwards.
''' </summary>
Public Class CFCalculate

    Public Const IDX_ADD_NONE As Integer = 0
    Public Const IDX_ADD_WATER As Integer = 1
    Public Const IDX_ADD_ELECTRIC As Integer = 2
    ''' <summary>
    ''' One-dimensional tables serve unit types whose calculators are not split by fan speed. Each
    ''' entry is its own calculator object, and its position in the array fixes the order, and so
    ''' the index, of its result in GetResults.
    ''' </summary>
    Private m_aroR() As ICalculate = {New CFCalculateR6RX, New CFCalculateR9RX}
    Private m_aroRH() As ICalculate = {New CFCalculateRH6BRX, New CFCalculateRH6CRX, New CFCalculateRH9BRX, New CFCalculateRH9CRX, New CFCalculateRH9DRX}
    Private m_aroRC() As ICalculate = {New CFCalculateRC6CRX, New CFCalculateRC9CRX, New CFCalculateRC9DRX}
    Private m_aroRHC() As ICalculate = {New CFCalculateRHC6BCRX, New CFCalculateRHC6CCRX, New CFCalculateRHC9BCRX, New CFCalculateRHC9BDRX, New CFCalculateRHC9CCRX, New CFCalculateRHC9CDRX, New CFCalculateRHC9DCRX, New CFCalculateRHC9DDRX}
    Private m_aroKH() As ICalculate = {New CFCalculateKH6A, New CFCalculateKH6B, New CFCalculateKH6C, New CFCalculateKH9A, New CFCalculateKH9B, New CFCalculateKH9C}
    Private m_aroKC() As ICalculate = {New CFCalculateKC6C, New CFCalculateKC9C, New CFCalculateKC9D}
    Private m_aroKHC() As ICalculate = {New CFCalculateKHC6AC, New CFCalculateKHC6BC, New CFCalculateKHC6CC, New CFCalculateKHC9AC, New CFCalculateKHC9AD, New CFCalculateKHC9BC, New CFCalculateKHC9BD, New CFCalculateKHC9CC, New CFCalculateKHC9CD}
    Private m_aroLHW() As ICalculate = {New CFCalculateLHW9A, New CFCalculateLHW9B, New CFCalculateLHW9C, New CFCalculateLHW11A, New CFCalculateLHW11B, New CFCalculateLHW11C}
    ''' <summary>
    ''' The parentheses around the first New have no effect; the entry is an ordinary
    ''' CFCalculateLKW9C instance like the others.
    ''' </summary>
    Private m_aroLKW() As ICalculate = {(New CFCalculateLKW9C), New CFCalculateLKW9D, New CFCalculateLKW11C, New CFCalculateLKW11D}
    Private m_aroRP() As ICalculate = {New CFCalculateRP6J, New CFCalculateRP6L, New CFCalculateRP9L, New CFCalculateRP9N, New CFCalculateRP6P, New CFCalculateRP9P, New CFCalculateRP9Q, New CFCalculateRP6P_SH33, New CFCalculateRP9P_SH56}
    Private m_aroRG() As ICalculate = {New CFCalculateRG9}
    Private m_aroKG() As ICalculate = {New CFCalculateKG9}
    Private m_aroTG() As ICalculate = {New CFCalculateTG_6, New CFCalculateTG_9}
    Private m_aroMG() As ICalculate = {New CFCalculateMG_6, New CFCalculateMG_9}
    Private m_aroGV() As ICalculate = {New CFCalculateGV_3, New CFCalculateGV_5}
    ''' <summary>
    ''' Two-dimensional speed tables hold one row per fan speed. Row 0 is used for Speed1, Speed2 or
    ''' the first pass of Speed1and2, and row 1 for the second pass. The rows hold separate
    ''' instances of the same classes, so results computed at speed 1 are not overwritten when speed
    ''' 2 runs. Both rows must have the same length, because the walkers take the column count as
    ''' Length \ 2.
    ''' </summary>
    Private m_aroTH(,) As ICalculate = {{New CFCalculateTH_6_A, New CFCalculateTH_6_B, New CFCalculateTH_6_C, New CFCalculateTH_9_A, New CFCalculateTH_9_B, New CFCalculateTH_9_C}, {New CFCalculateTH_6_A, New CFCalculateTH_6_B, New CFCalculateTH_6_C, New CFCalculateTH_9_A, New CFCalculateTH_9_B, New CFCalculateTH_9_C}}
    Private m_aroTC(,) As ICalculate = {{New CFCalculateTC_6_C, New CFCalculateTC_9_C, New CFCalculateTC_9_D}, {New CFCalculateTC_6_C, New CFCalculateTC_9_C, New CFCalculateTC_9_D}}
    Private m_aroTHC(,) As ICalculate = {{New CFCalculateTHC_6_AC, New CFCalculateTHC_6_BC, New CFCalculateTHC_6_CC, New CFCalculateTHC_9_AC, New CFCalculateTHC_9_AD, New CFCalculateTHC_9_BC, New CFCalculateTHC_9_BD, New CFCalculateTHC_9_CC, New CFCalculateTHC_9_CD}, {New CFCalculateTHC_6_AC, New CFCalculateTHC_6_BC, New CFCalculateTHC_6_CC, New CFCalculateTHC_9_AC, New CFCalculateTHC_9_AD, New CFCalculateTHC_9_BC, New CFCalculateTHC_9_BD, New CFCalculateTHC_9_CC, New CFCalculateTHC_9_CD}}
    Private m_aroCH(,) As ICalculate = {{New CFCalculateCH_6_A, New CFCalculateCH_6_B, New CFCalculateCH_6_C, New CFCalculateCH_9_A, New CFCalculateCH_9_B, New CFCalculateCH_9_C}, {New CFCalculateCH_6_A, New CFCalculateCH_6_B, New CFCalculateCH_6_C, New CFCalculateCH_9_A, New CFCalculateCH_9_B, New CFCalculateCH_9_C}}
    Private m_aroCC(,) As ICalculate = {{New CFCalculateCC_6_C, New CFCalculateCC_9_C, New CFCalculateCC_9_D}, {New CFCalculateCC_6_C, New CFCalculateCC_9_C, New CFCalculateCC_9_D}}
    Private m_aroCHC(,) As ICalculate = {{New CFCalculateCHC_6_AC, New CFCalculateCHC_6_BC, New CFCalculateCHC_6_CC, New CFCalculateCHC_9_AC, New CFCalculateCHC_9_AD, New CFCalculateCHC_9_BC, New CFCalculateCHC_9_BD, New CFCalculateCHC_9_CC, New CFCalculateCHC_9_CD}, {New CFCalculateCHC_6_AC, New CFCalculateCHC_6_BC, New CFCalculateCHC_6_CC, New CFCalculateCHC_9_AC, New CFCalculateCHC_9_AD, New CFCalculateCHC_9_BC, New CFCalculateCHC_9_BD, New CFCalculateCHC_9_CC, New CFCalculateCHC_9_CD}}
    Private m_aroMH(,) As ICalculate = {{New CFCalculateMH_6_A, New CFCalculateMH_6_B, New CFCalculateMH_6_C, New CFCalculateMH_9_A, New CFCalculateMH_9_B, New CFCalculateMH_9_C}, {New CFCalculateMH_6_A, New CFCalculateMH_6_B, New CFCalculateMH_6_C, New CFCalculateMH_9_A, New CFCalculateMH_9_B, New CFCalculateMH_9_C}}
    Private m_aroMC(,) As ICalculate = {{New CFCalculateMC_6_C, New CFCalculateMC_9_C, New CFCalculateMC_9_D}, {New CFCalculateMC_6_C, New CFCalculateMC_9_C, New CFCalculateMC_9_D}}
    ''' <summary>
    ''' Columns here run AC, BC, CC before AD, BD, CD, unlike the THC and CHC tables. Because
    ''' results are numbered in array order, this order is the order the caller receives them in.
    ''' </summary>
    Private m_aroMHC(,) As ICalculate = {{New CFCalculateMHC_6_AC, New CFCalculateMHC_6_BC, New CFCalculateMHC_6_CC, New CFCalculateMHC_9_AC, New CFCalculateMHC_9_BC, New CFCalculateMHC_9_CC, New CFCalculateMHC_9_AD, New CFCalculateMHC_9_BD, New CFCalculateMHC_9_CD}, {New CFCalculateMHC_6_AC, New CFCalculateMHC_6_BC, New CFCalculateMHC_6_CC, New CFCalculateMHC_9_AC, New CFCalculateMHC_9_BC, New CFCalculateMHC_9_CC, New CFCalculateMHC_9_AD, New CFCalculateMHC_9_BD, New CFCalculateMHC_9_CD}}
    Private m_aroSH(,) As ICalculate = {{New CFCalculateSH_6_A, New CFCalculateSH_6_B, New CFCalculateSH_6_C, New CFCalculateSH_9_A, New CFCalculateSH_9_B, New CFCalculateSH_9_C}, {New CFCalculateSH_6_A, New CFCalculateSH_6_B, New CFCalculateSH_6_C, New CFCalculateSH_9_A, New CFCalculateSH_9_B, New CFCalculateSH_9_C}}
    Private m_aroSC(,) As ICalculate = {{New CFCalculateSC_6_C, New CFCalculateSC_9_C, New CFCalculateSC_9_D}, {New CFCalculateSC_6_C, New CFCalculateSC_9_C, New CFCalculateSC_9_D}}
    Private m_aroSHC(,) As ICalculate = {{New CFCalculateSHC_6_AC, New CFCalculateSHC_6_BC, New CFCalculateSHC_6_CC, New CFCalculateSHC_9_AC, New CFCalculateSHC_9_BC, New CFCalculateSHC_9_CC, New CFCalculateSHC_9_AD, New CFCalculateSHC_9_BD, New CFCalculateSHC_9_CD}, {New CFCalculateSHC_6_AC, New CFCalculateSHC_6_BC, New CFCalculateSHC_6_CC, New CFCalculateSHC_9_AC, New CFCalculateSHC_9_BC, New CFCalculateSHC_9_CC, New CFCalculateSHC_9_AD, New CFCalculateSHC_9_BD, New CFCalculateSHC_9_CD}}
    Private m_aroDHV(,) As ICalculate = {{New CFCalculateDHV_6_A, New CFCalculateDHV_6_B, New CFCalculateDHV_6_C, New CFCalculateDHV_9_A, New CFCalculateDHV_9_B, New CFCalculateDHV_9_C, New CFCalculateDHV_10_A, New CFCalculateDHV_10_B, New CFCalculateDHV_10_C}, {New CFCalculateDHV_6_A, New CFCalculateDHV_6_B, New CFCalculateDHV_6_C, New CFCalculateDHV_9_A, New CFCalculateDHV_9_B, New CFCalculateDHV_9_C, New CFCalculateDHV_10_A, New CFCalculateDHV_10_B, New CFCalculateDHV_10_C}}
    Private m_aroDKV(,) As ICalculate = {{New CFCalculateDKV_6_C, New CFCalculateDKV_9_C, New CFCalculateDKV_9_D}, {New CFCalculateDKV_6_C, New CFCalculateDKV_9_C, New CFCalculateDKV_9_D}}
    Private m_aroNHV(,) As ICalculate = {{New CFCalculateNHV_6_A, New CFCalculateNHV_6_B, New CFCalculateNHV_6_C, New CFCalculateNHV_9_A, New CFCalculateNHV_9_B, New CFCalculateNHV_9_C, New CFCalculateNHV_10_A, New CFCalculateNHV_10_B, New CFCalculateNHV_10_C}, {New CFCalculateNHV_6_A, New CFCalculateNHV_6_B, New CFCalculateNHV_6_C, New CFCalculateNHV_9_A, New CFCalculateNHV_9_B, New CFCalculateNHV_9_C, New CFCalculateNHV_10_A, New CFCalculateNHV_10_B, New CFCalculateNHV_10_C}}
    ''' <summary>
    ''' The TV table has three rows, one per speed from Speed1 to Speed3, again with separate
    ''' instances per row. Its walkers divide Length by 3, so all three rows need equal length.
    ''' </summary>
    Private m_aroTV(,) As ICalculate = {{New CFCalculateTV2, New CFCalculateTV4, New CFCalculateTV5}, {New CFCalculateTV2, New CFCalculateTV4, New CFCalculateTV5}, {New CFCalculateTV2, New CFCalculateTV4, New CFCalculateTV5}}
    ''' <summary>
    ''' TW uses a flat table and is walked inline in the TopVent methods, with no change to
    ''' "Drehzahl".
    ''' </summary>
    Private m_aroTW() As ICalculate = {New CFCalculateTW150_0, New CFCalculateTW150_1, New CFCalculateTW150_2, New CFCalculateTW200_0, New CFCalculateTW200_1, New CFCalculateTW200_2}
    Private m_aroTP(,) As ICalculate = {{New CFCalculateTP6J, New CFCalculateTP6L, New CFCalculateTP9L, New CFCalculateTP9N, New CFCalculateTP6P, New CFCalculateTP9P, New CFCalculateTP9Q, New CFCalculateTP6P_SH33, New CFCalculateTP9P_SH56}, {New CFCalculateTP6J, New CFCalculateTP6L, New CFCalculateTP9L, New CFCalculateTP9N, New CFCalculateTP6P, New CFCalculateTP9P, New CFCalculateTP9Q, New CFCalculateTP6P_SH33, New CFCalculateTP9P_SH56}}
    Private m_aroCP(,) As ICalculate = {{New CFCalculateCP6J, New CFCalculateCP6L, New CFCalculateCP9L, New CFCalculateCP9N, New CFCalculateCP6P, New CFCalculateCP9P, New CFCalculateCP9Q, New CFCalculateCP6P_SH33, New CFCalculateCP9P_SH56}, {New CFCalculateCP6J, New CFCalculateCP6L, New CFCalculateCP9L, New CFCalculateCP9N, New CFCalculateCP6P, New CFCalculateCP9P, New CFCalculateCP9Q, New CFCalculateCP6P_SH33, New CFCalculateCP9P_SH56}}
    Private m_aroMP(,) As ICalculate = {{New CFCalculateMP6J, New CFCalculateMP6L, New CFCalculateMP9L, New CFCalculateMP9N, New CFCalculateMP6P, New CFCalculateMP9P, New CFCalculateMP9Q, New CFCalculateMP6P_SH33, New CFCalculateMP9P_SH56}, {New CFCalculateMP6J, New CFCalculateMP6L, New CFCalculateMP9L, New CFCalculateMP9N, New CFCalculateMP6P, New CFCalculateMP9P, New CFCalculateMP9Q, New CFCalculateMP6P_SH33, New CFCalculateMP9P_SH56}}
    Private m_aroSP(,) As ICalculate = {{New CFCalculateSP6J, New CFCalculateSP6L, New CFCalculateSP9L, New CFCalculateSP9N, New CFCalculateSP6P, New CFCalculateSP9P, New CFCalculateSP9Q, New CFCalculateSP6P_SH33, New CFCalculateSP9P_SH56}, {New CFCalculateSP6J, New CFCalculateSP6L, New CFCalculateSP9L, New CFCalculateSP9N, New CFCalculateSP6P, New CFCalculateSP9P, New CFCalculateSP9Q, New CFCalculateSP6P_SH33, New CFCalculateSP9P_SH56}}
    Private m_aroPV() As ICalculate = {New CFCalculatePV_10_SV, New CFCalculatePV_10_HV}
    Private m_aroPVH() As ICalculate = {New CFCalculatePVH_10A_SV, New CFCalculatePVH_10B_SV, New CFCalculatePVH_10C_SV, New CFCalculatePVH_10A_HV, New CFCalculatePVH_10B_HV, New CFCalculatePVH_10C_HV}
    Private m_aroPVC() As ICalculate = {New CFCalculatePVC_10C_SV, New CFCalculatePVC_10D_SV, New CFCalculatePVC_10C_HV, New CFCalculatePVC_10D_HV}
    ''' <summary>
    ''' The single input handed to every calculator call. The speed walkers write to its "Drehzahl"
    ''' value, so that value changes while Calculate and GetResults run.
    ''' </summary>
    Private m_oInput As CFInput

    ''' <summary>
    ''' Only stores the input; nothing is calculated until Calculate is called.
    ''' </summary>
    Public Sub New(ByVal i_oInput As CFInput)
        Me.m_oInput = i_oInput
    End Sub

    ''' <summary>
    ''' Runs the calculators for the device's family. A family not listed in the Select does nothing
    ''' and raises no error.
    ''' </summary>
    Public Sub Calculate()
        ' CType throws if "Device" does not hold a TDeviceDescription, so the input must be filled
        ' before this is called.
        Select Case CType(m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).Family
            Case CCommon.EFamilies.RoofVent
                Call CalculateRoofVent()
            Case CCommon.EFamilies.TopVent
                Call CalculateTopVent()
            Case CCommon.EFamilies.TopVentGas
                Call CalculateTopVentGas2015()
            Case CCommon.EFamilies.ProcessVent
                Call CalculateProcessVent()
        End Select

    End Sub

    ''' <summary>
    ''' Returns one TResult per calculator that passes ValidatePortfolio, numbered from 1. It
    ''' computes nothing itself and only reads the Results each calculator object holds, so it must
    ''' follow Calculate for the values to be current.
    ''' </summary>
    Public Function GetResults() As List(Of TResult)
        Select Case CType(m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).Family
            Case CCommon.EFamilies.RoofVent
                Return GetResultsRoofVent()
            Case CCommon.EFamilies.TopVent
                Return GetResultsTopVent()
            Case CCommon.EFamilies.TopVentGas
                Return GetResultsTopVentGas()
            Case CCommon.EFamilies.ProcessVent
                Return GetResultsProcessVent()
            ' An unknown family gives an empty list. A TopVent device with an unknown unit type
            ' gives Nothing from GetResultsTopVent, so callers must handle both outcomes.
            Case Else
                Return New List(Of TResult)
        End Select
    End Function

    ''' <summary>
    ''' Each RoofVent unit type maps to its own flat table. Every calculator whose ValidatePortfolio
    ''' is True is given the shared input, in table order. An unlisted unit type does nothing.
    ''' </summary>
    Private Sub CalculateRoofVent()
        ' UnitType is matched against a family-specific enum, so its meaning depends on the family
        ' chosen in Calculate.
        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ERoofVentDeviceTypes.R
                ' Calculators run in array order, each on the same input object, so any change one
                ' of them makes to m_oInput is visible to the ones after it.
                For Each oCalculate As ICalculate In m_aroR
                    ' The same ValidatePortfolio check is repeated in GetResultsRoofVent. Results
                    ' are therefore collected only for calculators that ran here, as long as the
                    ' check gives the same answer both times.
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RH
                For Each oCalculate As ICalculate In m_aroRH
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RC
                For Each oCalculate As ICalculate In m_aroRC
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RHC
                For Each oCalculate As ICalculate In m_aroRHC
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KH
                For Each oCalculate As ICalculate In m_aroKH
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KC
                For Each oCalculate As ICalculate In m_aroKC
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KHC
                For Each oCalculate As ICalculate In m_aroKHC
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.LHW
                For Each oCalculate As ICalculate In m_aroLHW
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.LKW
                For Each oCalculate As ICalculate In m_aroLKW
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RP
                For Each oCalculate As ICalculate In m_aroRP
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            ' RG and KG are walked the same way, but their results are later read through
            ' CFCalculateRoofVentGas instead of CFCalculateRoofVent.
            Case CCommon.ERoofVentDeviceTypes.RG
                For Each oCalculate As ICalculate In m_aroRG
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KG
                For Each oCalculate As ICalculate In m_aroKG
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Speed-split unit types go through CalculateDeviceListSpeed and TV through
    ''' CalculateDeviceListTV. TW is walked directly because its table has no speed rows. An
    ''' unlisted unit type does nothing.
    ''' </summary>
    Private Sub CalculateTopVent()
        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ETopVentDeviceTypes.TH
                ' All speed-split TopVent unit types share one helper: the table passed in selects
                ' the classes, and the helper selects the rows from "Drehzahl".
                Call CalculateDeviceListSpeed(m_aroTH)
            Case CCommon.ETopVentDeviceTypes.TC
                Call CalculateDeviceListSpeed(m_aroTC)
            Case CCommon.ETopVentDeviceTypes.THC
                Call CalculateDeviceListSpeed(m_aroTHC)
            Case CCommon.ETopVentDeviceTypes.CH
                Call CalculateDeviceListSpeed(m_aroCH)
            Case CCommon.ETopVentDeviceTypes.CC
                Call CalculateDeviceListSpeed(m_aroCC)
            Case CCommon.ETopVentDeviceTypes.CHC
                Call CalculateDeviceListSpeed(m_aroCHC)
            Case CCommon.ETopVentDeviceTypes.MH
                Call CalculateDeviceListSpeed(m_aroMH)
            Case CCommon.ETopVentDeviceTypes.MC
                Call CalculateDeviceListSpeed(m_aroMC)
            Case CCommon.ETopVentDeviceTypes.MHC
                Call CalculateDeviceListSpeed(m_aroMHC)
            Case CCommon.ETopVentDeviceTypes.SH
                Call CalculateDeviceListSpeed(m_aroSH)
            Case CCommon.ETopVentDeviceTypes.SC
                Call CalculateDeviceListSpeed(m_aroSC)
            Case CCommon.ETopVentDeviceTypes.SHC
                Call CalculateDeviceListSpeed(m_aroSHC)
            Case CCommon.ETopVentDeviceTypes.DHV
                Call CalculateDeviceListSpeed(m_aroDHV)
            Case CCommon.ETopVentDeviceTypes.DKV
                Call CalculateDeviceListSpeed(m_aroDKV)
            Case CCommon.ETopVentDeviceTypes.NHV
                Call CalculateDeviceListSpeed(m_aroNHV)
            Case CCommon.ETopVentDeviceTypes.TV
                ' TV always runs all three speeds, whatever "Drehzahl" holds on entry.
                Call CalculateDeviceListTV(m_aroTV)
            Case CCommon.ETopVentDeviceTypes.TW
                ' No speed handling: each TW calculator runs once with "Drehzahl" as the caller
                ' set it.
                For Each oCalculate As ICalculate In m_aroTW
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ETopVentDeviceTypes.TP
                Call CalculateDeviceListSpeed(m_aroTP)
            Case CCommon.ETopVentDeviceTypes.CP
                Call CalculateDeviceListSpeed(m_aroCP)
            Case CCommon.ETopVentDeviceTypes.MP
                Call CalculateDeviceListSpeed(m_aroMP)
            Case CCommon.ETopVentDeviceTypes.SP
                Call CalculateDeviceListSpeed(m_aroSP)
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the RoofVent walk: one flat table per unit type, filtered by
    ''' ValidatePortfolio. An unlisted unit type does nothing.
    ''' </summary>
    Private Sub CalculateTopVentGas2015()
        Select Case CType(m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ETopVentGasDeviceTypes.TG
                For Each oCalculate As ICalculate In m_aroTG
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ETopVentGasDeviceTypes.MG
                For Each oCalculate As ICalculate In m_aroMG
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.ETopVentGasDeviceTypes.GV
                For Each oCalculate As ICalculate In m_aroGV
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' ProcessVent unit types each map to a flat table, walked the same way as the other
    ''' single-speed families.
    ''' </summary>
    Private Sub CalculateProcessVent()
        Select Case CType(m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.EProcessVentDeviceTypes.PV
                For Each oCalculate As ICalculate In m_aroPV
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.EProcessVentDeviceTypes.PVH
                For Each oCalculate As ICalculate In m_aroPVH
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
            Case CCommon.EProcessVentDeviceTypes.PVC
                For Each oCalculate As ICalculate In m_aroPVC
                    If oCalculate.ValidatePortfolio Then
                        oCalculate.Calculate(m_oInput)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' One row of output: a running number, the input the calculation used and the result
    ''' dictionary of one calculator.
    ''' </summary>
    Public Structure TResult
        ''' <summary>
        ''' A 1-based position among the calculators that passed ValidatePortfolio in one GetResults
        ''' call, counting on across speed rows. It is not the array index.
        ''' </summary>
        Dim nIndex As Integer
        ''' <summary>
        ''' Holds m_oInput as passed in; every entry of one list receives it.
        ''' </summary>
        Dim oInput As CFInput
        Dim oResults As CDictObject
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_oInput As CFInput, ByVal i_oResult As CDictObject)
            Me.nIndex = i_nIndex
            Me.oInput = i_oInput
            Me.oResults = i_oResult
        End Sub
    End Structure

    ''' <summary>
    ''' Mirrors CalculateRoofVent table by table, so the entries, their order and their numbering
    ''' follow the tables. Each result is read by casting the calculator to CFCalculateRoofVent.
    ''' That cast throws if a table holds a class that does not derive from it.
    ''' </summary>
    Public Function GetResultsRoofVent() As List(Of TResult)
        Dim oResults As List(Of TResult) = New List(Of TResult)
        ' Numbering restarts at 1 on every call and grows only when an entry is added. For
        ' example, if only the first and third of the three RC calculators pass, they get 1 and 2.
        Dim nIndex As Integer = 1
        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ERoofVentDeviceTypes.R
                For Each oCalculate As ICalculate In m_aroR
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RH
                For Each oCalculate As ICalculate In m_aroRH
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RC
                For Each oCalculate As ICalculate In m_aroRC
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RHC
                For Each oCalculate As ICalculate In m_aroRHC
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KH
                For Each oCalculate As ICalculate In m_aroKH
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KC
                For Each oCalculate As ICalculate In m_aroKC
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KHC
                For Each oCalculate As ICalculate In m_aroKHC
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.LHW
                For Each oCalculate As ICalculate In m_aroLHW
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.LKW
                For Each oCalculate As ICalculate In m_aroLKW
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RP
                For Each oCalculate As ICalculate In m_aroRP
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.RG
                For Each oCalculate As ICalculate In m_aroRG
                    If oCalculate.ValidatePortfolio Then
                        ' The gas tables are read through CFCalculateRoofVentGas, so their
                        ' calculators must derive from that type for this cast to succeed.
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVentGas).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ERoofVentDeviceTypes.KG
                For Each oCalculate As ICalculate In m_aroKG
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateRoofVentGas).Results))
                        nIndex += 1
                    End If
                Next
        End Select
        ' An unlisted unit type returns an empty list, not Nothing.
        Return oResults
    End Function

    ''' <summary>
    ''' Dispatches by unit type in the same way as CalculateTopVent and returns the helper's list
    ''' directly.
    ''' </summary>
    Public Function GetResultsTopVent() As List(Of TResult)
        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ETopVentDeviceTypes.TH
                Return GetResultsDeviceListSpeed(m_aroTH)
            Case CCommon.ETopVentDeviceTypes.TC
                Return GetResultsDeviceListSpeed(m_aroTC)
            Case CCommon.ETopVentDeviceTypes.THC
                Return GetResultsDeviceListSpeed(m_aroTHC)
            Case CCommon.ETopVentDeviceTypes.CH
                Return GetResultsDeviceListSpeed(m_aroCH)
            Case CCommon.ETopVentDeviceTypes.CC
                Return GetResultsDeviceListSpeed(m_aroCC)
            Case CCommon.ETopVentDeviceTypes.CHC
                Return GetResultsDeviceListSpeed(m_aroCHC)
            Case CCommon.ETopVentDeviceTypes.MH
                Return GetResultsDeviceListSpeed(m_aroMH)
            Case CCommon.ETopVentDeviceTypes.MC
                Return GetResultsDeviceListSpeed(m_aroMC)
            Case CCommon.ETopVentDeviceTypes.MHC
                Return GetResultsDeviceListSpeed(m_aroMHC)
            Case CCommon.ETopVentDeviceTypes.SH
                Return GetResultsDeviceListSpeed(m_aroSH)
            Case CCommon.ETopVentDeviceTypes.SC
                Return GetResultsDeviceListSpeed(m_aroSC)
            Case CCommon.ETopVentDeviceTypes.SHC
                Return GetResultsDeviceListSpeed(m_aroSHC)
            Case CCommon.ETopVentDeviceTypes.DHV
                Return GetResultsDeviceListSpeed(m_aroDHV)
            Case CCommon.ETopVentDeviceTypes.DKV
                Return GetResultsDeviceListSpeed(m_aroDKV)
            Case CCommon.ETopVentDeviceTypes.NHV
                Return GetResultsDeviceListSpeed(m_aroNHV)
            Case CCommon.ETopVentDeviceTypes.TV
                ' TV results are read with the three-speed helper, matching the walk done by
                ' CalculateDeviceListTV.
                Return GetResultsDeviceListTV_TW(m_aroTV)
            Case CCommon.ETopVentDeviceTypes.TW
                ' TW builds its own list inline, reading results through CFCalculateResults and
                ' numbering from 1.
                Dim oResults As List(Of TResult) = New List(Of TResult)
                Dim nIndex As Integer = 1
                For Each oCalculate As ICalculate In m_aroTW
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateResults).Results))
                        nIndex += 1
                    End If
                Next
                Return oResults
            Case CCommon.ETopVentDeviceTypes.TP
                Return GetResultsDeviceListSpeed(m_aroTP)
            Case CCommon.ETopVentDeviceTypes.CP
                Return GetResultsDeviceListSpeed(m_aroCP)
            Case CCommon.ETopVentDeviceTypes.MP
                Return GetResultsDeviceListSpeed(m_aroMP)
            Case CCommon.ETopVentDeviceTypes.SP
                Return GetResultsDeviceListSpeed(m_aroSP)
            Case Else
                ' Unlike the other GetResults methods, an unknown TopVent unit type returns
                ' Nothing instead of an empty list.
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Same pattern as GetResultsRoofVent over the gas tables, reading results through
    ''' CFCalculateTopVentGas. An unlisted unit type returns an empty list.
    ''' </summary>
    Public Function GetResultsTopVentGas() As List(Of TResult)
        Dim oResults As List(Of TResult) = New List(Of TResult)
        Dim nIndex As Integer = 1

        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.ETopVentGasDeviceTypes.TG
                For Each oCalculate As ICalculate In m_aroTG
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateTopVentGas).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ETopVentGasDeviceTypes.MG
                For Each oCalculate As ICalculate In m_aroMG
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateTopVentGas).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.ETopVentGasDeviceTypes.GV
                For Each oCalculate As ICalculate In m_aroGV
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateTopVentGas).Results))
                        nIndex += 1
                    End If
                Next
        End Select
        Return oResults
    End Function

    ''' <summary>
    ''' Same pattern for ProcessVent, reading results through CFCalculateProcessVent. An unlisted
    ''' unit type returns an empty list.
    ''' </summary>
    Public Function GetResultsProcessVent() As List(Of TResult)
        Dim oResults As List(Of TResult) = New List(Of TResult)
        Dim nIndex As Integer = 1

        Select Case CType(Me.m_oInput.Input.Value("Device"), CCommon.TDeviceDescription).UnitType
            Case CCommon.EProcessVentDeviceTypes.PV
                For Each oCalculate As ICalculate In m_aroPV
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateProcessVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.EProcessVentDeviceTypes.PVH
                For Each oCalculate As ICalculate In m_aroPVH
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateProcessVent).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.EProcessVentDeviceTypes.PVC
                For Each oCalculate As ICalculate In m_aroPVC
                    If oCalculate.ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(oCalculate, CFCalculateProcessVent).Results))
                        nIndex += 1
                    End If
                Next
        End Select
        Return oResults
    End Function

    ''' <summary>
    ''' Runs a two-row speed table according to the input's "Drehzahl". A single speed runs only row
    ''' 0 and leaves "Drehzahl" as given, so the row-0 calculators see whether Speed1 or Speed2 was
    ''' chosen. Speed1and2 runs row 0 with Speed1 and then row 1 with Speed2. Any other speed value
    ''' runs nothing.
    ''' </summary>
    Private Sub CalculateDeviceListSpeed(ByVal i_oList(,) As ICalculate)
        Select Case CType(m_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
            ' Both single speeds use row 0; row 1 is reached only in the Speed1and2 branch.
            Case CCommon.EFanSpeed.Speed1, CCommon.EFanSpeed.Speed2
                ' Length counts every element of the 2-D array, so halving it gives the number of
                ' columns. The TH table holds 2 × 6 = 12 objects, 12 \ 2 = 6, so nIdx runs 0 to 5.
                ' This holds only while the table has exactly two rows of equal length.
                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(0, nIdx).ValidatePortfolio Then
                        i_oList(0, nIdx).Calculate(m_oInput)
                    End If
                Next
            Case CCommon.EFanSpeed.Speed1and2
                ' The input is rewritten before each pass, so each pass sees a single speed in
                ' "Drehzahl" instead of the combined value. Row 0 gets Speed1.
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1)

                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(0, nIdx).ValidatePortfolio Then
                        i_oList(0, nIdx).Calculate(m_oInput)
                    End If
                Next

                ' Row 1 uses its own instances, so the Speed1 results held by row 0 stay intact
                ' while Speed2 runs.
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed2)

                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(1, nIdx).ValidatePortfolio Then
                        i_oList(1, nIdx).Calculate(m_oInput)
                    End If
                Next

                ' Writes back the value this branch was entered with. The code has no Try/Finally,
                ' so if a calculator throws in either pass, "Drehzahl" stays at Speed1 or Speed2.
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1and2)
        End Select
    End Sub

    ''' <summary>
    ''' Runs all three rows of the TV table, setting "Drehzahl" to Speed1, Speed2 and Speed3 in
    ''' turn, whatever its value on entry. It then writes the original value back.
    ''' </summary>
    Private Sub CalculateDeviceListTV(ByVal i_oList(,) As ICalculate)
        ' Saved so it can be written back at the end. Unlike the two-speed helper, the value on
        ' entry here can be any speed.
        Dim eInitSpeed As CCommon.EFanSpeed = CType(Me.m_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1)

        ' Length \ 3 gives the column count of a three-row table: 3 × 3 = 9 objects, 9 \ 3 = 3, so
        ' nIdx runs 0 to 2.
        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(0, nIdx).ValidatePortfolio Then
                i_oList(0, nIdx).Calculate(m_oInput)
            End If
        Next

        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed2)

        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(1, nIdx).ValidatePortfolio Then
                i_oList(1, nIdx).Calculate(m_oInput)
            End If
        Next

        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed3)

        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(2, nIdx).ValidatePortfolio Then
                i_oList(2, nIdx).Calculate(m_oInput)
            End If
        Next

        ' Restoring the saved value leaves the input as the caller set it, provided none of the
        ' calculators threw.
        m_oInput.Input.SetValue("Drehzahl", eInitSpeed)
    End Sub

    ''' <summary>
    ''' Builds the result list for a two-row speed table by walking it exactly as
    ''' CalculateDeviceListSpeed does, including the same temporary changes to "Drehzahl". The
    ''' ValidatePortfolio checks therefore run with the input in the same state as during
    ''' calculation. Results are read through CFCalculateResults.
    ''' </summary>
    Public Function GetResultsDeviceListSpeed(ByVal i_oList(,) As ICalculate) As List(Of TResult)
        Dim oResults As List(Of TResult) = New List(Of TResult)
        Dim nIndex As Integer = 1

        ' With Speed1 or Speed2 only row 0 is read. Any other value apart from Speed1and2 leaves
        ' the list empty.
        Select Case CType(m_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
            Case CCommon.EFanSpeed.Speed1, CCommon.EFanSpeed.Speed2
                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(0, nIdx).ValidatePortfolio Then
                        ' Row 0 is read for a single speed, which is the row
                        ' CalculateDeviceListSpeed ran.
                        oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(0, nIdx), CFCalculateResults).Results))
                        nIndex += 1
                    End If
                Next
            Case CCommon.EFanSpeed.Speed1and2
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1)

                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(0, nIdx).ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(0, nIdx), CFCalculateResults).Results))
                        nIndex += 1
                    End If
                Next

                ' Switched to Speed2 before the row-1 checks, so they see the same input as when
                ' row 1 was calculated.
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed2)

                ' nIndex is not reset between rows. With all six TH calculators passing in both
                ' rows, speed 1 results get 1 to 6 and speed 2 results get 7 to 12.
                For nIdx As Integer = 0 To (i_oList.Length \ 2) - 1
                    If i_oList(1, nIdx).ValidatePortfolio Then
                        oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(1, nIdx), CFCalculateResults).Results))
                        nIndex += 1
                    End If
                Next

                ' Put back to Speed1and2, the value this branch was entered with.
                m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1and2)
        End Select
        ' Assigning to the function name sets the return value. The list is empty if no calculator
        ' passed.
        GetResultsDeviceListSpeed = oResults
    End Function

    ''' <summary>
    ''' Three-row counterpart of GetResultsDeviceListSpeed that mirrors CalculateDeviceListTV. Each
    ''' row is read with "Drehzahl" set to its speed, numbering runs on across all three rows, and
    ''' the saved speed is written back before returning.
    ''' </summary>
    Public Function GetResultsDeviceListTV_TW(ByVal i_oList(,) As ICalculate) As List(Of TResult)
        Dim oResults As List(Of TResult) = New List(Of TResult)
        Dim nIndex As Integer = 1
        Dim eInitSpeed As CCommon.EFanSpeed = CType(Me.m_oInput.Input.Value("Drehzahl"), CCommon.EFanSpeed)
        ' Speed1 is set first whatever the entry value, because the rows are always read in order
        ' 0, 1, 2.
        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed1)

        ' If all three TV calculators pass in every row, Speed1 results get 1 to 3, Speed2 results
        ' 4 to 6 and Speed3 results 7 to 9.
        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(0, nIdx).ValidatePortfolio Then
                oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(0, nIdx), CFCalculateResults).Results))
                nIndex += 1
            End If
        Next

        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed2)

        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(1, nIdx).ValidatePortfolio Then
                oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(1, nIdx), CFCalculateResults).Results))
                nIndex += 1
            End If
        Next

        m_oInput.Input.SetValue("Drehzahl", CCommon.EFanSpeed.Speed3)

        For nIdx As Integer = 0 To (i_oList.Length \ 3) - 1
            If i_oList(2, nIdx).ValidatePortfolio Then
                oResults.add(new TResult(nIndex, m_oInput, CType(i_oList(2, nIdx), CFCalculateResults).Results))
                nIndex += 1
            End If
        Next

        ' Written back before the list is returned, so the caller sees the speed it set.
        m_oInput.Input.SetValue("Drehzahl", eInitSpeed)
        GetResultsDeviceListTV_TW = oResults
    End Function

End Class
