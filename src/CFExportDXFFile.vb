' Copies the DXF, STP and PDF files that belong to a device family and type out of the DXF-STP-PDF
' folder under the application directory, and audits that folder. ExportFiles asks the user for a
' target name and calls ExportFileType once per requested format. Each format has one main file
' from CFDataCommon.GetExportFile plus optional extra files from GetExportFileOptionen.
' CheckExportFiles resolves the same names for every export format without copying and records
' missing paths in a dictionary owned by the caller. CheckAllExportFiles runs that check over
' every entry of CFDataCommon.FileResources to build one text report.
Imports System.IO

Public Class CFExportDXFFile
    Public Const FILE_DIRECTORY As String = "DXF-STP-PDF"
    Public Const FILE_FILTER As String = "*.*|*.*"
    Public Const MSG_FILE_NOT_FOUND As String = "MsgErrorFileNotFound"
    Public Const MSG_ERROR_CREATE_FILE As String = "MsgErrorCreateFile"
    Public Const TITLE_MSG_ERROR_PATH As String = "TitleMsgErrorPath"

    Public Shared Function ExportFiles(ByVal i_eFamily As CCommon.EFamilies, _
                                       ByVal i_strGtyp As String, _
                                       ByVal i_bExportDXF As Boolean, _
                                       ByVal i_bExportSTP As Boolean, _
                                       ByVal i_bExportPDF As Boolean) As Boolean
        Dim oDialog As New SaveFileDialog
        oDialog.Filter = FILE_FILTER
        ' Slashes are removed from the type so the suggested name holds no path separator; for
        ' example "AB/12" becomes "AB12".
        oDialog.FileName = i_strGtyp.Replace("/", "")
        oDialog.InitialDirectory = Path.GetPathRoot(Application.StartupPath)
        Using oDialog
            With oDialog
                'save as
                If .ShowDialog() = DialogResult.Cancel Then
                    Return False
                End If
                Try
                    ' The chosen name is used as a prefix, not as a final file name: each copied
                    ' file gets "_" plus its source name appended.
                    Dim strTargetPrefix As String = .FileName
                    ExportFiles = True
                    If i_bExportDXF = True Then
                        ' And, unlike AndAlso, evaluates both sides, so every requested format is
                        ' still copied after an earlier one reported a missing file. The result
                        ' stays True only if all of them succeed.
                        ExportFiles = ExportFiles And ExportFileType(i_eFamily, i_strGtyp, CCommon.EExportFileTypes.DXF, strTargetPrefix)
                    End If
                    If i_bExportSTP = True Then
                        ExportFiles = ExportFiles And ExportFileType(i_eFamily, i_strGtyp, CCommon.EExportFileTypes.STP, strTargetPrefix)
                    End If
                    If i_bExportPDF = True Then
                        ExportFiles = ExportFiles And ExportFileType(i_eFamily, i_strGtyp, CCommon.EExportFileTypes.PDF, strTargetPrefix)
                    End If
                Catch ex As Exception
                    ' Any exception from the copies ends the remaining exports. The localized text
                    ' is used as a format string, with the exception message as its {0}.
                    MsgBox(String.Format(CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.MSG_ERROR_CREATE_FILE, CFRessourcenmanager.EResourceTypes.ResText), ex.Message), _
                           MsgBoxStyle.Critical, _
                           CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.TITLE_MSG_ERROR_PATH, CFRessourcenmanager.EResourceTypes.ResText))
                    Return False
                End Try
            End With
        End Using
    End Function

    ''' <summary>
    ''' Copies the main file and every optional file of one format to the target prefix, overwriting
    ''' existing files. A missing source file shows a warning and makes the result False, but the
    ''' remaining copies still run. Empty names are skipped silently. Errors from File.Copy are not
    ''' caught here and propagate to ExportFiles.
    ''' </summary>
    Private Shared Function ExportFileType(ByVal i_eFamily As CCommon.EFamilies, _
                                           ByVal i_strGtyp As String, _
                                           ByVal i_eExportFileType As CCommon.EExportFileTypes, _
                                           ByVal i_strTargetPrefix As String) As Boolean
        ExportFileType = True
        Dim bRet As Boolean = True
        Dim bOverAll As Boolean = True
        Dim strDirectory As String = Path.Combine(Application.StartupPath, FILE_DIRECTORY)
        Dim strFile As String = CFDataCommon.GetExportFile(i_eFamily, i_strGtyp, i_eExportFileType)
        Dim astrFiles As String() = CFDataCommon.GetExportFileOptionen(i_eFamily, i_strGtyp, i_eExportFileType)
        If strFile.Length > 0 Then
            Dim strFrom As String = Path.Combine(strDirectory, strFile)
            ' For prefix "C:\out\AB12" and file "AB12.dxf" the target is "C:\out\AB12_AB12.dxf".
            Dim strTo As String = String.Format("{0}_{1}", i_strTargetPrefix, strFile)
            If File.Exists(strFrom) = True Then
                File.Copy(strFrom, strTo, True)
            Else
                bOverAll = False
                MessageBox.Show(String.Format(CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.MSG_FILE_NOT_FOUND, CFRessourcenmanager.EResourceTypes.ResText), strFrom), _
                                CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.TITLE_MSG_ERROR_PATH, CFRessourcenmanager.EResourceTypes.ResText), _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        For Each strFileItem As String In astrFiles
            If strFileItem.Length > 0 Then
                Dim strFrom As String = Path.Combine(strDirectory, strFileItem)
                Dim strTo As String = String.Format("{0}_{1}", i_strTargetPrefix, strFileItem)
                If File.Exists(strFrom) = True Then
                    File.Copy(strFrom, strTo, True)
                Else
                    bOverAll = False
                    MessageBox.Show(String.Format(CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.MSG_FILE_NOT_FOUND, CFRessourcenmanager.EResourceTypes.ResText), strFrom), _
                                    CFRessourcenmanager.GetInstance.GetText(CFExportDXFFile.TITLE_MSG_ERROR_PATH, CFRessourcenmanager.EResourceTypes.ResText), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Next
        Return bOverAll
    End Function

    ''' <summary>
    ''' Builds a report with one line per expected file: "ok:" when it exists, "??:" when it is
    ''' missing, and "!!:&lt;empty&gt;" when no name is configured. The dictionary is passed in and
    ''' kept across calls, so missing paths accumulate over several types. The ContainsKey check
    ''' keeps Add from throwing when two types name the same file.
    ''' </summary>
    Public Shared Function CheckExportFiles(ByVal i_eFamily As CCommon.EFamilies, _
                                            ByVal i_strGtyp As String, _
                                            ByRef io_dicMissingFiles As Dictionary(Of String, String)) As String
        Dim bRet As Boolean = True
        Dim strRet As String = ""
        Dim strDirectory As String = Path.Combine(Application.StartupPath, FILE_DIRECTORY)
        ' Walks every value of EExportFileTypes, not only the formats a user chose to export, so a
        ' format added to the enum is checked as well.
        For Each eExportFileType As CCommon.EExportFileTypes In System.Enum.GetValues(GetType(CCommon.EExportFileTypes))
            Dim strFile As String = CFDataCommon.GetExportFile(i_eFamily, i_strGtyp, eExportFileType)
            Dim astrFiles As String() = CFDataCommon.GetExportFileOptionen(i_eFamily, i_strGtyp, eExportFileType)
            If strFile.Length > 0 Then
                Dim strFilePath As String = Path.Combine(strDirectory, strFile)
                If File.Exists(strFilePath) = True Then
                    strRet = String.Format("{0}ok:{1}{2}", strRet, strFilePath, vbCrLf)
                Else
                    strRet = String.Format("{0}??:{1}{2}", strRet, strFilePath, vbCrLf)
                    If io_dicMissingFiles.ContainsKey(strFilePath) = False Then
                        io_dicMissingFiles.Add(strFilePath, "not found")
                    End If
                End If
            Else
                strRet = String.Format("{0}!!:{1}{2}", strRet, "<empty>", vbCrLf)
            End If
            For Each strFileItem As String In astrFiles
                ' The path is combined before the length check, but for an empty name only the
                ' "!!" line is written.
                Dim strFilePath As String = Path.Combine(strDirectory, strFileItem)
                If strFileItem.Length > 0 Then
                    If File.Exists(strFilePath) = True Then
                        strRet = String.Format("{0}ok:{1}{2}", strRet, strFilePath, vbCrLf)
                    Else
                        strRet = String.Format("{0}??:{1}{2}", strRet, strFilePath, vbCrLf)
                        If io_dicMissingFiles.ContainsKey(strFilePath) = False Then
                            io_dicMissingFiles.Add(strFilePath, "not found")
                        End If
                    End If
                Else
                    strRet = String.Format("{0}!!:{1}{2}", strRet, "<empty>", vbCrLf)
                End If
            Next
        Next
        Return strRet
    End Function

    ''' <summary>
    ''' Produces the full validation report: for each resource entry a "Validate family - type"
    ''' heading, then the CheckExportFiles lines and a blank line, and at the end summaries of
    ''' missing files and images. Both dictionaries live for the whole run, so a file shared by
    ''' several types appears once in the summary.
    ''' </summary>
    Public Shared Function CheckAllExportFiles() As String
        Dim strRet As String = ""
        Dim dicMissingFiles As New Dictionary(Of String, String)
        Dim dicMissingImages As New Dictionary(Of String, String)
        For Each oFile As CFDataCommon.CDataCommonEntry In CFDataCommon.FileResources
            strRet = String.Format("{0}Validate {1} - {2}{3}", strRet, oFile.eFamily, oFile.strTyp, vbCrLf)
            Dim strItem As String = CFExportDXFFile.CheckExportFiles(oFile.eFamily, oFile.strTyp, dicMissingFiles)
            strRet = String.Format("{0}{1}{2}", strRet, strItem, vbCrLf)
            Try
                ' An image counts as missing whether the resource manager returns Nothing or
                ' throws. The exception is swallowed so that one bad image name does not end the
                ' report.
                Dim oImg As Image = CFRessourcenmanager.GetInstance.Image(oFile.strImage)
                If IsNothing(oImg) = True Then
                    ' Indexer assignment is used instead of Add, so a type that appears in several
                    ' entries keeps only its last missing image name and never throws on a
                    ' duplicate key.
                    dicMissingImages(oFile.strTyp) = oFile.strImage
                End If
            Catch ex As Exception
                dicMissingImages(oFile.strTyp) = oFile.strImage
            End Try
        Next
        If dicMissingFiles.Count > 0 Then
            strRet = String.Format("{0}{1}Missing files summary:{1}", strRet, vbCrLf)
            For Each strKey As String In dicMissingFiles.Keys
                strRet = String.Format("{0}{1}{2}", strRet, strKey, vbCrLf)
            Next
        End If
        If dicMissingImages.Count > 0 Then
            strRet = String.Format("{0}{1}Missing Images summary:{1}", strRet, vbCrLf)
            For Each strKey As String In dicMissingImages.Keys
                strRet = String.Format("{0}{1} - {2}{3}", strRet, strKey, dicMissingImages.Item(strKey), vbCrLf)
            Next
        End If

        Return strRet
    End Function

End Class
