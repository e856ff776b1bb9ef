' Stand-in for Syncfusion DoubleTextBox (not available here): a WinForms TextBox holding a number;
' DoubleValue reads/writes the text (current culture). Like the control, it always holds a number: an empty or
' non-numeric entry turns back into the last number, selected, so that the next key typed replaces it; ValueChanged
' is raised with each change.
Namespace Syncfusion.Windows.Forms.Tools

    Public Class DoubleTextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Event ValueChanged As EventHandler

        Public Property NumberDecimalDigits As Integer = 2

        Private lastNumber As String = "0"

        ' Designer settings, only kept.
        Public Property BeforeTouchSize As Size
        Public Property ThemeName As String = ""

        ''' <summary>The number in the text (0 when the text is no number); setting it writes the text.</summary>
        Public Property DoubleValue As Double
            Get
                Dim v As Double
                If TryParse(Text, v) Then Return v
                Return 0
            End Get
            Set(value As Double)
                Text = value.ToString("F" & Math.Max(0, NumberDecimalDigits).ToString(CultureInfo.InvariantCulture), CultureInfo.CurrentCulture)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Shared Function TryParse(text As String, ByRef value As Double) As Boolean
            Return Double.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value)
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Dim v As Double
            If Not TryParse(Text, v) Then
                Text = lastNumber
                SelectAll()
                Return
            End If
            lastNumber = Text
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
