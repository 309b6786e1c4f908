<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmaAP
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
        Me.txtnrfirmaap = New System.Windows.Forms.TextBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.txtvorname = New System.Windows.Forms.TextBox()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.txtfunktion = New System.Windows.Forms.TextBox()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.txttel = New System.Windows.Forms.TextBox()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.txte_mail = New System.Windows.Forms.TextBox()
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
        'txtnrfirmaap
        '
        Me.txtnrfirmaap.ReadOnly = True
        Me.txtnrfirmaap.Location = New System.Drawing.Point(110, 15)
        Me.txtnrfirmaap.Name = "txtnrfirmaap"
        Me.txtnrfirmaap.Size = New System.Drawing.Size(250, 20)
        Me.txtnrfirmaap.TabIndex = 0
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(12, 44)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Text = "Name"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(110, 41)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(250, 20)
        Me.txtname.TabIndex = 1
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Location = New System.Drawing.Point(12, 70)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Text = "Vorname"
        '
        'txtvorname
        '
        Me.txtvorname.Location = New System.Drawing.Point(110, 67)
        Me.txtvorname.Name = "txtvorname"
        Me.txtvorname.Size = New System.Drawing.Size(250, 20)
        Me.txtvorname.TabIndex = 2
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Location = New System.Drawing.Point(12, 96)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Text = "Funktion"
        '
        'txtfunktion
        '
        Me.txtfunktion.Location = New System.Drawing.Point(110, 93)
        Me.txtfunktion.Name = "txtfunktion"
        Me.txtfunktion.Size = New System.Drawing.Size(250, 20)
        Me.txtfunktion.TabIndex = 3
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Location = New System.Drawing.Point(12, 122)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Text = "Telefon"
        '
        'txttel
        '
        Me.txttel.Location = New System.Drawing.Point(110, 119)
        Me.txttel.Name = "txttel"
        Me.txttel.Size = New System.Drawing.Size(250, 20)
        Me.txttel.TabIndex = 4
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Location = New System.Drawing.Point(12, 148)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Text = "E-Mail"
        '
        'txte_mail
        '
        Me.txte_mail.Location = New System.Drawing.Point(110, 145)
        Me.txte_mail.Name = "txte_mail"
        Me.txte_mail.Size = New System.Drawing.Size(250, 20)
        Me.txte_mail.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(200, 179)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(285, 179)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.btnAbbrechen.TabIndex = 7
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'frmFirmaAP
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(372, 214)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.txtnrfirmaap)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.txtvorname)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.txtfunktion)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.txttel)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.txte_mail)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirmaAP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ansprechpartner"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtnrfirmaap As System.Windows.Forms.TextBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents txtvorname As System.Windows.Forms.TextBox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents txtfunktion As System.Windows.Forms.TextBox
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents txttel As System.Windows.Forms.TextBox
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents txte_mail As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
End Class
