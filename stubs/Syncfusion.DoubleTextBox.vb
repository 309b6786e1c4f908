' Stand-in for Syncfusion Windows Forms Tools (DoubleTextBox), written from its callers in src/.

Namespace Syncfusion.Windows.Forms.Tools

    Public Class TextBoxExt
        Inherits TextBox

        Public Enum theme
            [Default]
        End Enum
    End Class

    ''' <summary>
    ''' A text box that always holds a number: Text is the typed text while it is a number, else
    ''' the last number, which the box shows again when left. The designer's settings are kept.
    ''' </summary>
    Public Class DoubleTextBox
        Inherits TextBoxExt
        Implements System.ComponentModel.ISupportInitialize

        Private _last As String = "0"

        Public Overrides Property Text As String
            Get
                Dim d As Double
                Return If(Double.TryParse(MyBase.Text, d), MyBase.Text, _last)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            _last = Text
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.Text = Text
            MyBase.OnLeave(e)
        End Sub

        Public Property BackGroundColor As Color
        Public Property BeforeTouchSize As Size
        Public Property DoubleValue As Double
        Public Property Metrocolor As Color
        Public Property NullString As String
        Public Property NumberDecimalDigits As Integer
        Public Property Style As theme

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
