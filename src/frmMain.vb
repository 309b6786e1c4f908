' The main window is the application's menu hub, and each menu handler opens a form as an MDI
' child or runs a small tool. On load it reads the column metadata into Spaltendaten and then
' opens the Patient form, so this data is filled before any child form starts. It also holds
' Pruefziffer, a table-driven check-digit routine used by the check-digit menu item.
Imports System.Data.OleDb

Public Class frmMain

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub StammdatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StammdatenToolStripMenuItem.Click

    End Sub

    Private Sub SpaltentitelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaltentitelToolStripMenuItem.Click
        Dim s As New frmSysadminTableSelector
        Dim tablen As String
        tablen = s.tablename
        ' An empty table name ends the handler before any column data is generated.
        If tablen = "" Then Exit Sub
        Dim c As New clsDB
        c.Generate_SpaltenData(tablen)
    End Sub

    Private Sub StammdatenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StammdatenToolStripMenuItem1.Click
        Dim f As New frmStammdaten
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim c As New clsDB
        ' Get_Spaltendata must run before dsDaten is read, because only its first table is kept.
        c.Get_Spaltendata()
        Spaltendaten = c.dsDaten.Tables(0)
        ' The handler is called directly so that a Patient form is already open at startup.
        PatientToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub PatientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PatientToolStripMenuItem.Click
        Dim f As New Patient
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub AuswertungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswertungenToolStripMenuItem.Click
        Dim f As New frmReportauswahl
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub PruefzifferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PruefzifferToolStripMenuItem.Click
        Dim z As String
        z = InputBox("Zahl")
        ' Cancelling the input box passes an empty string, which gives " 0".
        MsgBox(Pruefziffer(z))
    End Sub

    Function Pruefziffer(ByVal zahl As String) As String
        Dim i As Integer
        Dim j As Integer
        Dim pz(9, 9) As Integer
        Dim pz1(9) As Integer
        Dim s As String
        Dim c1 As Integer
        Dim c As Integer
        Dim p As Integer
        Dim z As String
        Dim e As String
        e = "0,9,4,6,8,2,7,1,3,5"
        z = e
        ' Each row is the base sequence rotated left by its row number, so pz(i, j) is the digit
        ' at position (i + j) mod 10.
        For i = 0 To 9
            For j = 0 To 9
                pz(i, j) = CInt(Mid(z, j * 2 + 1, 1))
            Next
            s = Microsoft.VisualBasic.Left(e, 1)
            e = Microsoft.VisualBasic.Right(e, Len(e) - 2)
            e = e & "," & s
            z = e
        Next
        pz1(0) = 0
        pz1(1) = 9
        pz1(2) = 8
        pz1(3) = 7
        pz1(4) = 6
        pz1(5) = 5
        pz1(6) = 4
        pz1(7) = 3
        pz1(8) = 2
        pz1(9) = 1
        c1 = 0
        c = Len(zahl)
        ' Each digit picks the row and the running carry picks the column, and Val turns a
        ' non-digit into 0. For example, "1" gives pz(1, 0) = 9, and pz1(9) = 1.
        For i = 1 To c
            p = Val(Mid(zahl, i, 1))
            c1 = pz(p, c1)
        Next
        ' pz1 maps k to (10 - k) mod 10, and Str puts a leading space before the digit.
        Return Str(pz1(c1))
    End Function

    Private Sub RechnungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungenToolStripMenuItem.Click
        Dim f As New frmFakturierung
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub AuswertungenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AuswertungenToolStripMenuItem1.Click
        Dim f As New frmAuswertungen
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub FirmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FirmenToolStripMenuItem.Click
        Dim f As New frmFirma
        f.MdiParent = Me
        f.Show()
    End Sub
End Class
