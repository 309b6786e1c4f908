''' <summary>
''' The data layer over PostgreSQL (Npgsql), one instance per caller. dsDaten.Tables(0) holds the
''' last result, named after the table argument. Statements bind their values to the parameters
''' they name (@name); a value given as text goes as an untyped literal, so the server reads it as
''' the type it is compared with, as SQL Server did.
''' </summary>
Public Class clsDB
    Implements IDisposable

    Public dsDaten As New DataSet
    Private con As New Npgsql.NpgsqlConnection(My.Settings.DPMConnectionString)
    Private da As Npgsql.NpgsqlDataAdapter

    ''' <summary>
    ''' An empty sql selects * from table plus where; a sql runs as given with parameter bound to
    ''' the parameter it names; a procedure runs with the rows Paramname/Paramvalue of paramTable.
    ''' </summary>
    Public Sub Get_Tabledata(ByVal table As String, Optional ByVal where As String = "", Optional ByVal sql As String = "", Optional ByVal parameter As String = "", Optional ByVal isProcedure As Boolean = False, Optional ByVal paramTable As DataTable = Nothing)
        dsDaten.Tables.Clear()
        If isProcedure Then
            Get_Proceduredata(table, paramTable)
            Exit Sub
        End If
        ' Without an order by, rows come in key order (the first column), as SQL Server's clustered key gave them.
        If sql = "" And InStr(where, "order by", CompareMethod.Text) = 0 Then where = where & " order by 1"
        If sql = "" Then sql = "select * from " & table & " " & where
        da = New Npgsql.NpgsqlDataAdapter(Command(sql, parameter))
        da.Fill(dsDaten, table)
    End Sub

    ''' <summary>
    ''' A procedure is a function that returns a cursor. It is called with its arguments by name
    ''' (Paramname without the @), and the cursor is read within the same transaction.
    ''' </summary>
    Private Sub Get_Proceduredata(ByVal name As String, ByVal paramTable As DataTable)
        Dim cmd As New Npgsql.NpgsqlCommand("", con)
        Dim args As New List(Of String)
        For Each r As DataRow In paramTable.Rows
            Dim p As String = r("Paramname").ToString.TrimStart("@"c)
            args.Add(p & " => @" & p)
            Add_Parameter(cmd, p, r("Paramvalue").ToString)
        Next
        cmd.CommandText = "select " & name & "(" & String.Join(", ", args) & ")"
        con.Open()
        Try
            Dim tr As Npgsql.NpgsqlTransaction = con.BeginTransaction()
            Dim cursor As String = cmd.ExecuteScalar()
            da = New Npgsql.NpgsqlDataAdapter("fetch all in """ & cursor.Replace("""", """""") & """", con)
            da.Fill(dsDaten, name)
            tr.Commit()
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the changed rows of Tables(0) back to the table they were read from, by key.
    ''' </summary>
    Public Sub Update_Data()
        Dim cb As New Npgsql.NpgsqlCommandBuilder(da)
        cb.ConflictOption = ConflictOption.OverwriteChanges
        da.Update(dsDaten.Tables(0))
    End Sub

    Public Function Get_SQL(ByVal nr As Integer) As String
        Return Convert.ToString(Scalar("select sql from sqlstatement where nrsql = @nr", nr))
    End Function

    ''' <summary>
    ''' Next key of the counter name (0 for an unknown counter).
    ''' </summary>
    Public Function Get_DBKey(ByVal name As String) As Integer
        Return CInt(Scalar("update dbkey set wert = wert + 1 where lower(name) = lower(@name) returning wert", name))
    End Function

    ''' <summary>
    ''' Number of the first active patient whose name, or name and first name, begins with text;
    ''' -1 when none does.
    ''' </summary>
    Public Function Search(ByVal table As String, ByVal text As String) As Integer
        Dim nr As Object = Scalar("select nrprivat from privat where aktiv and patient and (name ilike cast(@text as text) || '%' " &
                                  "or name || ' ' || vorname ilike cast(@text as text) || '%') order by nrprivat limit 1", text)
        If nr Is Nothing Then Return -1
        Return nr
    End Function

    ''' <summary>
    ''' The first value of the statement's first row as text; "" when there is none.
    ''' </summary>
    Public Function Get_Datavalue(ByVal sql As String, ByVal parameter As Object) As String
        Return Convert.ToString(Scalar(sql, parameter))
    End Function

    Public Sub Get_Spaltendata()
        Get_Tabledata("spaltendata")
    End Sub

    ''' <summary>
    ''' Adds a title row, titled with the column's name, for each column of table that has none.
    ''' </summary>
    Public Sub Generate_SpaltenData(ByVal table As String)
        Execute("insert into spaltendata (tabelle, spalte, titel) select c.table_name, c.column_name, c.column_name " &
                "from information_schema.columns c where c.table_schema = 'public' and c.table_name = lower(@table) " &
                "and not exists (select 1 from spaltendata s where s.tabelle = c.table_name and s.spalte = c.column_name) " &
                "order by c.ordinal_position", table)
    End Sub

    ''' <summary>
    ''' Loads the tariff catalogues, groups, packages and the Dentotar list into IntTables once.
    ''' </summary>
    Public Sub Get_Tarife()
        If IntTables.Inttables.Tables.Contains("Tarife") Then Exit Sub
        Cache("Tarife", "select * from tarife where aktiv order by nrtarife")
        Cache("tarifgrp", "select * from tarifgrp where aktiv order by tarifvon")
        Cache("Tarpaket", "select * from tarpaket where aktiv order by paketbezeichnung")
        Cache("paketpos", "select * from paketpos where aktiv")
        Cache("dentotar", "select *, leistungnrneu || ' ' || leistungd as nr_bez from dentotar where aktiv")
    End Sub

    ''' <summary>
    ''' Loads the tariff positions into IntTables once.
    ''' </summary>
    Public Sub Get_Tarif()
        If IntTables.Inttables.Tables.Contains("Tarif") Then Exit Sub
        Cache("Tarif", "select *, sso_nummer || ' ' || bezd as nr_bez from tarif where aktiv")
    End Sub

    Private Sub Cache(ByVal name As String, ByVal sql As String)
        Get_Tabledata(name, "", sql)
        IntTables.Inttables.Tables.Add(dsDaten.Tables(0).Copy)
    End Sub

    ''' <summary>
    ''' Reprices the active point-based services of a treatment with a new point value.
    ''' </summary>
    Public Sub Recalc_Leistungen(ByVal behandlungsnr As Integer, ByVal taxpunktwert As Double)
        Get_Tabledata("Leistung", "", "select * from leistung where aktiv and not absolut and nrbehandlung = @nr", behandlungsnr)
        For Each r As DataRow In dsDaten.Tables(0).Rows
            r("frankenprotaxpunkt") = taxpunktwert
            r("total") = Round5(r("menge") * r("taxpunkte") * taxpunktwert)
        Next
        Update_Data()
    End Sub

    Public Sub delete_leistung(ByVal nr As Integer)
        Execute("update leistung set aktiv = false, mutiert_am = now(), mutierer = @user where nrleistung = @nr", ActUser, nr)
    End Sub

    ''' <summary>
    ''' Loads the report's data into Tables(0): its stored statement narrowed by a where-clause
    ''' parameter, or the statement given as parameter. Returns the path of the local report file.
    ''' </summary>
    Public Function get_reportdata(ByVal nr As Integer, ByVal parameter As String) As String
        Dim sql As String = Get_Datavalue("select sql from auswertung where auswertungnr = @nr", nr)
        If LCase(Trim(parameter)).StartsWith("where") Then
            sql = sql & " " & parameter
        ElseIf parameter <> "" Then
            sql = parameter
        End If
        Get_Tabledata("Auswertung", "", sql)
        Return IO.Path.Combine(IO.Path.GetTempPath, "DPM_Report_" & nr & ".frx")
    End Function

    ''' <summary>
    ''' Writes the stored report file of report nr to path.
    ''' </summary>
    Public Sub Get_RptDatei(ByVal nr As Integer, ByVal path As String)
        Dim datei As Object = Scalar("select datei from reportdatei where auswertungnr = @nr", nr)
        If TypeOf datei Is Byte() Then IO.File.WriteAllBytes(path, datei)
    End Sub

    Public Sub Save_RptDatei(ByVal nr As Integer, ByVal path As String)
        Execute("insert into reportdatei (auswertungnr, datei) values (@nr, @datei) " &
                "on conflict (auswertungnr) do update set datei = excluded.datei", nr, IO.File.ReadAllBytes(path))
    End Sub

    ''' <summary>
    ''' Books an invoice: writes the faktura row for the treatment's patient and marks the
    ''' treatment invoiced (status 3).
    ''' </summary>
    Public Sub Rechnung_buchen(ByVal mandant As Integer, ByVal fakturanr As Integer, ByVal rate As Integer, ByVal nrbehandlung As Integer, ByVal betrag As Decimal)
        Execute("insert into faktura (nrfaktura, mandant, nrbehandlung, nrdebitor, rate, betrag, datum, status, aktiv, erstellt_am, mutiert_am, mutierer) " &
                "select @fakturanr, @mandant, nrbehandlung, nrpatient, @rate, @betrag, now(), 0, true, now(), now(), @user from behandlu where nrbehandlung = @nrbehandlung; " &
                "update behandlu set status = 3, statusdatum = now() where nrbehandlung = @nrbehandlung; " &
                "update dbkey set wert = greatest(wert, @fakturanr) where name = 'Faktura'",
                fakturanr, mandant, rate, betrag, ActUser, nrbehandlung)
    End Sub

    ''' <summary>
    ''' A command whose parameters, in the order the statement first names them, take values.
    ''' T-SQL's leading "select top N" becomes PostgreSQL's "... limit N".
    ''' </summary>
    Private Function Command(ByVal sql As String, ByVal ParamArray values() As Object) As Npgsql.NpgsqlCommand
        Dim top As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+(.*)$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
        If top.Success Then sql = "select " & top.Groups(2).Value & " limit " & top.Groups(1).Value
        Dim cmd As New Npgsql.NpgsqlCommand(sql, con)
        Dim i As Integer = 0
        For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(sql, "@(\w+)")
            If i < values.Length AndAlso Not cmd.Parameters.Contains(m.Groups(1).Value) Then
                Add_Parameter(cmd, m.Groups(1).Value, values(i))
                i += 1
            End If
        Next
        Return cmd
    End Function

    Private Sub Add_Parameter(ByVal cmd As Npgsql.NpgsqlCommand, ByVal name As String, ByVal value As Object)
        Dim p As New Npgsql.NpgsqlParameter(name, value)
        If TypeOf value Is String Then p.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown
        cmd.Parameters.Add(p)
    End Sub

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As Npgsql.NpgsqlCommand = Command(sql, values)
        con.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            con.Close()
        End Try
    End Function

    Private Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As Npgsql.NpgsqlCommand = Command(sql, values)
        con.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        con.Dispose()
    End Sub
End Class
