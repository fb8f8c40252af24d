''' <summary>
''' Serves fixed technical data for one TG unit that is selected only by size, from a shared table
''' with one column per supported size. The constructor stores the size in the base class, GetIndex
''' maps that size to a column through oIndexEntries, and Value returns that column's entry under
''' the requested key. ValueDbl converts the same entry to Double. Index2 does nothing, because
''' these units have no second selector.
''' </summary>
Public Class CFDataTG
    Inherits CFDataTopVentGas
    Implements IData

    ''' <summary>
    ''' Column 0 is GROESSE_6 and column 1 is GROESSE_9, so V_Nenn gives 7000 or 11000. GetIndex
    ''' only ever returns 0, 1 or -1, so the extra entries under HuellenverlustFaktor are never
    ''' returned.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From
    {
        {"Gtyp", New Object() {"TG-6F", "TG-9H"}},
        {"V_Nenn", New Object() {7000, 11000}},
        {"V_min", New Object() {5000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.628}},
        {"Pel_nominal", New Object() {0.613, 0.813}},
        {"Pel_min", New Object() {0.337, 0.548}},
        {"k_Pel_min", New Object() {3.9, 7.8}},
        {"k_Pel_Nenn", New Object() {5.0, 6.2}},
        {"Pel_standby", New Object() {0.034, 0.034}},
        {"Stromaufnahme", New Object() {2.3, 3.4}},
        {"Spannung", New Object() {"3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {644, 1232}},
        {"BeaufschlagteFlaeche_Nom_NK", New Object() {731, 1583}},
        {"k_FL", New Object() {0.1076, 0.1428}},
        {"f_FL", New Object() {-109, -339}},
        {"Pel_reg", New Object() {0.104, 0.104}},
        {"dp_ZUL_Max_Optionen", New Object() {71, 142}},
        {"dp_Filterung_FK", New Object() {45, 45}},
        {"dp_Filterung_FFK", New Object() {25, 25}},
        {"dp_SD", New Object() {10, 10}},
        {"Lp_ZUL_Nom", New Object() {50, 54}},
        {"Lf_Filter", New Object() {1, 1}},
        {"ED_SD", New Object() {3, 3}},
        {"kp_ZUL", New Object() {0.0872, 0.0612}},
        {"G_Gesamt", New Object() {125, 170}},
        {"G_FK", New Object() {20, 24}},
        {"G_FFK", New Object() {10, 12.5}},
        {"G_SD", New Object() {15, 20}},
        {"Wandabstand_max", New Object() {13.0, 18.0}},
        {"Wandabstand_min", New Object() {6.0, 8.0}},
        {"Geraeteabstand_max", New Object() {26.0, 36.0}},
        {"Geraeteabstand_min", New Object() {13.0, 16.0}},
        {"LaengeAbgasleitung_max", New Object() {6.0, 8.0}},
        {"Wandabstand_max_NK", New Object() {13.0, 20.0}},
        {"Wandabstand_min_NK", New Object() {6.0, 8.0}},
        {"Geraeteabstand_max_NK", New Object() {27.0, 40.0}},
        {"Geraeteabstand_min_NK", New Object() {13.0, 16.0}},
        {"Nennwärmebelastung", New Object() {32.0, 66.0}},
        {"Nennwärmebelastung_min", New Object() {0, 0}},
        {"Nennwärmeleistung", New Object() {28.9, 61.2}},
        {"Nennwärmeleistung_min", New Object() {0, 0}},
        {"k_Zul", New Object() {0.0032, 0.0029}},
        {"f_Zul", New Object() {51, 64}},
        {"Gasverbrauch", New Object() {3.4, 7.0}},
        {"InstallierteHeizleistung", New Object() {28.9, 61.2}},
        {"WirkungsgradWaermeAbgabe", New Object() {95.1, 94.0}},
        {"RaumheizungsNutzungsgrad", New Object() {79.3, 79.4}},
        {"StickoxidEmissionen", New Object() {45, 45}},
        {"HuellenverlustFaktor", New Object() {0, 0, 0, 0, 0, 0}},
        {"Q_Trans", New Object() {28.9, 61.2}}
    }

    ''' <summary>
    ''' GROESSE_3 and GROESSE_5 have no row here, so a unit built with either size fails on every
    ''' Value call.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
     New IndexEntry(0, EGeraeteGroessen.GROESSE_6),
     New IndexEntry(1, EGeraeteGroessen.GROESSE_9)
    }

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen)
        MyBase.New(i_nGeraeteGroesse)
    End Sub

    ''' <summary>
    ''' Always reports -1 and discards any value assigned to it, so callers cannot use it to vary TG
    ''' lookups.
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
            nIndex = GetIndex(m_eGeraeteGroesse)

            ' An index of -1 or an unknown key throws here, and the Catch rethrows with the key
            ' and index in the message.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    ''' <summary>
    ''' Numeric entries convert to Double; text such as the Gtyp names or 3x400 under Spannung
    ''' throws InvalidCastException.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return Value(i_strValue)
    End Function

    ''' <summary>
    ''' Returns the nIndex of the first row whose size matches, or -1 when no row does.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen) As Integer
        For Each oIndexEntry As IndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse Then
                Return oIndexEntry.nIndex
            End If
        Next
        Return -1
    End Function
End Class
