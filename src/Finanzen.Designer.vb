<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finanzen
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Finanzen))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.GrpZahlung = New System.Windows.Forms.GroupBox()
        Me.btnBuchen = New System.Windows.Forms.Button()
        Me.chkVorauszahlung = New System.Windows.Forms.CheckBox()
        Me.lblVorauszahlung = New System.Windows.Forms.Label()
        Me.cbboxKonto = New DPM2016.MyCombobox()
        Me.lblKonto = New System.Windows.Forms.Label()
        Me.lblBetrag = New System.Windows.Forms.Label()
        Me.diBetrag = New DevComponents.Editors.DoubleInput()
        Me.lbldatum = New System.Windows.Forms.Label()
        Me.dtdatum = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtRGNummer = New System.Windows.Forms.TextBox()
        Me.lblRechnungsnummer = New System.Windows.Forms.Label()
        Me.GrpZahlungen = New System.Windows.Forms.GroupBox()
        Me.C1Zahlungen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.GrpBehandlungen = New System.Windows.Forms.GroupBox()
        Me.C1OffeneRechnungen = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.GrpZahlung.SuspendLayout()
        CType(Me.diBetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpZahlungen.SuspendLayout()
        CType(Me.C1Zahlungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBehandlungen.SuspendLayout()
        CType(Me.C1OffeneRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GrpZahlung
        '
        Me.GrpZahlung.Controls.Add(Me.btnBuchen)
        Me.GrpZahlung.Controls.Add(Me.chkVorauszahlung)
        Me.GrpZahlung.Controls.Add(Me.lblVorauszahlung)
        Me.GrpZahlung.Controls.Add(Me.cbboxKonto)
        Me.GrpZahlung.Controls.Add(Me.lblKonto)
        Me.GrpZahlung.Controls.Add(Me.lblBetrag)
        Me.GrpZahlung.Controls.Add(Me.diBetrag)
        Me.GrpZahlung.Controls.Add(Me.lbldatum)
        Me.GrpZahlung.Controls.Add(Me.dtdatum)
        Me.GrpZahlung.Controls.Add(Me.txtRGNummer)
        Me.GrpZahlung.Controls.Add(Me.lblRechnungsnummer)
        Me.GrpZahlung.Dock = System.Windows.Forms.DockStyle.Left
        Me.GrpZahlung.Location = New System.Drawing.Point(0, 25)
        Me.GrpZahlung.Name = "GrpZahlung"
        Me.GrpZahlung.Size = New System.Drawing.Size(345, 562)
        Me.GrpZahlung.TabIndex = 1
        Me.GrpZahlung.TabStop = False
        Me.GrpZahlung.Text = "Zahlung"
        '
        'btnBuchen
        '
        Me.btnBuchen.Location = New System.Drawing.Point(22, 165)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(75, 23)
        Me.btnBuchen.TabIndex = 19
        Me.btnBuchen.Text = "Buchen"
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'chkVorauszahlung
        '
        Me.chkVorauszahlung.AutoSize = True
        Me.chkVorauszahlung.Location = New System.Drawing.Point(147, 139)
        Me.chkVorauszahlung.Name = "chkVorauszahlung"
        Me.chkVorauszahlung.Size = New System.Drawing.Size(15, 14)
        Me.chkVorauszahlung.TabIndex = 18
        Me.chkVorauszahlung.UseVisualStyleBackColor = True
        '
        'lblVorauszahlung
        '
        Me.lblVorauszahlung.AutoSize = True
        Me.lblVorauszahlung.Location = New System.Drawing.Point(20, 139)
        Me.lblVorauszahlung.Name = "lblVorauszahlung"
        Me.lblVorauszahlung.Size = New System.Drawing.Size(77, 13)
        Me.lblVorauszahlung.TabIndex = 17
        Me.lblVorauszahlung.Text = "Vorauszahlung"
        '
        'cbboxKonto
        '
        Me.cbboxKonto.Dataselection = Nothing
        Me.cbboxKonto.Displaymember = Nothing
        Me.cbboxKonto.Location = New System.Drawing.Point(147, 109)
        Me.cbboxKonto.Name = "cbboxKonto"
        Me.cbboxKonto.Size = New System.Drawing.Size(177, 21)
        Me.cbboxKonto.TabIndex = 15
        Me.cbboxKonto.Table = Nothing
        Me.cbboxKonto.TableAlias = ""
        Me.cbboxKonto.Valuemember = Nothing
        '
        'lblKonto
        '
        Me.lblKonto.AutoSize = True
        Me.lblKonto.Location = New System.Drawing.Point(20, 112)
        Me.lblKonto.Name = "lblKonto"
        Me.lblKonto.Size = New System.Drawing.Size(55, 13)
        Me.lblKonto.TabIndex = 16
        Me.lblKonto.Text = "Behandler"
        '
        'lblBetrag
        '
        Me.lblBetrag.AutoSize = True
        Me.lblBetrag.Location = New System.Drawing.Point(20, 87)
        Me.lblBetrag.Name = "lblBetrag"
        Me.lblBetrag.Size = New System.Drawing.Size(38, 13)
        Me.lblBetrag.TabIndex = 11
        Me.lblBetrag.Text = "Betrag"
        '
        'diBetrag
        '
        '
        '
        '
        Me.diBetrag.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.diBetrag.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.diBetrag.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.diBetrag.Increment = 1.0R
        Me.diBetrag.Location = New System.Drawing.Point(147, 81)
        Me.diBetrag.Name = "diBetrag"
        Me.diBetrag.ShowUpDown = True
        Me.diBetrag.Size = New System.Drawing.Size(86, 20)
        Me.diBetrag.TabIndex = 10
        '
        'lbldatum
        '
        Me.lbldatum.AutoSize = True
        Me.lbldatum.Location = New System.Drawing.Point(20, 62)
        Me.lbldatum.Name = "lbldatum"
        Me.lbldatum.Size = New System.Drawing.Size(38, 13)
        Me.lbldatum.TabIndex = 3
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
        Me.dtdatum.Location = New System.Drawing.Point(147, 55)
        '
        '
        '
        Me.dtdatum.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtdatum.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtdatum.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.DisplayMonth = New Date(2015, 6, 1, 0, 0, 0, 0)
        Me.dtdatum.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        '
        '
        '
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtdatum.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtdatum.MonthCalendar.TodayButtonVisible = True
        Me.dtdatum.Name = "dtdatum"
        Me.dtdatum.Size = New System.Drawing.Size(177, 20)
        Me.dtdatum.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtdatum.TabIndex = 2
        '
        'txtRGNummer
        '
        Me.txtRGNummer.Location = New System.Drawing.Point(147, 32)
        Me.txtRGNummer.Name = "txtRGNummer"
        Me.txtRGNummer.Size = New System.Drawing.Size(177, 20)
        Me.txtRGNummer.TabIndex = 1
        '
        'lblRechnungsnummer
        '
        Me.lblRechnungsnummer.AutoSize = True
        Me.lblRechnungsnummer.Location = New System.Drawing.Point(20, 35)
        Me.lblRechnungsnummer.Name = "lblRechnungsnummer"
        Me.lblRechnungsnummer.Size = New System.Drawing.Size(99, 13)
        Me.lblRechnungsnummer.TabIndex = 0
        Me.lblRechnungsnummer.Text = "Rechnungsnummer"
        '
        'GrpZahlungen
        '
        Me.GrpZahlungen.Controls.Add(Me.C1Zahlungen)
        Me.GrpZahlungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpZahlungen.Location = New System.Drawing.Point(345, 25)
        Me.GrpZahlungen.Name = "GrpZahlungen"
        Me.GrpZahlungen.Size = New System.Drawing.Size(645, 249)
        Me.GrpZahlungen.TabIndex = 2
        Me.GrpZahlungen.TabStop = False
        Me.GrpZahlungen.Text = "Verbuchte Zahlungen"
        '
        'C1Zahlungen
        '
        Me.C1Zahlungen.AlternatingRows = True
        Me.C1Zahlungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Zahlungen.FilterBar = True
        Me.C1Zahlungen.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1Zahlungen.Images.Add(CType(resources.GetObject("C1Zahlungen.Images"), System.Drawing.Image))
        Me.C1Zahlungen.Location = New System.Drawing.Point(3, 16)
        Me.C1Zahlungen.Name = "C1Zahlungen"
        Me.C1Zahlungen.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1Zahlungen.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1Zahlungen.PreviewInfo.ZoomFactor = 75.0R
        Me.C1Zahlungen.PrintInfo.PageSettings = CType(resources.GetObject("C1Zahlungen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1Zahlungen.Size = New System.Drawing.Size(639, 230)
        Me.C1Zahlungen.TabIndex = 3
        Me.C1Zahlungen.Text = "C1TrueDBGrid1"
        Me.C1Zahlungen.PropBag = resources.GetString("C1Zahlungen.PropBag")
        '
        'GrpBehandlungen
        '
        Me.GrpBehandlungen.Controls.Add(Me.C1OffeneRechnungen)
        Me.GrpBehandlungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpBehandlungen.Location = New System.Drawing.Point(345, 274)
        Me.GrpBehandlungen.Name = "GrpBehandlungen"
        Me.GrpBehandlungen.Size = New System.Drawing.Size(645, 313)
        Me.GrpBehandlungen.TabIndex = 3
        Me.GrpBehandlungen.TabStop = False
        Me.GrpBehandlungen.Text = "Offene Rechnungen"
        '
        'C1OffeneRechnungen
        '
        Me.C1OffeneRechnungen.AlternatingRows = True
        Me.C1OffeneRechnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1OffeneRechnungen.FilterBar = True
        Me.C1OffeneRechnungen.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1OffeneRechnungen.Images.Add(CType(resources.GetObject("C1OffeneRechnungen.Images"), System.Drawing.Image))
        Me.C1OffeneRechnungen.Location = New System.Drawing.Point(3, 16)
        Me.C1OffeneRechnungen.Name = "C1OffeneRechnungen"
        Me.C1OffeneRechnungen.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1OffeneRechnungen.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1OffeneRechnungen.PreviewInfo.ZoomFactor = 75.0R
        Me.C1OffeneRechnungen.PrintInfo.PageSettings = CType(resources.GetObject("C1OffeneRechnungen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1OffeneRechnungen.Size = New System.Drawing.Size(639, 294)
        Me.C1OffeneRechnungen.TabIndex = 4
        Me.C1OffeneRechnungen.Text = "C1OffeneRechnungen"
        Me.C1OffeneRechnungen.PropBag = resources.GetString("C1OffeneRechnungen.PropBag")
        '
        'Finanzen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GrpBehandlungen)
        Me.Controls.Add(Me.GrpZahlungen)
        Me.Controls.Add(Me.GrpZahlung)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Finanzen"
        Me.Size = New System.Drawing.Size(990, 587)
        Me.GrpZahlung.ResumeLayout(False)
        Me.GrpZahlung.PerformLayout()
        CType(Me.diBetrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtdatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpZahlungen.ResumeLayout(False)
        CType(Me.C1Zahlungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBehandlungen.ResumeLayout(False)
        CType(Me.C1OffeneRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GrpZahlung As System.Windows.Forms.GroupBox
    Friend WithEvents GrpZahlungen As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBehandlungen As System.Windows.Forms.GroupBox
    Friend WithEvents C1Zahlungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents txtRGNummer As System.Windows.Forms.TextBox
    Friend WithEvents lblRechnungsnummer As System.Windows.Forms.Label
    Friend WithEvents C1OffeneRechnungen As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents lbldatum As System.Windows.Forms.Label
    Friend WithEvents dtdatum As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblBetrag As System.Windows.Forms.Label
    Friend WithEvents diBetrag As DevComponents.Editors.DoubleInput
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents chkVorauszahlung As CheckBox
    Friend WithEvents lblVorauszahlung As Label
    Friend WithEvents cbboxKonto As MyCombobox
    Friend WithEvents lblKonto As Label
End Class
