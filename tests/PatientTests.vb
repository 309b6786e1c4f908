''' <summary>
''' The patient window: navigation, search, new patient, details and billing tabs, save and close.
''' </summary>
Public Class PatientTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reload runs before every test and each
    ''' test starts from the same rows.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>
    ''' Show raises Load and DoEvents handles the pending messages, so the first patient is loaded
    ''' before the caller asserts anything.
    ''' </summary>
    Private Function Open() As Patient
        Dim p As New Patient
        p.Show()
        Application.DoEvents()
        Return p
    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string, so a null column compares as
    ''' "".
    ''' </summary>
    Private Function Db(ByVal sql As String) As String
        Return Convert.ToString(TestDb.Scalar(sql))
    End Function

    <Fact>
    Public Sub Navigation_moves_through_active_patients_and_stays_at_either_end()
        Dim p = Open()
        Try
            ' The last button has to land on the highest number among rows that are both active
            ' and patients.
            Dim last = CInt(TestDb.Scalar("select max(nrprivat) from privat where aktiv and patient"))
            Assert.Equal(1, p.PatientNr)
            ' Previous on the first patient and next on the last one must both leave the number
            ' unchanged.
            p.tsbtprev.PerformClick()
            Assert.Equal(1, p.PatientNr)
            p.tsbtnnext.PerformClick()
            Assert.Equal(2, p.PatientNr)
            Assert.StartsWith("2 Meier Anna", p.Text)
            p.tsbtnlast.PerformClick()
            Assert.Equal(last, p.PatientNr)
            p.tsbtnnext.PerformClick()
            Assert.Equal(last, p.PatientNr)
            p.tsbtprev.PerformClick()
            ' Only the direction of the move is checked here, not the number it lands on.
            Assert.True(p.PatientNr < last)
            p.tsbtnfirst.PerformClick()
            Assert.Equal(1, p.PatientNr)
        Finally
            p.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, 2, "Neu")>
    <InlineData(DialogResult.No, 2, "Muster")>
    <InlineData(DialogResult.Cancel, 1, "Muster")>
    Public Sub Navigation_asks_to_save_changes_first(ByVal answer As DialogResult, ByVal shown As Integer, ByVal saved As String)
        Dim p = Open()
        Try
            p.PatientDetails1.txtName.Text = "Neu"
            ' Answering answers the save prompt with the case's result: Yes saves "Neu" and moves
            ' to patient 2; No moves without saving; Cancel stays on patient 1 with nothing saved.
            TestDb.Answering(answer, Sub() p.tsbtnnext.PerformClick())
            Assert.Equal(shown, p.PatientNr)
            Assert.Equal(saved, Db("select name from privat where nrprivat=1"))
        Finally
            ' Discard clears the flags so that Close does not raise a prompt that no timer is
            ' there to answer.
            Discard(p)
        End Try
    End Sub

    ''' <summary>New patient and search ask like the navigation buttons; Yes saves the edit first.</summary>
    <Theory>
    <InlineData("new")>
    <InlineData("search")>
    Public Sub New_patient_and_search_ask_to_save_changes_first(ByVal action As String)
        Dim p = Open()
        Try
            p.PatientDetails1.txtName.Text = "Neu"
            ' The search box is filled first so that the search path has a text to look for once
            ' the prompt is answered.
            p.tstxtsuche.Text = "Meier"
            TestDb.Answering(DialogResult.Yes, Sub()
                                                   ' The KeyDown handler is private, so reflection
                                                   ' calls it with Enter as a key press in the box
                                                   ' would.
                                                   If action = "new" Then p.tsbtnnew.PerformClick() Else TestDb.CallPrivate(p, "tstxtsuche_KeyDown", p.tstxtsuche, New KeyEventArgs(Keys.Enter))
                                               End Sub)
            ' Only the saved row is checked; which patient ends up shown does not matter here.
            Assert.Equal("Neu", Db("select name from privat where nrprivat=1"))
        Finally
            Discard(p)
        End Try
    End Sub

    <Theory>
    <InlineData("Meier", 2)>
    <InlineData("Keller Peter", 3)>
    <InlineData("Zollinger", 4001)>
    <InlineData("Weiss", 1)>
    <InlineData("Niemand", 1)>
    Public Sub Search_shows_the_first_active_patient_whose_name_matches(ByVal text As String, ByVal shown As Integer)
        Dim p = Open()
        Try
            ' The search box must be at least 100 pixels wide to be usable.
            Assert.True(p.tstxtsuche.Bounds.Width >= 100)
            p.tstxtsuche.Text = text
            ' A name and first name together ("Keller Peter") find patient 3; the last two cases
            ' expect the window to stay on patient 1.
            TestDb.CallPrivate(p, "tstxtsuche_KeyDown", p.tstxtsuche, New KeyEventArgs(Keys.Enter))
            Assert.Equal(shown, p.PatientNr)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub New_patient_gets_the_next_key_from_the_template_and_is_shown()
        Dim p = Open()
        Try
            ' The new number is the 'Privat' counter plus one; if the counter holds n, the new
            ' patient is n+1.
            Dim key = CInt(TestDb.Scalar("select wert from dbkey where name='Privat'")) + 1
            p.tsbtnnew.PerformClick()
            Assert.Equal(key, p.PatientNr)
            Assert.Equal(key.ToString, p.PatientDetails1.txtnrprivat.Text)
            Assert.StartsWith(key & " ", p.Text)
            ' PostgreSQL's || turns booleans into lowercase text, so a new row that is active and
            ' a patient reads "true true".
            Assert.Equal("true true", Db("select aktiv || ' ' || patient from privat where nrprivat=" & key))
            ' A bare boolean comes back as a .NET Boolean, which Convert.ToString renders as
            ' "False": the row numbered 0 must stay inactive after being used for the new patient.
            Assert.Equal("False", Db("select aktiv from privat where nrprivat=0"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Details_tab_shows_the_row_its_combo_boxes_and_address_types()
        Dim p = Open()
        Try
            ' Going next and back loads patient 1 through navigation, so the checks cover a reload
            ' and not only the first load.
            p.tsbtnnext.PerformClick()
            p.tsbtprev.PerformClick()
            Dim d = p.PatientDetails1
            Assert.Equal("Muster", d.txtName.Text)
            Assert.Equal("Herr", d.cbboxNrAnrede.Text)
            Assert.Equal("Dr.", d.cbboxNRTitel.Text)
            Assert.Equal("Deutsch", d.cbboxSprache.Text)
            Assert.Equal("männlich", d.cbboxNrGeschlecht.Text)
            Assert.Equal("Muster AG", d.cbboxNRArbeitgeber.Text)
            Assert.Equal(New Date(1960, 5, 4), d.dtgebdat.Value.Date)
            Assert.Equal({"Patient", "Behandler"}, d.chklbAdresstyp.CheckedItems.Cast(Of String).ToArray)
            ' Filling the controls while loading must not count as an edit.
            Assert.False(d.HasChanges)
            ' After two loads the Anrede lookup table exists once in the shared table set, which
            ' Reset emptied.
            Assert.Equal(1, IntTables.Inttables.Tables.Cast(Of DataTable).Count(Function(t) t.TableName = "Anrede"))
        Finally
            p.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(2, 1, "Sehr geehrte Frau Dr. Muster")>
    <InlineData(2, 0, "Sehr geehrte Frau Muster")>
    <InlineData(1, 2, "Sehr geehrter Herr Prof. Muster")>
    <InlineData(1, 0, "Sehr geehrter Herr Muster")>
    Public Sub Salutation_follows_anrede_title_and_name(ByVal anrede As Integer, ByVal titel As Integer, ByVal brief As String)
        Dim p = Open()
        Try
            Dim d = p.PatientDetails1
            d.cbboxNrAnrede.SelectedValue = anrede
            d.cbboxNRTitel.SelectedValue = titel
            ' Focus never leaves the combo box in the test, so its Leave handler is invoked by
            ' reflection.
            TestDb.CallPrivate(d, "cbboxNrAnrede_Leave", d.cbboxNrAnrede, EventArgs.Empty)
            Assert.Equal(brief, d.txtBriefanrede.Text)
        Finally
            Discard(p)
        End Try
    End Sub

    <Theory>
    <InlineData("6000", "", "Luzern")>
    <InlineData("9999", "", "")>
    <InlineData("6000", "Kriens", "Kriens")>
    Public Sub Postcode_fills_an_empty_town(ByVal plz As String, ByVal ort As String, ByVal expected As String)
        Dim p = Open()
        Try
            Dim d = p.PatientDetails1
            d.txtOrt.Text = ort
            d.txtPLZ.Text = plz
            TestDb.CallPrivate(d, "txtPLZ_Leave", d.txtPLZ, EventArgs.Empty)
            Assert.Equal(expected, d.txtOrt.Text)
        Finally
            Discard(p)
        End Try
    End Sub

    <Fact>
    Public Sub Billing_tab_shows_and_saves_the_billing_defaults()
        Dim p = Open()
        Try
            ' Patient 2 carries the billing defaults in the test data.
            p.tsbtnnext.PerformClick()
            Dim a = p.PatientAbrechnung1
            Assert.Equal("Rechnung Dentotar", a.cbboxnrrgtyp.Text)
            Assert.Equal(10D, CDec(a.txtrabatt.Text))
            Assert.Equal("ESR orange", a.cbboxestyp.Text)
            Assert.False(a.HasChanges)
            a.cbboxnrrgtyp.SelectedValue = 2
            a.txtrabatt.Text = "5"
            ' The saved rabatt is expected to be 5.00, so the non-numeric text must not replace
            ' the last numeric entry.
            a.txtrabatt.Text = "abc"
            Assert.True(a.HasChanges)
            p.tsbtnSave.PerformClick()
            Assert.False(a.HasChanges)
            Assert.Equal("2 5.00", Db("select nrrgtyp || ' ' || rabatt from privat where nrprivat=2"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Save_writes_a_field_a_combo_value_and_an_address_type()
        Dim p = Open()
        Try
            ' Moving to the last patient and back loads patient 1 through navigation before the
            ' edits.
            p.tsbtnlast.PerformClick()
            p.tsbtnfirst.PerformClick()
            Dim d = p.PatientDetails1
            d.txtName.Text = "Müller"
            d.cbboxNrAnrede.SelectedValue = 2
            ' The Garant entry is found by its text, so the order of the list does not matter.
            d.chklbAdresstyp.SetItemChecked(d.chklbAdresstyp.Items.IndexOf("Garant"), True)
            Assert.True(d.HasChanges)
            p.tsbtnSave.PerformClick()
            Assert.False(d.HasChanges)
            ' Name, the Anrede number, the Garant flag just checked and the Patient flag kept from
            ' loading must all be written.
            Assert.Equal("Müller 2 true true", Db("select name || ' ' || nranrede || ' ' || garant || ' ' || patient from privat where nrprivat=1"))
            ' Fields left alone must survive the save. The null gueltigbis becomes '' through
            ' coalesce, and concat_ws still adds the separator before it, hence the trailing
            ' space.
            Assert.Equal("1960-05-04 2020-01-01 ", Db("select concat_ws(' ', gebdat, gueltigab::date, coalesce(gueltigbis::text, '')) from privat where nrprivat=1"))
            ' Saving stamps mutiert_am with today's date.
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), Db("select to_char(mutiert_am, 'YYYY-MM-DD') from privat where nrprivat=1"))
            Assert.StartsWith("1 Müller Hans", p.Text)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub History_tab_follows_the_patient_while_shown()
        Dim p = Open()
        Try
            ' The history tab is selected first, because it is meant to follow the patient only
            ' while it is shown.
            p.SuperTabControl1.SelectedTab = p.Krankengeschichte
            Assert.Equal(2, CType(p.Krankengeschichte1.C1KG.DataSource, DataTable).Rows.Count)
            p.tsbtnnext.PerformClick()
            ' After moving to patient 2, the grid holds that patient's entries.
            Assert.Equal("Kontrolle, kein Befund.", CType(p.Krankengeschichte1.C1KG.DataSource, DataTable).Rows(0)("eintrag"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Loading_a_missing_patient_keeps_the_edits_flag()
        Dim p = Open()
        Try
            p.PatientDetails1.txtName.Text = "Neu"
            ' 9999 has no row, and the failed load must leave the unsaved edit flagged.
            p.PatientNr = 9999
            Assert.True(p.PatientDetails1.HasChanges)
        Finally
            Discard(p)
        End Try
    End Sub

    <Theory>
    <InlineData(DialogResult.Cancel, False)>
    <InlineData(DialogResult.No, True)>
    Public Sub Closing_with_changes_asks_and_cancel_keeps_it_open(ByVal answer As DialogResult, ByVal closed As Boolean)
        Dim p = Open()
        ' An edit on the billing tab alone is enough to make closing ask.
        p.PatientAbrechnung1.txtrabatt.Text = "7"
        TestDb.Answering(answer, Sub() p.tsbtnquit.PerformClick())
        ' The message pump must run for the close and disposal to finish before IsDisposed is
        ' checked.
        Application.DoEvents()
        Assert.Equal(closed, p.IsDisposed)
        ' Neither answer saves, so rabatt stays 0.00.
        Assert.Equal("0.00", Db("select rabatt from privat where nrprivat=1"))
        If Not closed Then Discard(p)
    End Sub

    ''' <summary>Drops unsaved edits so that closing asks nothing.</summary>
    Private Sub Discard(ByVal p As Patient)
        ' Both tabs are cleared because an edit on either one alone makes closing ask.
        p.PatientDetails1.HasChanges = False
        p.PatientAbrechnung1.HasChanges = False
        p.Close()
    End Sub
End Class
