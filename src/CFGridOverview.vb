' Fills an overview DataGridView with one row per calculation result for a chosen device, showing
' only the columns that device needs. FillOverview clears the grid and finds the OVERVIEW_MASK
' entry whose energy, air handling, family and unit type equal the device's. SetGridColumns then
' shows or hides each column from that entry, and FillGrid adds the rows and fine-tunes visibility
' per result. FillGrid ends by calling UpdateLanguage, which writes the localized headers and
' turns the hidden fan-speed and hint-ID cells into display text; it can be called again on its
' own to relocalize the same rows. Every step addresses columns by their EColOverview position, so
' the grid's column order must match that enum.
Option Explicit On
Option Strict On

Public Class CFGridOverview
    Inherits CFGridBase

#Region "Declarations"

    ''' <summary>
    ''' Positions 0 to 10 of the grid columns. The values serve both as column indexes and as the
    ''' order of values in each new row, so the grid needs at least eleven columns in this order.
    ''' Drehzahl and HinweiseIds hold raw values that UpdateLanguage turns into text for
    ''' DrehzahlText and HinweiseText.
    ''' </summary>
    Private Enum EColOverview As Integer
        Index = 0
        GeraeteTyp
        AnzahlGeraete
        DrehzahlText
        Drehzahl
        Heizleistung
        Kuehlleistung
        MaxAusblasHoehe
        MaxWurfweite
        HinweiseText
        HinweiseIds
    End Enum

