Imports System.IO
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points the program at the test database and loads the schema and the test data afresh.
''' </summary>
Public Module TestDb
    Public ReadOnly Property DbName As String
        Get
            Return If(Environment.GetEnvironmentVariable("DPM_TEST_DB"), "dpm_test")
        End Get
    End Property

    Public Function RepoFile(ByVal relative As String) As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(d.FullName, "db", "schema.sql"))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, relative)
    End Function

    ''' <summary>Empties the test database and loads db/schema.sql tests/testdata.sql and tests/data/*.sql.</summary>
    Public Sub Reset()
        Dim cs = "Host=127.0.0.1;Port=5432;Username=dpm;Password=dpm;Database=" & DbName
        DPM2016.My.MySettings.Default("DPMConnectionString") = cs
        DPM2016.My.MySettings.Default("DocArchivPath") = Path.GetTempPath()
        IntTables.Inttables.Tables.Clear()
        ' Controls of the windows that earlier tests closed stay attached to the old handler.
        Globals.EVH = New Generic_Event_Handler
        NpgsqlConnection.ClearAllPools()
        Using con As New NpgsqlConnection(cs)
            con.Open()
            Dim files = {RepoFile("db/schema.sql"), RepoFile("tests/testdata.sql")}.ToList
            If Directory.Exists(RepoFile("tests/data")) Then files.AddRange(Directory.GetFiles(RepoFile("tests/data"), "*.sql").OrderBy(Function(f) f))
            For Each script As String In {"drop schema public cascade; create schema public;"}.Concat(files.Select(AddressOf File.ReadAllText))
                Using cmd As New NpgsqlCommand(script, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Dim c As New clsDB
        c.Get_Spaltendata()
        Globals.Spaltendaten = c.dsDaten.Tables(0)
    End Sub

    ''' <summary>One value read straight from the test database.</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Using con As New NpgsqlConnection(DPM2016.My.MySettings.Default.DPMConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Calls a private method of a form or control, as its event would.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Runs an action that opens message boxes and answers each with the given result.
    ''' </summary>
    Public Sub Answering(ByVal answer As DialogResult, ByVal action As Action)
        OnModal(Sub(f) f.DialogResult = answer, action)
    End Sub

    ''' <summary>Runs an action while each modal window it opens is handed to handle.</summary>
    Public Sub OnModal(ByVal handle As Action(Of Form), ByVal action As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If f.Modal AndAlso f.Visible Then handle(f)
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub
End Module
