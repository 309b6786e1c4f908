''' <summary>
''' Shows one of the look-up tables that the combo boxes bind, editable, and saves it.
''' </summary>
Public Class frmStammdaten
    Private db As New clsDB
    Private spalten As New Tabellenspalte

    Private Sub cbboxTabelle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbboxTabelle.SelectedIndexChanged
        C1Stammdaten.DataSource = Nothing
        db.Get_Tabledata(cbboxTabelle.Text, "", "", "", False, Nothing)
        C1Stammdaten.DataSource = db.dsDaten.Tables(0)
        spalten.Spaltentitel_aktualisieren(C1Stammdaten, db.dsDaten.Tables(0).TableName, db.dsDaten.Tables(0), True)
    End Sub

    ' An empty active row for the user to fill in, key included; Speichern writes it.
    Private Sub btnNeu_Click(sender As Object, e As EventArgs) Handles btnNeu.Click
        Dim r As DataRow = db.dsDaten.Tables(0).NewRow
        r("aktiv") = True
        db.dsDaten.Tables(0).Rows.Add(r)
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        db.Update_Data()
    End Sub
End Class
