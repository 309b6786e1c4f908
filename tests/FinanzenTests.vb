''' <summary>
''' The history and finances tabs of the patient window: history grid, payments, open invoices,
''' booking a payment.
''' </summary>
Public Class FinanzenTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so TestDb.Reset runs before every
    ''' Fact here. The row numbers, amounts and key values asserted below all start from the same
    ''' data.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>Starts the program and selects the named tab of the patient window on patient 1.</summary>
    Private Function OpenTab(ByVal main As frmMain, ByVal tab As String) As Patient
        ' Show and then DoEvents let the pending window messages run, so the Patient MDI child is
        ' created and loaded before it is looked up. Single fails the test if there is no such
        ' child or more than one.
        main.Show()
        Application.DoEvents()
        Dim p = main.MdiChildren.OfType(Of Patient).Single
        ' The tab is found by its item Name, not its caption, and Single throws when no item or
        ' several items carry that name. The DoEvents that follows lets the selection handlers
        ' fill the tab before it is returned.
        p.SuperTabControl1.SelectedTab = p.SuperTabControl1.Tabs.OfType(Of DevComponents.DotNetBar.SuperTabItem).Single(Function(t) t.Name = tab)
        Application.DoEvents()
        Return p
    End Function

    Private Function Cells(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal column As String) As List(Of String)
        ' Reads the named column for each row index from 0 to Rows.Count - 1 as text, in grid
        ' order. Callers can therefore compare the values by position or by text, such as "2"
        ' before "1".
        Return Enumerable.Range(0, grid.Rows.Count).Select(Function(i) grid.Columns(column).CellValue(i).ToString).ToList
    End Function

    ''' <summary>Open amount by invoice number, as the open-invoices grid shows them.</summary>
    Private Function Open(ByVal fi As Finanzen) As Dictionary(Of String, String)
        Dim g = fi.C1OffeneRechnungen
        ' ToDictionary throws on a repeated invoice number, so each invoice must appear only once
        ' in the grid. The values stay as the grid shows them, such as "89.50".
        Return Enumerable.Range(0, g.Rows.Count).ToDictionary(Function(i) g.Columns("nrfaktura").CellValue(i).ToString, Function(i) g.Columns("offen").CellValue(i).ToString)
    End Function

    Private Function NextKey() As Integer
        ' Returns the stored 'Zahlung' counter plus one, which is the number the next booked
        ' payment is expected to receive. Callers read it before the booking click, so a stored 7
        ' predicts payment 8.
        Return CInt(TestDb.Scalar("select wert from dbkey where name = 'Zahlung'")) + 1
    End Function

    <Fact>
    Public Sub History_tab_lists_the_patients_entries_newest_first()
        Dim f As New frmMain
        Try
            Dim g = OpenTab(f, "Krankengeschichte").Krankengeschichte1.C1KG
            ' Newest first is checked through the entry numbers: entry 2 must be above entry 1.
            Assert.Equal({"2", "1"}, Cells(g, "nrkg"))
            Assert.Equal("Datum", g.Columns("datum").Caption)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Finances_tab_loads_accounts_payments_and_open_invoices_and_follows_the_patient()
        Dim f As New frmMain
        Try
            Dim p = OpenTab(f, "Finanzen")
            Dim fi = p.Finanzen1
            ' count(*) comes back as a Long, hence CLng on the combo's Integer count so that
            ' Assert.Equal compares equal types.
            Assert.Equal(TestDb.Scalar("select count(*) from konto where aktiv"), CLng(fi.cbboxKonto.Items.Count))
            Dim paid = Cells(fi.C1Zahlungen, "nrzahlung")
            ' IndexOf("1") must lie between IndexOf("2") + 1 and Count, so payment 1 must come
            ' after payment 2. A missing "1" gives -1 and fails the check. For ["2","1"],
            ' IndexOf("1") = 1 falls within 1..2.
            Assert.InRange(paid.IndexOf("1"), paid.IndexOf("2") + 1, paid.Count)
            Assert.DoesNotContain("7000", paid)
            Assert.Equal("89.50", Open(fi)("1"))
            Assert.Equal("Rechnung", fi.C1OffeneRechnungen.Columns("nrfaktura").Caption)
            ' After moving to the next patient, payment 7000 appears and invoice 1 leaves the open
            ' list. This shows that both grids reload for the patient now shown.
            p.tsbtnnext.PerformClick()
            Application.DoEvents()
            Assert.Contains("7000", Cells(fi.C1Zahlungen, "nrzahlung"))
            Assert.DoesNotContain("1", Open(fi).Keys)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Booking_the_open_amount_lists_the_payment_and_settles_the_invoice()
        Dim f As New frmMain
        Try
            Dim fi = OpenTab(f, "Finanzen").Finanzen1
            ' The order matters here: the prepayment box is checked first, and then typing an
            ' invoice number must uncheck it and disable it.
            fi.chkVorauszahlung.Checked = True
            fi.txtRGNummer.Text = "1"
            Assert.False(fi.chkVorauszahlung.Checked)
            Assert.False(fi.chkVorauszahlung.Enabled)
            fi.diBetrag.Value = 89.5
            fi.cbboxKonto.SelectedValue = 2
            fi.dtdatum.Value = New Date(2024, 5, 2)
            Dim nr = NextKey()
            fi.btnBuchen.PerformClick()
            ' concat_ws joins the fields with spaces, and booleans print as 't' or 'f'. The
            ' expected row is debtor 1, amount 89.50, account 2, valuta 2024-05-02, no prepayment,
            ' status 0 and invoice 1.
            Assert.Equal("1 89.50 2 2024-05-02 f 0 1", TestDb.Scalar("select concat_ws(' ', nrdebitor, betrag, nrkonto, valuta::date, vorauszahlung, status, nrfaktura) from zahlung where nrzahlung = " & nr))
            Assert.Contains(nr.ToString, Cells(fi.C1Zahlungen, "nrzahlung"))
            ' Booking the whole open amount of 89.50 must remove invoice 1 from the open-invoices
            ' grid.
            Assert.DoesNotContain("1", Open(fi).Keys)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_prepayment_is_booked_with_invoice_0_and_status_1()
        Dim f As New frmMain
        Try
            Dim fi = OpenTab(f, "Finanzen").Finanzen1
            ' Typing an invoice number and then clearing it must enable the prepayment box again.
            fi.txtRGNummer.Text = "1"
            fi.txtRGNummer.Text = ""
            Assert.True(fi.chkVorauszahlung.Enabled)
            fi.chkVorauszahlung.Checked = True
            fi.diBetrag.Value = 40
            Dim nr = NextKey()
            fi.btnBuchen.PerformClick()
            ' This test chooses no account, yet the booked row carries account 1. The prepayment
            ' is stored with invoice 0 and status 1.
            Assert.Equal("1 0 1 t 40.00 1", TestDb.Scalar("select concat_ws(' ', nrdebitor, nrfaktura, status, vorauszahlung, betrag, nrkonto) from zahlung where nrzahlung = " & nr))
            Assert.Contains(nr.ToString, Cells(fi.C1Zahlungen, "nrzahlung"))
            ' A prepayment leaves the open amount of invoice 1 unchanged at 89.50.
            Assert.Equal("89.50", Open(fi)("1"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Without_invoice_number_or_prepayment_nothing_is_booked()
        Dim f As New frmMain
        Try
            Dim fi = OpenTab(f, "Finanzen").Finanzen1
            fi.diBetrag.Value = 40
            Dim nr = NextKey()
            Dim count = TestDb.Scalar("select count(*) from zahlung")
            ' The click runs under Answering with OK. Afterwards neither the payment count nor the
            ' key counter may have moved, so a refused booking must not use up a number.
            TestDb.Answering(DialogResult.OK, Sub() fi.btnBuchen.PerformClick())
            Assert.Equal(count, TestDb.Scalar("select count(*) from zahlung"))
            Assert.Equal(nr, NextKey())
        Finally
            f.Close()
        End Try
    End Sub
End Class
