Partial Public Class Benhandungdetail
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' db, log and evh are set before InitializeComponent: the designer's start values of the
    ''' discount and instalment fields already raise their handlers, which recalculate the totals.
    ''' </summary>
    Public Sub New()
        db = New clsDB
        log = New clsLog
        evh = Globals.EVH
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The event hub outlives the control: without letting go of it, a closed detail would go on
    ''' recalculating and saving its old values on every change of services.
    ''' </summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then evh = Nothing
        MyBase.Dispose(disposing)
    End Sub

End Class
