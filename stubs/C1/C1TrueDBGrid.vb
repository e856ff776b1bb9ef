' Stand-in for ComponentOne C1TrueDBGrid (not available here): a read-only WinForms DataGridView with
' auto-generated columns; Columns(i | name).Value is the current row's value, Bookmark the current row.
Namespace C1.Win.C1TrueDBGrid

    Public Class C1TrueDBGrid
        Inherits DataGridView

        Private ReadOnly _columns As C1DataColumnCollection
        Private _dataMember As String = ""

        Public Sub New()
            _columns = New C1DataColumnCollection(Me)
            AutoGenerateColumns = True
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Sub

        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return _columns
            End Get
        End Property

        ''' <summary>Kept; when DataSource is a DataTable it names that table and the grid shows the table itself.</summary>
        Public Shadows Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                If TypeOf DataSource Is DataTable Then
                    MyBase.DataMember = ""
                Else
                    MyBase.DataMember = _dataMember
                End If
            End Set
        End Property

        ''' <summary>Index of the current row (-1 when there is none); setting it moves the current row.</summary>
        Public Property Bookmark As Integer
            Get
                If CurrentRow Is Nothing Then Return -1
                Return CurrentRow.Index
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows.Count Then Return
                For Each col As DataGridViewColumn In MyBase.Columns
                    If col.Visible Then
                        CurrentCell = Rows(value).Cells(col.Index)
                        Exit For
                    End If
                Next
            End Set
        End Property

        ''' <summary>Index of the row shown at client y, -1 when no row is there.</summary>
        Public Function RowContaining(y As Integer) As Integer
            For i As Integer = 0 To Rows.Count - 1
                Dim r = GetRowDisplayRectangle(i, False)
                If r.Height > 0 AndAlso y >= r.Top AndAlso y < r.Bottom Then Return i
            Next
            Return -1
        End Function

        ' The current row's value of a data column, by index or by name (case ignored).
        Friend Function CurrentValue(key As Object) As Object
            Dim row = CurrentRow
            If row Is Nothing Then Return Nothing
            Dim view = TryCast(row.DataBoundItem, DataRowView)
            If view IsNot Nothing Then
                If TypeOf key Is Integer Then Return view(CInt(key))
                Return view(CStr(key))
            End If
            If TypeOf key Is Integer Then Return row.Cells(CInt(key)).Value
            For Each col As DataGridViewColumn In MyBase.Columns
                If String.Equals(col.Name, CStr(key), StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(col.DataPropertyName, CStr(key), StringComparison.OrdinalIgnoreCase) Then
                    Return row.Cells(col.Index).Value
                End If
            Next
            Throw New ArgumentException("Column not found: " & CStr(key))
        End Function
    End Class

    ''' <summary>Columns of a C1TrueDBGrid, by index or by name.</summary>
    Public Class C1DataColumnCollection
        Private ReadOnly _grid As C1TrueDBGrid

        Friend Sub New(grid As C1TrueDBGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As C1DataColumn
            Get
                Return New C1DataColumn(_grid, index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As C1DataColumn
            Get
                Return New C1DataColumn(_grid, name)
            End Get
        End Property
    End Class

    ''' <summary>One column; Value is the current row's value in it.</summary>
    Public Class C1DataColumn
        Private ReadOnly _grid As C1TrueDBGrid
        Private ReadOnly _key As Object

        Friend Sub New(grid As C1TrueDBGrid, key As Object)
            _grid = grid
            _key = key
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return _grid.CurrentValue(_key)
            End Get
        End Property
    End Class

End Namespace
