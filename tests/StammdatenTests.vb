''' <summary>
''' Stammdaten > Spaltentitel, Stammdaten > Stammdaten and Auswertungen > Pruefziffer.
''' </summary>
Public Class StammdatenTests
    ''' <summary>
    ''' Each test starts from a freshly loaded database.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    Private Shared Function Titles(ByVal table As String) As Integer
        ' Counts the titles stored for a table; when this equals Columns, every column has a
        ' title.
        Return CInt(TestDb.Scalar("select count(*) from spaltendata where tabelle = '" & table & "'"))
    End Function

    Private Shared Function Columns(ByVal table As String) As Integer
        ' Counts the table's actual columns from information_schema.
        Return CInt(TestDb.Scalar("select count(*) from information_schema.columns where table_name = '" & table & "'"))
    End Function

    <Fact>
    Public Sub Spaltentitel_adds_a_title_for_each_untitled_column_of_the_chosen_table()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Try
            ' Any modal window other than the table selector is cancelled; the selector picks
            ' "konto" and confirms.
            TestDb.OnModal(Sub(d)
                               Dim s = TryCast(d, frmSysadminTableSelector)
                               If s Is Nothing Then d.DialogResult = DialogResult.Cancel : Exit Sub
                               s.cbboxTabelle.SelectedIndex = s.cbboxTabelle.FindStringExact("konto")
                               s.btnOK.PerformClick()
                           End Sub, Sub() f.SpaltentitelToolStripMenuItem.PerformClick())
            Assert.Equal(Columns("konto"), Titles("konto"))
            ' The test expects the konto column to be titled "Konto" while aktiv keeps its column
            ' name.
            Assert.Equal("Konto", TestDb.Scalar("select titel from spaltendata where tabelle = 'konto' and spalte = 'konto'"))
            Assert.Equal("aktiv", TestDb.Scalar("select titel from spaltendata where tabelle = 'konto' and spalte = 'aktiv'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Spaltentitel_cancelled_adds_nothing()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        ' Taken before the menu runs; the Cancel answer goes to every modal window, the selector
        ' included.
        Dim before = TestDb.Scalar("select count(*) from spaltendata")
        Try
            TestDb.Answering(DialogResult.Cancel, Sub() f.SpaltentitelToolStripMenuItem.PerformClick())
            Assert.Equal(before, TestDb.Scalar("select count(*) from spaltendata"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Generating_titles_twice_adds_none_the_second_time()
        Dim c As New clsDB
        ' clsDB is used without any window, and the second run must add no title to a table
        ' already titled.
        c.Generate_SpaltenData("zahlung")
        Assert.Equal(Columns("zahlung"), Titles("zahlung"))
        c.Generate_SpaltenData("zahlung")
        Assert.Equal(Columns("zahlung"), Titles("zahlung"))
    End Sub

    <Fact>
    Public Sub Stammdaten_shows_a_table_with_titles_and_saves_an_edited_row()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Try
            f.StammdatenToolStripMenuItem1.PerformClick()
            Application.DoEvents()
            Dim s = f.MdiChildren.OfType(Of frmStammdaten).Single
            ' The table is chosen by its title, "Konto", not by its table name.
            s.cbboxTabelle.SelectedItem = "Konto"
            Application.DoEvents()
            Dim g = s.C1Stammdaten
            Assert.Equal(3, g.RowCount)
            Assert.Equal("Konto", g.Columns("konto").Caption)
            g.Focus()
            ' Row index 2 is nrkonto 3, and cell 1 is its konto column.
            g.CurrentCell = g.Rows(2).Cells(1)
            g.BeginEdit(True)
            g.EditingControl.Text = "Barkasse"
            ' Focusing the save button first lets the grid leave edit mode before saving.
            s.btnSpeichern.Focus()
            s.btnSpeichern.PerformClick()
            Assert.Equal("Barkasse", TestDb.Scalar("select konto from konto where nrkonto = 3"))
            ' The new row is index 3; its number and name are typed in, and aktiv is expected to
            ' default to true.
            s.btnNeu.PerformClick()
            For Each cell In {g.Rows(3).Cells(0), g.Rows(3).Cells(1)}
                g.CurrentCell = cell
                g.BeginEdit(True)
                g.EditingControl.Text = If(cell.ColumnIndex = 0, "4", "Twint")
            Next
            s.btnSpeichern.Focus()
            s.btnSpeichern.PerformClick()
            Assert.Equal("Twint true", TestDb.Scalar("select konto || ' ' || aktiv from konto where nrkonto = 4"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Pruefziffer_shows_the_check_digit_of_the_number_entered()
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Dim shown As String = Nothing
        Try
            ' The input box gets "12". The result box has no TextBox, so its private msgbox_text
            ' is read by reflection. Each modal window is closed with OK.
            TestDb.OnModal(Sub(d)
                               Dim box = d.Controls.OfType(Of TextBox).FirstOrDefault
                               If box IsNot Nothing Then
                                   box.Text = "12"
                               Else
                                   shown = d.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d)
                               End If
                               d.DialogResult = DialogResult.OK
                           End Sub, Sub() f.PruefzifferToolStripMenuItem.PerformClick())
            Assert.Equal(" 1", shown)
        Finally
            f.Close()
        End Try
    End Sub

    ' Worked by hand with the table 0 9 4 6 8 2 7 1 3 5: carry = table((carry + digit) mod 10),
    ' check digit = (10 - carry) mod 10.
    <Theory>
    <InlineData("", " 0")>                          ' no digits: carry 0
    <InlineData("12", " 1")>                        ' the comment's example: 9, 9 -> 1
    <InlineData("5", " 8")>                         ' 2 -> 8
    <InlineData("123456789", " 4")>                 ' 9 9 4 3 3 5 4 4 6 -> 4
    <InlineData("1a2", " 9")>                       ' a counts as 0: 9 5 1 -> 9
    <InlineData("21000000000313947143000901", " 7")> ' the published ESR reference example
    Public Sub Pruefziffer_of_known_numbers(ByVal zahl As String, ByVal expected As String)
        Dim f As New frmMain
        ' The check digit is computed on a form that is never shown, and the form is disposed at
        ' the end.
        Assert.Equal(expected, f.Pruefziffer(zahl))
        f.Dispose()
    End Sub
End Class
