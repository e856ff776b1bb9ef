' Stand-in for DevComponents DotNetBar BaseItem and its item collection (not available here): a plain
' Component with Name, Text, Visible and Enabled, and a list of such items found by index or by name.
Namespace DevComponents.DotNetBar

    Public Class BaseItem
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Private _enabled As Boolean = True

        Public Property Name As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                OnItemChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                OnItemChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                OnItemChanged()
            End Set
        End Property

        ' Tab items pass a change on to their tab control.
        Friend Overridable Sub OnItemChanged()
        End Sub

        ' Set when the item is put into a collection owned by a tab control.
        Friend Overridable Sub SetOwner(owner As SuperTabControl)
        End Sub
    End Class

    ''' <summary>Items of a SuperTabControl (Tabs) or of its ControlBox (SubItems).</summary>
    Public Class SubItemsCollection
        Implements IEnumerable

        Private ReadOnly _items As New List(Of BaseItem)
        Private ReadOnly _owner As SuperTabControl

        Friend Sub New(owner As SuperTabControl)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As BaseItem
            Get
                Return _items(index)
            End Get
        End Property

        ''' <summary>The item with this Name (case is ignored), Nothing when there is none.</summary>
        Default Public ReadOnly Property Item(name As String) As BaseItem
            Get
                For Each it As BaseItem In _items
                    If String.Equals(it.Name, name, StringComparison.OrdinalIgnoreCase) Then Return it
                Next
                Return Nothing
            End Get
        End Property

        Public Sub Add(item As BaseItem)
            AddRange(New BaseItem() {item})
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each it As BaseItem In items
                If it Is Nothing OrElse _items.Contains(it) Then Continue For
                _items.Add(it)
                If _owner IsNot Nothing Then it.SetOwner(_owner)
            Next
            If _owner IsNot Nothing Then _owner.UpdatePages()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

End Namespace
