<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Leistungen
    Inherits System.Windows.Forms.UserControl

    'UserControl1 überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Leistungen))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tslabelbhtotal = New System.Windows.Forms.ToolStripLabel()
        Me.GrpTarif = New System.Windows.Forms.GroupBox()
        Me.TabTarife = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbtarif1 = New DevComponents.DotNetBar.ListBoxAdv()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsUp = New System.Windows.Forms.ToolStripButton()
        Me.tsDown = New System.Windows.Forms.ToolStripButton()
        Me.txtfilter = New System.Windows.Forms.ToolStripTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TreeTarifGruppen = New DevComponents.AdvTree.AdvTree()
        Me.Node1 = New DevComponents.AdvTree.Node()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbPakete = New DevComponents.DotNetBar.ListBoxAdv()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPaketeinfuegen = New System.Windows.Forms.Button()
        Me.intAnzahl = New DevComponents.Editors.IntegerInput()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        Me.grpLeistungsdetails = New System.Windows.Forms.GroupBox()
        Me.txtBezD = New System.Windows.Forms.TextBox()
        Me.lblBeschreibung = New System.Windows.Forms.Label()
        Me.cbboxnrbehandler = New MyCombobox()
        Me.lblbehandler = New System.Windows.Forms.Label()
        Me.BtnInsertLeistung = New System.Windows.Forms.Button()
        Me.txtTotal = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblWert = New System.Windows.Forms.Label()
        Me.diwert = New DevComponents.Editors.DoubleInput()
        Me.lblMenge = New System.Windows.Forms.Label()
        Me.DIMenge = New DevComponents.Editors.DoubleInput()
        Me.lblTaxpunkte = New System.Windows.Forms.Label()
        Me.DIPunkte = New DevComponents.Editors.DoubleInput()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.lbldatum = New System.Windows.Forms.Label()
        Me.dtdatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.GrpLeistungen = New System.Windows.Forms.GroupBox()
        Me.C1Leistungen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.ctxMenuLeistung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        Me.GrpTarif.SuspendLayout()
        Me.TabTarife.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.TreeTarifGruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.intAnzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLeistungsdetails.SuspendLayout()
        CType(Me.diwert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DIMenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DIPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLeistungen.SuspendLayout()
        CType(Me.C1Leistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuLeistung.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslabelbhtotal})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(842, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tslabelbhtotal
        '
        Me.tslabelbhtotal.Name = "tslabelbhtotal"
        Me.tslabelbhtotal.Size = New System.Drawing.Size(88, 22)
        Me.tslabelbhtotal.Text = "ToolStripLabel1"
        '
        'GrpTarif
        '
        Me.GrpTarif.Controls.Add(Me.TabTarife)
        Me.GrpTarif.Dock = System.Windows.Forms.DockStyle.Left
        Me.GrpTarif.Location = New System.Drawing.Point(0, 0)
        Me.GrpTarif.Name = "GrpTarif"
        Me.GrpTarif.Size = New System.Drawing.Size(498, 284)
        Me.GrpTarif.TabIndex = 1
        Me.GrpTarif.TabStop = False
        Me.GrpTarif.Text = "Tarife"
        '
        'TabTarife
        '
        Me.TabTarife.Controls.Add(Me.TabPage1)
        Me.TabTarife.Controls.Add(Me.TabPage2)
        Me.TabTarife.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabTarife.Location = New System.Drawing.Point(3, 16)
        Me.TabTarife.Name = "TabTarife"
        Me.TabTarife.SelectedIndex = 0
        Me.TabTarife.Size = New System.Drawing.Size(489, 265)
        Me.TabTarife.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lbtarif1)
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.TreeTarifGruppen)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(481, 239)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tarif"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbtarif1
        '
        Me.lbtarif1.AutoScroll = True
        '
        '
        '
        Me.lbtarif1.BackgroundStyle.Class = "ListBoxAdv"
        Me.lbtarif1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbtarif1.ContainerControlProcessDialogKey = True
        Me.lbtarif1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbtarif1.DragDropSupport = True
        Me.lbtarif1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.lbtarif1.Location = New System.Drawing.Point(196, 28)
        Me.lbtarif1.Name = "lbtarif1"
        Me.lbtarif1.Size = New System.Drawing.Size(282, 208)
        Me.lbtarif1.TabIndex = 5
        Me.lbtarif1.Text = "ListBoxAdv1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsUp, Me.tsDown, Me.txtfilter})
        Me.ToolStrip2.Location = New System.Drawing.Point(196, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(282, 25)
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsUp
        '
        Me.tsUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsUp.Image = CType(resources.GetObject("tsUp.Image"), System.Drawing.Image)
        Me.tsUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsUp.Name = "tsUp"
        Me.tsUp.Size = New System.Drawing.Size(23, 22)
        Me.tsUp.Text = "ToolStripButton1"
        '
        'tsDown
        '
        Me.tsDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsDown.Image = CType(resources.GetObject("tsDown.Image"), System.Drawing.Image)
        Me.tsDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDown.Name = "tsDown"
        Me.tsDown.Size = New System.Drawing.Size(23, 22)
        Me.tsDown.Text = "ToolStripButton2"
        '
        'txtfilter
        '
        Me.txtfilter.Name = "txtfilter"
        Me.txtfilter.Size = New System.Drawing.Size(100, 25)
        Me.txtfilter.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(181, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(15, 233)
        Me.Panel4.TabIndex = 5
        '
        'TreeTarifGruppen
        '
        Me.TreeTarifGruppen.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.TreeTarifGruppen.AllowDrop = True
        Me.TreeTarifGruppen.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.TreeTarifGruppen.BackgroundStyle.Class = "TreeBorderKey"
        Me.TreeTarifGruppen.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TreeTarifGruppen.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeTarifGruppen.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.TreeTarifGruppen.Location = New System.Drawing.Point(3, 3)
        Me.TreeTarifGruppen.Name = "TreeTarifGruppen"
        Me.TreeTarifGruppen.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.Node1})
        Me.TreeTarifGruppen.NodesConnector = Me.NodeConnector1
        Me.TreeTarifGruppen.NodeStyle = Me.ElementStyle1
        Me.TreeTarifGruppen.PathSeparator = ";"
        Me.TreeTarifGruppen.Size = New System.Drawing.Size(178, 233)
        Me.TreeTarifGruppen.Styles.Add(Me.ElementStyle1)
        Me.TreeTarifGruppen.TabIndex = 7
        Me.TreeTarifGruppen.Text = "AdvTree1"
        '
        'Node1
        '
        Me.Node1.Expanded = True
        Me.Node1.Name = "Node1"
        Me.Node1.Text = "Node1"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lbPakete)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(481, 239)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Leistungspaket"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lbPakete
        '
        Me.lbPakete.AutoScroll = True
        '
        '
        '
        Me.lbPakete.BackgroundStyle.Class = "ListBoxAdv"
        Me.lbPakete.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbPakete.ContainerControlProcessDialogKey = True
        Me.lbPakete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbPakete.DragDropSupport = True
        Me.lbPakete.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.lbPakete.Location = New System.Drawing.Point(3, 33)
        Me.lbPakete.Name = "lbPakete"
        Me.lbPakete.Size = New System.Drawing.Size(475, 203)
        Me.lbPakete.TabIndex = 2
        Me.lbPakete.Text = "ListBoxAdv1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnPaketeinfuegen)
        Me.Panel1.Controls.Add(Me.intAnzahl)
        Me.Panel1.Controls.Add(Me.lblAnzahl)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 30)
        Me.Panel1.TabIndex = 1
        '
        'btnPaketeinfuegen
        '
        Me.btnPaketeinfuegen.Location = New System.Drawing.Point(197, 3)
        Me.btnPaketeinfuegen.Name = "btnPaketeinfuegen"
        Me.btnPaketeinfuegen.Size = New System.Drawing.Size(75, 23)
        Me.btnPaketeinfuegen.TabIndex = 1
        Me.btnPaketeinfuegen.Text = "Einfügen"
        Me.btnPaketeinfuegen.UseVisualStyleBackColor = True
        '
        'intAnzahl
        '
        '
        '
        '
        Me.intAnzahl.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.intAnzahl.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.intAnzahl.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.intAnzahl.Location = New System.Drawing.Point(49, 5)
        Me.intAnzahl.Name = "intAnzahl"
        Me.intAnzahl.ShowUpDown = True
        Me.intAnzahl.Size = New System.Drawing.Size(142, 20)
        Me.intAnzahl.TabIndex = 0
        Me.intAnzahl.Value = 1
        '
        'lblAnzahl
        '
        Me.lblAnzahl.AutoSize = True
        Me.lblAnzahl.Location = New System.Drawing.Point(4, 8)
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(39, 13)
        Me.lblAnzahl.TabIndex = 0
        Me.lblAnzahl.Text = "Anzahl"
        '
        'grpLeistungsdetails
        '
        Me.grpLeistungsdetails.Controls.Add(Me.txtBezD)
        Me.grpLeistungsdetails.Controls.Add(Me.lblBeschreibung)
        Me.grpLeistungsdetails.Controls.Add(Me.cbboxnrbehandler)
        Me.grpLeistungsdetails.Controls.Add(Me.lblbehandler)
        Me.grpLeistungsdetails.Controls.Add(Me.BtnInsertLeistung)
        Me.grpLeistungsdetails.Controls.Add(Me.txtTotal)
        Me.grpLeistungsdetails.Controls.Add(Me.Label1)
        Me.grpLeistungsdetails.Controls.Add(Me.lblWert)
        Me.grpLeistungsdetails.Controls.Add(Me.diwert)
        Me.grpLeistungsdetails.Controls.Add(Me.lblMenge)
        Me.grpLeistungsdetails.Controls.Add(Me.DIMenge)
        Me.grpLeistungsdetails.Controls.Add(Me.lblTaxpunkte)
        Me.grpLeistungsdetails.Controls.Add(Me.DIPunkte)
        Me.grpLeistungsdetails.Controls.Add(Me.txtPosition)
        Me.grpLeistungsdetails.Controls.Add(Me.lblPosition)
        Me.grpLeistungsdetails.Controls.Add(Me.lbldatum)
        Me.grpLeistungsdetails.Controls.Add(Me.dtdatum)
        Me.grpLeistungsdetails.Location = New System.Drawing.Point(498, 3)
        Me.grpLeistungsdetails.Name = "grpLeistungsdetails"
        Me.grpLeistungsdetails.Size = New System.Drawing.Size(341, 275)
        Me.grpLeistungsdetails.TabIndex = 2
        Me.grpLeistungsdetails.TabStop = False
        Me.grpLeistungsdetails.Text = "Leistungsdetails"
        '
        'txtBezD
        '
        Me.txtBezD.Location = New System.Drawing.Point(85, 115)
        Me.txtBezD.Multiline = True
        Me.txtBezD.Name = "txtBezD"
        Me.txtBezD.Size = New System.Drawing.Size(177, 45)
        Me.txtBezD.TabIndex = 6
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.AutoSize = True
        Me.lblBeschreibung.Location = New System.Drawing.Point(11, 118)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(72, 13)
        Me.lblBeschreibung.TabIndex = 22
        Me.lblBeschreibung.Text = "Beschreibung"
        '
        'cbboxnrbehandler
        '
        Me.cbboxnrbehandler.Dataselection = Nothing
        Me.cbboxnrbehandler.Displaymember = Nothing
        Me.cbboxnrbehandler.Location = New System.Drawing.Point(85, 61)
        Me.cbboxnrbehandler.Name = "cbboxnrbehandler"
        Me.cbboxnrbehandler.Size = New System.Drawing.Size(177, 21)
        Me.cbboxnrbehandler.TabIndex = 1
        Me.cbboxnrbehandler.Table = Nothing
        Me.cbboxnrbehandler.TableAlias = ""
        Me.cbboxnrbehandler.Valuemember = Nothing
        '
        'lblbehandler
        '
        Me.lblbehandler.AutoSize = True
        Me.lblbehandler.Location = New System.Drawing.Point(11, 63)
        Me.lblbehandler.Name = "lblbehandler"
        Me.lblbehandler.Size = New System.Drawing.Size(55, 13)
        Me.lblbehandler.TabIndex = 14
        Me.lblbehandler.Text = "Behandler"
        '
        'BtnInsertLeistung
        '
        Me.BtnInsertLeistung.Location = New System.Drawing.Point(14, 248)
        Me.BtnInsertLeistung.Name = "BtnInsertLeistung"
        Me.BtnInsertLeistung.Size = New System.Drawing.Size(120, 23)
        Me.BtnInsertLeistung.TabIndex = 7
        Me.BtnInsertLeistung.Text = "Leistung einfügen"
        Me.BtnInsertLeistung.UseVisualStyleBackColor = True
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(49, 220)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotal.Size = New System.Drawing.Size(92, 13)
        Me.txtTotal.TabIndex = 12
        Me.txtTotal.Text = "0.00www"
        Me.txtTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Total"
        '
        'lblWert
        '
        Me.lblWert.AutoSize = True
        Me.lblWert.Location = New System.Drawing.Point(11, 196)
        Me.lblWert.Name = "lblWert"
        Me.lblWert.Size = New System.Drawing.Size(30, 13)
        Me.lblWert.TabIndex = 9
        Me.lblWert.Text = "Wert"
        '
        'diwert
        '
        '
        '
        '
        Me.diwert.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.diwert.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.diwert.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.diwert.Increment = 1R
        Me.diwert.Location = New System.Drawing.Point(85, 192)
        Me.diwert.Name = "diwert"
        Me.diwert.ShowUpDown = True
        Me.diwert.Size = New System.Drawing.Size(68, 20)
        Me.diwert.TabIndex = 4
        '
        'lblMenge
        '
        Me.lblMenge.AutoSize = True
        Me.lblMenge.Location = New System.Drawing.Point(11, 169)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(40, 13)
        Me.lblMenge.TabIndex = 7
        Me.lblMenge.Text = "Menge"
        '
        'DIMenge
        '
        '
        '
        '
        Me.DIMenge.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DIMenge.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DIMenge.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.DIMenge.Increment = 1R
        Me.DIMenge.Location = New System.Drawing.Point(85, 166)
        Me.DIMenge.Name = "DIMenge"
        Me.DIMenge.ShowUpDown = True
        Me.DIMenge.Size = New System.Drawing.Size(68, 20)
        Me.DIMenge.TabIndex = 3
        '
        'lblTaxpunkte
        '
        Me.lblTaxpunkte.AutoSize = True
        Me.lblTaxpunkte.Location = New System.Drawing.Point(159, 169)
        Me.lblTaxpunkte.Name = "lblTaxpunkte"
        Me.lblTaxpunkte.Size = New System.Drawing.Size(41, 13)
        Me.lblTaxpunkte.TabIndex = 5
        Me.lblTaxpunkte.Text = "Punkte"
        '
        'DIPunkte
        '
        '
        '
        '
        Me.DIPunkte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DIPunkte.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.DIPunkte.Increment = 1R
        Me.DIPunkte.Location = New System.Drawing.Point(206, 166)
        Me.DIPunkte.Name = "DIPunkte"
        Me.DIPunkte.ShowUpDown = True
        Me.DIPunkte.Size = New System.Drawing.Size(56, 20)
        Me.DIPunkte.TabIndex = 5
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(85, 89)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(56, 20)
        Me.txtPosition.TabIndex = 2
        '
        'lblPosition
        '
        Me.lblPosition.AutoSize = True
        Me.lblPosition.Location = New System.Drawing.Point(11, 92)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(44, 13)
        Me.lblPosition.TabIndex = 2
        Me.lblPosition.Text = "Position"
        '
        'lbldatum
        '
        Me.lbldatum.AutoSize = True
        Me.lbldatum.Location = New System.Drawing.Point(11, 38)
        Me.lbldatum.Name = "lbldatum"
        Me.lbldatum.Size = New System.Drawing.Size(38, 13)
        Me.lbldatum.TabIndex = 1
        Me.lbldatum.Text = "Datum"
        '
        'dtdatum
        '
        '
        '
        '
        Me.dtdatum.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtdatum.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtdatum.ButtonDropDown.Visible = True
        Me.dtdatum.IsPopupCalendarOpen = False
        Me.dtdatum.Location = New System.Drawing.Point(85, 35)
        '
        '
        '
        Me.dtdatum.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtdatum.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.DisplayMonth = New Date(2015, 6, 1, 0, 0, 0, 0)
        Me.dtdatum.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        '
        '
        '
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.TodayButtonVisible = True
        Me.dtdatum.Name = "dtdatum"
        Me.dtdatum.Size = New System.Drawing.Size(177, 20)
        Me.dtdatum.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtdatum.TabIndex = 0
        '
        'GrpLeistungen
        '
        Me.GrpLeistungen.Controls.Add(Me.C1Leistungen)
        Me.GrpLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpLeistungen.Location = New System.Drawing.Point(0, 0)
        Me.GrpLeistungen.Name = "GrpLeistungen"
        Me.GrpLeistungen.Size = New System.Drawing.Size(842, 158)
        Me.GrpLeistungen.TabIndex = 3
        Me.GrpLeistungen.TabStop = False
        Me.GrpLeistungen.Text = "Leistungen"
        '
        'C1Leistungen
        '
        Me.C1Leistungen.AlternatingRows = True
        Me.C1Leistungen.ContextMenuStrip = Me.ctxMenuLeistung
        Me.C1Leistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Leistungen.FilterBar = True
        Me.C1Leistungen.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1Leistungen.Images.Add(CType(resources.GetObject("C1Leistungen.Images"), System.Drawing.Image))
        Me.C1Leistungen.Location = New System.Drawing.Point(3, 16)
        Me.C1Leistungen.Name = "C1Leistungen"
        '
        '
        '
        Me.C1Leistungen.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1Leistungen.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1Leistungen.PreviewInfo.ZoomFactor = 75.0R
        Me.C1Leistungen.PrintInfo.PageSettings = CType(resources.GetObject("C1Leistungen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1Leistungen.Size = New System.Drawing.Size(836, 139)
        Me.C1Leistungen.TabIndex = 2
        Me.C1Leistungen.Text = "C1TrueDBGrid1"
        Me.C1Leistungen.PropBag = resources.GetString("C1Leistungen.PropBag")
        '
        'ctxMenuLeistung
        '
        Me.ctxMenuLeistung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BearbeitenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.AnzeigenToolStripMenuItem})
        Me.ctxMenuLeistung.Name = "ctxMenuLeistung"
        Me.ctxMenuLeistung.Size = New System.Drawing.Size(131, 70)
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen"
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Anzeigen"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GrpTarif)
        Me.Panel2.Controls.Add(Me.grpLeistungsdetails)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(842, 284)
        Me.Panel2.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GrpLeistungen)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 309)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(842, 158)
        Me.Panel3.TabIndex = 5
        '
        'Leistungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Leistungen"
        Me.Size = New System.Drawing.Size(842, 467)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrpTarif.ResumeLayout(False)
        Me.TabTarife.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.TreeTarifGruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.intAnzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLeistungsdetails.ResumeLayout(False)
        Me.grpLeistungsdetails.PerformLayout()
        CType(Me.diwert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DIMenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DIPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtdatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLeistungen.ResumeLayout(False)
        CType(Me.C1Leistungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuLeistung.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GrpTarif As System.Windows.Forms.GroupBox
    Friend WithEvents grpLeistungsdetails As System.Windows.Forms.GroupBox
    Friend WithEvents TabTarife As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAnzahl As System.Windows.Forms.Label
    Friend WithEvents GrpLeistungen As System.Windows.Forms.GroupBox
    Friend WithEvents intAnzahl As DevComponents.Editors.IntegerInput
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents lbldatum As System.Windows.Forms.Label
    Friend WithEvents dtdatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWert As System.Windows.Forms.Label
    Friend WithEvents diwert As DevComponents.Editors.DoubleInput
    Friend WithEvents lblMenge As System.Windows.Forms.Label
    Friend WithEvents DIMenge As DevComponents.Editors.DoubleInput
    Friend WithEvents lblTaxpunkte As System.Windows.Forms.Label
    Friend WithEvents DIPunkte As DevComponents.Editors.DoubleInput
    Friend WithEvents BtnInsertLeistung As System.Windows.Forms.Button
    Friend WithEvents txtTotal As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtfilter As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblbehandler As System.Windows.Forms.Label
    Friend WithEvents cbboxnrbehandler As MyCombobox
    Friend WithEvents txtBezD As System.Windows.Forms.TextBox
    Friend WithEvents lblBeschreibung As System.Windows.Forms.Label
    Friend WithEvents C1Leistungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ctxMenuLeistung As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbtarif1 As DevComponents.DotNetBar.ListBoxAdv
    Friend WithEvents TreeTarifGruppen As DevComponents.AdvTree.AdvTree
    Friend WithEvents Node1 As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents btnPaketeinfuegen As System.Windows.Forms.Button
    Friend WithEvents lbPakete As DevComponents.DotNetBar.ListBoxAdv
    Friend WithEvents tslabelbhtotal As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
