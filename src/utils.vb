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
    ''' Searches the nodes and their children for the node whose FullPath is path, or returns
    ''' Nothing.
    ''' </summary>
    Public Function FindNode(ByVal nodes As TreeNodeCollection, ByVal path As String) As TreeNode
        For Each Node As TreeNode In nodes
            If Node.FullPath = path Then Return Node
            Dim Found As TreeNode = FindNode(Node.Nodes, path)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

End Module
