''' <summary>
''' Loads the finished treatments into one grid and an empty grid with the same columns. A toolbar
''' click then runs an invoicing call on a hidden report form for each loaded row: once per
''' instalment when the instalment count is positive, otherwise once with zero.
''' </summary>
Public Class frmFakturierung
    Dim db As New clsDB

    Private Sub frmFakturierung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tbl_abgeschlossen As New DataTable
        Dim tbl_ausgeschlossen As New DataTable
        db.Get_Tabledata("view_abgeschlossene_Behandlungen", "", "", "", False, Nothing)
        ' Copying keeps the grid's table separate from the one held in db.dsDaten.
        tbl_abgeschlossen = db.dsDaten.Tables(0).Copy
        ' Copying and then clearing the rows gives an empty table with the same columns for the
        ' second grid.
        tbl_ausgeschlossen = tbl_abgeschlossen.Copy
        tbl_ausgeschlossen.Rows.Clear()


        C1Abgeschlossen.DataSource = tbl_abgeschlossen
        C1Abgeschlossen.DataMember = tbl_abgeschlossen.TableName
        C1Ausgeschlossen.DataSource = tbl_ausgeschlossen
        C1Ausgeschlossen.DataMember = tbl_ausgeschlossen.TableName
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Dim tbl As New DataTable

        tbl = C1Abgeschlossen.DataSource

        Dim frmview As New frmReportView

        For Each obj In tbl.Rows
            If obj.item("raten") > 0 Then
                ' For example, raten = 3 makes three calls with instalment numbers 1, 2 and 3.
                For i As Integer = 1 To obj.item("raten")
                    frmview.Fakturierung(obj.item("nrestyp"), obj.item("nrbehandlung"), " where nrbehandlung = " & CInt(obj.item("nrbehandlung")).ToString, i)
                Next
            Else
                frmview.Fakturierung(obj.item("nrestyp"), obj.item("nrbehandlung"), " where nrbehandlung = " & CInt(obj.item("nrbehandlung")).ToString, 0)

            End If
        Next

        ' The report form is hidden and closed only after every row has been processed.
        frmview.Visible = False
        frmview.Close()
    End Sub
End Class
