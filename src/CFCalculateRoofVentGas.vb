''' <summary>
''' Passes a caller-supplied results dictionary and data object straight to CFCalculateResults and
''' adds two device settings with defaults.
''' </summary>
Public Class CFCalculateRoofVentGas
	Inherits CFCalculateResults

#Region " Constants "

#End Region 'Constants

#Region " Member Variables "

	''' <summary>
	''' Protected, so subclasses can replace these defaults; until they do, size is GROESSE_6 and
	''' the RW number is GROESSE_RX.
	''' </summary>
	Protected m_eGeraeteGroesse As CFDataRoofVent.EGeraeteGroessen = CFDataRoofVent.EGeraeteGroessen.GROESSE_6
	Protected m_eRWZahl As CFDataRoofVent.ERueckwaermzahl = CFDataRoofVent.ERueckwaermzahl.GROESSE_RX

#End Region 'Member Variables

#Region " Constructors / Destructors / Initializations "

	Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
		MyBase.New(i_dicResults, i_oData)

	End Sub

#End Region 'Constructors / Destructors / Initializations

End Class
