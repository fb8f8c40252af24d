Option Explicit On
Option Strict On

''' <summary>
''' Text ids of the Control, Options and Specification outputs for a unit. Those resources are
''' keyed by the unit's type code (TH, RHC, PVC, ...), the part of the Gtyp before the first "-"
''' that is a device description of the family ("TW Pro" gives TW).
''' </summary>
Public Class CFResourceTextEntries

    Public Class CResourceTextEntry
        Public arstrIdControl() As String
        Public arstrIdOptions() As String
        Public strIdSpec As String
        Public strIdSpecDE As String
        Public strIdSpecAT As String
        Public strIdSpecCH As String
    End Class

    ''' <summary>
    ''' Nothing for a Gtyp of no type of the family.
    ''' </summary>
    Public Shared Function GetEntry(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strGtyp As String) As CResourceTextEntry
        For Each oDevice As CCommon.TDeviceDescription In CCommon.DEVICES
            If oDevice.Family = i_eFamily AndAlso i_strGtyp.StartsWith(oDevice.Description & "-", StringComparison.Ordinal) Then
                Dim strId As String = oDevice.Description.Split(" "c)(0)
                Return New CResourceTextEntry With {.arstrIdControl = {strId}, .arstrIdOptions = {strId},
                    .strIdSpec = strId, .strIdSpecDE = strId, .strIdSpecAT = strId, .strIdSpecCH = strId}
            End If
        Next
        Return Nothing
    End Function

End Class
