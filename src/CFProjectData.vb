Option Explicit On

''' <summary>
''' Project data of one project file: the project itself and the addresses of the customer, the
''' owner and the planner. All texts start empty, and no part is Nothing after New.
''' </summary>
<Serializable()> _
Public Class CFProjectData

    <Serializable()> _
    Public Class CProjektInfo
        Public Name As String = ""
        Public Nummer As String = ""
        Public Datum As String = ""
        Public Information As String = ""
    End Class

    ''' <summary>
    ''' The field order is the order of the nine values of the "ProjektAdresse" output text.
    ''' </summary>
    <Serializable()> _
    Public Class CAdresse
        Public Firma As String = ""
        Public Ansprechpartner As String = ""
        Public Strasse As String = ""
        Public PLZ As String = ""
        Public Ort As String = ""
        Public Land As String = ""
        Public Telefon As String = ""
        Public Fax As String = ""
        Public Email As String = ""
    End Class

    Public ProjektInfo As New CProjektInfo
    Public Kunde As New CAdresse
    Public Bauherr As New CAdresse
    Public Planer As New CAdresse

End Class
