''' <summary>
''' Lets the user choose one of the database's tables. The caller only creates it and reads
''' tablename, so it shows itself as a dialog when created; tablename is "" unless OK was pressed.
''' </summary>
Public Class frmSysadminTableSelector

    Public Sub New()
        InitializeComponent()
        ShowDialog()
    End Sub

    Public ReadOnly Property tablename As String
        Get
            If DialogResult = DialogResult.OK Then Return cbboxTabelle.Text
            Return ""
        End Get
    End Property

    Private Sub frmSysadminTableSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim db As New clsDB
        db.Get_Tabledata("tables", "", "select table_name from information_schema.tables where table_schema='public' order by table_name", "", False, Nothing)
        cbboxTabelle.DataSource = db.dsDaten.Tables(0)
        cbboxTabelle.DisplayMember = "table_name"
        db.Dispose()
    End Sub
End Class
