<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class History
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(History))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ClearHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectedHistoryItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StarSelectedHistoryItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenSelectedHistoryItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetSelectedHistoryItemAsHomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AutoArrange = False
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 24)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1102, 624)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Title"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "URL"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearHistoryToolStripMenuItem, Me.ClearSelectedHistoryItemToolStripMenuItem, Me.StarSelectedHistoryItemToolStripMenuItem, Me.OpenSelectedHistoryItemToolStripMenuItem, Me.SetSelectedHistoryItemAsHomepageToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1102, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ClearHistoryToolStripMenuItem
        '
        Me.ClearHistoryToolStripMenuItem.Name = "ClearHistoryToolStripMenuItem"
        Me.ClearHistoryToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.ClearHistoryToolStripMenuItem.Text = "Clear History"
        '
        'ClearSelectedHistoryItemToolStripMenuItem
        '
        Me.ClearSelectedHistoryItemToolStripMenuItem.Name = "ClearSelectedHistoryItemToolStripMenuItem"
        Me.ClearSelectedHistoryItemToolStripMenuItem.Size = New System.Drawing.Size(161, 20)
        Me.ClearSelectedHistoryItemToolStripMenuItem.Text = "Clear Selected History Item"
        '
        'StarSelectedHistoryItemToolStripMenuItem
        '
        Me.StarSelectedHistoryItemToolStripMenuItem.Name = "StarSelectedHistoryItemToolStripMenuItem"
        Me.StarSelectedHistoryItemToolStripMenuItem.Size = New System.Drawing.Size(154, 20)
        Me.StarSelectedHistoryItemToolStripMenuItem.Text = "Star Selected History Item"
        '
        'OpenSelectedHistoryItemToolStripMenuItem
        '
        Me.OpenSelectedHistoryItemToolStripMenuItem.Name = "OpenSelectedHistoryItemToolStripMenuItem"
        Me.OpenSelectedHistoryItemToolStripMenuItem.Size = New System.Drawing.Size(163, 20)
        Me.OpenSelectedHistoryItemToolStripMenuItem.Text = "Open Selected History Item"
        '
        'SetSelectedHistoryItemAsHomepageToolStripMenuItem
        '
        Me.SetSelectedHistoryItemAsHomepageToolStripMenuItem.Name = "SetSelectedHistoryItemAsHomepageToolStripMenuItem"
        Me.SetSelectedHistoryItemAsHomepageToolStripMenuItem.Size = New System.Drawing.Size(226, 20)
        Me.SetSelectedHistoryItemAsHomepageToolStripMenuItem.Text = "Set Selected History Item as Homepage"
        '
        'History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1102, 648)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "History"
        Me.Text = "Browselorer History"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ClearHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSelectedHistoryItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarSelectedHistoryItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenSelectedHistoryItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetSelectedHistoryItemAsHomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
