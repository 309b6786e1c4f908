''' <summary>
''' Tables read once and shared: the combo boxes' look-up tables and the tariff lists.
''' </summary>
Public Class IntTables
    Public Shared Inttables As New DataSet

    ''' <summary>
    ''' The town of a postcode; "" when the postcode is unknown.
    ''' </summary>
    Public Shared Function GetOrt(ByVal plz As String) As String
        Dim db As New clsDB
        GetOrt = db.Get_Datavalue("select ort from plz where plz = @plz", plz)
        db.Dispose()
    End Function
End Class
