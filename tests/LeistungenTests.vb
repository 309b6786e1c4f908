''' <summary>
''' The services tab (Leistungen in Behandlung): tariff tree and lists, filter, pick, insert,
''' packages, edit/show (frmLeistungDetail), delete, reprice and the read-only status.
''' </summary>
Public Class LeistungenTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts after TestDb.Reset.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>Patient 1 with treatment nr selected and the services tab shown.</summary>
    Private Function Open(Optional ByVal nr As Integer = 1) As Patient
        ' The patient window opens directly, not inside frmMain.
        Dim p As New Patient
        p.Show()
        Application.DoEvents()
        p.SuperTabControl1.SelectedTab = p.Behandlungen
        ' For any treatment other than 1, the tree node is found by number and nodeselected is
        ' called to load it. For treatment 1, the selection made when the window opens is used.
        If nr <> 1 Then
            p.Behandlung1.treebehandlungen.SelectedNode = Globals.FindNode(p.Behandlung1.treebehandlungen.Nodes, nr, nr)
            p.Behandlung1.nodeselected()
        End If
        p.Behandlung1.SuperTabControl1.SelectedTab = p.Behandlung1.STLeistung
        Application.DoEvents()
        Return p
    End Function

    Private Function Items(ByVal l As DevComponents.DotNetBar.ListBoxAdv) As List(Of String)
        ' The ListBoxAdv is read as a ListBox whose items are DataRowViews. Each item gives its
        ' nr_bez text, such as "4010 Füllung einflächig".
        Return CType(l, ListBox).Items.Cast(Of Object).Select(Function(o) CType(o, DataRowView)("nr_bez").ToString).ToList
    End Function

    Private Function Row(ByVal where As String) As String
        ' Active rows matching the where text are listed in nrleistung order, separated by spaces.
        ' Each row reads as
        ' sso_nummer|taxpunkte|menge|frankenprotaxpunkt|total|absolut|nrbehandler. With no
        ' matching row, string_agg yields NULL and Convert.ToString gives an empty string. The
        ' where text is pasted into the SQL as it stands.
        Return Convert.ToString(TestDb.Scalar("select string_agg(sso_nummer||'|'||taxpunkte||'|'||menge||'|'||frankenprotaxpunkt||'|'||total||'|'||absolut||'|'||nrbehandler, ' ' order by nrleistung) from leistung where aktiv and " & where))
    End Function

    Private Sub Pick(ByVal l As Leistungen, ByVal position As String)
        ' Pick acts like typing a position: it sets the text and then runs the private
        ' txtPosition_TextChanged handler through TestDb.CallPrivate.
        l.txtPosition.Text = position
        TestDb.CallPrivate(l, "txtPosition_TextChanged", l.txtPosition, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Tree_lists_a_group_sorted_and_the_grid_has_captions()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            Dim sso = l.TreeTarifGruppen.Nodes.Item(0)
            ' The top-level tree shows the tariff groups in this order. The first group has three
            ' child nodes, and the package list holds two packages.
            Assert.Equal({"SSO-Tarif 01.04.1994", "Zahntechnik"}, l.TreeTarifGruppen.Nodes.Cast(Of DevComponents.AdvTree.Node).Select(Function(n) n.Text))
            Assert.Equal(3, sso.Nodes.Count)
            Assert.Equal(2, CType(l.lbPakete, ListBox).Items.Count)
            ' Clicking the third child of the SSO node lists 4010 and 4020. tsDown then reverses
            ' that order.
            l.TreeTarifGruppen.SelectedNode = sso.Nodes.Item(2)
            TestDb.CallPrivate(l, "TreeTarifGruppen_NodeClick", l.TreeTarifGruppen, Nothing)
            Assert.Equal({"4010 Füllung einflächig", "4020 Füllung zweiflächig"}, Items(l.lbtarif1))
            l.tsDown.PerformClick()
            Assert.Equal({"4020 Füllung zweiflächig", "4010 Füllung einflächig"}, Items(l.lbtarif1))
            ' Treatment 1 starts with three services in the grid.
            Assert.Equal(3, CType(l.C1Leistungen.DataSource, DataTable).Rows.Count)
            Assert.Equal("Position", l.C1Leistungen.Columns("sso_nummer").Caption)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Dentotar_tree_lists_a_chapter_and_inserts_from_it()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            ' Both TaxPunkte and Dentotar are set. The Dentotar group is the second root node, and
            ' it holds two chapters.
            l.TaxPunkte = Leistungen.Taxpunkttyp.Dentotar
            l.Dentotar = True
            Dim dt = l.TreeTarifGruppen.Nodes.Item(1)
            Assert.Equal("Dentotar", dt.Text)
            Assert.Equal({"Untersuchungen", "Füllungen"}, dt.Nodes.Cast(Of DevComponents.AdvTree.Node).Select(Function(n) n.Text))
            l.TreeTarifGruppen.SelectedNode = dt.Nodes.Item(0)
            TestDb.CallPrivate(l, "TreeTarifGruppen_NodeClick", l.TreeTarifGruppen, Nothing)
            Assert.Equal({"01010 Eintrittsuntersuchung", "01020 Röntgenbild klein"}, Items(l.lbtarif1))
            l.lbtarif1.SelectedIndex = 0
            TestDb.CallPrivate(l, "lbtarif1_ItemClick", l.lbtarif1, EventArgs.Empty)
            ' Clicking 01010 fills in 20 points, a count of 1 and a point value of 1.
            Assert.Equal({20.0, 1.0, 1.0}, {l.DIPunkte.Value, l.DIMenge.Value, l.diwert.Value})
            TestDb.CallPrivate(l, "lbtarif1_ItemDoubleClick", l.lbtarif1, EventArgs.Empty)
            ' Inserted rows are expected from nrleistung 21 onward. The total of 20.00 comes from
            ' 20 points × 1 × 1.00.
            Assert.Equal("01010|20.00|1.00|1.00|20.00|false|1", Row("nrleistung = 21"))
            ' The inserted Dentotar row is stored with nrtarif 0.
            Assert.Equal(0, TestDb.Scalar("select nrtarif from leistung where nrleistung = 21"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Filter_lists_matches_and_Enter_inserts_the_selected_one()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            Assert.True(l.txtfilter.TextBox.Width >= 100)
            l.txtfilter.Text = "füllung"
            ' A KeyUp with an ordinary key applies the filter text. A KeyUp with Enter inserts the
            ' list's selected item, which here is index 1, 4020. Its total is 45 points × 1 × 3.10
            ' = 139.50.
            TestDb.CallPrivate(l, "txtfilter_KeyUp", l.txtfilter, New KeyEventArgs(Keys.G))
            Assert.Equal({"4010 Füllung einflächig", "4020 Füllung zweiflächig"}, Items(l.lbtarif1))
            l.lbtarif1.SelectedIndex = 1
            TestDb.CallPrivate(l, "txtfilter_KeyUp", l.txtfilter, New KeyEventArgs(Keys.Enter))
            Assert.Equal("4020|45.00|1.00|3.10|139.50|false|1", Row("nrleistung = 21"))
        Finally
            p.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(Leistungen.Taxpunkttyp.Privat, 30)>
    <InlineData(Leistungen.Taxpunkttyp.Suva, 32)>
    <InlineData(Leistungen.Taxpunkttyp.Minmal, 28)>
    <InlineData(Leistungen.Taxpunkttyp.Maximal, 34)>
    <InlineData(Leistungen.Taxpunkttyp.Dentotar, 32)>
    Public Sub Pick_takes_the_points_of_the_tariff_type(ByVal typ As Leistungen.Taxpunkttyp, ByVal punkte As Double)
        ' Each tariff type takes a different point count for 4010, and Dentotar takes the same 32
        ' as Suva. The expected total is the points × 3.1 formatted with N2, so Privat gives 30 ×
        ' 3.1 = 93.00.
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            l.TaxPunkte = typ
            Pick(l, "4010")
            Assert.Equal({punkte, 1.0, 3.1}, {l.DIPunkte.Value, l.DIMenge.Value, l.diwert.Value})
            Assert.True(l.DIPunkte.Enabled)
            Assert.Equal((punkte * 3.1).ToString("N2"), l.txtTotal.Text)
            Assert.Equal("Füllung einflächig", l.txtBezD.Text)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Insert_by_button_Enter_and_double_click_updates_grid_and_totals()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            Pick(l, "4010")
            ' A count of 2 gives 30 × 2 × 3.10 = 186.00 before the insert.
            l.DIMenge.Value = 2
            Assert.Equal("186.00", l.txtTotal.Text)
            l.BtnInsertLeistung.PerformClick()
            Assert.Equal("4010|30.00|2.00|3.10|186.00|false|1", Row("nrleistung = 21"))
            Assert.Equal(4, CType(l.C1Leistungen.DataSource, DataTable).Rows.Count)
            ' The treatment total in the detail field is the three existing totals, 37.20 + 186.00
            ' + 25.00, plus the new 186.00, which makes 434.20.
            Assert.Equal("434.20", p.Behandlung1.Behandungdetail1.txtcBehandlungstotal.Text)
            Assert.Equal("Behandlungstotal: 334.20", l.tslabelbhtotal.Text)
            l.txtPosition.Text = "1020"
            ' Enter through diwert_KeyDown inserts the typed 1020 directly, with txtPosition as
            ' the sender. Its total is 8 × 3.10 = 24.80.
            TestDb.CallPrivate(l, "diwert_KeyDown", l.txtPosition, New KeyEventArgs(Keys.Enter))
            Assert.Equal("1020|8.00|1.00|3.10|24.80|false|1", Row("nrleistung = 22"))
            l.lbtarif1.SelectedIndex = 0
            ' A double-click on the first list item inserts 1010 without a separate pick: 12 ×
            ' 3.10 = 37.20.
            TestDb.CallPrivate(l, "lbtarif1_ItemDoubleClick", l.lbtarif1, EventArgs.Empty)
            Assert.Equal("1010|12.00|1.00|3.10|37.20|false|1", Row("nrleistung = 23"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Fixed_amount_locks_points_and_is_saved_absolut()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            ' 6010 is a fixed amount: its points go to 0 and are locked, and diwert holds the
            ' 25.00. The row is stored with absolut true and a total of count × 25.
            Pick(l, "6010")
            Assert.False(l.DIPunkte.Enabled)
            Assert.Equal({0.0, 25.0}, {l.DIPunkte.Value, l.diwert.Value})
            Assert.Equal("25.00", l.txtTotal.Text)
            l.BtnInsertLeistung.PerformClick()
            Assert.Equal("6010|0.00|1.00|25.00|25.00|true|1", Row("nrleistung = 21"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Unknown_position_inserts_nothing()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            Pick(l, "9999")
            ' ThrowsAny captures the exception raised by inserting the unknown position 9999. The
            ' exception is wrapped with ExitApplication True and handed to the application's
            ' UnhandledException handler. That handler must turn ExitApplication to False, with OK
            ' answering its dialog, and no row above 20 may be stored.
            Dim e As New ApplicationServices.UnhandledExceptionEventArgs(True, Assert.ThrowsAny(Of Exception)(Sub() l.BtnInsertLeistung.PerformClick()))
            TestDb.Answering(DialogResult.OK, Sub() TestDb.CallPrivate(New DPM2016.My.MyApplication, "MyApplication_UnhandledException", Nothing, e))
            Assert.False(e.ExitApplication)
            Assert.Equal(0L, TestDb.Scalar("select count(*) from leistung where nrbehandlung = 1 and nrleistung > 20"))
        Finally
            p.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The package holds 4010 (points) and 6010 (fixed 25.00); the last pick was the other kind
    ''' each time, which must not decide absolut.
    ''' </summary>
    <Theory>
    <InlineData(Leistungen.Taxpunkttyp.Privat, "6010", "4010|30.00|2.00|3.10|186.00|false|1 6010|0.00|2.00|25.00|50.00|true|1")>
    <InlineData(Leistungen.Taxpunkttyp.Dentotar, "1010", "4010|32.00|2.00|3.10|198.40|false|1 6010|0.00|2.00|25.00|50.00|true|1")>
    Public Sub Package_inserts_its_positions_with_the_count(ByVal typ As Leistungen.Taxpunkttyp, ByVal lastPick As String, ByVal expected As String)
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            l.TaxPunkte = typ
            ' The last pick is of the other kind each time. With a count of 2, Privat gives 30 × 2
            ' × 3.10 = 186.00 and Dentotar gives 32 × 2 × 3.10 = 198.40. 6010 gives 2 × 25.00 =
            ' 50.00 with absolut true.
            Pick(l, lastPick)
            l.TabTarife.SelectedTab = l.TabPage2
            Application.DoEvents()
            ' Package 6000 is chosen by its value, and DoEvents first lets the package tab come
            ' up.
            l.lbPakete.SelectedValue = 6000
            l.intAnzahl.Value = 2
            l.btnPaketeinfuegen.PerformClick()
            Assert.Equal(expected, Row("nrbehandlung = 1 and nrleistung > 20"))
        Finally
            p.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With a Dentotar chapter selected, the package's positions are inserted from the Dentotar rows
    ''' of the same numbers; the last pick was a point position.
    ''' </summary>
    <Fact>
    Public Sub Package_in_a_Dentotar_chapter_inserts_its_Dentotar_rows()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            l.TaxPunkte = Leistungen.Taxpunkttyp.Dentotar
            l.Dentotar = True
            ' The first Dentotar chapter is selected before the pick, so the package is inserted
            ' in that chapter's context.
            l.TreeTarifGruppen.SelectedNode = l.TreeTarifGruppen.Nodes.Item(1).Nodes.Item(0)
            Pick(l, "01010")
            l.TabTarife.SelectedTab = l.TabPage2
            Application.DoEvents()
            l.lbPakete.SelectedValue = 6000
            l.intAnzahl.Value = 2
            l.btnPaketeinfuegen.PerformClick()
            Assert.Equal("4010|30.00|2.00|3.10|60.00|false|1 6010|0.00|2.00|25.00|50.00|true|1", Row("nrbehandlung = 1 and nrleistung > 20"))
        Finally
            p.Close()
        End Try
    End Sub

    ''' <summary>Leaving the position field empty or unknown changes no field.</summary>
    <Theory>
    <InlineData(False, "")>
    <InlineData(True, "99999")>
    Public Sub Leaving_an_unusable_position_keeps_the_fields(ByVal dentotar As Boolean, ByVal position As String)
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            l.Dentotar = dentotar
            ' Both cases select the first Dentotar chapter. An empty position with Dentotar off,
            ' or the unknown 99999 with it on, must leave txtBezD as the 4010 pick set it.
            l.TreeTarifGruppen.SelectedNode = l.TreeTarifGruppen.Nodes.Item(1).Nodes.Item(0)
            Pick(l, "4010")
            Dim picked = l.txtBezD.Text
            Pick(l, position)
            Assert.Equal(picked, l.txtBezD.Text)
        Finally
            p.Close()
        End Try
    End Sub

    ''' <summary>Counts typed into the field: 2 and the button, then 1 and the package list's double-click.</summary>
    <Fact>
    Public Sub Package_double_click_takes_the_typed_count()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            l.TabTarife.SelectedTab = l.TabPage2
            Application.DoEvents()
            l.lbPakete.SelectedValue = 6000
            ' The count is typed into intAnzahl's inner TextBox instead of being set through
            ' Value. The first package, with a count of 2, takes rows 21 and 22, so the filter
            ' above 22 shows only the second package: 30 × 1 × 3.10 = 93.00.
            Dim typed = l.intAnzahl.Controls.OfType(Of TextBox).Single
            typed.Text = "2"
            l.btnPaketeinfuegen.PerformClick()
            typed.Text = "1"
            TestDb.CallPrivate(l, "lbPakete_DoubleClick", l.lbPakete, EventArgs.Empty)
            Assert.Equal("4010|30.00|1.00|3.10|93.00|false|1 6010|0.00|1.00|25.00|25.00|true|1", Row("nrbehandlung = 1 and nrleistung > 22"))
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Delete_one_then_several_after_Yes()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            ' Grid row 2 is 6010, so after Yes the active rows of treatment 1 are 1010 and 4010.
            l.C1Leistungen.CurrentCell = l.C1Leistungen.Rows(2).Cells(0)
            TestDb.Answering(DialogResult.Yes, Sub() l.LöschenToolStripMenuItem.PerformClick())
            Assert.Equal("1010 4010", Convert.ToString(TestDb.Scalar("select string_agg(sso_nummer, ' ' order by nrleistung) from leistung where aktiv and nrbehandlung = 1")))
            l.C1Leistungen.Rows(0).Selected = True
            l.C1Leistungen.Rows(1).Selected = True
            ' Rows 0 and 1 are selected, and a right-button mouse-down is sent two pixels inside
            ' the cell at column 0, row 1. The menu delete then removes both rows, leaving no
            ' active service and a treatment total of 0.00.
            Dim cell = l.C1Leistungen.GetCellDisplayRectangle(0, 1, False)
            TestDb.CallPrivate(l.C1Leistungen, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, cell.X + 2, cell.Y + 2, 0))
            TestDb.Answering(DialogResult.Yes, Sub() l.LöschenToolStripMenuItem.PerformClick())
            Assert.Equal(0L, TestDb.Scalar("select count(*) from leistung where aktiv and nrbehandlung = 1"))
            Assert.Equal(0, CType(l.C1Leistungen.DataSource, DataTable).Rows.Count)
            Assert.Equal("0.00", p.Behandlung1.Behandungdetail1.txtcBehandlungstotal.Text)
        Finally
            p.Close()
        End Try
    End Sub

    ''' <summary>Runs action while a timer answers the detail dialog with answer.</summary>
    Private Function WithDetail(ByVal answer As Action(Of frmLeistungDetail), ByVal action As Action) As frmLeistungDetail
        Dim seen As frmLeistungDetail = Nothing
        ' There is no guard here: each dialog that opens replaces seen and is answered, and the
        ' last one is returned.
        TestDb.OnModal(Sub(f)
                           seen = f
                           answer(seen)
                       End Sub, action)
        Return seen
    End Function

    <Fact>
    Public Sub Edit_saves_the_row_and_Anzeigen_is_read_only()
        Dim p = Open()
        Try
            Dim l = p.Behandlung1.Leistungen1
            ' Row 1 holds nrleistung 2, which the dialog edits and stores.
            l.C1Leistungen.CurrentCell = l.C1Leistungen.Rows(1).Cells(0)
            Dim f = WithDetail(Sub(d)
                                   d.txtbezd.Text = "Füllung 36"
                                   d.txtmenge.Text = "3"
                                   d.btnOK.PerformClick()
                               End Sub, Sub() l.BearbeitenToolStripMenuItem.PerformClick())
            ' The edit dialog shows treater 1 and the service date 2024-03-01.
            Assert.Equal(1, f.cbboxnrbehandler.SelectedValue)
            Assert.Equal(New Date(2024, 3, 1), f.dtdatum.Value.Date)
            Assert.Equal("Füllung 36|3.00", TestDb.Scalar("select bezd||'|'||menge from leistung where nrleistung = 2"))
            ' The changed text must also reach the grid's DataTable row, not only the database.
            Assert.Equal("Füllung 36", CType(l.C1Leistungen.DataSource, DataTable).Select("nrleistung = 2")(0)("bezd"))
            l.C1Leistungen.CurrentCell = l.C1Leistungen.Rows(0).Cells(0)
            ' Anzeigen on row 0, which is nrleistung 1, opens the dialog read-only: its fields and
            ' OK are disabled, and it is closed with Abbrechen.
            f = WithDetail(Sub(d) d.btnAbbrechen.PerformClick(), Sub() l.AnzeigenToolStripMenuItem.PerformClick())
            Assert.True(f.IsReadonly)
            Assert.Equal("1", f.txtnrleistung.Text)
            Assert.False(f.txtbezd.Enabled)
            Assert.False(f.btnOK.Enabled)
        Finally
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub New_point_value_reprices_point_services_only()
        Dim p = Open()
        Try
            Dim d = p.Behandlung1.Behandungdetail1
            ' Setting the point value to 4 reprices the point rows: 12 × 1 × 4 = 48.00 and 30 × 2
            ' × 4 = 240.00. The absolut 6010 row keeps 25.00. The grid keeps the order 1 2 3 and
            ' shows 240 for nrleistung 2.
            d.mtxtTaxpunktwert.Text = "4"
            TestDb.CallPrivate(d, "mtxtTaxpunktwert_TextChanged", d.mtxtTaxpunktwert, EventArgs.Empty)
            Assert.Equal("1010|12.00|1.00|4.00|48.00|false|1 4010|30.00|2.00|4.00|240.00|false|1 6010|0.00|1.00|25.00|25.00|true|1", Row("nrbehandlung = 1"))
            Dim l = p.Behandlung1.Leistungen1
            Assert.Equal(4.0, l.Frankenwert)
            Assert.Equal(240D, CDec(CType(l.C1Leistungen.DataSource, DataTable).Select("nrleistung = 2")(0)("total")))
            Assert.Equal("1 2 3", String.Join(" ", CType(l.C1Leistungen.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("nrleistung"))))
            Assert.Equal("Behandlungstotal: 213.00", l.tslabelbhtotal.Text)
        Finally
            p.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(4, True)>
    <InlineData(2, False)>
    Public Sub Only_status_1_and_4_allow_input(ByVal nr As Integer, ByVal editable As Boolean)
        ' In the test data, treatment nr carries status nr. Status 4 allows input and status 2
        ' does not, and a double-click on the grid opens the detail dialog read-only exactly when
        ' input is blocked.
        Dim p = Open(nr)
        Try
            Dim l = p.Behandlung1.Leistungen1
            Assert.Equal(nr, l.Behandlungsstatus)
            Assert.Equal(editable, l.grpLeistungsdetails.Enabled)
            Assert.Equal(editable, l.GrpTarif.Enabled)
            Assert.Equal(editable, l.BearbeitenToolStripMenuItem.Enabled)
            Assert.Equal(editable, l.LöschenToolStripMenuItem.Enabled)
            Dim f = WithDetail(Sub(d) d.btnAbbrechen.PerformClick(), Sub() TestDb.CallPrivate(l, "C1Leistungen_DoubleClick", l.C1Leistungen, EventArgs.Empty))
            Assert.Equal(Not editable, f.IsReadonly)
        Finally
            p.Close()
        End Try
    End Sub
End Class
