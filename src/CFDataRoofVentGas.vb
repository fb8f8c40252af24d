' Holds the device size and ERueckwaermzahl that CFDataKG and CFDataRG set once through this
' constructor. It also defines IndexEntry, which those classes use to map that pair to a column of
' their value tables.
Option Explicit On
Option Strict On
Option Infer Off
Public Class CFDataRoofVentGas
#Region "Attribute"
    Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
    Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl
#End Region

#Region "Konstruktoren"

    Public Sub New(ByVal i_nGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_nRWZahl As CFDataRoofVent.ERueckwaermzahl)

        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eRWZahl = i_nRWZahl

    End Sub
#End Region

#Region "intern - verwendete Strukturen"
    ''' <summary>
    ''' Derived classes fill their shared index arrays with these. nIndex must be a valid position
    ''' in every value array of the class that uses the entry.
    ''' </summary>
    Protected Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen
        Public eRWZahl As CFDataRoofVent.ERueckwaermzahl

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen, ByVal i_eRWZahl As CFDataRoofVent.ERueckwaermzahl)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRWZahl = i_eRWZahl
        End Sub
    End Structure

#End Region

End Class
