''' <summary>
''' Tab control whose pages can be hidden and shown again: Item(page) = False takes the page out,
''' True puts it back at its place in the designer order.
''' </summary>
Public Class UTabControl
    Inherits System.Windows.Forms.TabControl

    ''' <summary>
    ''' All pages in designer order, taken when a page is first hidden or shown.
    ''' </summary>
    Private m_oPages As List(Of TabPage) = Nothing

    Default Public Property Item(ByVal i_oPage As TabPage) As Boolean
        Get
            Return TabPages.Contains(i_oPage)
        End Get
        Set(ByVal value As Boolean)
            If IsNothing(m_oPages) Then
                m_oPages = TabPages.Cast(Of TabPage)().ToList()
            End If
            If value = TabPages.Contains(i_oPage) Then
                Exit Property
            End If
            If value Then
                ' The page goes behind the shown pages that stand before it in designer order.
                Dim nIndex As Integer = 0
                For Each oPage As TabPage In m_oPages
                    If oPage Is i_oPage Then Exit For
                    If TabPages.Contains(oPage) Then nIndex += 1
                Next
                TabPages.Insert(nIndex, i_oPage)
                ' A hidden page missed any language change meanwhile.
                CHelper.UpdateLanguage(i_oPage)
            Else
                TabPages.Remove(i_oPage)
            End If
            ' Mono shows no page after the selected one is taken out or another put at its index.
            For Each oPage As TabPage In TabPages
                DirectCast(oPage, Control).Visible = oPage Is SelectedTab
            Next
        End Set
    End Property

End Class
