<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltentitelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuswertungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PruefzifferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinanzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MahnungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.StammdatenToolStripMenuItem, Me.PatientToolStripMenuItem, Me.FirmenToolStripMenuItem, Me.AuswertungenToolStripMenuItem, Me.FinanzenToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1199, 24)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'StammdatenToolStripMenuItem
        '
        Me.StammdatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpaltentitelToolStripMenuItem, Me.StammdatenToolStripMenuItem1, Me.AuswertungenToolStripMenuItem1})
        Me.StammdatenToolStripMenuItem.Name = "StammdatenToolStripMenuItem"
        Me.StammdatenToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.StammdatenToolStripMenuItem.Text = "&Stammdaten"
        '
        'SpaltentitelToolStripMenuItem
        '
        Me.SpaltentitelToolStripMenuItem.Name = "SpaltentitelToolStripMenuItem"
        Me.SpaltentitelToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SpaltentitelToolStripMenuItem.Text = "&Spaltentitel"
        '
        'StammdatenToolStripMenuItem1
        '
        Me.StammdatenToolStripMenuItem1.Name = "StammdatenToolStripMenuItem1"
        Me.StammdatenToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.StammdatenToolStripMenuItem1.Text = "Stammdaten"
        '
        'AuswertungenToolStripMenuItem1
        '
        Me.AuswertungenToolStripMenuItem1.Name = "AuswertungenToolStripMenuItem1"
        Me.AuswertungenToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.AuswertungenToolStripMenuItem1.Text = "&Auswertungen"
        '
        'PatientToolStripMenuItem
        '
        Me.PatientToolStripMenuItem.Name = "PatientToolStripMenuItem"
        Me.PatientToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.PatientToolStripMenuItem.Text = "Patient"
        '
        'AuswertungenToolStripMenuItem
        '
        Me.AuswertungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PruefzifferToolStripMenuItem})
        Me.AuswertungenToolStripMenuItem.Name = "AuswertungenToolStripMenuItem"
        Me.AuswertungenToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.AuswertungenToolStripMenuItem.Text = "Auswertungen"
        '
        'PruefzifferToolStripMenuItem
        '
        Me.PruefzifferToolStripMenuItem.Name = "PruefzifferToolStripMenuItem"
        Me.PruefzifferToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PruefzifferToolStripMenuItem.Text = "Pruefziffer"
        '
        'FinanzenToolStripMenuItem
        '
        Me.FinanzenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechnungenToolStripMenuItem, Me.MahnungenToolStripMenuItem})
        Me.FinanzenToolStripMenuItem.Name = "FinanzenToolStripMenuItem"
        Me.FinanzenToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.FinanzenToolStripMenuItem.Text = "Finanzen"
        '
        'RechnungenToolStripMenuItem
        '
        Me.RechnungenToolStripMenuItem.Name = "RechnungenToolStripMenuItem"
        Me.RechnungenToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.RechnungenToolStripMenuItem.Text = "Rechnungen"
        '
        'MahnungenToolStripMenuItem
        '
        Me.MahnungenToolStripMenuItem.Name = "MahnungenToolStripMenuItem"
        Me.MahnungenToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.MahnungenToolStripMenuItem.Text = "Mahnungen"
        '
        'FirmenToolStripMenuItem
        '
        Me.FirmenToolStripMenuItem.Name = "FirmenToolStripMenuItem"
        Me.FirmenToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.FirmenToolStripMenuItem.Text = "&Firmen"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1199, 742)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "DPM"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StammdatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaltentitelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StammdatenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PatientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswertungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PruefzifferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechnungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MahnungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswertungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
