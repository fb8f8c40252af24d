''' <summary>
''' Holds the size chosen at construction for derived data classes, and defines the size values and
''' the IndexEntry record that pairs a table column with a size for their lookups.
''' </summary>
Public Class CFDataTopVentGas
    Public Enum EGeraeteGroessen
        GROESSE_3 = 0

        GROESSE_5 = 1

        GROESSE_6 = 2

        GROESSE_9 = 3
    End Enum

    Protected m_eGeraeteGroesse As EGeraeteGroessen

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen)
        m_eGeraeteGroesse = i_nGeraeteGroesse
    End Sub

    Protected Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As EGeraeteGroessen

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
        End Sub
    End Structure


End Class
