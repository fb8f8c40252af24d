' Fixes the parameters of one RC calculation, namely device size 6, heat-recovery figure RX and
' register type C, and passes all three unchanged to CFCalculateRCBase.
Imports Milazo.RenteRa.CFDataRoofVent

'--------------------------------------------------------------------------------------------
' Class CFCalculateRC6CRX
'--------------------------------------------------------------------------------------------
Public Class CFCalculateRC6CRX
    Inherits CFCalculateRCBase


    '********************************************************************************************
    '* Private Constants
    '********************************************************************************************
#Region "Private Constants"
    Private Const GERAETE_GROESSE As EGeraeteGroessen = EGeraeteGroessen.GROESSE_6
    Private Const PWT_GROESSE As ERueckwaermzahl = ERueckwaermzahl.GROESSE_RX
    Private Const REGISTER_TYP As ERegisterTyp = ERegisterTyp.TYP_C
#End Region


    ''' <summary>
    ''' Takes no arguments. Apart from the class name, the size constant is the only thing that
    ''' differs from CFCalculateRC9CRX.
    ''' </summary>
    Public Sub New()
        MyBase.New(GERAETE_GROESSE, PWT_GROESSE, REGISTER_TYP)
    End Sub

End Class
