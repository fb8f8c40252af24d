Option Explicit On

Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Reads and writes a project file: the inputs (CDictObject, "Device" included) and the project
''' data in one XML document.
''' </summary>
Public Class CFInOut

    ''' <summary>
    ''' Root element of the project file.
    ''' </summary>
    <XmlRoot("Project")> _
    Public Class CProjectFile
        Public Input As CDictObject
        Public ProjectData As CFProjectData
    End Class

    Private m_oFacInputData As CFInput
    Private m_oFacProjectData As CFProjectData


    Public Sub New()
        m_oFacInputData = New CFInput
        m_oFacProjectData = New CFProjectData
    End Sub


    Public Property FacInputData() As CFInput
        Get
            Return m_oFacInputData
        End Get
        Set(ByVal value As CFInput)
            m_oFacInputData = value
        End Set
    End Property

    Public Property FacProjectData() As CFProjectData
        Get
            Return m_oFacProjectData
        End Get
        Set(ByVal value As CFProjectData)
            m_oFacProjectData = value
        End Set
    End Property


    ''' <summary>
    ''' Writes inputs and project data to i_strFile. Any failure gives False.
    ''' </summary>
    Public Function Save(ByVal i_strFile As String) As Boolean
        Dim oFile As New CProjectFile
        oFile.Input = m_oFacInputData.Input
        oFile.ProjectData = m_oFacProjectData

        Try
            Using oWriter As New StreamWriter(i_strFile)
                Dim oSerializer As New XmlSerializer(GetType(CProjectFile))
                oSerializer.Serialize(oWriter, oFile)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads a file written by Save. A file that cannot be read, or that lacks the inputs or
    ''' the project data, gives False and leaves both properties as they were.
    ''' </summary>
    Public Function Load(ByVal i_strFile As String) As Boolean
        Dim oFile As CProjectFile

        Try
            Using oReader As New StreamReader(i_strFile)
                Dim oSerializer As New XmlSerializer(GetType(CProjectFile))
                oFile = CType(oSerializer.Deserialize(oReader), CProjectFile)
            End Using
        Catch ex As Exception
            Return False
        End Try

        If IsNothing(oFile.Input) OrElse IsNothing(oFile.ProjectData) Then
            Return False
        End If

        m_oFacInputData = New CFInput(oFile.Input)
        m_oFacProjectData = oFile.ProjectData
        Return True
    End Function

End Class