#Region "Definition of Overview Grid based on this panels"

    ''' <summary>
    ''' Pairs one device key with an array of result keys, one per EColOverview position. An empty
    ''' string hides that column and leaves its cell empty; a non-empty one shows it and, for
    ''' positions 1, 2, 3 and 5 to 8, also names the result value that FillGrid reads.
    ''' </summary>
    Private Structure TOverviewMask
        Private m_oDevice As CCommon.TDevice
        Private m_arstrColValues As String()

        Public Sub New(ByVal i_eEnergy As CCommon.EEnergy, _
          ByVal i_eAirHandling As CCommon.EAirHandling, ByVal i_eFamily As CCommon.EFamilies, ByVal i_nUnitType As Integer, _
          ByVal i_arstrColValues As String())
            ' The four key parts are stored as a CCommon.TDevice, and the properties below read
            ' them back from it for the lookup in FillOverview.
            m_oDevice = New CCommon.TDevice(i_eEnergy, i_eAirHandling, i_eFamily, i_nUnitType)
            m_arstrColValues = i_arstrColValues
        End Sub

        Friend ReadOnly Property Device() As CCommon.TDevice
            Get
                Return m_oDevice
            End Get
        End Property

        Friend ReadOnly Property Energy() As CCommon.EEnergy
            Get
                Return m_oDevice.Energy
            End Get
        End Property

        Friend ReadOnly Property AirHandling() As CCommon.EAirHandling
            Get
                Return m_oDevice.AirHandling
            End Get
        End Property

        Friend ReadOnly Property Family() As CCommon.EFamilies
            Get
                Return m_oDevice.Family
            End Get
        End Property

        Friend ReadOnly Property UnitType() As Integer
            Get
                Return m_oDevice.UnitType
            End Get
        End Property

        Friend ReadOnly Property ColValues() As String()
            Get
                Return m_arstrColValues
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Lookup table for FillOverview, searched from the top with the first full match winning.
    ''' Every entry has eleven keys and keeps positions 4 and 10 empty, so the raw Drehzahl and
    ''' HinweiseIds columns stay hidden; entries with "Drehzahl" at position 3 show the fan-speed
    ''' text column, the others hide it. Example: Central, SupplyAirUnits, TopVent, unit type 0
    ''' shows columns 0, 1, 3, 5, 7 and 9 and hides 2, 4, 6, 8 and 10.
    ''' </summary>
    Private Shared OVERVIEW_MASK() As TOverviewMask = New TOverviewMask() _
    { _
      New TOverviewMask(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 4, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung_WP", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 20, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung_WP", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 19, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung_WP", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 18, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung_WP", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.HeatPump, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 17, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung_WP", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 0, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 1, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 2, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 3, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 5, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 6, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 7, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 8, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 9, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 0, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 1, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 2, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 11, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 12, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVent, 13, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 3, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 4, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 5, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 14, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 15, _
          New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 16, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 8, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 9, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "Kuehlleistung_sensibel", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 10, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 6, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Max_Ausblashoehe", "Max_Wurfweite_hor", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.Central, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVent, 7, _
        New String() {"Index", "Gtyp", "", "Drehzahl", "", "Heizleistung", "", "Max_Ausblashoehe", "Max_Wurfweite_hor", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 10, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.RoofVent, 11, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.SupplyAirUnits, CCommon.EFamilies.TopVentGas, 0, _
        New String() {"Index", "Gtyp", "", "", "", "Nennwärmeleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVentGas, 1, _
        New String() {"Index", "Gtyp", "", "", "", "Nennwärmeleistung", "", "Ausblashoehe", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.GasFired, CCommon.EAirHandling.RecirculationUnits, CCommon.EFamilies.TopVentGas, 2, _
        New String() {"Index", "Gtyp", "", "", "", "Nennwärmeleistung", "", "Ausblashoehe", "Wurfweite_max", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.ProcessVent, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, 2, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.ProcessVent, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, 0, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "", "", "", "Hinweis", ""}), _
      New TOverviewMask(CCommon.EEnergy.ProcessVent, CCommon.EAirHandling.SupplyAndExtractingAirHandlingUnits, CCommon.EFamilies.ProcessVent, 1, _
        New String() {"Index", "Gtyp", "", "", "", "Heizleistung", "Kuehlleistung_sensibel", "", "", "Hinweis", ""}) _
    }

#End Region

#End Region

#Region "Methods"

    ''' <summary>
    ''' Passes the grid to CFGridBase, which keeps it in m_grdGrid for all methods here.
    ''' </summary>
    Public Sub New(ByRef io_grdGrid As System.Windows.Forms.DataGridView)
        MyBase.New(io_grdGrid)
    End Sub

    Public Overloads Sub Clear()
        MyBase.Clear()
    End Sub

    ''' <summary>
    ''' Returns False when the device or the result list is Nothing, or when no mask entry matches.
    ''' In both cases the grid has already been cleared, so a failed call leaves it empty.
    ''' </summary>
    Public Function FillOverview(ByVal i_oDevice As CCommon.TDeviceDescription, ByVal i_oResults As List(Of CFCalculate.TResult)) As Boolean
        Dim arstrColNames As String()

        ' Clearing comes first so rows from an earlier device never mix with the new ones, even
        ' when the call then fails.
        Clear()
        If IsNothing(i_oDevice) Or IsNothing(i_oResults) Then Return False

        'Get Columns. For sure columns only have to be seleted once for first device
        Dim bFound As Boolean
        bFound = False
        ' All four key parts must be equal. The loop stops at the first entry that matches, and
        ' bFound tells a match apart from falling through the end.
        For Each oMask As TOverviewMask In OVERVIEW_MASK
            If oMask.Energy = i_oDevice.Energy Then
                If oMask.AirHandling = i_oDevice.AirHandling Then
                    If oMask.Family = i_oDevice.Family Then
                        If oMask.UnitType = i_oDevice.UnitType Then
                            arstrColNames = oMask.ColValues
                            bFound = True
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
        ' This guard keeps arstrColNames from reaching SetGridColumns while still Nothing.
        If Not bFound Then Return False

        ' Visibility from the mask is set before rows are added, and FillGrid may then override
        ' single columns per result.
        SetGridColumns(arstrColNames)
        'Fill Grid
        FillGrid(arstrColNames, i_oResults)

        'everything should be selected via columns
        Return True
    End Function

    ''' <summary>
    ''' Sets every header from the resource manager for the current language and refreshes the two
    ''' text columns from their hidden raw columns, so it can run again after a language change
    ''' without recomputing results. Drehzahl and HinweiseIds get empty headers, since those columns
    ''' carry raw data.
    ''' </summary>
    Public Sub UpdateLanguage()

        m_grdGrid.Columns(CInt(EColOverview.Index)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColIndex", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.GeraeteTyp)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColUnitType", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.AnzahlGeraete)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColNmbUnits", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.DrehzahlText)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColDrehzahl", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.Drehzahl)).HeaderText = ""
        m_grdGrid.Columns(CInt(EColOverview.Heizleistung)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColQHeat", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.Kuehlleistung)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColQCool", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.MaxAusblasHoehe)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColMaxHeight", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.MaxWurfweite)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColMaxReach", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.HinweiseText)).HeaderText = CFRessourcenmanager.GetInstance().GetText("ColHints", CFRessourcenmanager.EResourceTypes.ResText)
        m_grdGrid.Columns(CInt(EColOverview.HinweiseIds)).HeaderText = ""

        For Each oRow As DataGridViewRow In m_grdGrid.Rows 'DataGridView

            ' The Drehzahl cell holds "" when the mask has no fan-speed key, because GetValue
            ' returns "" for an empty key. A non-empty string therefore means a fan-speed value,
            ' which is cast to CCommon.EFanSpeed and shown as localized text.
            Dim nDrehzahl As String = CStr(oRow.Cells(CInt(EColOverview.Drehzahl)).Value)
            If nDrehzahl.Length > 0 Then 'need to update only if drehzahl is a value
                Dim eFanSpeed As CCommon.EFanSpeed = CType(oRow.Cells(CInt(EColOverview.Drehzahl)).Value, CCommon.EFanSpeed)
                oRow.Cells(CInt(EColOverview.DrehzahlText)).Value = CCommon.GetFanSpeedAsText(eFanSpeed)
            End If

            ' HinweiseIds holds IDs, each followed by ";", as built by GetHinweisIds. Splitting
            ' with RemoveEmptyEntries drops the empty piece after the trailing separator. Example:
            ' "A;B;" splits to A and B, and the cell becomes the text of A, ";", the text of B,
            ' ";".
            Dim strHinweisIds As String = CStr(oRow.Cells(CInt(EColOverview.HinweiseIds)).Value)
            If strHinweisIds.Length > 0 Then
                'some hinweis ids are there
                Dim arstrHinweisIds As String() = strHinweisIds.Split(New String() {";"}, StringSplitOptions.RemoveEmptyEntries)
                Dim strHinweise As String = ""
                For Each strHinweisId As String In arstrHinweisIds
                    ' Each ID gets a fresh CHinweis, and its Hinweis text is read after HinweisId
                    ' has been set.
                    Dim oHinweis As New CFCalculateResults.CHinweis
                    oHinweis.HinweisId = strHinweisId
                    strHinweise &= oHinweis.Hinweis & ";"
                Next
                oRow.Cells(CInt(EColOverview.HinweiseText)).Value = strHinweise
            End If
        Next
        ' Mono repaints no column header when its text changes.
        m_grdGrid.Invalidate()
    End Sub

    ''' <summary>
    ''' Each column index from 0 to Count - 1 reads i_arstrMask at that position, so the mask needs
    ''' at least as many entries as the grid has columns; with the eleven-entry masks, the grid may
    ''' have at most eleven columns. The second loop decides the final state of every column: a
    ''' column is visible exactly when its mask entry is non-empty. Always returns True.
    ''' </summary>
    Private Function SetGridColumns(ByVal i_arstrMask As String()) As Boolean

        For Each Col As DataGridViewColumn In m_grdGrid.Columns
            Col.Visible = True
        Next

        For nIndex As Integer = 0 To m_grdGrid.Columns.Count - 1
            m_grdGrid.Columns(nIndex).Visible = i_arstrMask(nIndex).Length > 0
        Next

        Return True
    End Function

    ''' <summary>
    ''' Adds one row per result whose oResults is not empty, skipping the others, and then adjusts
    ''' column visibility after each added row from that result's device and values. Because
    ''' visibility belongs to the whole grid, each added result can override what the mask or an
    ''' earlier result set. MaxWurfweite is reset to hidden on every row, so the last added result
    ''' decides that column.
    ''' </summary>
    Private Function FillGrid(ByVal i_arstrMask As String(), ByVal i_oResults As List(Of CFCalculate.TResult)) As Boolean
        Dim vNbrResults As Integer = 0
        For Each oRes As CFCalculate.TResult In i_oResults
            If oRes.oResults.Count > 0 Then 'there are results
                vNbrResults += 1
                ' The row must follow the EColOverview order. Columns DrehzahlText and
                ' HinweiseText get "" here, and UpdateLanguage fills them later from the
                ' hidden Drehzahl and HinweiseIds columns. Mask entry 3 lands in column
                ' Drehzahl, not DrehzahlText.
                ' The row gets its values before it is added: Mono's Rows.Add(values) adds the
                ' row (and raises SelectionChanged) before it sets them.
                Dim oRow As New DataGridViewRow
                oRow.CreateCells(m_grdGrid, New Object() {oRes.nIndex, GetValue(oRes, i_arstrMask(1)), GetValue(oRes, i_arstrMask(2)), "", _
                                  GetValue(oRes, i_arstrMask(3)), GetValue(oRes, i_arstrMask(5)), GetValue(oRes, i_arstrMask(6)), _
                                  GetValue(oRes, i_arstrMask(7)), GetValue(oRes, i_arstrMask(8)), "", GetHinweisIds(oRes)})
                m_grdGrid.Rows.Add(oRow)

                ' The device is read from each result's own input, so the adjustments below follow
                ' that result's family and unit type rather than the device passed to
                ' FillOverview.
                Dim oDevice As CCommon.TDeviceDescription = CType(oRes.oInput.Input.Value("Device"), CCommon.TDeviceDescription)

                ' Resetting to hidden here also overrides a non-empty mask entry at position 8.
                ' The checks below show the column again only for TopVent unit types 6 and 7 and
                ' for a wall-mounted TopVentGas unit type 2.
                m_grdGrid.Columns(CInt(EColOverview.MaxWurfweite)).Visible = False
                If oDevice.Family = CCommon.EFamilies.TopVent Then
                    If oDevice.UnitType = 6 Or oDevice.UnitType = 7 Then
                        m_grdGrid.Columns(CInt(EColOverview.MaxWurfweite)).Visible = True
                    End If
                End If

                If oDevice.Family = CCommon.EFamilies.TopVent Then
                    If oDevice.UnitType = 7 Then
                        ' DrehzahlText is only ever hidden inside this loop, never shown again.
                        ' Once a TopVent unit type 7 result is added, the column stays hidden
                        ' until the next FillOverview call runs SetGridColumns.
                        m_grdGrid.Columns(CInt(EColOverview.DrehzahlText)).Visible = False
                    End If
                End If

                If oDevice.Family = CCommon.EFamilies.TopVentGas Then
                    If oDevice.UnitType = 2 Then
                        ' Example: a Montage value of Wall shows MaxWurfweite and hides
                        ' MaxAusblasHoehe, Ceiling does the reverse, and any other value leaves
                        ' both as set before.
                        Select Case CType(oRes.oResults.Value("Montage"), CCommon.EMounting)
                            Case CCommon.EMounting.Ceiling
                                m_grdGrid.Columns(CInt(EColOverview.MaxWurfweite)).Visible = False
                                m_grdGrid.Columns(CInt(EColOverview.MaxAusblasHoehe)).Visible = True
                            Case CCommon.EMounting.Wall
                                m_grdGrid.Columns(CInt(EColOverview.MaxWurfweite)).Visible = True
                                m_grdGrid.Columns(CInt(EColOverview.MaxAusblasHoehe)).Visible = False
                        End Select
                    End If
                End If

                'Adiabate Kühlung
                If oDevice.Family = CCommon.EFamilies.TopVent Then
                    If oDevice.UnitType = 11 Then
                        ' Kuehlleistung is hidden when a TopVent unit type 11 result has
                        ' AdiabateKuehlung False. Like DrehzahlText, it is not shown again for
                        ' later results.
                        Dim bAdiabaten As Boolean = CBool(oRes.oResults.Value("AdiabateKuehlung"))
                        If Not bAdiabaten Then
                            m_grdGrid.Columns(CInt(EColOverview.Kuehlleistung)).Visible = False
                        End If
                    End If
                End If

            End If
        Next
        ' Called only after all rows exist, because it fills DrehzahlText and HinweiseText for
        ' every row and also sets the headers.
        UpdateLanguage()

        Return True
    End Function

    ''' <summary>
    ''' An empty key returns "" without touching the results, which is how masked-out positions end
    ''' up as empty cells. Any other key is looked up in oResults as it stands.
    ''' </summary>
    Private Function GetValue(ByVal i_oResult As CFCalculate.TResult, ByVal i_strKey As String) As Object
        If i_strKey.Length = 0 Then Return ""
        Return i_oResult.oResults.Value(i_strKey)
    End Function

    ''' <summary>
    ''' Joins the IDs of a List(Of CHinweis) stored under "Hinweis", each followed by ";". Nothing,
    ''' any other type and an empty list all give "", which UpdateLanguage then skips.
    ''' </summary>
    Private Function GetHinweisIds(ByVal i_oResult As CFCalculate.TResult) As String
        Dim oHinweise As Object = i_oResult.oResults.Value("Hinweis")
        If TypeOf (oHinweise) Is List(Of CFCalculateResults.CHinweis) Then
            Dim strHinweisIds As String = ""
            Dim oAllHinweise As List(Of CFCalculateResults.CHinweis) = CType(oHinweise, List(Of CFCalculateResults.CHinweis))
            For Each oHinweis As CFCalculateResults.CHinweis In oAllHinweise
                strHinweisIds &= oHinweis.HinweisId & ";"
            Next
            Return strHinweisIds
        End If
        Return ""
    End Function

#End Region

End Class
