''' <summary>
''' Gas heater table of the GV units: column 0 for size 3, column 1 for size 5. Placeholder values,
''' not product data: the source holds no data for these units, so every value is taken from
''' CFDataTG's smallest unit (TG-6F), as TG has no size 3 or 5. The mounting distances and flue
''' lengths for ceiling and wall mounting repeat TG's distances and flue length; the throw distances
''' have no sibling.
''' </summary>
Public Class CFDataGV
    Inherits CFDataTopVentGas
    Implements IData

    ''' <summary>
    ''' Keyed by value name; each array holds one column per size, and oIndexEntries chooses the
    ''' column. Values come back boxed as written (Integer for 7000, Double for 0.5, String for
    ''' "3x400"), so a DirectCast to Double fails on Integer entries, while ValueDbl converts both.
    ''' The table is shared and public, so a write to it changes every instance. Unlike CFDataMG, it
    ''' also has the ceiling and wall mounting keys (Vertikal/Decke, Horizontal/Wand).
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From
    {
        {"Gtyp", {"GV-3", "GV-5"}},
        {"V_Nenn", {7000, 7000}},
        {"V_min", {5000, 5000}},
        {"Ausblasdurchmesser", {0.5, 0.5}},
        {"Pel_nominal", {0.613, 0.613}},
        {"Pel_min", {0.337, 0.337}},
        {"k_Pel_min", {3.9, 3.9}},
        {"k_Pel_Nenn", {5.0, 5.0}},
        {"Pel_standby", {0.034, 0.034}},
        {"Stromaufnahme", {2.3, 2.3}},
        {"Spannung", {"3x400", "3x400"}},
        {"Frequenz", {50, 50}},
        {"BeaufschlagteFlaeche_Nom", {644, 644}},
        {"BeaufschlagteFlaeche_Nom_NK", {731, 731}},
        {"k_FL", {0.1076, 0.1076}},
        {"f_FL", {-109, -109}},
        {"Pel_reg", {0.104, 0.104}},
        {"dp_ZUL_Max_Optionen", {71, 71}},
        {"dp_Filterung_FK", {45, 45}},
        {"dp_Filterung_FFK", {25, 25}},
        {"dp_SD", {10, 10}},
        {"Lp_ZUL_Nom", {50, 50}},
        {"Lf_Filter", {1, 1}},
        {"ED_SD", {3, 3}},
        {"kp_ZUL", {0.0872, 0.0872}},
        {"G_Gesamt", {125, 125}},
        {"G_FK", {20, 20}},
        {"G_FFK", {10, 10}},
        {"G_SD", {15, 15}},
        {"Wandabstand_max", {13.0, 13.0}},
        {"Wandabstand_min", {6.0, 6.0}},
        {"Geraeteabstand_max", {26.0, 26.0}},
        {"Geraeteabstand_min", {13.0, 13.0}},
        {"LaengeAbgasleitung_max", {6.0, 6.0}},
        {"Wandabstand_max_NK", {13.0, 13.0}},
        {"Wandabstand_min_NK", {6.0, 6.0}},
        {"Geraeteabstand_max_NK", {27.0, 27.0}},
        {"Geraeteabstand_min_NK", {13.0, 13.0}},
        {"Nennwärmebelastung", {32.0, 32.0}},
        {"Nennwärmebelastung_min", {0, 0}},
        {"Nennwärmeleistung", {28.9, 28.9}},
        {"Nennwärmeleistung_min", {0, 0}},
        {"k_Zul", {0.0032, 0.0032}},
        {"f_Zul", {51, 51}},
        {"Gasverbrauch", {3.4, 3.4}},
        {"InstallierteHeizleistung", {28.9, 28.9}},
        {"WirkungsgradWaermeAbgabe", {95.1, 95.1}},
        {"RaumheizungsNutzungsgrad", {79.3, 79.3}},
        {"StickoxidEmissionen", {45, 45}},
        {"HuellenverlustFaktor", {0, 0}},
        {"Q_Trans", {28.9, 28.9}},
        {"Wurfweite_max", {15.0, 20.0}},
        {"Wurfweite_min", {5.0, 6.0}},
        {"WandabstandVertikal_max", {13.0, 13.0}},
        {"WandabstandVertikal_min", {6.0, 6.0}},
        {"GeräteabstandVertikal_max", {26.0, 26.0}},
        {"GeräteabstandVertikal_min", {13.0, 13.0}},
        {"LaengeAbgasleitungDecke_max", {6.0, 6.0}},
        {"WandabstandHorizontal_max", {13.0, 13.0}},
        {"WandabstandHorizontal_min", {6.0, 6.0}},
        {"GeräteabstandHorizontal_max", {26.0, 26.0}},
        {"GeräteabstandHorizontal_min", {13.0, 13.0}},
        {"LaengeAbgasleitungWand_max", {6.0, 6.0}}
    }

    ''' <summary>
    ''' Maps each size to its column; a size not listed here, such as GROESSE_6, gets no column.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
     New IndexEntry(0, EGeraeteGroessen.GROESSE_3),
     New IndexEntry(1, EGeraeteGroessen.GROESSE_5)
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
            ' GetIndex gives -1 for a size outside the table, and indexing with -1 throws
            ' IndexOutOfRangeException. An unknown value name throws KeyNotFoundException. Both
            ' land in the Catch.
            nIndex = GetIndex(m_eGeraeteGroesse)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Rethrows as a plain Exception that carries only the message, e.g.
            ' Value('Wurfweite_max'), Index:'-1', Exc:... The original exception is not attached
            ' as the inner exception.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Converts the boxed value with CDbl; for GROESSE_5, Wurfweite_max reads column 1 and
        ' gives 20.0. A string entry such as Spannung "3x400" cannot be converted, and the
        ' InvalidCastException it throws is not wrapped.
        Return CDbl(Value(i_strValue))
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen) As Integer
        ' Scans the entries in order and returns the first matching column, or -1 when no entry
        ' has the size.
        For Each oIndexEntry As IndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse Then Return oIndexEntry.nIndex
        Next
        Return -1
    End Function
End Class
