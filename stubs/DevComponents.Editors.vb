' Stand-in for DevComponents Editors (DateTimeInput, DoubleInput, IntegerInput of DevComponents
' DotNetBar), written from its callers in src/.

Namespace DevComponents.Editors

    ''' <summary>Settings of an input's button as the designers set them.</summary>
    Public Class InputButton
        Public Property Shortcut As DevComponents.DotNetBar.eShortcut
        Public Property Visible As Boolean
    End Class

    ''' <summary>A number field; ValueChanged is raised when the value changes by typing or by code.</summary>
    Public Class DoubleInput
        Inherits TextBox
        Implements System.ComponentModel.ISupportInitialize

        Private _last As Double

        Public Event ValueChanged As EventHandler

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButton
        Public Property Increment As Double
        Public Property ShowUpDown As Boolean

        ''' <summary>The typed number; 0 when the text is no number.</summary>
        Public Property Value As Double
            Get
                Dim d As Double
                Double.TryParse(Text, d)
                Return d
            End Get
            Set(value As Double)
                Text = value.ToString()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Value <> _last Then
                _last = Value
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A whole-number field with up/down buttons.</summary>
    Public Class IntegerInput
        Inherits NumericUpDown

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButton
        Public Property ShowUpDown As Boolean

        Public Shadows Property Value As Integer
            Get
                ValidateEditText()
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevComponents.Editors.DateTimeAdv

    ''' <summary>Settings of the drop-down calendar as the designers set them.</summary>
    Public Class CalendarSettings
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property DisplayMonth As Date
        Public Property FirstDayOfWeek As DayOfWeek
        Public Property TodayButtonVisible As Boolean
    End Class

    ''' <summary>
    ''' A date field that may be empty: Value Nothing (Date.MinValue) clears it and an empty field
    ''' gives Date.MinValue. Text shows the date. ValueChanged is raised on each change.
    ''' </summary>
    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements System.ComponentModel.ISupportInitialize

        Private _value As Date
        Private _setting As Boolean

        Public Sub New()
            ShowValue()
        End Sub

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonDropDown As New InputButton
        Public ReadOnly Property MonthCalendar As New CalendarSettings
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle

        Public Shadows Property Value As Date
            Get
                Return _value
            End Get
            Set(value As Date)
                If value = _value Then Return
                _setting = True
                Try
                    If value <> Date.MinValue Then MyBase.Value = value
                    _value = value
                    ShowValue()
                Finally
                    _setting = False
                End Try
                MyBase.OnValueChanged(EventArgs.Empty)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(_value = Date.MinValue, "", _value.ToShortDateString())
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Private Sub ShowValue()
            If _value = Date.MinValue Then
                Format = DateTimePickerFormat.Custom
                CustomFormat = " "
            Else
                Format = DateTimePickerFormat.Short
            End If
        End Sub

        ' A date picked by the user becomes the value.
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If _setting Then Return
            _value = MyBase.Value
            ShowValue()
            MyBase.OnValueChanged(e)
        End Sub

        ' Closing the calendar of an empty field takes its date, even one equal to the hidden value.
        Protected Overrides Sub OnCloseUp(e As EventArgs)
            MyBase.OnCloseUp(e)
            If _value = Date.MinValue Then Value = MyBase.Value
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
