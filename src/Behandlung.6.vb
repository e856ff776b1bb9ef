Partial Public Class Behandlung

    ''' <summary>Neue Behandlung (Status 1) oder neuer Kostenvoranschlag (Status 4) für den Patienten.</summary>
    Private Sub Neue_Behandlung(status As Integer)
    End Sub

    Private Sub NeueBehandlungToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BehandlungabschliessenToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BehandlungLöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub BehandlunKopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

End Class
