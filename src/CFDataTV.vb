''' <summary>
''' Serves fixed technical data for one TV unit, chosen by its own size enumeration and by fan
''' speed. It keeps a separate size field and IndexEntry structure because both selectors differ
''' from the base types: the base constructor always receives GROESSE_6 and TYP_A, while the real TV
''' size is stored here. Index2 sets the fan speed, GetIndex maps size and speed to a column, and
''' Value returns that column's entry for a key. The fan speed should therefore be set through
''' Index2 before reading values that depend on speed.
''' </summary>
Public Class CFDataTV
    Inherits CFDataTopVent
    Implements IData

    Public Const NIM As Double = Double.NaN     ' Not In Mode
    Public Const FEHLT As Double = 0            ' Werte noch nicht verfügbar

    ''' <summary>
    ''' Holds the TV size. GetIndex is called with this field, not with the size passed to the base
    ''' class.
    ''' </summary>
    Protected m_eGeraeteGroesse As ETV_GeraeteGroessen

    ''' <summary>
    ''' Pairs a table column with a size and a fan speed; a row is chosen only when both match.
    ''' </summary>
    Protected Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As ETV_GeraeteGroessen
        Public eFanSpeed As CCommon.EFanSpeed

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As ETV_GeraeteGroessen, ByVal i_eFanSpeed As CCommon.EFanSpeed)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eFanSpeed = i_eFanSpeed
        End Sub
    End Structure

    ''' <summary>
    ''' Each size fills three neighbouring columns in the order Speed3, Speed2, Speed1. Per-size
    ''' figures such as V_Nenn repeat across those columns, while V_Input and Pel_Ventilator change
    ''' with speed. For example, TV_4 at Speed2 is column 4, which gives V_Input 3600 and
    ''' Pel_Ventilator 0.1.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From
         {
        {"Gtyp", New Object() {"TV-2", "TV-2", "TV-2", "TV-4", "TV-4", "TV-4", "TV-5", "TV-5", "TV-5"}},
        {"V_Nenn", New Object() {2100, 2100, 2100, 4850, 4850, 4850, 5700, 5700, 5700}},
        {"V_Input", New Object() {2100, 1650, 1100, 4850, 3600, 2400, 5700, 4100, 3000}},
        {"V_min", New Object() {1100, 1100, 1100, 2400, 2400, 2400, 3000, 3000, 3000}},
        {"Pel_Ventilator", New Object() {0.1, 0.05, 0.01, 0.25, 0.1, 0.03, 0.37, 0.14, 0.05}},
        {"Lp_ZUL_Nom", New Object() {50, 45, 36, 54, 48, 39, 56, 49, 42}},
        {"Anschlussleistung", New Object() {0.1, 0.1, 0.1, 0.25, 0.25, 0.25, 0.37, 0.37, 0.37}},
        {"Stromaufnahme", New Object() {0.5, 0.5, 0.5, 1.3, 1.3, 1.3, 1.7, 1.7, 1.7}},
        {"Spannung", New Object() {"230", "230", "230", "230", "230", "230", "230", "230", "230"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"Gewicht", New Object() {16, 16, 16, 23, 23, 23, 24, 24, 24}},
        {"Wasserinhalt_Register", New Object() {1.1, 1.1, 1.1, 2.2, 2.2, 2.2, 3.1, 3.1, 3.1}},
        {"Max_Wurfweite_hor", New Object() {14, 14, 14, 22, 22, 22, 25, 25, 25}},
        {"Wandabstand_max", New Object() {4, 4, 4, 6, 6, 6, 6, 6, 6}},
        {"Wandabstand_min", New Object() {2, 2, 2, 3, 3, 3, 3, 3, 3}},
        {"Geraeteabstand_max", New Object() {7, 7, 7, 12, 12, 12, 12, 12, 12}},
        {"Geraeteabstand_min", New Object() {3, 3, 3, 6, 6, 6, 6, 6, 6}},
        {"Pel_Steuerung", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
        {"Max_Ausblashoehe", New Object() {5.5, 5.5, 5.5, 5.5, 5.5, 5.5, 5.5, 5.5, 5.5}}
    }

    Private Shared oIndexEntries() As IndexEntry = {
     New IndexEntry(0, ETV_GeraeteGroessen.TV_2, CCommon.EFanSpeed.Speed3),
     New IndexEntry(1, ETV_GeraeteGroessen.TV_2, CCommon.EFanSpeed.Speed2),
     New IndexEntry(2, ETV_GeraeteGroessen.TV_2, CCommon.EFanSpeed.Speed1),
     New IndexEntry(3, ETV_GeraeteGroessen.TV_4, CCommon.EFanSpeed.Speed3),
     New IndexEntry(4, ETV_GeraeteGroessen.TV_4, CCommon.EFanSpeed.Speed2),
     New IndexEntry(5, ETV_GeraeteGroessen.TV_4, CCommon.EFanSpeed.Speed1),
     New IndexEntry(6, ETV_GeraeteGroessen.TV_5, CCommon.EFanSpeed.Speed3),
     New IndexEntry(7, ETV_GeraeteGroessen.TV_5, CCommon.EFanSpeed.Speed2),
     New IndexEntry(8, ETV_GeraeteGroessen.TV_5, CCommon.EFanSpeed.Speed1)
    }


    Public Sub New(ByVal i_nGeraeteGroesse As ETV_GeraeteGroessen)
        MyBase.New(EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A)

        m_eGeraeteGroesse = i_nGeraeteGroesse
    End Sub

    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return m_eFanSpeed
        End Get
        Set(ByVal value As Integer)
            ' Stores the integer in m_eFanSpeed; a value that matches no Speed entry makes later
            ' Value calls fail with index -1.
            m_eFanSpeed = value
        End Set
    End Property

    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            ' Uses the fan speed current at call time, so the same key reads a different column
            ' after Index2 changes.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eFanSpeed)

            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Numeric entries convert to Double, and so do numeric strings such as the Spannung value
        ' 230; Gtyp names such as TV-2 throw InvalidCastException.
        Return Value(i_strValue)
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As ETV_GeraeteGroessen, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oIndexEntry As IndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eFanSpeed = i_eFanSpeed Then
                Return oIndexEntry.nIndex
            End If
        Next
        Return -1
    End Function
End Class
