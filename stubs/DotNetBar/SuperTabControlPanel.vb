' Stand-in for DevComponents DotNetBar SuperTabControlPanel (not available here): a WinForms TabPage
' that the designer adds to SuperTabControl.Controls; its TabItem gives it its tab text and place.
Namespace DevComponents.DotNetBar

    Public Class SuperTabControlPanel
        Inherits TabPage

        Private _tabItem As SuperTabItem

        Public Property TabItem As SuperTabItem
            Get
                Return _tabItem
            End Get
            Set(value As SuperTabItem)
                If _tabItem Is value Then Return
                _tabItem = value
                If value IsNot Nothing AndAlso value.AttachedControl IsNot Me Then value.AttachedControl = Me
                If value IsNot Nothing AndAlso value.Owner IsNot Nothing Then value.Owner.UpdatePages()
            End Set
        End Property
    End Class

End Namespace
