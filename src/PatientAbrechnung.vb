''' <summary>
''' Abrechnungsangaben des Patienten (privat): Recall-Intervall, Mail-Versand, Garant und
''' gesetzlicher Vertreter. Laden und Speichern wie PatientDetails (Feldname = Präfix + Spalte).
''' </summary>
Public Class PatientAbrechnung
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH
    Private m_nrpatient As Integer

    Public Property HasChanges As Boolean

    Public Property PatientNr As Integer
        Get
            Return m_nrpatient
        End Get
        Set(value As Integer)
            m_nrpatient = value
            PatientDetails.Laden(Me, value)
            HasChanges = False
        End Set
    End Property

    Private Sub ChangesMade(sender As Object, e As EventArgs) Handles txtZAZRecall.TextChanged, chkMail_Kommunikation.CheckedChanged,
            chkgarant.CheckedChanged, chkgesvertreter.CheckedChanged
        HasChanges = True
    End Sub

    ''' <summary>A closed window's control stops listening, so it no longer saves or renames on PatSaved.</summary>
    Private Sub PatientAbrechnung_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        evh = Nothing
    End Sub

    Private Sub evh_PatSaved(Nr As Integer) Handles evh.PatSaved
        If Nr <> PatientNr Then Exit Sub
        PatientDetails.Speichern(Me, Nr)
        HasChanges = False
    End Sub

End Class
