''' <summary>
''' Lists the reports (table auswertung) and shows the chosen one with its data in frmReportView.
''' </summary>
Public Class frmReportauswahl
    Private db As New clsDB

    Private Sub frmReportauswahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db.Get_Tabledata("Auswertung", "", "", "", False, Nothing)
        lbReports.DataSource = db.dsDaten.Tables(0)
        lbReports.DisplayMember = "Bezeichnung"
        lbReports.ValueMember = "AuswertungNr"
    End Sub

    Private Sub btnAnzeigen_Click(sender As Object, e As EventArgs) Handles btnAnzeigen.Click, lbReports.DoubleClick
        If lbReports.SelectedItem Is Nothing Then Return
        Dim r As DataRowView = lbReports.SelectedItem
        ' The report's own statement goes to frmReportView as its parameter, as in frmAuswertungen.
        Dim f As New frmReportView(r("AuswertungNr"), False, r("Bezeichnung").ToString, r("SQL").ToString)
        f.MdiParent = Me.MdiParent
        f.Show()
        f.DesignReport()
    End Sub
End Class
