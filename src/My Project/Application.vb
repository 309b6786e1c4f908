Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DPM2016.frmMain
        End Sub
    End Class
End Namespace
