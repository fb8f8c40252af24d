' Renders a CFProjectData object as four titled blocks in a rich text box: project details, then
' the Kunde, Bauherr and Planer addresses, each followed by a blank line. A tab stop is picked per
' UI language from a shared table before any text is appended. This lets templates that contain
' the literal sequence \t line their values up. The IOutput FillData that takes a calculation
' result writes nothing and returns False; only the CFProjectData overload fills the box.
Option Explicit On
Option Strict On
Option Infer Off

Public Class CFOutputProjectData
    Inherits CFRichTextBoxBase
    Implements IOutput

    ''' <summary>
    ''' Tab stops in pixels, keyed by language shortcut. Only "DEFAULT" is present, with one stop at
    ''' 150, so every language falls back to it.
    ''' </summary>
    Private Shared m_dicTabs As New Dictionary(Of String, Integer()) From {
        {"DEFAULT", New Integer() {150}}
     }
    ''' <summary>
    ''' Returns the array held in the shared table itself. SetTabs keeps that same reference, since
    ''' arrays are reference types.
    ''' </summary>
    Private Shared Function GetTabs() As Integer()
        If m_dicTabs.ContainsKey(CFRessourcenmanager.GetInstance().GetLanguageAsShortCut()) Then
            Return m_dicTabs(CFRessourcenmanager.GetInstance().GetLanguageAsShortCut())
        Else
            Return m_dicTabs("DEFAULT")
        End If
    End Function

    Public Sub New(ByVal i_nTabIndex As Integer, ByVal io_rtbText As RichTextBox)
        MyBase.New(i_nTabIndex, io_rtbText, CFRessourcenmanager.EResourceTypes.ResOutputProjectData)
    End Sub

#Region "IOutput Members"

    Public Overrides ReadOnly Property TabIndex() As Integer Implements IOutput.TabIndex
        Get
            Return MyBase.TabIndex
        End Get
    End Property
    Public ReadOnly Property RtbType() As ERtbType Implements IOutput.RtbType
        Get
            Return ERtbType.Text
        End Get
    End Property
    Public Overrides ReadOnly Property RtbTextBox() As System.Windows.Forms.RichTextBox Implements IOutput.RtbTextBox
        Get
            Return MyBase.RtbTextBox
        End Get
    End Property
    Public Overrides ReadOnly Property RtbImage() As System.Drawing.Image Implements IOutput.RtbImage
        Get
            Return MyBase.RtbImage
        End Get
    End Property

    Public Sub ClearData() Implements IOutput.ClearData
        Me.Clear()
    End Sub

    Public Function FillData(ByVal i_oResult As CFCalculate.TResult, ByVal i_eSubLanguage As CFRessourcenmanager.ESubLanguage) As Boolean Implements IOutput.FillData
        Return False
    End Function

    ''' <summary>
    ''' SetTabs must run before any text is added, because AddText applies the stored tab stops on
    ''' every append. Values are inserted by position and formatted with EFormat.N: the ProjektDaten
    ''' template takes Name at {0}, Nummer at {1}, Datum at {2} and Information at {3}.
    ''' </summary>
    Public Function FillData(ByVal i_oProjectData As CFProjectData, ByVal i_eLanguage As CFRessourcenmanager.ESubLanguage) As Boolean
        SetTabs(GetTabs())
        'Proejctdaten
        AddIdText("ProjektTitel", EFont.Bold, EColor.Normal, True)        'add text
        AddIdTextWithValues("ProjektDaten", CFormatHelper.EFormat.N, i_oProjectData.ProjektInfo.Name, i_oProjectData.ProjektInfo.Nummer, i_oProjectData.ProjektInfo.Datum, i_oProjectData.ProjektInfo.Information)
        AddText("", EFont.Normal, EColor.Normal, True)

        'Kunde
        AddIdText("ProjektTitelAdresse", EFont.Bold, EColor.Normal, True)        'add text
        ' The three address blocks share the one "ProjektAdresse" template with nine placeholders.
        ' These are filled in the order Firma, Ansprechpartner, Strasse, PLZ, Ort, Land, Telefon,
        ' Fax, Email, so only the bold title above each block differs.
        AddIdTextWithValues("ProjektAdresse", CFormatHelper.EFormat.N, i_oProjectData.Kunde.Firma, i_oProjectData.Kunde.Ansprechpartner, i_oProjectData.Kunde.Strasse, i_oProjectData.Kunde.PLZ, i_oProjectData.Kunde.Ort, i_oProjectData.Kunde.Land, i_oProjectData.Kunde.Telefon, i_oProjectData.Kunde.Fax, i_oProjectData.Kunde.Email)
        AddText("", EFont.Normal, EColor.Normal, True)

        'Bauherr
        AddIdText("ProjektTitelBauherr", EFont.Bold, EColor.Normal, True)        'add text
        AddIdTextWithValues("ProjektAdresse", CFormatHelper.EFormat.N, i_oProjectData.Bauherr.Firma, i_oProjectData.Bauherr.Ansprechpartner, i_oProjectData.Bauherr.Strasse, i_oProjectData.Bauherr.PLZ, i_oProjectData.Bauherr.Ort, i_oProjectData.Bauherr.Land, i_oProjectData.Bauherr.Telefon, i_oProjectData.Bauherr.Fax, i_oProjectData.Bauherr.Email)
        AddText("", EFont.Normal, EColor.Normal, True)

        'Planer
        AddIdText("ProjektTitelPlaner", EFont.Bold, EColor.Normal, True)        'add text
        AddIdTextWithValues("ProjektAdresse", CFormatHelper.EFormat.N, i_oProjectData.Planer.Firma, i_oProjectData.Planer.Ansprechpartner, i_oProjectData.Planer.Strasse, i_oProjectData.Planer.PLZ, i_oProjectData.Planer.Ort, i_oProjectData.Planer.Land, i_oProjectData.Planer.Telefon, i_oProjectData.Planer.Fax, i_oProjectData.Planer.Email)
        AddText("", EFont.Normal, EColor.Normal, True)

        Return True
    End Function

    Public Overrides Sub LockUpdates() Implements IOutput.LockUpdates
        MyBase.LockUpdates()
    End Sub

    Public Overrides Sub UnlockUpdates() Implements IOutput.UnlockUpdates
        MyBase.UnlockUpdates()
    End Sub

#End Region
End Class
