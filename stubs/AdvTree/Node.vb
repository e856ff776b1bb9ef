' Stand-in for DevComponents AdvTree Node and NodeCollection (not available here): a WinForms TreeNode
' whose child Nodes and Parent are AdvTree Nodes; ImageIndex is also used while the node is selected.
Namespace DevComponents.AdvTree

    Public Class Node
        Inherits TreeNode

        Private _nodes As NodeCollection

        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                If _nodes Is Nothing Then _nodes = New NodeCollection(MyBase.Nodes)
                Return _nodes
            End Get
        End Property

        Public Shadows ReadOnly Property Parent As Node
            Get
                Return TryCast(MyBase.Parent, Node)
            End Get
        End Property

        Public Shadows Property ImageIndex As Integer
            Get
                Return MyBase.ImageIndex
            End Get
            Set(value As Integer)
                MyBase.ImageIndex = value
                MyBase.SelectedImageIndex = value
            End Set
        End Property
    End Class

    ''' <summary>The nodes of an AdvTree or of a Node.</summary>
    Public Class NodeCollection
        Implements IEnumerable

        Private ReadOnly _inner As TreeNodeCollection

        Friend Sub New(inner As TreeNodeCollection)
            _inner = inner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _inner.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Node
            Get
                Return TryCast(_inner(index), Node)
            End Get
        End Property

        Public Function Add(node As Node) As Integer
            Return _inner.Add(node)
        End Function

        Public Sub Clear()
            _inner.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _inner.GetEnumerator()
        End Function
    End Class

End Namespace
