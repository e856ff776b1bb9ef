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

End Class
