''' <summary>
''' The treatments tab (Behandlung) and its detail panel (Benhandungdetail) as the Patient form
''' joins them.
''' </summary>
Public Class BehandlungTests
    Implements IDisposable

    ''' <summary>
    ''' A new Patient form is made for each test after the database reset in the constructor. b and
    ''' d stay Nothing until Open assigns them, so every test calls Open before touching either.
    ''' </summary>
    Private ReadOnly p As Patient
    Private b As Behandlung
    Private d As Benhandungdetail

    Public Sub New()
        TestDb.Reset()
        p = New Patient
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        p.Close()
    End Sub

    ''' <summary>Opens the patient window on a patient and shows its treatments tab.</summary>
    Private Sub Open(ByVal patientnr As Integer)
        ' The form is shown and its messages pumped before PatientNr is set, and again after the
        ' treatments tab (index 2) is selected. b and d are read only after that.
        p.Show()
        Application.DoEvents()
        p.PatientNr = patientnr
        p.SuperTabControl1.SelectedTabIndex = 2
        Application.DoEvents()
        b = p.Behandlung1
        d = b.Behandungdetail1
    End Sub

    Private Sub Click(ByVal nr As Integer)
        ' The node is selected first and the private click handler is then called with the tree as
        ' sender, so the handler finds the new selection as after a real click. nr may be a
        ' negative group tag as well as a treatment number.
        b.treebehandlungen.SelectedNode = FindNode(b.treebehandlungen.Nodes, nr, nr)
        TestDb.CallPrivate(b, "treebehandlungen_Click", b.treebehandlungen, EventArgs.Empty)
    End Sub

    ''' <summary>A right-click on the node of treatment nr.</summary>
    Private Sub RightClick(ByVal nr As Integer)
        ' tv sees the same tree through its TreeView base, whose SelectedNode is the WinForms
        ' TreeNode that has Bounds. The target is selected only to measure it and the old
        ' selection is restored, so the right-button press 2 pixels inside the node's corner must
        ' do the selecting itself.
        Dim tv As TreeView = b.treebehandlungen, before = b.treebehandlungen.SelectedNode
        b.treebehandlungen.SelectedNode = FindNode(b.treebehandlungen.Nodes, nr, nr)
        Dim r = tv.SelectedNode.Bounds
        b.treebehandlungen.SelectedNode = before
        TestDb.CallPrivate(tv, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, r.X + 2, r.Y + 2, 0))
    End Sub

    ''' <summary>
    ''' Convert.ToString turns a Nothing or DBNull result into an empty string and a Boolean into
    ''' "True" or "False", the forms the assertions compare against.
    ''' </summary>
    Private Function Db(ByVal sql As String) As String
        Return Convert.ToString(TestDb.Scalar(sql))
    End Function

    ''' <summary>The groups Offen, Abgeschlossen, Fakturiert, KV Offen, KV Abgeschlossen.</summary>
    <Theory>
    <InlineData(1, "1|2|3|4|5", 1)>
    <InlineData(3, "||||", 0)>
    <InlineData(5000, "5000||||", 5000)>
    Public Sub Tree_groups_active_treatments_by_status_and_shows_the_first(ByVal patientnr As Integer, ByVal groups As String, ByVal first As Integer)
        ' The five groups are children 0 to 2 of the first root and 0 and 1 of the second. Each
        ' group's child tags are joined by commas and the groups by "|". Patient 1 has one
        ' treatment per group. Patient 3 has none, so the first tab is disabled and nothing is
        ' selected (first = 0).
        Open(patientnr)
        Dim t = b.treebehandlungen.Nodes
        Dim g = {t.Item(0).Nodes.Item(0), t.Item(0).Nodes.Item(1), t.Item(0).Nodes.Item(2), t.Item(1).Nodes.Item(0), t.Item(1).Nodes.Item(1)}
        Assert.Equal(groups, String.Join("|", g.Select(Function(n) String.Join(",", n.Nodes.Cast(Of DevComponents.AdvTree.Node).Select(Function(c) c.Tag)))))
        Assert.Equal(first <> 0, b.SuperTabControl1.Tabs.Item(0).Enabled)
        If first <> 0 Then
            Assert.Equal(first, CInt(b.treebehandlungen.SelectedNode.Tag))
            Assert.Equal(first, d.Behandlungsnr)
            Assert.EndsWith(" / " & CDbl(Db("select total from behandlu where nrbehandlung=" & first)).ToString("N2"), b.treebehandlungen.SelectedNode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Treatment 2 sits in Abgeschlossen and 4 in KV Offen, so billing and saving are off for the
    ''' first and billing is on for the second. Click(-12) selects a group node, which disables the
    ''' detail tab.
    ''' </summary>
    <Fact>
    Public Sub Selecting_a_treatment_loads_it_and_a_group_hides_the_tabs()
        Open(1)
        Click(2)
        Assert.Equal(2, d.Behandlungsnr)
        Assert.Equal(2, b.Leistungen1.Behandlungnr)
        Assert.Equal(#2/1/2024#, d.DDTBehandlungsbeginn.Value)
        Assert.False(d.grpAbrechnung.Enabled)
        Assert.False(d.tsbtnSave.Enabled)
        Click(4)
        Assert.True(d.grpAbrechnung.Enabled)
        Click(-12)
        Assert.False(b.SuperTabControl1.Tabs.Item(0).Enabled)
    End Sub

    ''' <summary>
    ''' The new number is predicted as the Behandlung counter plus one. The last assertion checks
    ''' that template row 0 is still there exactly once. This shows the new treatment is a copy
    ''' rather than the template itself.
    ''' </summary>
    <Fact>
    Public Sub New_treatment_copies_the_template_with_the_patients_defaults()
        Open(5000)
        Dim nr = CInt(Db("select wert from dbkey where name='Behandlung'")) + 1
        b.tsbtnnewbehandlung.PerformClick()
        Application.DoEvents()
        Assert.Equal("5000 1 2 5.00 5000 1 t", Db("select concat_ws(' ', nrpatient, nrbehandler, nrrgtyp, rabatt, nrestyp, status, aktiv) from behandlu where nrbehandlung=" & nr))
        Assert.Equal(nr, CInt(b.treebehandlungen.SelectedNode.Tag))
        Assert.Equal(-11, CInt(b.treebehandlungen.SelectedNode.Parent.Tag))
        Assert.Equal(nr, d.Behandlungsnr)
        Assert.Equal(3.1, b.Leistungen1.Frankenwert)
        Assert.Equal("2", d.cbboxNRRGtyp.SelectedValue)
        Assert.Equal("1", Db("select count(*) from behandlu where nrbehandlung=0"))
    End Sub

    ''' <summary>
    ''' Yes sets aktiv to False and removes node 1 from the tree. No leaves both as they were.
    ''' </summary>
    <Theory>
    <InlineData(DialogResult.Yes, "False")>
    <InlineData(DialogResult.No, "True")>
    Public Sub Delete_sets_the_treatment_inactive_after_yes(ByVal answer As DialogResult, ByVal aktiv As String)
        Open(1)
        TestDb.Answering(answer, Sub() b.BehandlungLöschenToolStripMenuItem1.PerformClick())
        Assert.Equal(aktiv, Db("select aktiv from behandlu where nrbehandlung=1"))
        Assert.Equal(aktiv = "True", FindNode(b.treebehandlungen.Nodes, 1, 1) IsNot Nothing)
    End Sub

    ''' <summary>
    ''' The cases cover one treatment per group: 1 Offen, 2 Abgeschlossen, 4 KV Offen, 5 KV
    ''' Abgeschlossen. Only open items can be closed, the KV groups name an estimate, and reset is
    ''' offered only outside them. Opening is called directly because no menu is shown.
    ''' </summary>
    <Theory>
    <InlineData(1, True, "Behandlung abschliessen", True)>
    <InlineData(2, False, "Behandlung abschliessen", True)>
    <InlineData(4, True, "Kostenvoranschlag abschliessen", False)>
    <InlineData(5, False, "Kostenvoranschlag abschliessen", False)>
    Public Sub Context_menu_follows_the_group(ByVal nr As Integer, ByVal canClose As Boolean, ByVal text As String, ByVal resetShown As Boolean)
        Open(1)
        RightClick(nr)
        Assert.Equal(nr, CInt(b.treebehandlungen.SelectedNode.Tag))
        TestDb.CallPrivate(b, "ctxmenubehandlung_Opening", b.ctxmenubehandlung, New ComponentModel.CancelEventArgs)
        Assert.Equal(canClose, b.BehandlungabschliessenToolStripMenuItem1.Enabled)
        Assert.Equal(text, b.BehandlungabschliessenToolStripMenuItem1.Text)
        Assert.Equal(resetShown, b.BehandlungZurücksetzenToolStripMenuItem.Available)
    End Sub

    ''' <summary>
    ''' The case number typed before closing is saved with the new status. Treatment 1 goes from
    ''' status 1 to 2 and into group -12. Estimate 4 goes to 5 and into group -23. The moved node
    ''' stays selected.
    ''' </summary>
    <Theory>
    <InlineData(1, 2, -12)>
    <InlineData(4, 5, -23)>
    Public Sub Close_saves_the_details_and_moves_the_node_to_Abgeschlossen(ByVal nr As Integer, ByVal status As Integer, ByVal group As Integer)
        Open(1)
        Click(nr)
        d.txtFallnummer.Text = "F-17"
        b.BehandlungabschliessenToolStripMenuItem1.PerformClick()
        Assert.Equal(status & " F-17", Db("select status || ' ' || fallnummer from behandlu where nrbehandlung=" & nr))
        Assert.Equal(group, CInt(b.treebehandlungen.SelectedNode.Parent.Tag))
        Assert.Equal(nr, CInt(b.treebehandlungen.SelectedNode.Tag))
    End Sub

    ''' <summary>
    ''' With group node -11 selected, neither delete, even answered Yes, nor close changes treatment
    ''' 1.
    ''' </summary>
    <Fact>
    Public Sub Close_and_delete_on_a_group_change_nothing()
        Open(1)
        Click(-11)
        TestDb.Answering(DialogResult.Yes, Sub() b.BehandlungLöschenToolStripMenuItem1.PerformClick())
        b.BehandlungabschliessenToolStripMenuItem1.PerformClick()
        Assert.Equal("1 true", Db("select status || ' ' || aktiv from behandlu where nrbehandlung=1"))
    End Sub

    ''' <summary>
    ''' The right-click on estimate 4 puts the menu in an estimate group, so the new item gets
    ''' status 4 and is placed under group -22.
    ''' </summary>
    <Fact>
    Public Sub New_estimate_from_the_context_menu_is_an_open_estimate()
        Open(1)
        RightClick(4)
        TestDb.CallPrivate(b, "ctxmenubehandlung_Opening", b.ctxmenubehandlung, New ComponentModel.CancelEventArgs)
        b.NeueBehandlungToolStripMenuItem1.PerformClick()
        Assert.Equal("4", Db("select status from behandlu where nrbehandlung=(select max(nrbehandlung) from behandlu)"))
        Assert.Equal(-22, CInt(b.treebehandlungen.SelectedNode.Parent.Tag))
    End Sub

    ''' <summary>A service total edited by hand stays when another patient's treatment and then this one are shown.</summary>
    <Fact>
    Public Sub Loading_a_treatment_leaves_its_services_alone()
        ' The total is changed directly in the database. Loading patient 2's treatment 6 and then
        ' patient 1's again must leave it at 35.00.
        Open(1)
        TestDb.Scalar("update leistung set total = 35.00 where nrleistung = 1")
        p.PatientNr = 2
        Assert.Equal(6, d.Behandlungsnr)
        p.PatientNr = 1
        Assert.Equal(1, d.Behandlungsnr)
        Assert.Equal("35.00", Db("select total from leistung where nrleistung=1"))
    End Sub

    ''' <summary>Invoice type, its billing type, rate, tax point and point value; services repriced.</summary>
    <Theory>
    <InlineData(2, 2, 2, 2, "3.35", False)>
    <InlineData(3, 3, 3, 5, "1.00", False)>
    Public Sub Invoice_type_cascades_and_reprices(ByVal rgtyp As Integer, ByVal abrtyp As Integer, ByVal ansatz As Integer, ByVal taxpunkt As Integer, ByVal wert As String, ByVal taxpunktEnabled As Boolean)
        ' The chosen invoice type fills the dependent combos and the point value and reprices
        ' service 1 at 12 times that value. That gives 12 × 3.35 = 40.20 for type 2 and 12 × 1.00
        ' = 12.00 for type 3. The values are stored without pressing Save.
        Open(1)
        d.cbboxNRRGtyp.SelectedValue = rgtyp
        Assert.Equal({abrtyp, ansatz, taxpunkt}, {CInt(d.cbboxNrAbrechnungstyp.SelectedValue), CInt(d.cbboxNrAnsatz.SelectedValue), CInt(d.cbboxNrtaxpunkt.SelectedValue)})
        Assert.Equal(wert, d.mtxtTaxpunktwert.Text)
        Assert.Equal(taxpunktEnabled, d.cbboxNrtaxpunkt.Enabled)
        Dim total = 12 * CDbl(wert)
        Assert.Equal(total.ToString("0.00"), Db("select total from leistung where nrleistung=1"))
        Assert.Equal(rgtyp & " " & wert, Db("select nrrgtyp || ' ' || taxpunktwert from behandlu where nrbehandlung=1"))
    End Sub

    <Fact>
    Public Sub Invoice_text_fills_the_remark_and_save_stores_it()
        Open(1)
        d.cbboxrgtext.SelectedIndex = 1
        Assert.Equal("Zahlbar in Raten gemäss Vereinbarung.", d.txtRechnungsbemerkung.Text)
        d.tsbtnSave.PerformClick()
        Assert.Equal(d.txtRechnungsbemerkung.Text, Db("select rechnungsbemerkung from behandlu where nrbehandlung=1"))
        Assert.False(d.HasChanges)
    End Sub

    ''' <summary>Each radio button lists its guarantors; choosing a company lists its contacts.</summary>
    <Theory>
    <InlineData("rbversicherung", "50001")>
    <InlineData("rbkk", "50002")>
    <InlineData("rbiv", "50004")>
    <InlineData("rbfs", "50004")>
    <InlineData("rbdiverseFirmen", "50001,50002,50003,50004")>
    <InlineData("rbPrivatPersonen", "2")>
    Public Sub Guarantor_lists_follow_the_radio_buttons(ByVal radio As String, ByVal keys As String)
        ' Each radio button replaces the guarantor list's DataSource. Keys are sorted as strings,
        ' so row order does not matter. Only the company list has several entries, and choosing
        ' 50002 there must list its one contact, "Frei".
        Open(1)
        Assert.Equal("Helvetia Versicherung, Bern", d.cbboxNrGarant.Text)
        Assert.Equal("Brunner", d.cbboxNrAnsprechpartner.Text)
        CType(d.Controls.Find(radio, True)(0), RadioButton).Checked = True
        Dim t As DataTable = d.cbboxNrGarant.DataSource
        Assert.Equal(keys, String.Join(",", t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).OrderBy(Function(k) k)))
        If keys.Contains(",") Then
            d.cbboxNrGarant.SelectedValue = 50002
            Assert.Equal("Frei", String.Join(",", CType(d.cbboxNrAnsprechpartner.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("name"))))
        End If
    End Sub

    ''' <summary>The worked example in Recalc_Totale's comment.</summary>
    <Theory>
    <InlineData(True, "-80.00", "740.00")>
    <InlineData(False, "-40.00", "780.00")>
    Public Sub Totals_follow_discount_prepayment_and_surcharge(ByVal gesamt As Boolean, ByVal rabatt As String, ByVal total As String)
        ' Treatment 5000 starts at 1,000.00 − 200.00 prepaid + 20.00 surcharge = 820.00. A 10.00
        ' discount then takes 80.00 with chkRabattGesamt checked (740.00) or 40.00 without it
        ' (780.00). The result is saved and shown in the node text.
        Open(5000)
        Assert.Equal("820.00", d.txtcTotal.Text)
        d.chkRabattGesamt.Checked = gesamt
        d.mtxtRabatt.Text = "10.00"
        Assert.Equal({"1,000.00", "200.00", "20.00", rabatt, total}, {d.txtcBehandlungstotal.Text, d.txtcVorauszahlungen.Text, d.txtcRatenzuschlat.Text, d.txtcRabatt.Text, d.txtcTotal.Text})
        Assert.Equal(total, CDbl(Db("select total from behandlu where nrbehandlung=5000")).ToString("0.00"))
        Assert.EndsWith(" / " & total, b.treebehandlungen.SelectedNode.Text)
    End Sub

    <Fact>
    Public Sub Cleared_discount_saves_the_last_number()
        ' Emptying the field after 3.00 still saves 3.00, the last number it held.
        Open(1)
        d.mtxtRabatt.Text = "3.00"
        d.mtxtRabatt.Text = ""
        d.tsbtnSave.PerformClick()
        Assert.Equal("3.00", Db("select rabatt from behandlu where nrbehandlung=1"))
    End Sub

    <Fact>
    Public Sub Leaving_the_point_value_reprices_the_services_and_the_total()
        ' The handler is called directly after Text is set. Service 1 becomes 12 × 4.00 = 48.00,
        ' and the total, point value and node text change together.
        Open(1)
        d.mtxtTaxpunktwert.Text = "4.00"
        TestDb.CallPrivate(d, "mtxtTaxpunktwert_TextChanged", d.mtxtTaxpunktwert, EventArgs.Empty)
        Assert.Equal("48.00,240.00,25.00,24.80", Db("select string_agg(total::text, ',' order by nrleistung) from leistung where nrbehandlung=1"))
        Assert.Equal("313.00", d.txtcBehandlungstotal.Text)
        Assert.Equal("213.00 4.00", Db("select total || ' ' || taxpunktwert from behandlu where nrbehandlung=1"))
        Assert.EndsWith(" / 213.00", b.treebehandlungen.SelectedNode.Text)
    End Sub

    <Theory>
    <InlineData("12.37", "12.35")>
    <InlineData("12.38", "12.40")>
    <InlineData("1234.5", "1,234.50")>
    <InlineData("-80", "-80.00")>
    Public Sub Round5_rounds_to_five_rappen(ByVal value As String, ByVal expected As String)
        ' Rounds to the nearest 0.05 with group separators and two decimals. 12.37 is 0.02 from
        ' 12.35 but 0.03 from 12.40, so it gives 12.35. 12.38 is nearer 12.40.
        Assert.Equal(expected, Round5(value))
    End Sub
End Class
