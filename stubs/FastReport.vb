' Stand-in for FastReport (the report engine), written from its callers in src/. A renderer is
' not rebuilt: the registered tables are shown, and exported, as a plain listing.

Namespace FastReport

    <Flags>
    Public Enum PreviewButtons
        None = 0
    End Enum

    Public Class PrintSettings
        Public Property ShowDialog As Boolean
        Public Property Printer As String
    End Class

    Public Class ReportDataSource
        Friend ReadOnly Table As DataTable

        Friend Sub New(table As DataTable)
            Me.Table = table
        End Sub

        Public Property Enabled As Boolean
    End Class

    Public Class Report
        Private _fileName As String
        Private ReadOnly _sources As New List(Of ReportDataSource)

        Public Property Preview As Global.FastReport.Preview.PreviewControl
        Public ReadOnly Property PrintSettings As New PrintSettings

        ''' <summary>Reads the report file; a missing file throws.</summary>
        Public Sub Load(fileName As String)
            IO.File.ReadAllBytes(fileName)
            _fileName = fileName
        End Sub

        ''' <summary>Keeps each table of data under its name, replacing one of the same name.</summary>
        Public Sub RegisterData(data As DataSet)
            For Each t As DataTable In data.Tables
                _sources.Remove(GetDataSource(t.TableName))
                _sources.Add(New ReportDataSource(t))
            Next
        End Sub

        ''' <summary>The registered table of that name, Nothing if there is none.</summary>
        Public Function GetDataSource(name As String) As ReportDataSource
            For Each s As ReportDataSource In _sources
                If String.Compare(s.Table.TableName, name, True) = 0 Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>Shows the listing in the Preview control.</summary>
        Public Sub Show()
            If Preview Is Nothing Then Return
            Preview.Report = Me
            Preview.RefreshReport()
        End Sub

        ''' <summary>There is no report designer here: the report file stays as it is.</summary>
        Public Sub Design()
        End Sub

        ''' <summary>There is no printer here: nothing is printed.</summary>
        Public Sub Print()
        End Sub

        ''' <summary>Writes the listing to the file (plain text, not a real PDF).</summary>
        Public Sub Export(export As Global.FastReport.Export.Pdf.PDFExport, fileName As String)
            IO.File.WriteAllText(fileName, Listing())
        End Sub

        ''' <summary>The report file name, then each registered table: its name, column names and rows.</summary>
        Friend Function Listing() As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine(IO.Path.GetFileName(_fileName))
            For Each s As ReportDataSource In _sources
                sb.AppendLine()
                sb.AppendLine(s.Table.TableName)
                Dim names As New List(Of String)
                For Each c As DataColumn In s.Table.Columns
                    names.Add(c.ColumnName)
                Next
                sb.AppendLine(String.Join(vbTab, names))
                For Each r As DataRow In s.Table.Rows
                    sb.AppendLine(String.Join(vbTab, r.ItemArray))
                Next
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace

Namespace FastReport.Preview

    ''' <summary>Shows the listing of the report last shown in it.</summary>
    Public Class PreviewControl
        Inherits Control

        Private ReadOnly _box As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}

        Public Sub New()
            Controls.Add(_box)
        End Sub

        Friend Property Report As Global.FastReport.Report
        Public Property Buttons As Global.FastReport.PreviewButtons
        Public Property PageOffset As Point
        Public Property UIStyle As Global.FastReport.Utils.UIStyle

        Public Sub RefreshReport()
            _box.Text = If(Report Is Nothing, "", Report.Listing())
        End Sub
    End Class

End Namespace

Namespace FastReport.Utils

    Public Enum UIStyle
        [Default] = 0
    End Enum

End Namespace

Namespace FastReport.Export.Pdf

    ''' <summary>The export settings frmReportView makes; kept only.</summary>
    Public Class PDFExport
        Public Property ShowProgress As Boolean
        Public Property Subject As String
        Public Property Title As String
        Public Property Compressed As Boolean
        Public Property AllowPrint As Boolean
        Public Property EmbeddingFonts As Boolean
    End Class

End Namespace
