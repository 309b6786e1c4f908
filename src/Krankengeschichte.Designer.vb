<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Krankengeschichte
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Krankengeschichte))
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.pnlKG = New System.Windows.Forms.Panel()
    Me.C1KG = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
    Me.pnlKG.SuspendLayout()
    CType(Me.C1KG, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(960, 25)
    Me.ToolStrip1.TabIndex = 0
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'pnlKG
    '
    Me.pnlKG.Controls.Add(Me.C1KG)
    Me.pnlKG.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlKG.Location = New System.Drawing.Point(0, 25)
    Me.pnlKG.Name = "pnlKG"
    Me.pnlKG.Size = New System.Drawing.Size(960, 574)
    Me.pnlKG.TabIndex = 1
    '
    'C1KG
    '
    Me.C1KG.AlternatingRows = True
    Me.C1KG.Dock = System.Windows.Forms.DockStyle.Fill
    Me.C1KG.FilterBar = True
    Me.C1KG.GroupByCaption = "Drag a column header here to group by that column"
    Me.C1KG.Images.Add(CType(resources.GetObject("C1KG.Images"), System.Drawing.Image))
    Me.C1KG.Location = New System.Drawing.Point(0, 0)
    Me.C1KG.Name = "C1KG"
    Me.C1KG.PreviewInfo.Location = New System.Drawing.Point(0, 0)
    Me.C1KG.PreviewInfo.Size = New System.Drawing.Size(0, 0)
    Me.C1KG.PreviewInfo.ZoomFactor = 75.0R
    Me.C1KG.PrintInfo.PageSettings = CType(resources.GetObject("C1Leistungen.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
    Me.C1KG.Size = New System.Drawing.Size(960, 574)
    Me.C1KG.TabIndex = 3
    Me.C1KG.Text = "C1TrueDBGrid1"
    Me.C1KG.PropBag = resources.GetString("C1KG.PropBag")
    '
    'Krankengeschichte
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.pnlKG)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Name = "Krankengeschichte"
    Me.Size = New System.Drawing.Size(960, 599)
    Me.pnlKG.ResumeLayout(False)
    CType(Me.C1KG, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents pnlKG As System.Windows.Forms.Panel
  Friend WithEvents C1KG As C1.Win.C1TrueDBGrid.C1TrueDBGrid
End Class
