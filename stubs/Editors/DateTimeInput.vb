' Stand-in for DevComponents Editors DateTimeInput (not available here): a WinForms TextBox whose Value is
' a Date shown as dd.MM.yyyy (Date.MinValue / Nothing shows empty); typing a full date sets Value; the
' designer's calendar and style settings are only kept.
Namespace DevComponents.Editors.DateTimeAdv

    Public Class DateTimeInput
        Inherits TextBox
        Implements ISupportInitialize

        Private _value As Date = Date.MinValue
        Private _settingText As Boolean

        Public Event ValueChanged As EventHandler

        Public Property Value As Date
            Get
                Return _value
            End Get
            Set(value As Date)
                SetValue(value, True)
            End Set
        End Property

        ' Designer settings, only kept.
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property ButtonDropDown As New DropDownButtonSettings()
        Public ReadOnly Property MonthCalendar As New MonthCalendarSettings()
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        Public Property DefaultInputValues As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub SetValue(value As Date, showIt As Boolean)
            Dim changed As Boolean = (value <> _value)
            _value = value
            If showIt Then ShowValue()
            If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowValue()
            _settingText = True
            Try
                Text = If(_value = Date.MinValue, "", _value.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture))
            Finally
                _settingText = False
            End Try
        End Sub

        ''' <summary>Reads d.M.yyyy (one or two digit day and month, four digit year); Nothing if it is no date.</summary>
        Private Shared Function ParseDate(text As String) As Date?
            Dim parts = text.Trim().Split("."c)
            If parts.Length <> 3 OrElse parts(2).Length <> 4 Then Return Nothing
            Dim d, m, y As Integer
            If Not Integer.TryParse(parts(0), NumberStyles.None, CultureInfo.InvariantCulture, d) Then Return Nothing
            If Not Integer.TryParse(parts(1), NumberStyles.None, CultureInfo.InvariantCulture, m) Then Return Nothing
            If Not Integer.TryParse(parts(2), NumberStyles.None, CultureInfo.InvariantCulture, y) Then Return Nothing
            If y < 1 OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > Date.DaysInMonth(y, m) Then Return Nothing
            Return New Date(y, m, d)
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _settingText Then Return
            If Text.Trim() = "" Then
                SetValue(Date.MinValue, False)
                Return
            End If
            Dim d = ParseDate(Text)
            If d.HasValue AndAlso d.Value <> _value.Date Then SetValue(d.Value, False)
        End Sub

        ' Text that is no date is replaced by the value again when the field is left.
        Protected Overrides Sub OnLeave(e As EventArgs)
            ShowValue()
            MyBase.OnLeave(e)
        End Sub
    End Class

    ''' <summary>Settings of the drop-down button, only kept.</summary>
    Public Class DropDownButtonSettings
        Public Property Shortcut As DevComponents.DotNetBar.eShortcut
        Public Property Visible As Boolean
    End Class

    ''' <summary>Settings of the popup calendar, only kept.</summary>
    Public Class MonthCalendarSettings
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property CommandsBackgroundStyle As New DevComponents.DotNetBar.ElementStyle()
        Public ReadOnly Property NavigationBackgroundStyle As New DevComponents.DotNetBar.ElementStyle()
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property DisplayMonth As Date
        Public Property FirstDayOfWeek As DayOfWeek
        Public Property TodayButtonVisible As Boolean
    End Class

End Namespace
