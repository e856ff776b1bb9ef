''' <summary>DMS-Test: die Dokumente (clsDokumente) des Patienten, dessen Nummer eingegeben wird.</summary>
Public Class dmstest

    Private Sub txtPatientnr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPatientnr.KeyDown
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(txtPatientnr.Text) Then
            ClsDokumente1.Patientnr = CInt(txtPatientnr.Text)
        End If
    End Sub

End Class
