' Stand-in for DevComponents AdvTree control (not available here): a WinForms TreeView whose Nodes and
' SelectedNode are AdvTree Nodes; AfterNodeSelect follows TreeView.AfterSelect; a right click selects the
' node under the mouse before the context menu opens.
Namespace DevComponents.AdvTree

    Public Class AdvTree
        Inherits TreeView

        Private ReadOnly _nodes As NodeCollection

        Public Event AfterNodeSelect(sender As Object, e As AdvTreeNodeEventArgs)

        Public Sub New()
            _nodes = New NodeCollection(MyBase.Nodes)
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                Return _nodes
            End Get
        End Property

        Public Shadows Property SelectedNode As Node
            Get
                Return TryCast(MyBase.SelectedNode, Node)
            End Get
            Set(value As Node)
                MyBase.SelectedNode = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Right AndAlso GetNodeAt(e.Location) IsNot Nothing Then MyBase.SelectedNode = GetNodeAt(e.Location)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterNodeSelect(Me, New AdvTreeNodeEventArgs())
        End Sub
    End Class

    ''' <summary>Arguments of AfterNodeSelect; the handlers read nothing from them.</summary>
    Public Class AdvTreeNodeEventArgs
        Inherits EventArgs
    End Class

End Namespace
