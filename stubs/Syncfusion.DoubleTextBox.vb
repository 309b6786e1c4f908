' Stand-in for Syncfusion Windows Forms Tools (DoubleTextBox), written from its callers in src/.

Namespace Syncfusion.Windows.Forms.Tools

    Public Class TextBoxExt
        Inherits TextBox

        Public Enum theme
            [Default]
        End Enum
    End Class

    ''' <summary>A text box for a number; the designer's settings are kept.</summary>
    Public Class DoubleTextBox
        Inherits TextBoxExt
        Implements System.ComponentModel.ISupportInitialize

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
