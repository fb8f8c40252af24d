''' <summary>
''' Gas heater table of the MG units: column 0 for size 6, column 1 for size 9. Placeholder values,
''' not product data: the source holds no data for these units, so every value is taken from
''' CFDataTG for the same size.
''' </summary>
Public Class CFDataMG
    Inherits CFDataTopVentGas
    Implements IData

    ''' <summary>
    ''' Same layout as CFDataGV, with column 0 for size 6 and column 1 for size 9. It has no ceiling
    ''' or wall mounting keys such as WandabstandVertikal_max, so asking for them throws the wrapped
    ''' KeyNotFoundException from Value. The Gtyp strings MG-6 and MG-9 are the ones CFDataCommon
    ''' lists under TopVentGas.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From
    {
        {"Gtyp", {"MG-6", "MG-9"}},
        {"V_Nenn", {7000, 11000}},
        {"V_min", {5000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.628}},
        {"Pel_nominal", {0.613, 0.813}},
        {"Pel_min", {0.337, 0.548}},
        {"k_Pel_min", {3.9, 7.8}},
        {"k_Pel_Nenn", {5.0, 6.2}},
        {"Pel_standby", {0.034, 0.034}},
        {"Stromaufnahme", {2.3, 3.4}},
        {"Spannung", {"3x400", "3x400"}},
        {"Frequenz", {50, 50}},
        {"BeaufschlagteFlaeche_Nom", {644, 1232}},
        {"BeaufschlagteFlaeche_Nom_NK", {731, 1583}},
        {"k_FL", {0.1076, 0.1428}},
        {"f_FL", {-109, -339}},
        {"Pel_reg", {0.104, 0.104}},
        {"dp_ZUL_Max_Optionen", {71, 142}},
        {"dp_Filterung_FK", {45, 45}},
        {"dp_Filterung_FFK", {25, 25}},
        {"dp_SD", {10, 10}},
        {"Lp_ZUL_Nom", {50, 54}},
        {"Lf_Filter", {1, 1}},
        {"ED_SD", {3, 3}},
        {"kp_ZUL", {0.0872, 0.0612}},
        {"G_Gesamt", {125, 170}},
        {"G_FK", {20, 24}},
        {"G_FFK", {10, 12.5}},
        {"G_SD", {15, 20}},
        {"Wandabstand_max", {13.0, 18.0}},
        {"Wandabstand_min", {6.0, 8.0}},
        {"Geraeteabstand_max", {26.0, 36.0}},
        {"Geraeteabstand_min", {13.0, 16.0}},
        {"LaengeAbgasleitung_max", {6.0, 8.0}},
        {"Wandabstand_max_NK", {13.0, 20.0}},
        {"Wandabstand_min_NK", {6.0, 8.0}},
        {"Geraeteabstand_max_NK", {27.0, 40.0}},
        {"Geraeteabstand_min_NK", {13.0, 16.0}},
        {"Nennwärmebelastung", {32.0, 66.0}},
        {"Nennwärmebelastung_min", {0, 0}},
        {"Nennwärmeleistung", {28.9, 61.2}},
        {"Nennwärmeleistung_min", {0, 0}},
        {"k_Zul", {0.0032, 0.0029}},
        {"f_Zul", {51, 64}},
        {"Gasverbrauch", {3.4, 7.0}},
        {"InstallierteHeizleistung", {28.9, 61.2}},
        {"WirkungsgradWaermeAbgabe", {95.1, 94.0}},
        {"RaumheizungsNutzungsgrad", {79.3, 79.4}},
        {"StickoxidEmissionen", {45, 45}},
        {"HuellenverlustFaktor", {0, 0}},
        {"Q_Trans", {28.9, 61.2}}
    }

    ''' <summary>
    ''' Size 6 maps to column 0 and size 9 to column 1; any other size, such as GROESSE_3, gets -1.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
     New IndexEntry(0, EGeraeteGroessen.GROESSE_6),
     New IndexEntry(1, EGeraeteGroessen.GROESSE_9)
    }

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen)
        MyBase.New(i_nGeraeteGroesse)
    End Sub

    ''' <summary>
    ''' Gas heaters have no second key. Reads always give -1 and writes are ignored.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return -1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property

    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            ' For GROESSE_9, GetIndex gives 1, so V_Nenn reads 11000 and Gtyp reads MG-9. A size
            ' with no column makes dicValues(...)(-1) throw, and the Catch below handles it.
            nIndex = GetIndex(m_eGeraeteGroesse)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Only the message survives: the value name, the index used (-1 for a missing size)
            ' and the original message.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' CDbl turns boxed Integer and Double entries into Double. For G_FFK that gives 10.0 for
        ' size 6 and 12.5 for size 9, while Spannung throws because "3x400" is not a number.
        Return CDbl(Value(i_strValue))
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen) As Integer
        ' First match wins; returns -1 when the size is absent.
        For Each oIndexEntry As IndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse Then Return oIndexEntry.nIndex
        Next
        Return -1
    End Function
End Class
