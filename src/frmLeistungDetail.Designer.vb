<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeistungDetail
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
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtnrleistung = New System.Windows.Forms.TextBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.dtdatum = New System.Windows.Forms.DateTimePicker()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.cbboxnrbehandler = New DPM2016.MyCombobox()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.txtsso_nummer = New System.Windows.Forms.TextBox()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.txtbezd = New System.Windows.Forms.TextBox()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.txtmenge = New System.Windows.Forms.TextBox()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.txttaxpunkte = New System.Windows.Forms.TextBox()
        Me.lbl8 = New System.Windows.Forms.Label()
        Me.txtfrankenprotaxpunkt = New System.Windows.Forms.TextBox()
        Me.lbl9 = New System.Windows.Forms.Label()
        Me.txttotal = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(12, 18)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Text = "Nr"
        '
        'txtnrleistung
        '
        Me.txtnrleistung.ReadOnly = True
        Me.txtnrleistung.Location = New System.Drawing.Point(110, 15)
        Me.txtnrleistung.Name = "txtnrleistung"
        Me.txtnrleistung.Size = New System.Drawing.Size(300, 20)
        Me.txtnrleistung.TabIndex = 0
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(12, 44)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Text = "Datum"
        '
        'dtdatum
        '
        Me.dtdatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtdatum.Location = New System.Drawing.Point(110, 41)
        Me.dtdatum.Name = "dtdatum"
        Me.dtdatum.Size = New System.Drawing.Size(300, 20)
        Me.dtdatum.TabIndex = 1
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Location = New System.Drawing.Point(12, 70)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Text = "Behandler"
        '
        'cbboxnrbehandler
        '
        Me.cbboxnrbehandler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxnrbehandler.Location = New System.Drawing.Point(110, 67)
        Me.cbboxnrbehandler.Name = "cbboxnrbehandler"
        Me.cbboxnrbehandler.Size = New System.Drawing.Size(300, 20)
        Me.cbboxnrbehandler.TabIndex = 2
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Location = New System.Drawing.Point(12, 96)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Text = "Position"
        '
        'txtsso_nummer
        '
        Me.txtsso_nummer.Location = New System.Drawing.Point(110, 93)
        Me.txtsso_nummer.Name = "txtsso_nummer"
        Me.txtsso_nummer.Size = New System.Drawing.Size(300, 20)
        Me.txtsso_nummer.TabIndex = 3
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Location = New System.Drawing.Point(12, 122)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Text = "Bezeichnung"
        '
        'txtbezd
        '
        Me.txtbezd.Location = New System.Drawing.Point(110, 119)
        Me.txtbezd.Name = "txtbezd"
        Me.txtbezd.Size = New System.Drawing.Size(300, 20)
        Me.txtbezd.TabIndex = 4
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Location = New System.Drawing.Point(12, 148)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Text = "Menge"
        '
        'txtmenge
        '
        Me.txtmenge.Location = New System.Drawing.Point(110, 145)
        Me.txtmenge.Name = "txtmenge"
        Me.txtmenge.Size = New System.Drawing.Size(300, 20)
        Me.txtmenge.TabIndex = 5
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Location = New System.Drawing.Point(12, 174)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Text = "Taxpunkte"
        '
        'txttaxpunkte
        '
        Me.txttaxpunkte.Location = New System.Drawing.Point(110, 171)
        Me.txttaxpunkte.Name = "txttaxpunkte"
        Me.txttaxpunkte.Size = New System.Drawing.Size(300, 20)
        Me.txttaxpunkte.TabIndex = 6
        '
        'lbl8
        '
        Me.lbl8.AutoSize = True
        Me.lbl8.Location = New System.Drawing.Point(12, 200)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Text = "Taxpunktwert"
        '
        'txtfrankenprotaxpunkt
        '
        Me.txtfrankenprotaxpunkt.Location = New System.Drawing.Point(110, 197)
        Me.txtfrankenprotaxpunkt.Name = "txtfrankenprotaxpunkt"
        Me.txtfrankenprotaxpunkt.Size = New System.Drawing.Size(300, 20)
        Me.txtfrankenprotaxpunkt.TabIndex = 7
        '
        'lbl9
        '
        Me.lbl9.AutoSize = True
        Me.lbl9.Location = New System.Drawing.Point(12, 226)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Text = "Total"
        '
        'txttotal
        '
        Me.txttotal.Location = New System.Drawing.Point(110, 223)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.Size = New System.Drawing.Size(300, 20)
        Me.txttotal.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(250, 257)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(335, 257)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.btnAbbrechen.TabIndex = 10
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'frmLeistungDetail
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(422, 292)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.txtnrleistung)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.dtdatum)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.cbboxnrbehandler)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.txtsso_nummer)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.txtbezd)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.txtmenge)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.txttaxpunkte)
        Me.Controls.Add(Me.lbl8)
        Me.Controls.Add(Me.txtfrankenprotaxpunkt)
        Me.Controls.Add(Me.lbl9)
        Me.Controls.Add(Me.txttotal)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLeistungDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Leistung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtnrleistung As System.Windows.Forms.TextBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents dtdatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents cbboxnrbehandler As DPM2016.MyCombobox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents txtsso_nummer As System.Windows.Forms.TextBox
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents txtbezd As System.Windows.Forms.TextBox
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents txtmenge As System.Windows.Forms.TextBox
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents txttaxpunkte As System.Windows.Forms.TextBox
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents txtfrankenprotaxpunkt As System.Windows.Forms.TextBox
    Friend WithEvents lbl9 As System.Windows.Forms.Label
    Friend WithEvents txttotal As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
End Class
