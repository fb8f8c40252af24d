Imports System.Windows.Forms

''' <summary>
''' Answers the windows an action opens, as a user would: a file dialog gets a file name and is
''' confirmed, every other window (message boxes) is closed and its caption kept. A given answer
''' takes each window in place of that, and its caption is kept too.
''' </summary>
Friend Module Dialogs

    Friend Function Answering(Of T)(ByVal i_oAction As Func(Of T), ByVal o_lstCaptions As List(Of String), Optional ByVal i_strFile As String = Nothing, Optional ByVal i_oAnswer As Action(Of Form) = Nothing) As T
        Dim oBefore As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Using oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick,
                Sub()
                    For Each oForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) Not oBefore.Contains(f) AndAlso f.Visible AndAlso Not TypeOf f Is FMain).ToList()
                        Dim oConfirm As Button = oForm.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                        oBefore.Add(oForm)
                        If i_oAnswer IsNot Nothing Then
                            o_lstCaptions.Add(oForm.Text)
                            i_oAnswer(oForm)
                        ElseIf oConfirm Is Nothing OrElse i_strFile Is Nothing Then
                            o_lstCaptions.Add(oForm.Text)
                            oForm.Close()
                        Else
                            oForm.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = i_strFile
                            oConfirm.PerformClick()
                        End If
                    Next
                End Sub
            oTimer.Start()
            Return i_oAction()
        End Using
    End Function

End Module
