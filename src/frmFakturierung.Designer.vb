<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFakturierung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFakturierung))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnquit = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnnew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tstxtsuche = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnfirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbtprev = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnnext = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnlast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.grpOffeneRechnungen = New System.Windows.Forms.GroupBox()
        Me.C1Abgeschlossen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.GrpAusgeschlosseneRechnungen = New System.Windows.Forms.GroupBox()
        Me.C1Ausgeschlossen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpOffeneRechnungen.SuspendLayout()
        CType(Me.C1Abgeschlossen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAusgeschlosseneRechnungen.SuspendLayout()
        CType(Me.C1Ausgeschlossen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(773, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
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
        'ToolStrip1
        '
        Me.ToolStrip1.AllowDrop = True
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnquit, Me.tsbtnSave, Me.tsbtnnew, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripLabel1, Me.tstxtsuche, Me.tsbtnfirst, Me.tsbtprev, Me.tsbtnnext, Me.tsbtnlast, Me.ToolStripButton1, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(773, 25)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnquit
        '
        Me.tsbtnquit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnquit.Image = CType(resources.GetObject("tsbtnquit.Image"), System.Drawing.Image)
        Me.tsbtnquit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnquit.Name = "tsbtnquit"
        Me.tsbtnquit.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnquit.Text = "Schliessen"
        '
        'tsbtnSave
        '
        Me.tsbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSave.Image = CType(resources.GetObject("tsbtnSave.Image"), System.Drawing.Image)
        Me.tsbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSave.Name = "tsbtnSave"
        Me.tsbtnSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnSave.Text = "Speichern"
        Me.tsbtnSave.Visible = False
        '
        'tsbtnnew
        '
        Me.tsbtnnew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnnew.Image = CType(resources.GetObject("tsbtnnew.Image"), System.Drawing.Image)
        Me.tsbtnnew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnnew.Name = "tsbtnnew"
        Me.tsbtnnew.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnnew.Text = "Neuer Datensatz"
        Me.tsbtnnew.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Dokumentinformationen bearbeiten"
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Dokument löschen"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Dokument anzeigen"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel1.Text = "Suche"
        Me.ToolStripLabel1.Visible = False
        '
        'tstxtsuche
        '
        Me.tstxtsuche.Name = "tstxtsuche"
        Me.tstxtsuche.Size = New System.Drawing.Size(100, 25)
        Me.tstxtsuche.Visible = False
        '
        'tsbtnfirst
        '
        Me.tsbtnfirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnfirst.Image = CType(resources.GetObject("tsbtnfirst.Image"), System.Drawing.Image)
        Me.tsbtnfirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnfirst.Name = "tsbtnfirst"
        Me.tsbtnfirst.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnfirst.Text = "Erster Datensatz"
        Me.tsbtnfirst.Visible = False
        '
        'tsbtprev
        '
        Me.tsbtprev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtprev.Image = CType(resources.GetObject("tsbtprev.Image"), System.Drawing.Image)
        Me.tsbtprev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtprev.Name = "tsbtprev"
        Me.tsbtprev.Size = New System.Drawing.Size(23, 22)
        Me.tsbtprev.Text = "Vorheriger Datensatz"
        Me.tsbtprev.Visible = False
        '
        'tsbtnnext
        '
        Me.tsbtnnext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnnext.Image = CType(resources.GetObject("tsbtnnext.Image"), System.Drawing.Image)
        Me.tsbtnnext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnnext.Name = "tsbtnnext"
        Me.tsbtnnext.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnnext.Text = "nächster Datensatz"
        Me.tsbtnnext.Visible = False
        '
        'tsbtnlast
        '
        Me.tsbtnlast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnlast.Image = CType(resources.GetObject("tsbtnlast.Image"), System.Drawing.Image)
        Me.tsbtnlast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnlast.Name = "tsbtnlast"
        Me.tsbtnlast.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnlast.Text = "Letzter Datensatz"
        Me.tsbtnlast.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'grpOffeneRechnungen
        '
        Me.grpOffeneRechnungen.Controls.Add(Me.C1Abgeschlossen)
        Me.grpOffeneRechnungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpOffeneRechnungen.Location = New System.Drawing.Point(0, 49)
        Me.grpOffeneRechnungen.Name = "grpOffeneRechnungen"
        Me.grpOffeneRechnungen.Size = New System.Drawing.Size(773, 161)
        Me.grpOffeneRechnungen.TabIndex = 22
        Me.grpOffeneRechnungen.TabStop = False
        Me.grpOffeneRechnungen.Text = "Abgeschlossene Behandlungen"
        '
        'C1Abgeschlossen
        '
        Me.C1Abgeschlossen.AlternatingRows = True
        Me.C1Abgeschlossen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Abgeschlossen.FilterBar = True
        Me.C1Abgeschlossen.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1Abgeschlossen.Images.Add(CType(resources.GetObject("C1Abgeschlossen.Images"), System.Drawing.Image))
        Me.C1Abgeschlossen.Location = New System.Drawing.Point(3, 16)
        Me.C1Abgeschlossen.Name = "C1Abgeschlossen"
        Me.C1Abgeschlossen.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1Abgeschlossen.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1Abgeschlossen.PreviewInfo.ZoomFactor = 75.0R
        Me.C1Abgeschlossen.PrintInfo.PageSettings = CType(resources.GetObject("C1Abgeschlossen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1Abgeschlossen.Size = New System.Drawing.Size(767, 142)
        Me.C1Abgeschlossen.TabIndex = 3
        Me.C1Abgeschlossen.Text = "C1TrueDBGrid1"
        Me.C1Abgeschlossen.PropBag = resources.GetString("C1Abgeschlossen.PropBag")
        '
        'GrpAusgeschlosseneRechnungen
        '
        Me.GrpAusgeschlosseneRechnungen.Controls.Add(Me.C1Ausgeschlossen)
        Me.GrpAusgeschlosseneRechnungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpAusgeschlosseneRechnungen.Location = New System.Drawing.Point(0, 210)
        Me.GrpAusgeschlosseneRechnungen.Name = "GrpAusgeschlosseneRechnungen"
        Me.GrpAusgeschlosseneRechnungen.Size = New System.Drawing.Size(773, 161)
        Me.GrpAusgeschlosseneRechnungen.TabIndex = 23
        Me.GrpAusgeschlosseneRechnungen.TabStop = False
        Me.GrpAusgeschlosseneRechnungen.Text = "Ausgeschlossen"
        '
        'C1Ausgeschlossen
        '
        Me.C1Ausgeschlossen.AlternatingRows = True
        Me.C1Ausgeschlossen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Ausgeschlossen.FilterBar = True
        Me.C1Ausgeschlossen.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1Ausgeschlossen.Images.Add(CType(resources.GetObject("C1Ausgeschlossen.Images"), System.Drawing.Image))
        Me.C1Ausgeschlossen.Location = New System.Drawing.Point(3, 16)
        Me.C1Ausgeschlossen.Name = "C1Ausgeschlossen"
        Me.C1Ausgeschlossen.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1Ausgeschlossen.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1Ausgeschlossen.PreviewInfo.ZoomFactor = 75.0R
        Me.C1Ausgeschlossen.PrintInfo.PageSettings = CType(resources.GetObject("C1Ausgeschlossen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1Ausgeschlossen.Size = New System.Drawing.Size(767, 142)
        Me.C1Ausgeschlossen.TabIndex = 3
        Me.C1Ausgeschlossen.Text = "C1TrueDBGrid1"
        Me.C1Ausgeschlossen.PropBag = resources.GetString("C1Ausgeschlossen.PropBag")
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'frmFakturierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 363)
        Me.Controls.Add(Me.GrpAusgeschlosseneRechnungen)
        Me.Controls.Add(Me.grpOffeneRechnungen)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmFakturierung"
        Me.Text = "frmFakturierung"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpOffeneRechnungen.ResumeLayout(False)
        CType(Me.C1Abgeschlossen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAusgeschlosseneRechnungen.ResumeLayout(False)
        CType(Me.C1Ausgeschlossen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnquit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnnew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tstxtsuche As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbtnfirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtprev As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnnext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnlast As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpOffeneRechnungen As System.Windows.Forms.GroupBox
    Friend WithEvents GrpAusgeschlosseneRechnungen As System.Windows.Forms.GroupBox
    Friend WithEvents C1Abgeschlossen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents C1Ausgeschlossen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
End Class
