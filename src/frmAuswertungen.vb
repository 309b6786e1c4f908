''' <summary>
''' Loads the Auswertung table into a grid when the form loads, and on the edit menu item opens,
''' prints from and closes a report viewer for the selected row if its Design_Funktion is
''' Fakturierung.
''' </summary>
Public Class frmAuswertungen
    Private db As New clsDB
    Private Sub SchliessenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchliessenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmAuswertungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DataTableAuswertung As New DataTable
        db.Get_Tabledata("Auswertung", "", "", "", False, Nothing)

        ' Get_Tabledata leaves its result in db.dsDaten; the grid is bound to a copy of the first
        ' table.
        DataTableAuswertung = db.dsDaten.Tables(0).Copy()

        ' Set the grid's DataSource to the data source.
        C1Auswertungen.DataSource = DataTableAuswertung

        ' Set the DataMember to the sub-table
        C1Auswertungen.DataMember = DataTableAuswertung.TableName
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        Try
            '-- Fakturierung
            If C1Auswertungen.Columns("Design_Funktion").Value = "Fakturierung" Then
                Dim strSQL As String = C1Auswertungen.Columns("SQL").Value
                Dim strMaxNummer As String = db.Get_Datavalue("Select top 1 nrbehandlung from behandlu order by nrbehandlung desc", "")

                ' The report number is AuswertungNr minus 9, so row 12 gives 3; the design name is
                ' "Design" followed by Bezeichnung.
                Dim frm As New frmReportView(C1Auswertungen.Columns("AuswertungNr").Value - 9, True, "Design" + C1Auswertungen.Columns("Bezeichnung").Value, strSQL, strMaxNummer)
                frm.Show()
                frm.Print_Rechnung(False, True, 0)
                frm.Close()
            End If
        Catch ex As Exception
            ' Any error from the database or the report only shows its message.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
