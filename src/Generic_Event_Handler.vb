''' <summary>
''' Ereignis-Drehscheibe: ein Objekt (Globals.EVH) für alle Fenster. Die Fire_…-Methoden lösen das
''' gleichnamige Ereignis aus.
''' </summary>
Public Class Generic_Event_Handler

    ''' <summary>
    ''' Each event reaches every handler subscribed to the one shared EVH object; with no
    ''' subscriber, raising it does nothing.
    ''' </summary>
    Public Event Behandlung_Abschliessen(behandlungsnummer As Integer, patient As Integer)
    Public Event Behandlung_changed(behandlungsnummer As Integer, patient_nr As Integer)
    ''' <summary>
    ''' Unlike the neighbouring events, the patient number comes first and the treatment number
    ''' second; handlers must keep this order.
    ''' </summary>
    Public Event Behandlung_Inserted(patient_nr As Integer, Behandlungsnummer As Integer)
    Public Event Behandlung_Zurücksetzen(behandlungsnummer As Integer, patient As Integer)
    Public Event Finanzen_Anzeigen(patient As Integer)
    ''' <summary>
    ''' total is the sum of the treatment's active services after they were reloaded, as Leistungen
    ''' passes it.
    ''' </summary>
    Public Event Leistung_Changed(Behandlungsnummer As Integer, total As Double)
    Public Event PatName_Changed(name As String, nr As Integer)
    Public Event PatSaved(Nr As Integer)
    Public Event Recall_Anzeigen(Datum As Date, patient As Integer, behandler As Integer)
    Public Event Refresh_Behandlung(behandlungsnr As Integer, patient_nr As Integer)
    Public Event Refresh_PrinterConfig()
    Public Event Taxpunktwert_changed(behandlungsnummer As Integer, patient_nr As Integer, taxpunktwert As Double)
    Public Event Total_Berechnet(behandlungsnummer As Integer, Total As Double)
    Public Event Totale_Berechnet(behandlungsnummer As Integer)

    ''' <summary>
    ''' Each Fire_ method raises its event synchronously: handlers run one after another on the
    ''' caller's thread before the method returns, so a slow or throwing handler holds up or aborts
    ''' the caller.
    ''' </summary>
    Public Sub Fire_Behandlung_Abschliessen(behandlungsnummer As Integer, patient As Integer)
        RaiseEvent Behandlung_Abschliessen(behandlungsnummer, patient)
    End Sub

    Public Sub Fire_Behandlung_Inserted(patient_nr As Integer, Behandlungsnummer As Integer)
        RaiseEvent Behandlung_Inserted(patient_nr, Behandlungsnummer)
    End Sub

    Public Sub Fire_Behandlung_Zurücksetzen(behandlungsnummer As Integer, patient As Integer)
        RaiseEvent Behandlung_Zurücksetzen(behandlungsnummer, patient)
    End Sub

    Public Sub Fire_Leistung_Changed(Behandlungsnummer As Integer, total As Double)
        RaiseEvent Leistung_Changed(Behandlungsnummer, total)
    End Sub

    Public Sub Fire_PatName_Changed(name As String, nr As Integer)
        RaiseEvent PatName_Changed(name, nr)
    End Sub

    Public Sub Fire_PatSaved(Nr As Integer)
        RaiseEvent PatSaved(Nr)
    End Sub

    Public Sub Fire_Recall_Anzeigen(Datum As Date, patient As Integer, behandler As Integer)
        RaiseEvent Recall_Anzeigen(Datum, patient, behandler)
    End Sub

    ''' <summary>
    ''' Raises Refresh_Behandlung although the method name has no Fire_ prefix; this is the only way
    ''' the event is raised from outside.
    ''' </summary>
    Public Sub Refresh_Behandlungen(behandlungsnr As Integer, patient_nr As Integer)
        RaiseEvent Refresh_Behandlung(behandlungsnr, patient_nr)
    End Sub

    ''' <summary>
    ''' Carries no data; listeners receive nothing but the signal.
    ''' </summary>
    Public Sub Fire_Refresh_PrinterConfig()
        RaiseEvent Refresh_PrinterConfig()
    End Sub

    Public Sub Fire_Taxpunktwert_changed(behandlungsnummer As Integer, patient_nr As Integer, taxpunktwert As Double)
        RaiseEvent Taxpunktwert_changed(behandlungsnummer, patient_nr, taxpunktwert)
    End Sub

    Public Sub Fire_Total_Berechnet(behandlungsnummer As Integer, Total As Double)
        RaiseEvent Total_Berechnet(behandlungsnummer, Total)
    End Sub

    ''' <summary>
    ''' Carries only the treatment number, in contrast to Total_Berechnet, which also passes the
    ''' computed total.
    ''' </summary>
    Public Sub Fire_Totale_Berechnet(behandlungsnummer As Integer)
        RaiseEvent Totale_Berechnet(behandlungsnummer)
    End Sub

End Class
