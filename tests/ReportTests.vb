''' <summary>
''' Invoices and reports: preview/print/design from a treatment, the invoicing run, the invoice data
''' with its payment-slip lines, evaluations and the report choice.
''' </summary>
Public Class ReportTests
    ''' <summary>
    ''' Every test reloads the database, and Reset points the document archive at the temp folder.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    Private Shared Function Listing(ByVal v As frmReportView) As String
        ' Finds previewControl1 anywhere under the viewer and reads the text of its first child;
        ' the tests read the report name and data lines from it.
        Return v.Controls.Find("previewControl1", True)(0).Controls(0).Text
    End Function

    Private Shared Function Archived(ByVal nr As Integer) As String()
        ' Archived PDFs land in the temp folder with names ending in "_" plus the number.
        Return IO.Directory.GetFiles(IO.Path.GetTempPath, "*_" & nr & ".pdf")
    End Function

    Private Shared Function Rdxmin() As String
        ' PostgreSQL's xmin changes whenever a row is rewritten, so an unchanged string proves no
        ' report row was updated.
        Return TestDb.Scalar("select string_agg(xmin::text, ',' order by auswertungnr) from reportdatei").ToString
    End Function

    <Fact>
    Public Sub Invoice_preview_print_and_design_from_a_treatment()
        ' Old archives for treatment 2 are removed so that Single below sees only the file this
        ' test prints.
        Array.ForEach(Archived(2), AddressOf IO.File.Delete)
        Dim f As New Form
        Dim d As New Benhandungdetail With {.Dock = DockStyle.Fill}
        f.Controls.Add(d)
        f.Show()
        Application.DoEvents()
        ' Taken before any action, to show later that design leaves the stored reports untouched.
        Dim x As String = Rdxmin()
        Try
            d.Patientnr = 1
            d.Behandlungsnr = 2
            d.VorschaRechnungToolStripMenuItem.PerformClick()
            Dim v = Application.OpenForms.OfType(Of frmReportView).Single
            Assert.StartsWith("DPM_Report_10.frx", Listing(v))
            Assert.Contains("Bahnhofstrasse 1", Listing(v))
            Assert.Contains(vbTab & "0100000130201>+", Listing(v))
            v.Close()

            ' Printing archives a PDF instead of opening a viewer.
            d.ToolStripDropDownButton1.PerformClick()
            Dim pdf As String = Archived(2).Single
            Assert.Matches("^" & Now.ToString("yyyyddMM") & "\d{6}_2\.pdf$", IO.Path.GetFileName(pdf))
            Assert.Contains("Zahnreinigung pro 5 Min.", IO.File.ReadAllText(pdf))
            IO.File.Delete(pdf)

            ' Design must open no viewer, write no archive, rewrite no report row and leave the
            ' treatment status at 2.
            d.DesignRechnungToolStripMenuItem.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of frmReportView))
            Assert.Empty(Archived(2))
            Assert.Equal(x, Rdxmin())
            Assert.Equal(2, TestDb.Scalar("select status from behandlu where nrbehandlung = 2"))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>Equal instalments to 0.05; the odd rest on the first one when ungeraterateamstart is set, else on the last.</summary>
    <Theory>
    <InlineData("90.15", False, "30.05 30.05 30.05")>
    <InlineData("201.50", False, "67.15 67.15 67.20")>
    <InlineData("201.50", True, "67.20 67.15 67.15")>
    Public Sub Invoicing_run_books_one_invoice_per_instalment(ByVal total As String, ByVal ungerade As Boolean, ByVal raten As String)
        ' The treatment's total and instalment flag are set before the run. For 201.50, a third is
        ' 67.1666, which rounds down to 67.15; three of those make 201.45, and the 0.05 left over
        ' goes on one instalment.
        TestDb.Scalar("update behandlu set total = " & total & ", ungeraterateamstart = " & ungerade & " where nrbehandlung = 8000")
        Dim m As New frmMain
        m.Show()
        Application.DoEvents()
        Try
            m.RechnungenToolStripMenuItem.PerformClick()
            Dim f = m.MdiChildren.OfType(Of frmFakturierung).Single
            ' The run starts from two closed treatments, 2 and 8000.
            Assert.Equal(2, f.C1Abgeschlossen.RowCount)
            f.ToolStripButton5.PerformClick()
            ' Treatment 2 gets a single invoice with rate 0, and 8000 gets invoices 3 to 5 with
            ' rates 1 to 3.
            Assert.Equal("2:2:0 3:8000:1 4:8000:2 5:8000:3",
                         TestDb.Scalar("select string_agg(nrfaktura || ':' || nrbehandlung || ':' || rate, ' ' order by nrfaktura) from faktura where nrfaktura > 1"))
            Assert.Equal("130.20 " & raten, TestDb.Scalar("select string_agg(betrag::text, ' ' order by nrfaktura) from faktura where nrfaktura > 1"))
            Assert.Equal("3 3", TestDb.Scalar("select string_agg(status::text, ' ') from behandlu where nrbehandlung in (2, 8000)"))
            Assert.Equal(3L, TestDb.Scalar("select count(*) from faktura where nrdebitor = 2 and status = 0"))
            ' The 'Faktura' counter ends at the highest invoice number booked.
            Assert.Equal(5, TestDb.Scalar("select wert from dbkey where name = 'Faktura'"))
            Assert.NotEmpty(Archived(8000))
            Array.ForEach(Archived(2).Concat(Archived(8000)).ToArray, AddressOf IO.File.Delete)
        Finally
            m.Close()
        End Try
    End Sub

    ''' <summary>Instalments above the first use the next report; the amount line keeps 5 Rappen as 05.</summary>
    <Theory>
    <InlineData(1, "DPM_Report_10.frx")>
    <InlineData(2, "DPM_Report_11.frx")>
    Public Sub Invoice_data_report_number_and_payment_slip_lines(ByVal rate As Integer, ByVal report As String)
        Dim v As New frmReportView(1, False, "Rechnung", " where nrbehandlung = 8000", "8000")
        v.Show()
        Try
            ' The rate chosen decides which report number heads the listing.
            v.Print_Rechnung(True, False, rate)
            Dim lines = Listing(v).Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Assert.Equal(report, lines(0))
            Assert.Contains("8000" & vbTab & "2" & vbTab, Listing(v))
            ' The line two below "ESDaten" holds the payment-slip fields, separated by tabs.
            Dim es = lines(Array.IndexOf(lines, "ESDaten") + 2).Split(vbTab)
            Assert.Equal({"2", "30", "05", "01", "123456", "01000162"}, es.Take(6).ToArray)
            ' The reference is a fixed prefix plus today's date as yyMMdd. Pruefziffer returns its
            ' digit with a leading space, which Trim removes before the digit is appended.
            Dim ref1 As String = "12345620000" & Now.ToString("yyMMdd")
            Assert.Equal(ref1 & Trim(v.Pruefziffer(ref1)) & " ", es(6))
            Assert.Equal("0100000030055>+" & es(6) & "010001628>", es(7))
        Finally
            v.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("01000162", " 8")>
    <InlineData("010000394975", " 3")>
    <InlineData("12000000000023447894321689", " 9")>
    <InlineData("", " 0")>
    Public Sub Pruefziffer_gives_the_modulo_10_check_digit(ByVal zahl As String, ByVal expected As String)
        Using v As New frmReportView
            Assert.Equal(expected, v.Pruefziffer(zahl))
        End Using
    End Sub

    <Fact>
    Public Sub Evaluations_design_only_the_invoice_reports()
        Dim m As New frmMain
        m.Show()
        Application.DoEvents()
        Dim frx As String = IO.Path.Combine(IO.Path.GetTempPath, "DPM_Report_1.frx")
        Dim frx10 As String = IO.Path.Combine(IO.Path.GetTempPath, "DPM_Report_10.frx")
        IO.File.Delete(frx)
        IO.File.Delete(frx10)
        ' Snapshot of the report rows before designing.
        Dim x As String = Rdxmin()
        Try
            m.AuswertungenToolStripMenuItem1.PerformClick()
            Dim f = m.MdiChildren.OfType(Of frmAuswertungen).Single
            Assert.Equal(3, f.C1Auswertungen.RowCount)
            ' The first row is current, and designing it writes no report file to the temp folder.
            f.BearbeitenToolStripMenuItem.PerformClick()
            Assert.False(IO.File.Exists(frx))
            ' Making the second row current and designing it writes DPM_Report_10.frx without
            ' rewriting any report row or opening a viewer.
            f.C1Auswertungen.CurrentCell = f.C1Auswertungen.Rows(1).Cells(0)
            f.BearbeitenToolStripMenuItem.PerformClick()
            Assert.True(IO.File.Exists(frx10))
            Assert.Equal(x, Rdxmin())
            Assert.Empty(Application.OpenForms.OfType(Of frmReportView))
            f.SchliessenToolStripMenuItem.PerformClick()
            Assert.True(f.IsDisposed)
        Finally
            m.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Report_choice_shows_the_report_data()
        Dim m As New frmMain
        m.Show()
        Application.DoEvents()
        Try
            m.AuswertungenToolStripMenuItem.PerformClick()
            Dim a = m.MdiChildren.OfType(Of frmReportauswahl).Single
            a.lbReports.SelectedIndex = 0
            a.btnAnzeigen.PerformClick()
            Dim v = m.MdiChildren.OfType(Of frmReportView).Single
            Assert.Equal("Auswertung Patientenliste", v.Text)
            ' The listing holds the report name, "Daten", the column headers separated by tabs,
            ' and then the first data row, patient 3 Keller.
            Assert.Matches("^DPM_Report_1\.frx\s+Daten\s+nrprivat\tname\tvorname\tort\s+3\tKeller", Listing(v))
        Finally
            m.Close()
        End Try
    End Sub
End Class
