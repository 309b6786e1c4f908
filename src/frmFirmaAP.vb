''' <summary>
''' A contact person (firmaap row) of a company. nrfirmaap = 0 makes a new one for firmanr.
''' </summary>
Public Class frmFirmaAP
    Private DB As New clsDB

    Public Property nrfirmaap As Integer
    Public Property firmanr As Integer

    Private Sub frmFirmaAP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A new contact takes the next Firmaap counter value as its key; an unknown counter gives
        ' 0, which then finds no row.
        If nrfirmaap = 0 Then nrfirmaap = DB.Get_DBKey("Firmaap")
        DB.Get_Tabledata("firmaap", "", "select * from firmaap where nrfirmaap=@nrfirmaap", nrfirmaap.ToString, False, Nothing)
        ' No row for the key means a new contact: a row with key, company and active flag is
        ' added, and Save_Data's Update_Data inserts it.
        If DB.dsDaten.Tables(0).Rows.Count = 0 Then
            Dim nr As DataRow = DB.dsDaten.Tables(0).NewRow
            nr("nrfirmaap") = nrfirmaap
            nr("nrfirma") = firmanr
            nr("aktiv") = True
            DB.dsDaten.Tables(0).Rows.Add(nr)
        End If
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        ' Bound by name: TXT plus the column name.
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then ctrl.Text = dr(cl.ColumnName).ToString
            Next
        Next
    End Sub

    ''' <summary>
    ''' Relies on the load having filled Tables(0); only TXT-named controls are written back.
    ''' </summary>
    Public Sub Save_Data()
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then dr(cl.ColumnName) = ctrl.Text
            Next
        Next
        DB.Update_Data()
    End Sub

    Public Sub Delete_ap()
        ' Deleting only clears aktiv, so the row stays in the table.
        DB.dsDaten.Tables(0).Rows(0)("aktiv") = False
        DB.Update_Data()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Save_Data()
    End Sub
End Class
