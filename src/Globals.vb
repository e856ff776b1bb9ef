''' <summary>
''' Programmweite Werte und Hilfsfunktionen. EVH wird beim ersten Zugriff auf das Modul erzeugt,
''' also bevor frmMain oder ein anderes Formular seine WithEvents-Felder daraus setzt.
''' </summary>
Public Module Globals

    Public Enum ApplicationTypes
        Praxisabrechnung = 0
        Projektabrechnung = 1
    End Enum

    ''' <summary>Taxpunkt-Schema; die Werte entsprechen taxpunkt.nrtaxpunkt.</summary>
    Public Enum Taxpunkttyp
        Minmal = 1
        Privat = 2
        Suva = 3
        Dentotar = 4
    End Enum

    Public EVH As New Generic_Event_Handler
    Public sec As DPMSecurity
    Public Mainwindow As Form

    Public ActUser As Integer
    Public LoggedIn As Boolean
    Public Funktionsstufe As Integer
    Public Applicationtype As ApplicationTypes = ApplicationTypes.Praxisabrechnung
    Public Productname As String = "Praxis Administration"
    Public Auswertungsverzeichnis As String = "Auswertungen"
    Public encryptkey As String = "DPM2016"

    Public OnLoad As Boolean
    Public InAbschluss As Boolean
    Public IgnorePrint As Boolean
    Public FakturaNr As Integer
    Public akontobuchung As Boolean
    Public akontoid As Integer
    Public akontovorschau As Boolean
    Public pdfCollection As New Collection

    Public MailClient As String = ""
    Public Hide_Gueltig_bis As Boolean
    Public MenuString As String = ""
    Public Recall_nach_Abschluss As Boolean
    Public UseSecurityObjects As Boolean
    Public User_Lagerbestand As Boolean
    Public PreViewDir As String = ""

    Public Spaltendaten As New DataTable
    Public SQLStatements As New Dictionary(Of Integer, String)

    ''' <summary>Name der Datenbank der Verbindung, die gerade gilt.</summary>
    Public ReadOnly Property Databasename As String
        Get
            Try
                Return New NpgsqlConnectionStringBuilder(My.Settings.ConnectionString).Database
            Catch
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>Rundet auf 5 Rappen.</summary>
    Public Function Round5(value As String) As Double
        Return SwissCommercialRound(CDbl(value))
    End Function

    ''' <summary>Kaufmännische Rundung auf 0.05 Franken.</summary>
    Public Function SwissCommercialRound(value As Object) As Double
        Return Math.Round(CDbl(value) * 20, MidpointRounding.AwayFromZero) / 20
    End Function

    ''' <summary>
    ''' Sucht rekursiv den Knoten, dessen Tag gleich nr ist (Nothing, wenn keiner passt).
    ''' </summary>
    Public Function FindNode(nodes As DevComponents.AdvTree.NodeCollection, nr As Integer, text As String) As DevComponents.AdvTree.Node
        For Each n As DevComponents.AdvTree.Node In nodes
            If n.Tag IsNot Nothing AndAlso n.Tag.ToString = nr.ToString Then Return n
            Dim found As DevComponents.AdvTree.Node = FindNode(n.Nodes, nr, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

End Module
