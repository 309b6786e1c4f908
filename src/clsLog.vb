''' <summary>
''' Writes the program's log lines to the trace listeners, with time and type.
''' </summary>
Public Class clsLog
    Public Enum Logtype
        Information
        ApplError
    End Enum

    Public Sub Writelog(ByVal text As String, ByVal typ As Logtype)
        Trace.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & typ.ToString & ": " & text)
    End Sub
End Class
