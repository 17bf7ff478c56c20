Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UndoItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FullScreenItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveItem As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents VistaMenu1 As wyDay.Controls.VistaMenu
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents WordsLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Modifiedtext As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents SaveAsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Vs2010MenuStrip1 As QuickPad.Controls.Vs2010MenuStrip

    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents OpenMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents SaveAsMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenStartScreenMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PageMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PrintPreviewMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents UndoMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents CopyMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PasteMenu As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents toolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteMenu As System.Windows.Forms.ToolStripMenuItem

End Class
