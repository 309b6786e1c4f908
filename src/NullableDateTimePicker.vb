' DateTimePicker whose nullable Value reports Nothing while the checkbox is unchecked. Assigning
' Nothing unchecks it and leaves the underlying date unchanged.
Imports System.Windows.Forms
Imports System.ComponentModel


<DesignerCategory("Code")> _
Public Class NullableDateTimePicker
  Inherits DateTimePicker

  <Bindable(True)> _
  Public Overloads Property Value() As DateTime?
    Get
      If Not Checked Then
        Return New DateTime?()
      End If
      Return MyBase.Value
    End Get
    Set(value As DateTime?)
      If value.Equals(Me.Value) Then Return
      Checked = value.HasValue
      If value.HasValue Then
        MyBase.Value = value.Value
      End If
    End Set
  End Property

End Class
