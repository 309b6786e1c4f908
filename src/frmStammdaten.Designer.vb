<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStammdaten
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbboxTabelle = New System.Windows.Forms.ComboBox()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnNeu = New System.Windows.Forms.Button()
        Me.C1Stammdaten = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbboxTabelle)
        Me.Panel1.Controls.Add(Me.btnSpeichern)
        Me.Panel1.Controls.Add(Me.btnNeu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(772, 36)
        Me.Panel1.TabIndex = 0
        '
        'cbboxTabelle
        '
        Me.cbboxTabelle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbboxTabelle.Items.AddRange(New Object() {"Anrede", "Titel", "Sprache", "Status", "Geschlecht", "Konto", "RGTyp", "Abrtyp", "ESTyp", "Ansatz", "Taxpunkt", "Rechtext"})
        Me.cbboxTabelle.Location = New System.Drawing.Point(8, 8)
        Me.cbboxTabelle.Name = "cbboxTabelle"
        Me.cbboxTabelle.Size = New System.Drawing.Size(200, 21)
        Me.cbboxTabelle.TabIndex = 0
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Location = New System.Drawing.Point(216, 7)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.btnSpeichern.TabIndex = 1
        Me.btnSpeichern.Text = "Speichern"
        '
        'btnNeu
        '
        Me.btnNeu.Location = New System.Drawing.Point(297, 7)
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(75, 23)
        Me.btnNeu.TabIndex = 2
        Me.btnNeu.Text = "Neu"
        '
        'C1Stammdaten
        '
        Me.C1Stammdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Stammdaten.Location = New System.Drawing.Point(0, 36)
        Me.C1Stammdaten.Name = "C1Stammdaten"
        Me.C1Stammdaten.Size = New System.Drawing.Size(772, 413)
        Me.C1Stammdaten.TabIndex = 1
        '
        'frmStammdaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 449)
        Me.Controls.Add(Me.C1Stammdaten)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmStammdaten"
        Me.Text = "Stammdaten"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbboxTabelle As System.Windows.Forms.ComboBox
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnNeu As System.Windows.Forms.Button
    Friend WithEvents C1Stammdaten As C1.Win.C1TrueDBGrid.C1TrueDBGrid
End Class
