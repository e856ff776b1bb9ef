' Stand-in for DevComponents DotNetBar SuperTabControl (not available here): a WinForms TabControl whose
' pages are the SuperTabControlPanels of its Tabs items, in Tabs order; hiding an item removes its page,
' showing it puts the page back in its place; a disabled item's page cannot be selected.
Namespace DevComponents.DotNetBar

    Public Class SuperTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _tabs As SubItemsCollection
        Private ReadOnly _controlBox As New SuperTabControlBox()
        Private _initializing As Boolean
        Private _updating As Boolean
        Private _lastSelected As SuperTabItem

        Public Event SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs)

        Public Sub New()
            _tabs = New SubItemsCollection(Me)
        End Sub

        Public ReadOnly Property Tabs As SubItemsCollection
            Get
                Return _tabs
            End Get
        End Property

        Public ReadOnly Property ControlBox As SuperTabControlBox
            Get
                Return _controlBox
            End Get
        End Property

        ' Designer settings, only kept.
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        ''' <summary>
        ''' SelectedTabIndex is only stored in this stub and neither reads nor changes the shown
        ''' page, unlike DotNetBar's SuperTabControl, where setting it selects the tab at that
        ''' index.
        ''' </summary>
        Public Property SelectedTabIndex As Integer
        Public Property TabFont As Font

        ''' <summary>The item of the shown page; setting it shows that item's page.</summary>
        Public Shadows Property SelectedTab As SuperTabItem
            Get
                Return ItemOf(MyBase.SelectedTab)
            End Get
            Set(value As SuperTabItem)
                If value Is Nothing Then Return
                Dim page = TryCast(value.AttachedControl, TabPage)
                If page IsNot Nothing AndAlso TabPages.Contains(page) Then MyBase.SelectedTab = page
            End Set
        End Property

        ''' <summary>Selects the next shown, enabled tab to the right; False when there is none.</summary>
        Public Function SelectNextTab() As Boolean
            For i As Integer = MyBase.SelectedIndex + 1 To TabPages.Count - 1
                Dim it = ItemOf(TabPages(i))
                If it Is Nothing OrElse it.Enabled Then
                    MyBase.SelectedIndex = i
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            UpdatePages()
        End Sub

        Private Function ItemOf(page As TabPage) As SuperTabItem
            If page Is Nothing Then Return Nothing
            For Each it As BaseItem In _tabs
                Dim sti = TryCast(it, SuperTabItem)
                If sti IsNot Nothing AndAlso sti.AttachedControl Is page Then Return sti
            Next
            Dim panel = TryCast(page, SuperTabControlPanel)
            If panel IsNot Nothing Then Return panel.TabItem
            Return Nothing
        End Function

        ''' <summary>Puts the pages of the visible items into TabPages in Tabs order.</summary>
        Friend Sub UpdatePages()
            If _initializing OrElse _updating Then Return
            _updating = True
            Try
                Dim wanted As New List(Of TabPage)
                Dim known As New List(Of TabPage)
                For Each it As BaseItem In _tabs
                    Dim sti = TryCast(it, SuperTabItem)
                    If sti Is Nothing Then Continue For
                    Dim page = TryCast(sti.AttachedControl, TabPage)
                    If page Is Nothing Then Continue For
                    known.Add(page)
                    If page.Text <> sti.Text Then page.Text = sti.Text
                    page.Enabled = sti.Enabled
                    If sti.Visible Then wanted.Add(page)
                Next
                ' Pages that belong to no item yet stay behind the item pages.
                For Each p As TabPage In TabPages
                    If Not known.Contains(p) Then wanted.Add(p)
                Next
                Dim same As Boolean = (TabPages.Count = wanted.Count)
                For i As Integer = 0 To wanted.Count - 1
                    If Not same Then Exit For
                    If TabPages(i) IsNot wanted(i) Then same = False
                Next
                If Not same Then
                    Dim shown As TabPage = MyBase.SelectedTab
                    SuspendLayout()
                    TabPages.Clear()
                    TabPages.AddRange(wanted.ToArray())
                    If shown IsNot Nothing AndAlso wanted.Contains(shown) Then MyBase.SelectedTab = shown
                    ResumeLayout()
                End If
            Finally
                _updating = False
            End Try
            RaiseIfChanged()
        End Sub

        Private Sub RaiseIfChanged()
            Dim current = SelectedTab
            If current Is _lastSelected Then Return
            _lastSelected = current
            If current IsNot Nothing Then RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            If Not _updating AndAlso e.TabPage IsNot Nothing Then
                Dim it = ItemOf(e.TabPage)
                If it IsNot Nothing AndAlso Not it.Enabled Then e.Cancel = True
            End If
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _updating AndAlso Not _initializing Then RaiseIfChanged()
        End Sub
    End Class

    ''' <summary>The tab strip's control box; only designer settings, kept.</summary>
    Public Class SuperTabControlBox
        Public Property Name As String = ""
        Public ReadOnly Property MenuBox As New BaseItem()
        Public ReadOnly Property CloseBox As New BaseItem()
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)
    End Class

End Namespace
