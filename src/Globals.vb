''' <summary>
''' Shared state that any code in the program can reach (two data tables, the current user id, a
''' load flag and one event handler instance), plus two helpers: rounding to a 0.05 step and finding
''' a tree node by its tag.
''' </summary>
Module Globals

    Public Spaltendaten As New System.Data.DataTable
    Public SQLStatements As New System.Data.DataTable
    Public ActUser As Integer = 1

    Public WithEvents EVH As Generic_Event_Handler = New Generic_Event_Handler
    Public OnLoad As Boolean = False

    Public Function Round5(ByVal inp As String) As String
        Dim value As Double = CDbl(inp)
        ' Doubling, rounding to one decimal and halving gives a 0.05 step, e.g. 12.37 becomes
        ' 24.74, then 24.7, then 12.35.
        value = Math.Round(value * 2, 1) / 2
        Return (value).ToString("#,##0.00")
    End Function

    Public Function FindNode(ByVal _nodeCollection As DevComponents.AdvTree.NodeCollection, ByVal SearchVal As Integer, ByVal SearchString As String) As DevComponents.AdvTree.Node
        ' Depth-first search: each node is compared before its children, so the first match in
        ' that order is returned, and Nothing is returned if no tag matches.
        For Each _node As DevComponents.AdvTree.Node In _nodeCollection
            If _node.Tag = SearchVal Then
                Return _node
            End If
            Dim k = FindNode(_node.Nodes, SearchVal, SearchString)
            If Not k Is Nothing Then
                Return k
            End If
        Next
        Return Nothing
    End Function


End Module
