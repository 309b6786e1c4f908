''' <summary>
''' Companies: frmFirma (Stammdaten > Firmen) and its contact persons through frmFirmaAP.
''' </summary>
Public Class FirmaTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts after TestDb.Reset.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    Private Function OpenFirma() As frmFirma
        ' The form is opened on its own here, not as an MDI child, and DoEvents lets its load run
        ' before it is returned.
        Dim f As New frmFirma
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Runs action; when the contact dialog opens, fill fills it and OK is clicked.</summary>
    Private Function WithDialog(ByVal fill As Action(Of frmFirmaAP), ByVal action As Action) As frmFirmaAP
        Dim seen As frmFirmaAP = Nothing
        ' The seen check means only the first modal dialog is filled and confirmed with OK. If no
        ' dialog opens at all, the function returns Nothing.
        TestDb.OnModal(Sub(f)
                           If seen IsNot Nothing Then Return
                           seen = f
                           fill(seen)
                           seen.btnOK.PerformClick()
                       End Sub, action)
        Return seen
    End Function

    Private Function Checked(ByVal f As frmFirma) As String
        ' CheckedItems keeps the list's item order, so the expected comma-joined text such as
        ' "Garant,Versicherung" depends on that order.
        Return String.Join(",", f.chklbAdresstyp.CheckedItems.Cast(Of Object))
    End Function

    <Fact>
    Public Sub Firmen_opens_on_the_first_company_with_fields_types_dates_and_contacts()
        ' This update writes the row of company 50001 back with its own tel value. The form must
        ' still open on it unchanged, with HasChanges False.
        TestDb.Scalar("update firma set tel = tel where nrfirma = 50001")
        Dim m As New frmMain
        m.Show()
        Application.DoEvents()
        Try
            ' The menu item opens frmFirma as an MDI child of the main window, which the next
            ' lines find with Single.
            m.FirmenToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Dim f = m.MdiChildren.OfType(Of frmFirma).Single
            Assert.Equal(50001, f.Firmanr)
            Assert.Equal("Helvetia Versicherung", f.txtName1.Text)
            Assert.Equal("D", f.cbboxSprache.SelectedValue)
            Assert.Equal("Aktiv", f.cbboxStatus.Text)
            Assert.Equal("Garant,Versicherung", Checked(f))
            Assert.Equal(New Date(2020, 1, 1), f.dtgueltigab.Value.Date)
            Assert.Equal(DateTimePickerFormat.Custom, f.dtgueltigbis.Format)
            ' Company 50001 starts with two contact persons in the grid.
            Assert.Equal(2, f.c1daten.Rows.Count)
            Assert.Equal("Name", f.c1daten.Columns("name").Caption)
            Assert.False(f.HasChanges)
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Navigation_moves_through_active_companies_and_stays_at_either_end()
        Dim f = OpenFirma()
        Try
            ' Going back from the first company keeps 50001. Going forward from the last company
            ' keeps 50004 in the same way.
            f.tsbtprev.PerformClick()
            Assert.Equal(50001, f.Firmanr)
            f.tsbtnnext.PerformClick()
            Assert.Equal(50002, f.Firmanr)
            Assert.Equal("Krankenkasse Sana", f.txtName1.Text)
            ' After the move, the contact grid's current row shows the name of the new company's
            ' first contact.
            Assert.Equal("Frei", f.c1daten.Columns("name").Value)
            f.tsbtnlast.PerformClick()
            Assert.Equal(50004, f.Firmanr)
            f.tsbtnnext.PerformClick()
            Assert.Equal(50004, f.Firmanr)
            f.tsbtnfirst.PerformClick()
            Assert.Equal(50001, f.Firmanr)
            Assert.False(f.HasChanges)
        Finally
            f.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, "Neu")>
    <InlineData(DialogResult.No, "Helvetia Versicherung")>
    Public Sub Navigating_with_changes_asks_to_save_them(ByVal answer As DialogResult, ByVal stored As String)
        Dim f = OpenFirma()
        Try
            f.txtName1.Text = "Neu"
            ' Yes stores the typed name before the move, and No discards it. In both cases the
            ' form moves on to 50002.
            TestDb.Answering(answer, Sub() f.tsbtnnext.PerformClick())
            Assert.Equal(50002, f.Firmanr)
            Assert.Equal(stored, TestDb.Scalar("select name1 from firma where nrfirma = 50001"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Save_writes_fields_combos_address_types_and_a_blanked_date()
        Dim f = OpenFirma()
        Try
            f.txtOrt.Text = "Thun"
            f.cbboxSprache.SelectedValue = "F"
            ' Items are located by their text through IndexOf. Checking Arbeitgeber and unchecking
            ' Garant leaves "Arbeitgeber,Versicherung" checked when the form is reopened.
            f.chklbAdresstyp.SetItemChecked(f.chklbAdresstyp.Items.IndexOf("Arbeitgeber"), True)
            f.chklbAdresstyp.SetItemChecked(f.chklbAdresstyp.Items.IndexOf("Garant"), False)
            ' The delete button blanks gueltigab, which is then stored as NULL. The query below
            ' turns NULL into empty text through coalesce, so the expected string ends with '|'.
            f.btndeldatetimeab.PerformClick()
            f.tsbtnSave.PerformClick()
            Assert.False(f.HasChanges)
        Finally
            f.Close()
        End Try
        ' The fields are joined with '|' in the order of the select list, and boolean columns
        ' print as 't' or 'f'.
        Assert.Equal("Thun|F|t|t|f|f|f|f|", TestDb.Scalar(
            "select concat_ws('|', ort, sprache, ag, vs, kk, iv, fs, garant, coalesce(gueltigab::text, '')) from firma where nrfirma = 50001"))
        ' A fresh form is opened so the checks read the stored data, not the state of the form
        ' that did the saving.
        Dim g = OpenFirma()
        Try
            Assert.Equal("Arbeitgeber,Versicherung", Checked(g))
            Assert.Equal(DateTimePickerFormat.Custom, g.dtgueltigab.Format)
        Finally
            g.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_date_shown_after_a_blank_one_is_saved_as_shown()
        Dim f = OpenFirma()
        Try
            ' The form moves from 50001 to 50003 and back to 50002 before saving. The stored
            ' gueltigab of 50002 must still be 2020-01-01, and 'leer' would show a NULL.
            f.tsbtnnext.PerformClick()
            f.tsbtnnext.PerformClick()
            f.tsbtprev.PerformClick()
            Assert.Equal(50002, f.Firmanr)
            f.tsbtnSave.PerformClick()
        Finally
            f.Close()
        End Try
        Assert.Equal("2020-01-01", TestDb.Scalar("select coalesce(gueltigab::date::text, 'leer') from firma where nrfirma = 50002"))
    End Sub

    <Fact>
    Public Sub New_contact_person_is_saved_for_the_company_and_listed()
        Dim f = OpenFirma()
        Try
            ' The new contact's dialog receives number 11, and the company's grid grows from two
            ' rows to three.
            Dim d = WithDialog(Sub(x)
                                   x.txtname.Text = "Neuer"
                                   x.txtfunktion.Text = "Leiter"
                               End Sub, Sub() f.ToolStripButton6.PerformClick())
            Assert.Equal("11", d.txtnrfirmaap.Text)
            Assert.Equal(3, f.c1daten.Rows.Count)
        Finally
            f.Close()
        End Try
        ' The stored row belongs to company 50001, with aktiv set to true.
        Assert.Equal("50001 Neuer Leiter t", TestDb.Scalar("select concat_ws(' ', nrfirma, name, funktion, aktiv) from firmaap where nrfirmaap = 11"))
    End Sub

    <Fact>
    Public Sub Edit_opens_the_selected_contact_person_and_saves_it()
        Dim f = OpenFirma()
        Try
            ' Row 1 is the second contact, Roth, whose stored row is nrfirmaap 2.
            f.c1daten.CurrentCell = f.c1daten.Rows(1).Cells(0)
            Dim shown As String = Nothing
            WithDialog(Sub(x)
                           shown = x.txtname.Text
                           x.txttel.Text = "031 999 99 99"
                       End Sub, Sub() f.ToolStripButton7.PerformClick())
            Assert.Equal("Roth", shown)
        Finally
            f.Close()
        End Try
        Assert.Equal("031 999 99 99", TestDb.Scalar("select tel from firmaap where nrfirmaap = 2"))
    End Sub

    <Fact>
    Public Sub Deleted_contact_person_leaves_the_list()
        Dim f = OpenFirma()
        Try
            f.c1daten.CurrentCell = f.c1daten.Rows(0).Cells(0)
            ' The delete is confirmed with Yes. The contact row stays in the table with aktiv set
            ' to false, and the grid keeps only Roth.
            TestDb.Answering(DialogResult.Yes, Sub() f.ToolStripButton8.PerformClick())
            Assert.Equal(1, f.c1daten.Rows.Count)
            Assert.Equal("Roth", f.c1daten.Columns("name").Value)
        Finally
            f.Close()
        End Try
        Assert.Equal(False, TestDb.Scalar("select aktiv from firmaap where nrfirmaap = 1"))
    End Sub
End Class
