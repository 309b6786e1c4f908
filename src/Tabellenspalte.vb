''' <summary>
''' Sets grid column captions from the column titles in Globals.Spaltendaten.
''' </summary>
Public Class Tabellenspalte
    ''' <summary>
    ''' Captions each column of table that has a title row for tablename.
    ''' </summary>
    Public Sub Spaltentitel_aktualisieren(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal tablename As String, ByVal table As DataTable, ByVal aktualisieren As Boolean)
        For Each r As DataRow In Globals.Spaltendaten.Rows
            If LCase(r("tabelle").ToString) = LCase(tablename) AndAlso table.Columns.Contains(r("spalte").ToString) Then
                Try
                    grid.Columns(r("spalte").ToString).Caption = r("titel").ToString
                Catch
                End Try
            End If
        Next
    End Sub
End Class
