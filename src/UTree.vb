''' <summary>
''' Device tree. SelectionChanged hands on the full path of the selected node ("\" between the
''' levels), which CCommon.TDeviceDescription parses.
''' </summary>
Public Class UTree
    Inherits System.Windows.Forms.TreeView
    Implements ILanguage

    Public Class SelectionChangedEventArgs
        Inherits EventArgs

        Public strNode As String

        Public Sub New(ByVal i_strNode As String)
            strNode = i_strNode
        End Sub
    End Class

    Public Event SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

    ''' <summary>
    ''' Set while CurrentNode selects a node, which then raises SelectionChanged itself.
    ''' </summary>
    Private m_bSelecting As Boolean = False

    Public Sub New()
        MyBase.New()
        PathSeparator = "\"
    End Sub

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' Full path of the selected leaf, or Nothing when no leaf is selected. Setting it selects the
    ''' node with that path and raises SelectionChanged at once; an unknown path changes nothing.
    ''' A node cleared from the tree counts as no selection (Mono keeps it as SelectedNode).
    ''' </summary>
    Public Property CurrentNode() As String
        Get
            If IsNothing(SelectedNode) OrElse SelectedNode.TreeView IsNot Me OrElse SelectedNode.Nodes.Count > 0 Then
                Return Nothing
            End If
            Return SelectedNode.FullPath
        End Get
        Set(ByVal value As String)
            Dim oNode As TreeNode = FindNode(Nodes, value)
            If IsNothing(oNode) Then
                Exit Property
            End If
            m_bSelecting = True
            Try
                SelectedNode = oNode
            Finally
                m_bSelecting = False
            End Try
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(oNode.FullPath))
        End Set
    End Property

    ''' <summary>
    ''' Text of the selected leaf ("family type"), or "" when no leaf is selected.
    ''' </summary>
    Public ReadOnly Property CurrentLeaf() As String
        Get
            If IsNothing(CurrentNode) Then
                Return ""
            End If
            Return SelectedNode.Text
        End Get
    End Property

    Private Function FindNode(ByVal i_oNodes As TreeNodeCollection, ByVal i_strPath As String) As TreeNode
        For Each oNode As TreeNode In i_oNodes
            If oNode.FullPath = i_strPath Then
                Return oNode
            End If
            Dim oFound As TreeNode = FindNode(oNode.Nodes, i_strPath)
            If Not IsNothing(oFound) Then
                Return oFound
            End If
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
        MyBase.OnAfterSelect(e)
        If Not m_bSelecting AndAlso Not IsNothing(e.Node) Then
            ' A group node is no device: it hands on "", which TDeviceDescription reads as none.
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(If(CurrentNode, "")))
        End If
    End Sub

    ''' <summary>
    ''' The designer sets DrawMode OwnerDrawAll: each node is drawn as its text, the selected one
    ''' highlighted. A node opens and closes by double-click.
    ''' </summary>
    Protected Overrides Sub OnDrawNode(ByVal e As DrawTreeNodeEventArgs)
        MyBase.OnDrawNode(e)
        If e.Bounds.IsEmpty Then Exit Sub
        Dim bSelected As Boolean = (e.State And TreeNodeStates.Selected) <> 0
        Dim oBounds As Rectangle = e.Node.Bounds
        Using oBrush As New SolidBrush(BackColor)
            e.Graphics.FillRectangle(oBrush, e.Bounds)
        End Using
        If bSelected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, oBounds)
        TextRenderer.DrawText(e.Graphics, e.Node.Text, Font, oBounds, If(bSelected, SystemColors.HighlightText, ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
    End Sub

#Region " ILanguage "
    ''' <summary>
    ''' The tree has no caption of its own; TextId and TextDef are kept for the interface only.
    ''' </summary>
    Public Property TextDef() As String = "" Implements ILanguage.TextDef
    Public Property TextId() As String = "" Implements ILanguage.TextId

    ''' <summary>
    ''' The node texts are taken again, so the paths parse in the new language.
    ''' </summary>
    Public Sub UpdateLanguage() Implements ILanguage.UpdateLanguage
        UpdateNodes(Nodes)
    End Sub

    Private Sub UpdateNodes(ByVal i_oNodes As TreeNodeCollection)
        For Each oNode As TreeNode In i_oNodes
            If TypeOf oNode Is UTreeNode Then
                DirectCast(oNode, UTreeNode).UpdateLanguage()
            End If
            UpdateNodes(oNode.Nodes)
        Next
    End Sub
#End Region

End Class
