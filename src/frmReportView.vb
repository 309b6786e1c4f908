' A Windows form that loads a FastReport layout chosen by report number, fills it with treatment,
' service and payment-slip data, and then previews, edits, prints or exports it. Fakturierung is
' the invoicing path. It runs Print_Rechnung with no preview and no design, so the report is
' printed and archived as a PDF, and the fetched tables are left in daten for rechnung_buchen to
' read the invoice number, treatment number and amount it books. get_esdaten builds the
' payment-slip reference lines, and Pruefziffer supplies their check digits. DesignReport is a
' separate path that binds a single "Daten" table.
Imports FastReport.Export.Pdf
Public Class frmReportView
    Private WithEvents freport As New FastReport.Report
    Private ReportNr As Integer
    Private Design As Boolean
    Private Parameter As String
    Private NrBehandlung As String
    Private splitter() As String
    ''' <summary>
    ''' Filled by Print_Rechnung and read afterwards by Fakturierung and rechnung_buchen, so the
    ''' booking values depend on the last print.
    ''' </summary>
    Private daten As New DataSet
    ''' <summary>
    ''' Holds the stored-procedure parameters as name/value rows; get_esdaten clears only its rows
    ''' and relies on Print_Rechnung having created the two columns.
    ''' </summary>
    Private paramdaten As New DataTable
    Private dbr As DataRow = paramdaten.NewRow
    Dim db As New clsDB
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Public Sub New(Reportnr As Integer, design As Boolean, Titel As String, Optional Parameter As String = "", Optional NrBehandlung As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        Me.ReportNr = Reportnr
        Me.Design = design
        Me.Text = "Auswertung " & Titel
        Me.Parameter = Parameter
        Me.NrBehandlung = NrBehandlung

    End Sub
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' The print must come first, because the booking amount and invoice number are read from the
    ''' tables that Print_Rechnung leaves in daten.
    ''' </summary>
    Public Sub Fakturierung(reportnr As Integer, nrbehandlung As Integer, Parameter As String, rate As Integer)
        Me.ReportNr = reportnr
        Me.Parameter = Parameter
        Me.NrBehandlung = nrbehandlung
        Print_Rechnung(False, False, rate)
        ' The amount is francs plus rappen divided by 100, so 125 and 5 give 125.05; row 0 of
        ' ESDaten must exist.
        rechnung_buchen(rate, (daten.Tables.Item("ESDaten").Rows(0).Item("Nur_Franken") + daten.Tables.Item("ESDaten").Rows(0).Item("Nur_Rappen") / 100))
    End Sub
    Public Sub rechnung_buchen(rate As Integer, Betrag As Decimal)
        ' DataSet table lookup by name ignores case when only one table matches, so "esdaten"
        ' finds the "ESDaten" table.
        db.Rechnung_buchen(1, daten.Tables.Item("esdaten").Rows(0).Item("fakturanr"), rate, daten.Tables.Item("behandlungsdaten").Rows(0).Item("nrbehandlung"), Betrag)

    End Sub
    Public Sub Print_Rechnung(Optional vorschaue As Boolean = False, Optional design As Boolean = False, Optional Rate As Integer = 0)
        Dim s As String


        ' Invoice layouts sit 9 numbers above the base report number, and one higher for a rate
        ' above 1, so base 1 with rate 2 loads 11. Because the field itself is changed,
        ' Fakturierung resets it before each call.
        ReportNr = ReportNr + 9
        If Rate > 1 Then
            ReportNr = ReportNr + 1
        End If

        ' s is the report file path; it is loaded below and its write time is compared around the
        ' designer.
        s = db.get_reportdata(ReportNr, Parameter)
        db.Get_RptDatei(ReportNr, s)
        freport.Preview = previewControl1
        Try
            freport.Load(s)

        Catch ex As Exception
            ' Nothing is printed, exported or booked with a report that did not load.
            MsgBox(ex.Message)
            Throw
        End Try

        daten.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
        daten.Tables.Item(0).TableName = "Daten"
        ' The parameter table and dataset are emptied so each print rebuilds them from scratch.
        paramdaten.Columns.Clear()
        paramdaten.Rows.Clear()
        daten.Tables.Clear()
        dbr = paramdaten.NewRow

        paramdaten.Columns.Add("Paramname")
        paramdaten.Columns.Add("Paramvalue")

        dbr(0) = "@behandlungsnr"
            dbr(1) = NrBehandlung
            paramdaten.Rows.Add(dbr)
            dbr = paramdaten.NewRow

            dbr(0) = "@typ"
            dbr(1) = "2"
            paramdaten.Rows.Add(dbr)
            db.Get_Tabledata("sp_get_fakturadata", "", "", "", True, paramdaten)
            ' Copy is needed because a DataTable can belong to only one DataSet at a time.
            daten.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
            daten.Tables.Item(daten.Tables.Count - 1).TableName = "Behandlungsdaten"

            dbr(0) = "@behandlungsnr"
            dbr(1) = NrBehandlung
            dbr(0) = "@typ"
            dbr(1) = "3"
            db.Get_Tabledata("sp_get_fakturadata", "", "", "", True, paramdaten)
            daten.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
            daten.Tables.Item(daten.Tables.Count - 1).TableName = "Leistungen"

            dbr(0) = "@behandlungsnr"
            dbr(1) = NrBehandlung
            dbr(0) = "@typ"
            dbr(1) = "4"
            db.Get_Tabledata("sp_get_fakturadata", "", "", "", True, paramdaten)
            daten.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
            daten.Tables.Item(daten.Tables.Count - 1).TableName = "Leistungen_LR"

            ' get_esdaten writes the reference lines into db.dsDaten's first table, and that table
            ' is copied here as ESDaten, so this order is required.
            get_esdaten(Rate)
            daten.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
            daten.Tables.Item(daten.Tables.Count - 1).TableName = "ESDaten"
            ' The names given to the tables above must match the data source names in the report
            ' file.
            freport.RegisterData(daten)
            freport.GetDataSource("Behandlungsdaten").Enabled = True
            freport.GetDataSource("Leistungen").Enabled = True
            freport.GetDataSource("Leistungen_LR").Enabled = True
            freport.GetDataSource("ESDaten").Enabled = True


            freport.PrintSettings.ShowDialog = True

            ' The write time is taken before and after the designer, and the layout is stored back
            ' only if the file was saved during design.
            If design Then
                Dim d2 As Date = IO.File.GetLastWriteTime(s)
                freport.Design()
                Dim d1 As Date = IO.File.GetLastWriteTime(s)

                If d2 < d1 Then
                    db.Save_RptDatei(ReportNr, s)
                End If
            End If
        If vorschaue Then
            freport.Preview = previewControl1
            freport.Show()
        End If
        Dim pdf As String
        ' A direct print goes to the PDF printer with no dialog and is then exported as a PDF
        ' whose name is built from the current time and the treatment number.
        If Not vorschaue And Not design Then
            freport.PrintSettings.Printer = "Microsoft Print to PDF"
            freport.PrintSettings.ShowDialog = False
            freport.Print()
            pdf = My.Settings.DocArchivPath & "\" & Now.ToString("yyyyddMMhhmmss") & "_" & NrBehandlung.ToString & ".pdf"
            Dim pdfexport As PDFExport = New PDFExport()
            pdfexport.ShowProgress = False
            pdfexport.Subject = "Export"
            pdfexport.Title = "Export"
            pdfexport.Compressed = False
            pdfexport.AllowPrint = True
            pdfexport.EmbeddingFonts = True
            freport.Export(pdfexport, pdf)


        End If
    End Sub
    Private Sub get_esdaten(Ratenr As Integer)
        Dim Ref1 As String
        Dim Ref2 As String
        Dim zs As String

        ' The rows are cleared but the columns are kept, so Print_Rechnung must have added them
        ' first.
        paramdaten.Rows.Clear()

        dbr = paramdaten.NewRow

        dbr(0) = "@behandlungsnr"
            dbr(1) = NrBehandlung
            paramdaten.Rows.Add(dbr)

            dbr = paramdaten.NewRow
            dbr(0) = "@typ"
            dbr(1) = "1"
            paramdaten.Rows.Add(dbr)

            dbr = paramdaten.NewRow
            dbr(0) = "@Betrag"
            dbr(1) = "0"
            paramdaten.Rows.Add(dbr)

            dbr = paramdaten.NewRow
            dbr(0) = "@rate"
            dbr(1) = Ratenr
            paramdaten.Rows.Add(dbr)

            db.Get_Tabledata("sp_get_fakturadata", "", "", "", True, paramdaten)

            ' Francs are followed by rappen padded to two digits, then the whole is zero-padded to
            ' 10 digits: 125 and 5 become "0000012505", which is then prefixed by the document
            ' type and given a check digit and ">".
            ref1 = db.dsDaten.Tables.Item(0).Rows(0).Item("Nur_Franken").ToString
            zs = db.dsDaten.Tables.Item(0).Rows(0).Item("Nur_Rappen").ToString
            Do While Microsoft.VisualBasic.Len(zs) < 2
                zs = "0" & zs
            Loop
            ref1 = ref1 & zs
            Do While Microsoft.VisualBasic.Len(ref1) < 10
                ref1 = "0" & ref1
            Loop
            ref1 = db.dsDaten.Tables.Item(0).Rows(0).Item("vs_belegart").ToString & ref1
            ref1 = ref1 & Trim(Pruefziffer(ref1)) & ">"
            ref2 = ref1
            ' This line is built from the participant id and the invoice number, then "0000", then
            ' the two-digit year, month and day, and ends with a check digit.
            ref1 = db.dsDaten.Tables.Item(0).Rows(0).Item("vs_besrid").ToString & db.dsDaten.Tables.Item(0).Rows(0).Item("fakturanr").ToString & "0000"

            zs = Year(Now).ToString
            zs = zs.Substring(2, 2)
            ref1 = ref1 & zs
            zs = Month(Now).ToString
            Do While Microsoft.VisualBasic.Len(zs) < 2
                zs = "0" & zs
            Loop
            ref1 = ref1 & zs
            zs = DatePart(DateInterval.Day, Now)
            Do While Microsoft.VisualBasic.Len(zs) < 2
                zs = "0" & zs
            Loop
            ref1 = ref1 & zs
            ref1 = ref1 & Trim(Pruefziffer(ref1))

            ref2 = ref2 & "+" & ref1
            ' The first reference line gets a trailing space. The second joins the amount part,
            ' "+", the reference, and the account number with its own check digit and ">".
            db.dsDaten.Tables.Item(0).Rows(0).Item("referenzzeile1") = ref1 & " "
            ref1 = db.dsDaten.Tables.Item(0).Rows(0).Item("Vs_teilnehmernummer")
            ref1 = ref1 & Trim(Pruefziffer(ref1)) & ">"
            ref2 = ref2 & " " & ref1
            db.dsDaten.Tables.Item(0).Rows(0).Item("Referenzzeile2") = ref2

    End Sub
    ''' <summary>
    ''' Computes a recursive mod-10 check digit. Row i of the table is the sequence
    ''' 0,9,4,6,8,2,7,1,3,5 rotated left i places, so each digit and the running carry pick the next
    ''' carry. The result is (10 - carry) mod 10: "12" gives carry 9, then 9 again, and the check
    ''' digit is 1.
    ''' </summary>
    Function Pruefziffer(zahl As String) As String
        Dim tabelle(9, 9) As Integer
        Dim p() As Integer = New Integer(9) {}
        Dim Reihenfolge As String = "0,9,4,6,8,2,7,1,3,5"
        Dim reihe As String
        reihe = Reihenfolge
        Dim j As Long
        Dim i As Long
        Dim first As String
        Dim Ziffer As Integer
        Dim Uebertrag As Integer = 0
        For i = 0 To 9

            For j = 0 To 9
                tabelle(i, j) = Microsoft.VisualBasic.Mid(reihe, j * 2 + 1, 1)
            Next j
            first = Microsoft.VisualBasic.Left(Reihenfolge, 1)
            Reihenfolge = Microsoft.VisualBasic.Right(Reihenfolge, Microsoft.VisualBasic.Len(Reihenfolge) - 2)
            Reihenfolge = Reihenfolge & "," & first
            reihe = Reihenfolge
        Next
        p(0) = 0
        p(1) = 9
        p(2) = 8
        p(3) = 7
        p(4) = 6
        p(5) = 5
        p(6) = 4
        p(7) = 3
        p(8) = 2
        p(9) = 1
        For i = 1 To Microsoft.VisualBasic.Len(zahl)
            ' Val turns any non-digit character into 0, so such characters act as zeros.
            Ziffer = Val(Microsoft.VisualBasic.Mid(zahl, i, 1))
            Uebertrag = tabelle(Ziffer, Uebertrag)
        Next
        ' Str adds a leading space for non-negative numbers, which is why callers Trim the result.
        Return Str(p(Uebertrag))
    End Function

    ''' <summary>
    ''' A failed load only shows the message here, and the method then continues, unlike
    ''' Print_Rechnung, which rethrows.
    ''' </summary>
    Public Sub DesignReport()
        Dim db As New clsDB
        Dim s As String
        Dim d As DataSet

        s = db.get_reportdata(ReportNr, Parameter)
        db.Get_RptDatei(ReportNr, s)

        freport.Preview = previewControl1
        Try
            freport.Load(s)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        d = New DataSet
        d.Tables.Add(db.dsDaten.Tables.Item(0).Copy)
        d.Tables.Item(0).TableName = "Daten"

        freport.RegisterData(d)
        freport.GetDataSource("Daten").Enabled = True
        ' In design mode the form closes once the designer returns; otherwise the layout is shown
        ' in the embedded preview.
        If Design Then
            freport.Design()
            MsgBox("Hallo")
            Me.Close()
        Else
            previewControl1.RefreshReport()
            freport.Show()

        End If
    End Sub

    Private Sub tsbtnquit_Click(sender As Object, e As EventArgs) Handles tsbtnquit.Click
        Me.Close()

    End Sub

End Class
