<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirma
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirma))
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
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.txtnrfirma = New System.Windows.Forms.TextBox()
        Me.lblNr = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.lblStrasse = New System.Windows.Forms.Label()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.lblPostfach = New System.Windows.Forms.Label()
        Me.txtPostfach = New System.Windows.Forms.TextBox()
        Me.lblPlz = New System.Windows.Forms.Label()
        Me.txtPlz = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.lblTelefon = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.lblTelefax = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtnatel = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtE_Mail = New System.Windows.Forms.TextBox()
        Me.lblInterner = New System.Windows.Forms.Label()
        Me.txtweb = New System.Windows.Forms.TextBox()
        Me.cbboxSprache = New DPM2016.MyCombobox()
        Me.cbboxStatus = New DPM2016.MyCombobox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSprache = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chklbAdresstyp = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.c1daten = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.dtgueltigab = New System.Windows.Forms.DateTimePicker()
        Me.dtgueltigbis = New System.Windows.Forms.DateTimePicker()
        Me.btndeldatetimeab = New System.Windows.Forms.Button()
        Me.btndeldatetimebis = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.c1daten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(940, 24)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnquit, Me.tsbtnSave, Me.tsbtnnew, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripLabel1, Me.tstxtsuche, Me.tsbtnfirst, Me.tsbtprev, Me.tsbtnnext, Me.tsbtnlast})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(940, 25)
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
        '
        'tsbtnnew
        '
        Me.tsbtnnew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnnew.Image = CType(resources.GetObject("tsbtnnew.Image"), System.Drawing.Image)
        Me.tsbtnnew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnnew.Name = "tsbtnnew"
        Me.tsbtnnew.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnnew.Text = "Neuer Datensatz"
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
        '
        'tstxtsuche
        '
        Me.tstxtsuche.Name = "tstxtsuche"
        Me.tstxtsuche.Size = New System.Drawing.Size(100, 25)
        '
        'tsbtnfirst
        '
        Me.tsbtnfirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnfirst.Image = CType(resources.GetObject("tsbtnfirst.Image"), System.Drawing.Image)
        Me.tsbtnfirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnfirst.Name = "tsbtnfirst"
        Me.tsbtnfirst.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnfirst.Text = "Erster Datensatz"
        '
        'tsbtprev
        '
        Me.tsbtprev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtprev.Image = CType(resources.GetObject("tsbtprev.Image"), System.Drawing.Image)
        Me.tsbtprev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtprev.Name = "tsbtprev"
        Me.tsbtprev.Size = New System.Drawing.Size(23, 22)
        Me.tsbtprev.Text = "Vorheriger Datensatz"
        '
        'tsbtnnext
        '
        Me.tsbtnnext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnnext.Image = CType(resources.GetObject("tsbtnnext.Image"), System.Drawing.Image)
        Me.tsbtnnext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnnext.Name = "tsbtnnext"
        Me.tsbtnnext.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnnext.Text = "nächster Datensatz"
        '
        'tsbtnlast
        '
        Me.tsbtnlast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnlast.Image = CType(resources.GetObject("tsbtnlast.Image"), System.Drawing.Image)
        Me.tsbtnlast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnlast.Name = "tsbtnlast"
        Me.tsbtnlast.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnlast.Text = "Letzter Datensatz"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(71, 88)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(162, 20)
        Me.txtName1.TabIndex = 103
        '
        'txtnrfirma
        '
        Me.txtnrfirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnrfirma.Location = New System.Drawing.Point(71, 62)
        Me.txtnrfirma.Name = "txtnrfirma"
        Me.txtnrfirma.ReadOnly = True
        Me.txtnrfirma.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtnrfirma.Size = New System.Drawing.Size(48, 20)
        Me.txtnrfirma.TabIndex = 110
        '
        'lblNr
        '
        Me.lblNr.AutoSize = True
        Me.lblNr.BackColor = System.Drawing.Color.Transparent
        Me.lblNr.Location = New System.Drawing.Point(12, 62)
        Me.lblNr.Name = "lblNr"
        Me.lblNr.Size = New System.Drawing.Size(21, 13)
        Me.lblNr.TabIndex = 111
        Me.lblNr.Text = "Nr."
        '
        'lblAnrede
        '
        Me.lblAnrede.AutoSize = True
        Me.lblAnrede.BackColor = System.Drawing.Color.Transparent
        Me.lblAnrede.Location = New System.Drawing.Point(12, 91)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(51, 13)
        Me.lblAnrede.TabIndex = 112
        Me.lblAnrede.Text = "Name Z1"
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.BackColor = System.Drawing.Color.Transparent
        Me.lblName2.Location = New System.Drawing.Point(12, 117)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(51, 13)
        Me.lblName2.TabIndex = 114
        Me.lblName2.Text = "Name Z2"
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(71, 114)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(162, 20)
        Me.txtName2.TabIndex = 113
        '
        'lblStrasse
        '
        Me.lblStrasse.AutoSize = True
        Me.lblStrasse.BackColor = System.Drawing.Color.Transparent
        Me.lblStrasse.Location = New System.Drawing.Point(12, 143)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.Size = New System.Drawing.Size(42, 13)
        Me.lblStrasse.TabIndex = 116
        Me.lblStrasse.Text = "Strasse"
        '
        'txtStrasse
        '
        Me.txtStrasse.Location = New System.Drawing.Point(71, 140)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(162, 20)
        Me.txtStrasse.TabIndex = 115
        '
        'lblPostfach
        '
        Me.lblPostfach.AutoSize = True
        Me.lblPostfach.BackColor = System.Drawing.Color.Transparent
        Me.lblPostfach.Location = New System.Drawing.Point(12, 169)
        Me.lblPostfach.Name = "lblPostfach"
        Me.lblPostfach.Size = New System.Drawing.Size(49, 13)
        Me.lblPostfach.TabIndex = 118
        Me.lblPostfach.Text = "Postfach"
        '
        'txtPostfach
        '
        Me.txtPostfach.Location = New System.Drawing.Point(71, 166)
        Me.txtPostfach.Name = "txtPostfach"
        Me.txtPostfach.Size = New System.Drawing.Size(162, 20)
        Me.txtPostfach.TabIndex = 117
        '
        'lblPlz
        '
        Me.lblPlz.AutoSize = True
        Me.lblPlz.BackColor = System.Drawing.Color.Transparent
        Me.lblPlz.Location = New System.Drawing.Point(12, 195)
        Me.lblPlz.Name = "lblPlz"
        Me.lblPlz.Size = New System.Drawing.Size(46, 13)
        Me.lblPlz.TabIndex = 120
        Me.lblPlz.Text = "PLZ/Ort"
        '
        'txtPlz
        '
        Me.txtPlz.Location = New System.Drawing.Point(71, 192)
        Me.txtPlz.Name = "txtPlz"
        Me.txtPlz.Size = New System.Drawing.Size(48, 20)
        Me.txtPlz.TabIndex = 119
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(125, 192)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(108, 20)
        Me.txtOrt.TabIndex = 121
        '
        'lblTelefon
        '
        Me.lblTelefon.AutoSize = True
        Me.lblTelefon.BackColor = System.Drawing.Color.Transparent
        Me.lblTelefon.Location = New System.Drawing.Point(12, 221)
        Me.lblTelefon.Name = "lblTelefon"
        Me.lblTelefon.Size = New System.Drawing.Size(43, 13)
        Me.lblTelefon.TabIndex = 123
        Me.lblTelefon.Text = "Telefon"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(71, 218)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(162, 20)
        Me.txtTel.TabIndex = 122
        '
        'lblTelefax
        '
        Me.lblTelefax.AutoSize = True
        Me.lblTelefax.BackColor = System.Drawing.Color.Transparent
        Me.lblTelefax.Location = New System.Drawing.Point(12, 247)
        Me.lblTelefax.Name = "lblTelefax"
        Me.lblTelefax.Size = New System.Drawing.Size(42, 13)
        Me.lblTelefax.TabIndex = 125
        Me.lblTelefax.Text = "Telefax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(71, 244)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(162, 20)
        Me.txtFax.TabIndex = 124
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Location = New System.Drawing.Point(12, 273)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblMobile.TabIndex = 127
        Me.lblMobile.Text = "Mobile"
        '
        'txtnatel
        '
        Me.txtnatel.Location = New System.Drawing.Point(71, 270)
        Me.txtnatel.Name = "txtnatel"
        Me.txtnatel.Size = New System.Drawing.Size(162, 20)
        Me.txtnatel.TabIndex = 126
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(12, 299)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(36, 13)
        Me.lblEmail.TabIndex = 129
        Me.lblEmail.Text = "E-Mail"
        '
        'txtE_Mail
        '
        Me.txtE_Mail.Location = New System.Drawing.Point(71, 296)
        Me.txtE_Mail.Name = "txtE_Mail"
        Me.txtE_Mail.Size = New System.Drawing.Size(162, 20)
        Me.txtE_Mail.TabIndex = 128
        '
        'lblInterner
        '
        Me.lblInterner.AutoSize = True
        Me.lblInterner.BackColor = System.Drawing.Color.Transparent
        Me.lblInterner.Location = New System.Drawing.Point(12, 325)
        Me.lblInterner.Name = "lblInterner"
        Me.lblInterner.Size = New System.Drawing.Size(43, 13)
        Me.lblInterner.TabIndex = 131
        Me.lblInterner.Text = "Internet"
        '
        'txtweb
        '
        Me.txtweb.Location = New System.Drawing.Point(71, 322)
        Me.txtweb.Name = "txtweb"
        Me.txtweb.Size = New System.Drawing.Size(162, 20)
        Me.txtweb.TabIndex = 130
        '
        'cbboxSprache
        '
        Me.cbboxSprache.Dataselection = Nothing
        Me.cbboxSprache.Displaymember = Nothing
        Me.cbboxSprache.Location = New System.Drawing.Point(320, 114)
        Me.cbboxSprache.Name = "cbboxSprache"
        Me.cbboxSprache.Size = New System.Drawing.Size(162, 21)
        Me.cbboxSprache.TabIndex = 203
        Me.cbboxSprache.Table = Nothing
        Me.cbboxSprache.TableAlias = ""
        Me.cbboxSprache.Valuemember = Nothing
        '
        'cbboxStatus
        '
        Me.cbboxStatus.Dataselection = Nothing
        Me.cbboxStatus.Displaymember = Nothing
        Me.cbboxStatus.Location = New System.Drawing.Point(320, 87)
        Me.cbboxStatus.Name = "cbboxStatus"
        Me.cbboxStatus.Size = New System.Drawing.Size(162, 21)
        Me.cbboxStatus.TabIndex = 202
        Me.cbboxStatus.Table = Nothing
        Me.cbboxStatus.TableAlias = ""
        Me.cbboxStatus.Valuemember = Nothing
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(250, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 211
        Me.Label15.Text = "Gültig bis"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(250, 148)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 210
        Me.Label14.Text = "Gültig ab"
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(501, 107)
        Me.txtBemerkung.Multiline = True
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(427, 197)
        Me.txtBemerkung.TabIndex = 206
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(498, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 209
        Me.Label2.Text = "Bemerkung"
        '
        'lblSprache
        '
        Me.lblSprache.AutoSize = True
        Me.lblSprache.BackColor = System.Drawing.Color.Transparent
        Me.lblSprache.Location = New System.Drawing.Point(250, 118)
        Me.lblSprache.Name = "lblSprache"
        Me.lblSprache.Size = New System.Drawing.Size(47, 13)
        Me.lblSprache.TabIndex = 208
        Me.lblSprache.Text = "Sprache"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(250, 91)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 207
        Me.lblStatus.Text = "Status"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(250, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 213
        Me.Label13.Text = "Adresstyp"
        '
        'chklbAdresstyp
        '
        Me.chklbAdresstyp.FormattingEnabled = True
        Me.chklbAdresstyp.Items.AddRange(New Object() {"Arbeitgeber", "Fürsorge", "Garant", "IV", "Krankenkasse", "Versicherung"})
        Me.chklbAdresstyp.Location = New System.Drawing.Point(317, 195)
        Me.chklbAdresstyp.Name = "chklbAdresstyp"
        Me.chklbAdresstyp.Size = New System.Drawing.Size(165, 109)
        Me.chklbAdresstyp.TabIndex = 212
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.c1daten)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 348)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(916, 154)
        Me.GroupBox1.TabIndex = 214
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ansprechpartner"
        '
        'c1daten
        '
        Me.c1daten.AlternatingRows = True
        Me.c1daten.CellTips = C1.Win.C1TrueDBGrid.CellTipEnum.Floating
        Me.c1daten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c1daten.FetchRowStyles = True
        Me.c1daten.FilterBar = True
        Me.c1daten.GroupByCaption = "Drag a column header here to group by that column"
        Me.c1daten.Images.Add(CType(resources.GetObject("c1daten.Images"), System.Drawing.Image))
        Me.c1daten.Location = New System.Drawing.Point(3, 41)
        Me.c1daten.Name = "c1daten"
        Me.c1daten.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.c1daten.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.c1daten.PreviewInfo.ZoomFactor = 75.0R
        Me.c1daten.PrintInfo.PageSettings = CType(resources.GetObject("c1daten.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.c1daten.Size = New System.Drawing.Size(910, 110)
        Me.c1daten.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.c1daten.TabIndex = 1
        Me.c1daten.Text = "C1TrueDBGrid1"
        Me.c1daten.PropBag = resources.GetString("c1daten.PropBag")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AllowDrop = True
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripLabel2, Me.ToolStripTextBox1, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton13})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(910, 25)
        Me.ToolStrip2.TabIndex = 22
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Schliessen"
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Speichern"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Neuer Datensatz"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "Dokumentinformationen bearbeiten"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "Dokument löschen"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "Dokument anzeigen"
        Me.ToolStripButton9.Visible = False
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel2.Text = "Suche"
        Me.ToolStripLabel2.Visible = False
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox1.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "Erster Datensatz"
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "Vorheriger Datensatz"
        Me.ToolStripButton11.Visible = False
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "nächster Datensatz"
        Me.ToolStripButton12.Visible = False
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "Letzter Datensatz"
        Me.ToolStripButton13.Visible = False
        '
        'dtgueltigab
        '
        Me.dtgueltigab.Location = New System.Drawing.Point(320, 140)
        Me.dtgueltigab.Name = "dtgueltigab"
        Me.dtgueltigab.Size = New System.Drawing.Size(141, 20)
        Me.dtgueltigab.TabIndex = 215
        '
        'dtgueltigbis
        '
        Me.dtgueltigbis.Location = New System.Drawing.Point(320, 169)
        Me.dtgueltigbis.Name = "dtgueltigbis"
        Me.dtgueltigbis.Size = New System.Drawing.Size(141, 20)
        Me.dtgueltigbis.TabIndex = 216
        '
        'btndeldatetimeab
        '
        Me.btndeldatetimeab.Location = New System.Drawing.Point(467, 140)
        Me.btndeldatetimeab.Name = "btndeldatetimeab"
        Me.btndeldatetimeab.Size = New System.Drawing.Size(15, 23)
        Me.btndeldatetimeab.TabIndex = 217
        Me.btndeldatetimeab.UseVisualStyleBackColor = True
        '
        'btndeldatetimebis
        '
        Me.btndeldatetimebis.Location = New System.Drawing.Point(467, 169)
        Me.btndeldatetimebis.Name = "btndeldatetimebis"
        Me.btndeldatetimebis.Size = New System.Drawing.Size(15, 23)
        Me.btndeldatetimebis.TabIndex = 218
        Me.btndeldatetimebis.UseVisualStyleBackColor = True
        '
        'frmFirma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 514)
        Me.Controls.Add(Me.btndeldatetimebis)
        Me.Controls.Add(Me.btndeldatetimeab)
        Me.Controls.Add(Me.dtgueltigbis)
        Me.Controls.Add(Me.dtgueltigab)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.chklbAdresstyp)
        Me.Controls.Add(Me.cbboxSprache)
        Me.Controls.Add(Me.cbboxStatus)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtBemerkung)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSprache)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblInterner)
        Me.Controls.Add(Me.txtweb)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtE_Mail)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtnatel)
        Me.Controls.Add(Me.lblTelefax)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblTelefon)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.lblPlz)
        Me.Controls.Add(Me.txtPlz)
        Me.Controls.Add(Me.lblPostfach)
        Me.Controls.Add(Me.txtPostfach)
        Me.Controls.Add(Me.lblStrasse)
        Me.Controls.Add(Me.txtStrasse)
        Me.Controls.Add(Me.lblName2)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.lblNr)
        Me.Controls.Add(Me.lblAnrede)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.txtnrfirma)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmFirma"
        Me.Text = "Firmen"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.c1daten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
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
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtnrfirma As System.Windows.Forms.TextBox
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents lblStrasse As System.Windows.Forms.Label
    Friend WithEvents txtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents lblPostfach As System.Windows.Forms.Label
    Friend WithEvents txtPostfach As System.Windows.Forms.TextBox
    Friend WithEvents lblPlz As System.Windows.Forms.Label
    Friend WithEvents txtPlz As System.Windows.Forms.TextBox
    Friend WithEvents txtOrt As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefon As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtnatel As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtE_Mail As System.Windows.Forms.TextBox
    Friend WithEvents lblInterner As System.Windows.Forms.Label
    Friend WithEvents txtweb As System.Windows.Forms.TextBox
    Friend WithEvents cbboxSprache As MyCombobox
    Friend WithEvents cbboxStatus As MyCombobox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSprache As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chklbAdresstyp As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtgueltigab As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtgueltigbis As System.Windows.Forms.DateTimePicker
    Friend WithEvents btndeldatetimeab As System.Windows.Forms.Button
    Friend WithEvents btndeldatetimebis As System.Windows.Forms.Button
    Friend WithEvents c1daten As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
End Class
