Imports wyDay.Controls
Imports System.ComponentModel
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Friend Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim Vs2010MenuStripRenderer1 As QuickPad.Renderers.Vs2010MenuStripRenderer = New QuickPad.Renderers.Vs2010MenuStripRenderer()
        Dim Vs2010DefaultMenuStripColorTable1 As QuickPad.ColorTables.Vs2010DefaultMenuStripColorTable = New QuickPad.ColorTables.Vs2010DefaultMenuStripColorTable()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.WordsLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Modifiedtext = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.VistaMenu1 = New wyDay.Controls.VistaMenu(Me.components)
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewItem = New System.Windows.Forms.ToolStripButton()
        Me.SaveItem = New System.Windows.Forms.ToolStripSplitButton()
        Me.SaveAsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UndoItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutItem = New System.Windows.Forms.ToolStripButton()
        Me.CopyItem = New System.Windows.Forms.ToolStripButton()
        Me.PasteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FullScreenItem = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.Vs2010MenuStrip1 = New QuickPad.Controls.Vs2010MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewWindowMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenStartScreenMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeDateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordWrapMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadPastebin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReadOnlyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.StayAboveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.FullScreenMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SnipsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunAsScriptMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunAsQuickPadMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertCharacterMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchGoogleMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchCustomMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPadSettingsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DownloadMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TalvivexOnlineMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckforupdatesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.VistaMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Vs2010MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Untitled"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Text Documents (*.txt)|*.txt|All Files|*.*"
        Me.SaveFileDialog1.Title = "Save As..."
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Supported Files (*.ini;*.txt;*.qpf)|*.qpf;*.txt;*.ini|Text Documents (*.txt)|*.t" &
    "xt|QuickPad file (*.QPF)|*.qpf|INI file (*.ini)|*.ini|All Files|*.*"
        Me.OpenFileDialog1.Title = "Open..."
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 49)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(658, 291)
        Me.TextBox1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WordsLabel, Me.ToolStripStatusLabel1, Me.ToolStripSplitButton1, Me.Modifiedtext})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 340)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(658, 20)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'WordsLabel
        '
        Me.WordsLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.WordsLabel.Name = "WordsLabel"
        Me.WordsLabel.Size = New System.Drawing.Size(44, 15)
        Me.WordsLabel.Text = "Words:"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(13, 15)
        Me.ToolStripStatusLabel1.Text = "0"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.IsLink = True
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(0, 15)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Visible = False
        '
        'Modifiedtext
        '
        Me.Modifiedtext.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.Modifiedtext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Modifiedtext.Name = "Modifiedtext"
        Me.Modifiedtext.Size = New System.Drawing.Size(59, 15)
        Me.Modifiedtext.Text = "Modified"
        Me.Modifiedtext.Visible = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'VistaMenu1
        '
        Me.VistaMenu1.ContainerControl = Me
        Me.VistaMenu1.SetImage(Me.MenuItem13, My.Resources.Icons.SaveAs)
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.Text = "&Save As..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewItem, Me.SaveItem, Me.OpenItem, Me.ToolStripSeparator1, Me.PrintItem, Me.ToolStripSeparator2, Me.UndoItem, Me.ToolStripSeparator3, Me.CutItem, Me.CopyItem, Me.PasteItem, Me.ToolStripSeparator4, Me.FindItem, Me.ToolStripSeparator5, Me.FullScreenItem})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(658, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewItem
        '
        Me.NewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewItem.Image = My.Resources.Icons.NewDocument
        Me.NewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewItem.Name = "NewItem"
        Me.NewItem.Padding = New System.Windows.Forms.Padding(1)
        Me.NewItem.Size = New System.Drawing.Size(23, 22)
        Me.NewItem.Text = "New document (Ctrl+N)"
        '
        'SaveItem
        '
        Me.SaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveAsItem})
        Me.SaveItem.Image = My.Resources.Icons.SaveDocument
        Me.SaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.SaveItem.Name = "SaveItem"
        Me.SaveItem.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.SaveItem.Size = New System.Drawing.Size(34, 23)
        Me.SaveItem.Text = "Save document (Ctrl+S)"
        '
        'SaveAsItem
        '
        Me.SaveAsItem.Image = My.Resources.Icons.SaveAs
        Me.SaveAsItem.Name = "SaveAsItem"
        Me.SaveAsItem.Size = New System.Drawing.Size(123, 22)
        Me.SaveAsItem.Text = "Save As..."
        '
        'OpenItem
        '
        Me.OpenItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenItem.Image = My.Resources.Icons.OpenDocument
        Me.OpenItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenItem.Name = "OpenItem"
        Me.OpenItem.Padding = New System.Windows.Forms.Padding(1)
        Me.OpenItem.Size = New System.Drawing.Size(23, 22)
        Me.OpenItem.Text = "Open document (Ctrl+O)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintItem
        '
        Me.PrintItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintItem.Image = My.Resources.Icons.Print
        Me.PrintItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintItem.Name = "PrintItem"
        Me.PrintItem.Padding = New System.Windows.Forms.Padding(1)
        Me.PrintItem.Size = New System.Drawing.Size(23, 22)
        Me.PrintItem.Text = "Print document (Ctrl+P)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'UndoItem
        '
        Me.UndoItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UndoItem.Image = My.Resources.Icons.Undo
        Me.UndoItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoItem.Name = "UndoItem"
        Me.UndoItem.Padding = New System.Windows.Forms.Padding(1)
        Me.UndoItem.Size = New System.Drawing.Size(23, 22)
        Me.UndoItem.Text = "Undo (Ctrl+Z)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CutItem
        '
        Me.CutItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutItem.Image = My.Resources.Icons.Cut
        Me.CutItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutItem.Name = "CutItem"
        Me.CutItem.Padding = New System.Windows.Forms.Padding(1)
        Me.CutItem.Size = New System.Drawing.Size(23, 22)
        Me.CutItem.Text = "Cut (Ctrl+X)"
        '
        'CopyItem
        '
        Me.CopyItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyItem.Image = My.Resources.Icons.Copy
        Me.CopyItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyItem.Name = "CopyItem"
        Me.CopyItem.Padding = New System.Windows.Forms.Padding(1)
        Me.CopyItem.Size = New System.Drawing.Size(23, 22)
        Me.CopyItem.Text = "Copy (Ctrl+C)"
        '
        'PasteItem
        '
        Me.PasteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteItem.Image = My.Resources.Icons.Paste
        Me.PasteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteItem.Name = "PasteItem"
        Me.PasteItem.Padding = New System.Windows.Forms.Padding(1)
        Me.PasteItem.Size = New System.Drawing.Size(23, 22)
        Me.PasteItem.Text = "Paste (Ctrl+V)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'FindItem
        '
        Me.FindItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FindItem.Image = My.Resources.Icons.FindReplace
        Me.FindItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindItem.Name = "FindItem"
        Me.FindItem.Padding = New System.Windows.Forms.Padding(1)
        Me.FindItem.Size = New System.Drawing.Size(23, 22)
        Me.FindItem.Text = "Find (Ctrl+F)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'FullScreenItem
        '
        Me.FullScreenItem.CheckOnClick = True
        Me.FullScreenItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FullScreenItem.Image = My.Resources.Icons.FullScreenMax
        Me.FullScreenItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FullScreenItem.Name = "FullScreenItem"
        Me.FullScreenItem.Padding = New System.Windows.Forms.Padding(1)
        Me.FullScreenItem.Size = New System.Drawing.Size(23, 22)
        Me.FullScreenItem.Text = "Full screen (F11)"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13})
        '
        'Vs2010MenuStrip1
        '
        Me.Vs2010MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.FormatMenu, Me.UploadMenu, Me.ViewMenu, Me.SnipsMenu, Me.OptionsMenu, Me.HelpMenu})
        Me.Vs2010MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.Vs2010MenuStrip1.Name = "Vs2010MenuStrip1"
        Vs2010MenuStripRenderer1.ColorTable = Vs2010DefaultMenuStripColorTable1
        Vs2010MenuStripRenderer1.RoundedEdges = True
        Me.Vs2010MenuStrip1.Renderer = Vs2010MenuStripRenderer1
        Me.Vs2010MenuStrip1.Size = New System.Drawing.Size(658, 24)
        Me.Vs2010MenuStrip1.TabIndex = 4
        Me.Vs2010MenuStrip1.Text = "Vs2010MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenu, Me.OpenMenu, Me.toolStripSeparator, Me.SaveMenu, Me.SaveAsMenu, Me.toolStripSeparator6, Me.NewWindowMenu, Me.OpenStartScreenMenu, Me.ToolStripMenuItem9, Me.ExportMenu, Me.ToolStripMenuItem10, Me.PrintMenu, Me.PageMenu, Me.PrintPreviewMenu, Me.toolStripSeparator7, Me.ExitMenu})
        Me.FileMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewMenu
        '
        Me.NewMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.NewMenu.Image = My.Resources.Icons.NewDocument
        Me.NewMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewMenu.Name = "NewMenu"
        Me.NewMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewMenu.Size = New System.Drawing.Size(243, 22)
        Me.NewMenu.Text = "&New"
        '
        'OpenMenu
        '
        Me.OpenMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.OpenMenu.Image = My.Resources.Icons.OpenDocument
        Me.OpenMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenMenu.Name = "OpenMenu"
        Me.OpenMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenMenu.Size = New System.Drawing.Size(243, 22)
        Me.OpenMenu.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(240, 6)
        '
        'SaveMenu
        '
        Me.SaveMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SaveMenu.Image = My.Resources.Icons.SaveDocument
        Me.SaveMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveMenu.Name = "SaveMenu"
        Me.SaveMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveMenu.Size = New System.Drawing.Size(243, 22)
        Me.SaveMenu.Text = "&Save"
        '
        'SaveAsMenu
        '
        Me.SaveAsMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SaveAsMenu.Image = My.Resources.Icons.SaveAs
        Me.SaveAsMenu.Name = "SaveAsMenu"
        Me.SaveAsMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAsMenu.Size = New System.Drawing.Size(243, 22)
        Me.SaveAsMenu.Text = "Save &As"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(240, 6)
        '
        'NewWindowMenu
        '
        Me.NewWindowMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.NewWindowMenu.Image = My.Resources.Icons.NewWindow
        Me.NewWindowMenu.Name = "NewWindowMenu"
        Me.NewWindowMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.NewWindowMenu.Size = New System.Drawing.Size(243, 22)
        Me.NewWindowMenu.Text = "New &Window"
        '
        'OpenStartScreenMenu
        '
        Me.OpenStartScreenMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.OpenStartScreenMenu.Image = My.Resources.Icons.StartScreen
        Me.OpenStartScreenMenu.Name = "OpenStartScreenMenu"
        Me.OpenStartScreenMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.OpenStartScreenMenu.Size = New System.Drawing.Size(243, 22)
        Me.OpenStartScreenMenu.Text = "Open sta&rt screen..."
        Me.OpenStartScreenMenu.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(240, 6)
        '
        'ExportMenu
        '
        Me.ExportMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ExportMenu.Image = My.Resources.Icons.Export
        Me.ExportMenu.Name = "ExportMenu"
        Me.ExportMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExportMenu.Size = New System.Drawing.Size(243, 22)
        Me.ExportMenu.Text = "Export as &QuickPad file..."
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(240, 6)
        '
        'PrintMenu
        '
        Me.PrintMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.PrintMenu.Image = My.Resources.Icons.Print
        Me.PrintMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintMenu.Name = "PrintMenu"
        Me.PrintMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintMenu.Size = New System.Drawing.Size(243, 22)
        Me.PrintMenu.Text = "&Print"
        '
        'PageMenu
        '
        Me.PageMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.PageMenu.Image = My.Resources.Icons.PrintSetup
        Me.PageMenu.Name = "PageMenu"
        Me.PageMenu.Size = New System.Drawing.Size(243, 22)
        Me.PageMenu.Text = "Page Set&up"
        '
        'PrintPreviewMenu
        '
        Me.PrintPreviewMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.PrintPreviewMenu.Image = My.Resources.Icons.PrintPreview
        Me.PrintPreviewMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewMenu.Name = "PrintPreviewMenu"
        Me.PrintPreviewMenu.Size = New System.Drawing.Size(243, 22)
        Me.PrintPreviewMenu.Text = "Print Pre&view"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(240, 6)
        '
        'ExitMenu
        '
        Me.ExitMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ExitMenu.Image = My.Resources.Icons._Exit
        Me.ExitMenu.Name = "ExitMenu"
        Me.ExitMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitMenu.Size = New System.Drawing.Size(243, 22)
        Me.ExitMenu.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoMenu, Me.toolStripSeparator8, Me.CutMenu, Me.CopyMenu, Me.PasteMenu, Me.toolStripSeparator9, Me.DeleteMenu, Me.ToolStripMenuItem11, Me.FindMenu, Me.GoToMenu, Me.ToolStripMenuItem12, Me.SelectAllMenu, Me.TimeDateMenu})
        Me.EditMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'UndoMenu
        '
        Me.UndoMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.UndoMenu.Image = My.Resources.Icons.Undo
        Me.UndoMenu.Name = "UndoMenu"
        Me.UndoMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoMenu.Size = New System.Drawing.Size(192, 22)
        Me.UndoMenu.Text = "&Undo"
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(189, 6)
        '
        'CutMenu
        '
        Me.CutMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.CutMenu.Image = My.Resources.Icons.Cut
        Me.CutMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutMenu.Name = "CutMenu"
        Me.CutMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutMenu.Size = New System.Drawing.Size(192, 22)
        Me.CutMenu.Text = "Cu&t"
        '
        'CopyMenu
        '
        Me.CopyMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.CopyMenu.Image = My.Resources.Icons.Copy
        Me.CopyMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyMenu.Name = "CopyMenu"
        Me.CopyMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenu.Size = New System.Drawing.Size(192, 22)
        Me.CopyMenu.Text = "&Copy"
        '
        'PasteMenu
        '
        Me.PasteMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.PasteMenu.Image = My.Resources.Icons.Paste
        Me.PasteMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteMenu.Name = "PasteMenu"
        Me.PasteMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteMenu.Size = New System.Drawing.Size(192, 22)
        Me.PasteMenu.Text = "&Paste"
        '
        'toolStripSeparator9
        '
        Me.toolStripSeparator9.Name = "toolStripSeparator9"
        Me.toolStripSeparator9.Size = New System.Drawing.Size(189, 6)
        '
        'DeleteMenu
        '
        Me.DeleteMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.DeleteMenu.Image = My.Resources.Icons.Delete
        Me.DeleteMenu.Name = "DeleteMenu"
        Me.DeleteMenu.Size = New System.Drawing.Size(192, 22)
        Me.DeleteMenu.Text = "Delete"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(189, 6)
        '
        'FindMenu
        '
        Me.FindMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.FindMenu.Image = My.Resources.Icons.Search
        Me.FindMenu.Name = "FindMenu"
        Me.FindMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindMenu.Size = New System.Drawing.Size(192, 22)
        Me.FindMenu.Text = "&Find/Replace..."
        '
        'GoToMenu
        '
        Me.GoToMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.GoToMenu.Name = "GoToMenu"
        Me.GoToMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GoToMenu.Size = New System.Drawing.Size(192, 22)
        Me.GoToMenu.Text = "Go to..."
        Me.GoToMenu.Visible = False
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(189, 6)
        '
        'SelectAllMenu
        '
        Me.SelectAllMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SelectAllMenu.Image = My.Resources.Icons.SelectAll
        Me.SelectAllMenu.Name = "SelectAllMenu"
        Me.SelectAllMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllMenu.Size = New System.Drawing.Size(192, 22)
        Me.SelectAllMenu.Text = "Select &All"
        '
        'TimeDateMenu
        '
        Me.TimeDateMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.TimeDateMenu.Image = My.Resources.Icons.Calendar
        Me.TimeDateMenu.Name = "TimeDateMenu"
        Me.TimeDateMenu.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.TimeDateMenu.Size = New System.Drawing.Size(192, 22)
        Me.TimeDateMenu.Text = "&Time && Date"
        '
        'FormatMenu
        '
        Me.FormatMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WordWrapMenu, Me.FontMenu})
        Me.FormatMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.FormatMenu.Name = "FormatMenu"
        Me.FormatMenu.Size = New System.Drawing.Size(57, 20)
        Me.FormatMenu.Text = "&Format"
        '
        'WordWrapMenu
        '
        Me.WordWrapMenu.Checked = True
        Me.WordWrapMenu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WordWrapMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.WordWrapMenu.Name = "WordWrapMenu"
        Me.WordWrapMenu.Size = New System.Drawing.Size(134, 22)
        Me.WordWrapMenu.Text = "&Word Wrap"
        '
        'FontMenu
        '
        Me.FontMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.FontMenu.Image = My.Resources.Icons.Font
        Me.FontMenu.Name = "FontMenu"
        Me.FontMenu.Size = New System.Drawing.Size(134, 22)
        Me.FontMenu.Text = "&Font"
        '
        'UploadMenu
        '
        Me.UploadMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadPastebin})
        Me.UploadMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.UploadMenu.Name = "UploadMenu"
        Me.UploadMenu.Size = New System.Drawing.Size(57, 20)
        Me.UploadMenu.Text = "&Upload"
        '
        'UploadPastebin
        '
        Me.UploadPastebin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.UploadPastebin.Image = My.Resources.Icons.Upload
        Me.UploadPastebin.Name = "UploadPastebin"
        Me.UploadPastebin.Size = New System.Drawing.Size(174, 22)
        Me.UploadPastebin.Text = "Upload to &PasteBin"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBarMenu, Me.ToolStripMenuItem6, Me.ReadOnlyMenu, Me.ToolStripMenuItem5, Me.StayAboveAll, Me.ToolStripMenuItem7, Me.FullScreenMenu})
        Me.ViewMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'StatusBarMenu
        '
        Me.StatusBarMenu.Checked = True
        Me.StatusBarMenu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.StatusBarMenu.Name = "StatusBarMenu"
        Me.StatusBarMenu.Size = New System.Drawing.Size(155, 22)
        Me.StatusBarMenu.Text = "&Status bar"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(152, 6)
        '
        'ReadOnlyMenu
        '
        Me.ReadOnlyMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ReadOnlyMenu.Image = My.Resources.Icons._ReadOnly
        Me.ReadOnlyMenu.Name = "ReadOnlyMenu"
        Me.ReadOnlyMenu.Size = New System.Drawing.Size(155, 22)
        Me.ReadOnlyMenu.Text = "&Read only"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(152, 6)
        '
        'StayAboveAll
        '
        Me.StayAboveAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.StayAboveAll.Image = My.Resources.Icons.AboveAll
        Me.StayAboveAll.Name = "StayAboveAll"
        Me.StayAboveAll.Size = New System.Drawing.Size(155, 22)
        Me.StayAboveAll.Text = "&Stay above all"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(152, 6)
        '
        'FullScreenMenu
        '
        Me.FullScreenMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.FullScreenMenu.Image = My.Resources.Icons.FullScreenMax
        Me.FullScreenMenu.Name = "FullScreenMenu"
        Me.FullScreenMenu.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.FullScreenMenu.Size = New System.Drawing.Size(155, 22)
        Me.FullScreenMenu.Text = "&Full screen"
        '
        'SnipsMenu
        '
        Me.SnipsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunAsScriptMenu, Me.RunAsQuickPadMenu, Me.ToolStripMenuItem2, Me.InsertCharacterMenu, Me.ToolStripMenuItem4, Me.SearchGoogleMenu, Me.SearchCustomMenu, Me.ToolStripMenuItem13})
        Me.SnipsMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SnipsMenu.Name = "SnipsMenu"
        Me.SnipsMenu.Size = New System.Drawing.Size(47, 20)
        Me.SnipsMenu.Text = "&Snips"
        '
        'RunAsScriptMenu
        '
        Me.RunAsScriptMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.RunAsScriptMenu.Name = "RunAsScriptMenu"
        Me.RunAsScriptMenu.Size = New System.Drawing.Size(195, 22)
        Me.RunAsScriptMenu.Text = "&Run as script..."
        Me.RunAsScriptMenu.Visible = False
        '
        'RunAsQuickPadMenu
        '
        Me.RunAsQuickPadMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.RunAsQuickPadMenu.Name = "RunAsQuickPadMenu"
        Me.RunAsQuickPadMenu.Size = New System.Drawing.Size(195, 22)
        Me.RunAsQuickPadMenu.Text = "R&un as QuickPad script"
        Me.RunAsQuickPadMenu.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripMenuItem2.Visible = False
        '
        'InsertCharacterMenu
        '
        Me.InsertCharacterMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.InsertCharacterMenu.Image = My.Resources.Icons.InsertSymbol
        Me.InsertCharacterMenu.Name = "InsertCharacterMenu"
        Me.InsertCharacterMenu.Size = New System.Drawing.Size(195, 22)
        Me.InsertCharacterMenu.Text = "&Insert character"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(192, 6)
        '
        'SearchGoogleMenu
        '
        Me.SearchGoogleMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SearchGoogleMenu.Image = My.Resources.Icons.SearchGoogle
        Me.SearchGoogleMenu.Name = "SearchGoogleMenu"
        Me.SearchGoogleMenu.Size = New System.Drawing.Size(195, 22)
        Me.SearchGoogleMenu.Text = "&Search Google..."
        '
        'SearchCustomMenu
        '
        Me.SearchCustomMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.SearchCustomMenu.Image = My.Resources.Icons.SearchGoogle
        Me.SearchCustomMenu.Name = "SearchCustomMenu"
        Me.SearchCustomMenu.Size = New System.Drawing.Size(195, 22)
        Me.SearchCustomMenu.Text = "&Search Custom..."
        Me.SearchCustomMenu.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripMenuItem13.Visible = False
        '
        'OptionsMenu
        '
        Me.OptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickPadSettingsMenu, Me.ToolStripMenuItem3, Me.DownloadMenu})
        Me.OptionsMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.OptionsMenu.Name = "OptionsMenu"
        Me.OptionsMenu.Size = New System.Drawing.Size(61, 20)
        Me.OptionsMenu.Text = "&Options"
        '
        'QuickPadSettingsMenu
        '
        Me.QuickPadSettingsMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.QuickPadSettingsMenu.Image = My.Resources.Icons.Options
        Me.QuickPadSettingsMenu.Name = "QuickPadSettingsMenu"
        Me.QuickPadSettingsMenu.Size = New System.Drawing.Size(189, 22)
        Me.QuickPadSettingsMenu.Text = "&QuickPad Settings"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 6)
        '
        'DownloadMenu
        '
        Me.DownloadMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.DownloadMenu.Image = My.Resources.Icons.Download
        Me.DownloadMenu.Name = "DownloadMenu"
        Me.DownloadMenu.Size = New System.Drawing.Size(189, 22)
        Me.DownloadMenu.Text = "&Download language..."
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TalvivexOnlineMenu, Me.ToolStripMenuItem1, Me.AboutMenu, Me.toolStripSeparator10, Me.CheckforupdatesMenu})
        Me.HelpMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'TalvivexOnlineMenu
        '
        Me.TalvivexOnlineMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.TalvivexOnlineMenu.Image = My.Resources.Icons.TalvivexOnline
        Me.TalvivexOnlineMenu.Name = "TalvivexOnlineMenu"
        Me.TalvivexOnlineMenu.Size = New System.Drawing.Size(179, 22)
        Me.TalvivexOnlineMenu.Text = "&Talvivex online"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 6)
        '
        'AboutMenu
        '
        Me.AboutMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.AboutMenu.Image = My.Resources.Icons.About
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.AboutMenu.Size = New System.Drawing.Size(179, 22)
        Me.AboutMenu.Text = "&About..."
        '
        'toolStripSeparator10
        '
        Me.toolStripSeparator10.Name = "toolStripSeparator10"
        Me.toolStripSeparator10.Size = New System.Drawing.Size(176, 6)
        '
        'CheckforupdatesMenu
        '
        Me.CheckforupdatesMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.CheckforupdatesMenu.Image = My.Resources.Icons.CheckForUpdates
        Me.CheckforupdatesMenu.Name = "CheckforupdatesMenu"
        Me.CheckforupdatesMenu.Size = New System.Drawing.Size(179, 22)
        Me.CheckforupdatesMenu.Text = "&Check for updates..."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 360)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Vs2010MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Vs2010MenuStrip1
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuickPad"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.VistaMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Vs2010MenuStrip1.ResumeLayout(False)
        Me.Vs2010MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
