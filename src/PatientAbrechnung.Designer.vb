<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientAbrechnung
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRgtyp = New System.Windows.Forms.Label()
        Me.cbboxnrrgtyp = New DPM2016.MyCombobox()
        Me.lblRabatt = New System.Windows.Forms.Label()
        Me.txtrabatt = New Syncfusion.Windows.Forms.Tools.DoubleTextBox()
        Me.lblEstyp = New System.Windows.Forms.Label()
        Me.cbboxestyp = New DPM2016.MyCombobox()
        Me.SuspendLayout()
        '
        'lblRgtyp
        '
        Me.lblRgtyp.AutoSize = True
        Me.lblRgtyp.Location = New System.Drawing.Point(16, 19)
        Me.lblRgtyp.Name = "lblRgtyp"
        Me.lblRgtyp.Text = "Rechnungstyp"
        '
        'cbboxnrrgtyp
        '
        Me.cbboxnrrgtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxnrrgtyp.Location = New System.Drawing.Point(130, 16)
        Me.cbboxnrrgtyp.Name = "cbboxnrrgtyp"
        Me.cbboxnrrgtyp.Size = New System.Drawing.Size(250, 21)
        Me.cbboxnrrgtyp.TabIndex = 0
        '
        'lblRabatt
        '
        Me.lblRabatt.AutoSize = True
        Me.lblRabatt.Location = New System.Drawing.Point(16, 46)
        Me.lblRabatt.Name = "lblRabatt"
        Me.lblRabatt.Text = "Rabatt %"
        '
        'txtrabatt
        '
        Me.txtrabatt.Location = New System.Drawing.Point(130, 43)
        Me.txtrabatt.Name = "txtrabatt"
        Me.txtrabatt.Size = New System.Drawing.Size(80, 20)
        Me.txtrabatt.TabIndex = 1
        '
        'lblEstyp
        '
        Me.lblEstyp.AutoSize = True
        Me.lblEstyp.Location = New System.Drawing.Point(16, 72)
        Me.lblEstyp.Name = "lblEstyp"
        Me.lblEstyp.Text = "Einzahlungsschein"
        '
        'cbboxestyp
        '
        Me.cbboxestyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxestyp.Location = New System.Drawing.Point(130, 69)
        Me.cbboxestyp.Name = "cbboxestyp"
        Me.cbboxestyp.Size = New System.Drawing.Size(250, 21)
        Me.cbboxestyp.TabIndex = 2
        '
        'PatientAbrechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblRgtyp)
        Me.Controls.Add(Me.cbboxnrrgtyp)
        Me.Controls.Add(Me.lblRabatt)
        Me.Controls.Add(Me.txtrabatt)
        Me.Controls.Add(Me.lblEstyp)
        Me.Controls.Add(Me.cbboxestyp)
        Me.Name = "PatientAbrechnung"
        Me.Size = New System.Drawing.Size(600, 300)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRgtyp As System.Windows.Forms.Label
    Friend WithEvents cbboxnrrgtyp As DPM2016.MyCombobox
    Friend WithEvents lblRabatt As System.Windows.Forms.Label
    Friend WithEvents txtrabatt As Syncfusion.Windows.Forms.Tools.DoubleTextBox
    Friend WithEvents lblEstyp As System.Windows.Forms.Label
    Friend WithEvents cbboxestyp As DPM2016.MyCombobox
End Class
