''' <summary>
''' Supplies fixed technical data for one unit size, looked up by key name at the currently selected
''' fan speed. Each array in dicValues holds one value per index, and oIndexEntries maps a size and
''' fan speed pair to that index. Value resolves the index through GetIndex and reads that array
''' slot, and ValueDbl converts the result to a Double. Set Index2 before reading when speed 2 is
''' wanted, because speed 1 is the default.
''' </summary>
Public Class CFDataAdiaVent
    Implements IData

#Region "Member"
    ''' <summary>
    ''' Each array has one slot per row of oIndexEntries: slot 0 is size 6 at speed 1 and slot 1 is
    ''' size 6 at speed 2. Adding a size or speed needs a new row there and a longer array here for
    ''' every key.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object())() From {
            {"Gtyp", New Object(1) {"ADV-6", "ADV-6"}},
            {"Vnenn", New Object(1) {6080, 6080}},
            {"Gabstandmin", New Object(1) {4.0, 4.0}},
            {"Wabstandmin", New Object(1) {1.0, 1.0}},
            {"Qelektrisch", New Object(1) {2.35, 2.35}},
            {"Strom", New Object(1) {4.45, 4.45}},
            {"Wasserverbrauch", New Object(1) {30.0, 30.0}},
            {"Schall", New Object(1) {58.0, 58.0}},
            {"Bauhoehemin", New Object(1) {3.0, 3.0}},
            {"Gewicht", New Object(1) {520.0, 520.0}},
            {"Spannung", New Object(1) {"3x400", "3x400"}},
            {"Spannungsfrequenz", New Object(1) {50, 50}},
            {"SteigungAK", New Object(1) {0.004962496, 0.004962496}},
            {"DruckAK", New Object(1) {15.08598784, 15.08598784}},
            {"FormelgliedVK1", New Object(1) {-0.0000174, -0.0000174}},
            {"FormelgliedVK2", New Object(1) {-0.009, -0.009}},
            {"FormelgliedVK3", New Object(1) {662.0, 662.0}}
        }
#End Region

    Public Enum EGeraeteGroessen
        GROESSE_6 = 0
    End Enum

#Region "Property"
    Protected m_eGeraeteGroesse As EGeraeteGroessen
    Protected m_eFanSpeed As CCommon.EFanSpeed = CCommon.EFanSpeed.Speed1
#End Region

    Protected Structure IndexEntry
        Dim nIndex As Integer
        Dim eGeraeteGroesse As EGeraeteGroessen
        Dim eFanSpeed As CCommon.EFanSpeed
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eFanSpeed As CCommon.EFanSpeed)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eFanSpeed = i_eFanSpeed
        End Sub
    End Structure

    Private Shared oIndexEntries() As IndexEntry = New IndexEntry() _
            {New IndexEntry(0, EGeraeteGroessen.GROESSE_6, CCommon.EFanSpeed.Speed1), New IndexEntry(1, EGeraeteGroessen.GROESSE_6, CCommon.EFanSpeed.Speed2)}
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen)
        m_eGeraeteGroesse = i_nGeraeteGroesse
    End Sub

    ''' <summary>
    ''' The fan speed is exposed as its integer enum value. Setting an integer that matches no row
    ''' makes GetIndex return -1 on the next read.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return CInt(m_eFanSpeed)
        End Get
        Set(ByVal value As Integer)
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set
    End Property

    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            nIndex = GetIndex(m_eGeraeteGroesse, m_eFanSpeed)
            ' Any failure here is rethrown with the key and index in the message, for example
            ' "Value('Foo'), Index:'0', Exc:...". Failures include an unknown key name and the -1
            ' index from an unmatched size and speed.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' CDbl accepts the integer entries such as Vnenn. String entries convert only if they
        ' parse as numbers, so "3x400" or "ADV-6" throws.
        Return CDbl(Value(i_strValue))
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        For Each oIndexEntry As IndexEntry In oIndexEntries
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIndexEntry.eFanSpeed = i_eFanSpeed Then
                Return oIndexEntry.nIndex
            End If
        Next

        Return -1
    End Function

End Class
