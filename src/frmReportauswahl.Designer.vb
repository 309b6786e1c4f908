<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportauswahl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbReports = New System.Windows.Forms.ListBox()
        Me.btnAnzeigen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbReports
        '
        Me.lbReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbReports.Location = New System.Drawing.Point(12, 12)
        Me.lbReports.Name = "lbReports"
        Me.lbReports.Size = New System.Drawing.Size(360, 290)
        Me.lbReports.TabIndex = 0
        '
        'btnAnzeigen
        '
        Me.btnAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnzeigen.Location = New System.Drawing.Point(297, 312)
        Me.btnAnzeigen.Name = "btnAnzeigen"
        Me.btnAnzeigen.Size = New System.Drawing.Size(75, 23)
        Me.btnAnzeigen.TabIndex = 1
        Me.btnAnzeigen.Text = "Anzeigen"
        '
        'frmReportauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 347)
        Me.Controls.Add(Me.lbReports)
        Me.Controls.Add(Me.btnAnzeigen)
        Me.Name = "frmReportauswahl"
        Me.Text = "Auswertungen"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbReports As System.Windows.Forms.ListBox
    Friend WithEvents btnAnzeigen As System.Windows.Forms.Button
End Class
