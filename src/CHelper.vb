Public Class CHelper

    ''' <summary>
    ''' Translates the control, if it is an ILanguage, and every ILanguage control below it. Input
    ''' controls and unit panels translate their own children.
    ''' </summary>
    Public Shared Sub UpdateLanguage(ByVal i_oControl As Control)
        If TypeOf i_oControl Is ILanguage Then
            DirectCast(i_oControl, ILanguage).UpdateLanguage()
        End If
        If TypeOf i_oControl Is UInputBase OrElse TypeOf i_oControl Is UInputUnitBase Then
            Exit Sub
        End If
        UpdateLanguage(i_oControl.Controls)
    End Sub

    Public Shared Sub UpdateLanguage(ByVal i_oControls As Control.ControlCollection)
        For Each oControl As Control In i_oControls
            UpdateLanguage(oControl)
        Next
    End Sub

    ''' <summary>
    ''' The resource text for a non-empty TextId, else TextDef (a TextId of Nothing counts as empty).
    ''' </summary>
    Friend Shared Function GetText(ByVal i_strTextId As String, ByVal i_strTextDef As String, Optional ByVal i_eType As CFRessourcenmanager.EResourceTypes = CFRessourcenmanager.EResourceTypes.ResText) As String
        If i_strTextId <> "" Then
            Return CFRessourcenmanager.GetInstance.GetText(i_strTextId, i_eType)
        End If
        Return i_strTextDef
    End Function

End Class
