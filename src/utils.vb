Module utils

    ''' <summary>
    ''' Upper-case hex of value, left-padded with fill to width: FormHEX("0", 4, 300) gives "012C".
    ''' </summary>
    Public Function FormHEX(ByVal fill As String, ByVal width As Integer, ByVal value As Object) As String
        Dim Text As String = Hex(CLng(value))
        Do While Len(Text) < width
            Text = fill & Text
        Loop
        Return Text
    End Function

    ''' <summary>
    ''' Searches the nodes and their children for a node whose FullPath is path, or returns
    ''' Nothing. Of several such nodes it returns the one after the tree's selected node,
    ''' wrapping round to the first, so that repeated calls reach each of them.
    ''' </summary>
    Public Function FindNode(ByVal nodes As TreeNodeCollection, ByVal path As String) As TreeNode
        Dim Found As New List(Of TreeNode)
        CollectNodes(nodes, path, Found)
        If Found.Count = 0 Then Return Nothing
        Return Found((Found.IndexOf(Found(0).TreeView.SelectedNode) + 1) Mod Found.Count)
    End Function

    Private Sub CollectNodes(ByVal nodes As TreeNodeCollection, ByVal path As String, ByVal found As List(Of TreeNode))
        For Each Node As TreeNode In nodes
            If Node.FullPath = path Then found.Add(Node)
            CollectNodes(Node.Nodes, path, found)
        Next
    End Sub

End Module
