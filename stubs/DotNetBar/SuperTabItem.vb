' Stand-in for DevComponents DotNetBar SuperTabItem (not available here): the tab item of a
' SuperTabControl; its AttachedControl is the SuperTabControlPanel (a TabPage) shown for it.
Namespace DevComponents.DotNetBar

    Public Class SuperTabItem
        Inherits BaseItem

        Private _attached As Control
        Private _owner As SuperTabControl

        Public Property GlobalItem As Boolean

        ''' <summary>The panel shown when this tab is selected.</summary>
        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                If _attached Is value Then Return
                _attached = value
                Dim panel = TryCast(value, SuperTabControlPanel)
                If panel IsNot Nothing AndAlso panel.TabItem IsNot Me Then panel.TabItem = Me
                OnItemChanged()
            End Set
        End Property

        Friend ReadOnly Property Owner As SuperTabControl
            Get
                Return _owner
            End Get
        End Property

        Friend Overrides Sub SetOwner(owner As SuperTabControl)
            _owner = owner
        End Sub

        Friend Overrides Sub OnItemChanged()
            If _owner IsNot Nothing Then _owner.UpdatePages()
        End Sub
    End Class

End Namespace
