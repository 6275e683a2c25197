<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScoreLabel = New System.Windows.Forms.Label()
        Me.AddLabel = New System.Windows.Forms.Label()
        Me.BestLabel = New System.Windows.Forms.Label()
        Me.OverLabel = New System.Windows.Forms.Label()
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.UndoToolStripMenuItem})
        Me.NewGameToolStripMenuItem.Text = "&New Game"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        Me.ScoreLabel.Location = New System.Drawing.Point(12, 32)
        Me.ScoreLabel.AutoSize = True
        Me.AddLabel.Location = New System.Drawing.Point(100, 32)
        Me.AddLabel.AutoSize = True
        Me.BestLabel.Location = New System.Drawing.Point(160, 32)
        Me.BestLabel.AutoSize = True
        Me.OverLabel.Location = New System.Drawing.Point(280, 32)
        Me.OverLabel.AutoSize = True
        Me.OverLabel.ForeColor = System.Drawing.Color.Red
        Me.OverLabel.Text = "Game over"
        Me.ClientSize = New System.Drawing.Size(384, 432)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ScoreLabel, Me.AddLabel, Me.BestLabel, Me.OverLabel, Me.MenuStrip1})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Text = "Clone2048"
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScoreLabel As System.Windows.Forms.Label
    Friend WithEvents AddLabel As System.Windows.Forms.Label
    Friend WithEvents BestLabel As System.Windows.Forms.Label
    Friend WithEvents OverLabel As System.Windows.Forms.Label
End Class
