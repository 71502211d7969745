Partial Class main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.recent1 = New System.Windows.Forms.ToolStripMenuItem
        Me.recent2 = New System.Windows.Forms.ToolStripMenuItem
        Me.recent3 = New System.Windows.Forms.ToolStripMenuItem
        Me.recent4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Toolbar2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JkgToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.HgToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator
        Me.JhyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KjuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator
        Me.KToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem5541 = New System.Windows.Forms.ToolStripMenuItem
        Me.OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.KToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.KkToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.KToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.k21ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemlk12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.KToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.KToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.JToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.JToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.JhToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.KjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HgToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.HjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JhToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.FghToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HgfToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.HhToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UyToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.UnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.HgfToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GfgToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GhToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.GhToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.JkjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IutyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator
        Me.HdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tx = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ty = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tarikhshamsi = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.M1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.M2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.M7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.HToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.GToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.KToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.DToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JhToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ErrorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.print = New System.Windows.Forms.PrintDialog
        Me.ttt1 = New System.Windows.Forms.TextBox
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.Tcode = New System.Windows.Forms.Timer(Me.components)
        Me.SaveCadFile1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolStripMenuItem3, Me.ToolStripMenuItem5, Me.ToolStripMenuItem21, Me.ToolStripMenuItem26, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem13, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(697, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem19, Me.ToolStripSeparator13, Me.ExitToolStripMenuItem})
        Me.FileMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(35, 20)
        Me.FileMenu.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        Me.SaveAsToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(149, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.PrintToolStripMenuItem.Visible = False
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        Me.PrintPreviewToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(149, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.recent1, Me.recent2, Me.recent3, Me.recent4})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem19.Text = "Recent Projects"
        '
        'recent1
        '
        Me.recent1.Name = "recent1"
        Me.recent1.Size = New System.Drawing.Size(80, 22)
        Me.recent1.Text = "1"
        '
        'recent2
        '
        Me.recent2.Name = "recent2"
        Me.recent2.Size = New System.Drawing.Size(152, 22)
        Me.recent2.Text = "2"
        '
        'recent3
        '
        Me.recent3.Name = "recent3"
        Me.recent3.Size = New System.Drawing.Size(152, 22)
        Me.recent3.Text = "3"
        '
        'recent4
        '
        Me.recent4.Name = "recent4"
        Me.recent4.Size = New System.Drawing.Size(152, 22)
        Me.recent4.Text = "4"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem})
        Me.EditMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(37, 20)
        Me.EditMenu.Text = "&Edit"
        Me.EditMenu.Visible = False
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(153, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(153, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.Toolbar2ToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(41, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Project Toolbar"
        '
        'Toolbar2ToolStripMenuItem
        '
        Me.Toolbar2ToolStripMenuItem.Checked = True
        Me.Toolbar2ToolStripMenuItem.CheckOnClick = True
        Me.Toolbar2ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Toolbar2ToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar2ToolStripMenuItem.Name = "Toolbar2ToolStripMenuItem"
        Me.Toolbar2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Toolbar2ToolStripMenuItem.Text = "&Drawing Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KToolStripMenuItem, Me.ToolStripMenuItem4, Me.LToolStripMenuItem, Me.JkgToolStripMenuItem})
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripMenuItem3.Text = "ترافیک"
        '
        'KToolStripMenuItem
        '
        Me.KToolStripMenuItem.Name = "KToolStripMenuItem"
        Me.KToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.KToolStripMenuItem.Text = "مطالعات ترافیکی"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(149, 6)
        '
        'LToolStripMenuItem
        '
        Me.LToolStripMenuItem.Name = "LToolStripMenuItem"
        Me.LToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LToolStripMenuItem.Text = "تعداد خطوط راه"
        '
        'JkgToolStripMenuItem
        '
        Me.JkgToolStripMenuItem.Name = "JkgToolStripMenuItem"
        Me.JkgToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.JkgToolStripMenuItem.Text = "ارزيابي راه موجود"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripMenuItem18, Me.ToolStripMenuItem11, Me.ToolStripSeparator20, Me.ToolStripMenuItem20, Me.ToolStripMenuItem29, Me.ToolStripMenuItem28, Me.ToolStripMenuItem7, Me.HgToolStripMenuItem1, Me.ToolStripMenuItem14, Me.JhyToolStripMenuItem, Me.KjuToolStripMenuItem})
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem5.Text = "پلان   "
        '
        'GToolStripMenuItem
        '
        Me.GToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GToolStripMenuItem.Name = "GToolStripMenuItem"
        Me.GToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.GToolStripMenuItem.Text = "شعاع حداقل قوس"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JToolStripMenuItem1, Me.JToolStripMenuItem2, Me.JToolStripMenuItem3, Me.JToolStripMenuItem4, Me.JToolStripMenuItem5})
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem18.Text = "محاسبه قوس های افقی"
        '
        'JToolStripMenuItem1
        '
        Me.JToolStripMenuItem1.Name = "JToolStripMenuItem1"
        Me.JToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.JToolStripMenuItem1.Text = "قوس ساده"
        '
        'JToolStripMenuItem2
        '
        Me.JToolStripMenuItem2.Name = "JToolStripMenuItem2"
        Me.JToolStripMenuItem2.Size = New System.Drawing.Size(199, 22)
        Me.JToolStripMenuItem2.Text = "قوس دو مرکزی"
        '
        'JToolStripMenuItem3
        '
        Me.JToolStripMenuItem3.Name = "JToolStripMenuItem3"
        Me.JToolStripMenuItem3.Size = New System.Drawing.Size(199, 22)
        Me.JToolStripMenuItem3.Text = "قوس سه مرکزی"
        '
        'JToolStripMenuItem4
        '
        Me.JToolStripMenuItem4.Name = "JToolStripMenuItem4"
        Me.JToolStripMenuItem4.Size = New System.Drawing.Size(199, 22)
        Me.JToolStripMenuItem4.Text = "قوس سرپانتین"
        '
        'JToolStripMenuItem5
        '
        Me.JToolStripMenuItem5.Name = "JToolStripMenuItem5"
        Me.JToolStripMenuItem5.Size = New System.Drawing.Size(199, 22)
        Me.JToolStripMenuItem5.Text = "قوس کلوتوئید-دایره-کلوتوئید"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem11.Text = "جهت قوس های افقی"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Image = CType(resources.GetObject("ToolStripMenuItem20.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem20.Text = "جدول قوس های افقی "
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem29.Text = "Insert Background"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem28.Text = "معرفی ترسیمی واریانت ها"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(216, 6)
        '
        'HgToolStripMenuItem1
        '
        Me.HgToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HgToolStripMenuItem1.Name = "HgToolStripMenuItem1"
        Me.HgToolStripMenuItem1.Size = New System.Drawing.Size(219, 22)
        Me.HgToolStripMenuItem1.Text = "حداقل طول سرشکن"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(216, 6)
        '
        'JhyToolStripMenuItem
        '
        Me.JhyToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JhyToolStripMenuItem.Name = "JhyToolStripMenuItem"
        Me.JhyToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.JhyToolStripMenuItem.Text = "تعریض راه"
        '
        'KjuToolStripMenuItem
        '
        Me.KjuToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KjuToolStripMenuItem.Name = "KjuToolStripMenuItem"
        Me.KjuToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.KjuToolStripMenuItem.Text = "مسافت پاکسازی"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KToolStripMenuItem2, Me.ToolStripMenuItem22, Me.KToolStripMenuItem3, Me.KToolStripMenuItem4, Me.ToolStripMenuItem27, Me.ToolStripMenuItem23, Me.ToolStripMenuItem5541, Me.HToolStripMenuItem, Me.ToolStripMenuItem24, Me.ToolStripMenuItem30, Me.FToolStripMenuItem, Me.FToolStripMenuItem1})
        Me.ToolStripMenuItem21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(82, 20)
        Me.ToolStripMenuItem21.Text = "عملیات خاکی"
        '
        'KToolStripMenuItem2
        '
        Me.KToolStripMenuItem2.Image = CType(resources.GetObject("KToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KToolStripMenuItem2.Name = "KToolStripMenuItem2"
        Me.KToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.KToolStripMenuItem2.Size = New System.Drawing.Size(194, 22)
        Me.KToolStripMenuItem2.Text = "پیکه تاژ"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(191, 6)
        '
        'KToolStripMenuItem3
        '
        Me.KToolStripMenuItem3.Image = CType(resources.GetObject("KToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.KToolStripMenuItem3.Name = "KToolStripMenuItem3"
        Me.KToolStripMenuItem3.Size = New System.Drawing.Size(194, 22)
        Me.KToolStripMenuItem3.Text = "ارتفاع زمین طبیعی"
        '
        'KToolStripMenuItem4
        '
        Me.KToolStripMenuItem4.Image = CType(resources.GetObject("KToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.KToolStripMenuItem4.Name = "KToolStripMenuItem4"
        Me.KToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.KToolStripMenuItem4.Size = New System.Drawing.Size(194, 22)
        Me.KToolStripMenuItem4.Text = "جدول خط پروژه"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem27.Text = "معرفی ترسیمی خط پروژه"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem5541
        '
        Me.ToolStripMenuItem5541.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OToolStripMenuItem, Me.OToolStripMenuItem1, Me.KToolStripMenuItem5, Me.KToolStripMenuItem6})
        Me.ToolStripMenuItem5541.Name = "ToolStripMenuItem5541"
        Me.ToolStripMenuItem5541.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem5541.Text = "معرفی تیپ"
        '
        'OToolStripMenuItem
        '
        Me.OToolStripMenuItem.Name = "OToolStripMenuItem"
        Me.OToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.OToolStripMenuItem.Text = "شکل مقطع"
        '
        'OToolStripMenuItem1
        '
        Me.OToolStripMenuItem1.Name = "OToolStripMenuItem1"
        Me.OToolStripMenuItem1.Size = New System.Drawing.Size(127, 6)
        '
        'KToolStripMenuItem5
        '
        Me.KToolStripMenuItem5.Name = "KToolStripMenuItem5"
        Me.KToolStripMenuItem5.Size = New System.Drawing.Size(130, 22)
        Me.KToolStripMenuItem5.Text = "برم"
        '
        'KToolStripMenuItem6
        '
        Me.KToolStripMenuItem6.Name = "KToolStripMenuItem6"
        Me.KToolStripMenuItem6.Size = New System.Drawing.Size(130, 22)
        Me.KToolStripMenuItem6.Text = "شیب خاکریز"
        '
        'HToolStripMenuItem
        '
        Me.HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KToolStripMenuItem7, Me.KkToolStripMenuItem, Me.KToolStripMenuItem8, Me.KToolStripMenuItem9, Me.KToolStripMenuItem10, Me.k21ToolStripMenuItem, Me.ToolStripMenuItem25, Me.ToolStripMenuItemlk12})
        Me.HToolStripMenuItem.Name = "HToolStripMenuItem"
        Me.HToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.HToolStripMenuItem.Text = "اختصاص تیپ"
        '
        'KToolStripMenuItem7
        '
        Me.KToolStripMenuItem7.Name = "KToolStripMenuItem7"
        Me.KToolStripMenuItem7.Size = New System.Drawing.Size(176, 22)
        Me.KToolStripMenuItem7.Text = "تیپ بندی شکل مقطع"
        '
        'KkToolStripMenuItem
        '
        Me.KkToolStripMenuItem.Name = "KkToolStripMenuItem"
        Me.KkToolStripMenuItem.Size = New System.Drawing.Size(173, 6)
        '
        'KToolStripMenuItem8
        '
        Me.KToolStripMenuItem8.Name = "KToolStripMenuItem8"
        Me.KToolStripMenuItem8.Size = New System.Drawing.Size(176, 22)
        Me.KToolStripMenuItem8.Text = "تیپ بندی برم"
        '
        'KToolStripMenuItem9
        '
        Me.KToolStripMenuItem9.Name = "KToolStripMenuItem9"
        Me.KToolStripMenuItem9.Size = New System.Drawing.Size(176, 22)
        Me.KToolStripMenuItem9.Text = "تیپ بندی شیب خاکریز"
        '
        'KToolStripMenuItem10
        '
        Me.KToolStripMenuItem10.Name = "KToolStripMenuItem10"
        Me.KToolStripMenuItem10.Size = New System.Drawing.Size(173, 6)
        '
        'k21ToolStripMenuItem
        '
        Me.k21ToolStripMenuItem.Name = "k21ToolStripMenuItem"
        Me.k21ToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.k21ToolStripMenuItem.Text = "روسازی"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(173, 6)
        '
        'ToolStripMenuItemlk12
        '
        Me.ToolStripMenuItemlk12.Image = CType(resources.GetObject("ToolStripMenuItemlk12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemlk12.Name = "ToolStripMenuItemlk12"
        Me.ToolStripMenuItemlk12.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemlk12.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuItemlk12.Text = "پل و تونل"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(191, 6)
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem30.Text = "Import Sections from file"
        '
        'FToolStripMenuItem
        '
        Me.FToolStripMenuItem.Image = CType(resources.GetObject("FToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FToolStripMenuItem.Name = "FToolStripMenuItem"
        Me.FToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.FToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FToolStripMenuItem.Text = "مقاطع عرضی"
        '
        'FToolStripMenuItem1
        '
        Me.FToolStripMenuItem1.Image = CType(resources.GetObject("FToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FToolStripMenuItem1.Name = "FToolStripMenuItem1"
        Me.FToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.FToolStripMenuItem1.Size = New System.Drawing.Size(194, 22)
        Me.FToolStripMenuItem1.Text = "حجم عملیات خاکی"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KToolStripMenuItem13, Me.ToolStripSeparator14, Me.KToolStripMenuItem14, Me.ToolStripSeparator15, Me.KToolStripMenuItem15})
        Me.ToolStripMenuItem26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItem26.Text = "نتایج "
        '
        'KToolStripMenuItem13
        '
        Me.KToolStripMenuItem13.Image = CType(resources.GetObject("KToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.KToolStripMenuItem13.Name = "KToolStripMenuItem13"
        Me.KToolStripMenuItem13.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.KToolStripMenuItem13.Size = New System.Drawing.Size(167, 22)
        Me.KToolStripMenuItem13.Text = "بررسی خطا"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(164, 6)
        '
        'KToolStripMenuItem14
        '
        Me.KToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JToolStripMenuItem6, Me.JToolStripMenuItem7})
        Me.KToolStripMenuItem14.Image = CType(resources.GetObject("KToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.KToolStripMenuItem14.Name = "KToolStripMenuItem14"
        Me.KToolStripMenuItem14.Size = New System.Drawing.Size(167, 22)
        Me.KToolStripMenuItem14.Text = "جداول"
        '
        'JToolStripMenuItem6
        '
        Me.JToolStripMenuItem6.Name = "JToolStripMenuItem6"
        Me.JToolStripMenuItem6.Size = New System.Drawing.Size(154, 22)
        Me.JToolStripMenuItem6.Text = "داده های ورودی"
        '
        'JToolStripMenuItem7
        '
        Me.JToolStripMenuItem7.Name = "JToolStripMenuItem7"
        Me.JToolStripMenuItem7.Size = New System.Drawing.Size(154, 22)
        Me.JToolStripMenuItem7.Text = "داده های خروجی"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(164, 6)
        '
        'KToolStripMenuItem15
        '
        Me.KToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JToolStripMenuItem8, Me.ToolStripSeparator16, Me.JToolStripMenuItem9, Me.JToolStripMenuItem10, Me.JToolStripMenuItem11, Me.ToolStripSeparator17, Me.JToolStripMenuItem12})
        Me.KToolStripMenuItem15.Name = "KToolStripMenuItem15"
        Me.KToolStripMenuItem15.Size = New System.Drawing.Size(167, 22)
        Me.KToolStripMenuItem15.Text = "ترسیم"
        '
        'JToolStripMenuItem8
        '
        Me.JToolStripMenuItem8.Name = "JToolStripMenuItem8"
        Me.JToolStripMenuItem8.Size = New System.Drawing.Size(149, 22)
        Me.JToolStripMenuItem8.Text = "قوس های افقی"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(146, 6)
        '
        'JToolStripMenuItem9
        '
        Me.JToolStripMenuItem9.Name = "JToolStripMenuItem9"
        Me.JToolStripMenuItem9.Size = New System.Drawing.Size(149, 22)
        Me.JToolStripMenuItem9.Text = "پروفیل طولی"
        '
        'JToolStripMenuItem10
        '
        Me.JToolStripMenuItem10.Name = "JToolStripMenuItem10"
        Me.JToolStripMenuItem10.Size = New System.Drawing.Size(149, 22)
        Me.JToolStripMenuItem10.Text = "خط پروژه"
        '
        'JToolStripMenuItem11
        '
        Me.JToolStripMenuItem11.Name = "JToolStripMenuItem11"
        Me.JToolStripMenuItem11.Size = New System.Drawing.Size(149, 22)
        Me.JToolStripMenuItem11.Text = "منحنی بروکنر"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(146, 6)
        '
        'JToolStripMenuItem12
        '
        Me.JToolStripMenuItem12.Name = "JToolStripMenuItem12"
        Me.JToolStripMenuItem12.Size = New System.Drawing.Size(149, 22)
        Me.JToolStripMenuItem12.Text = "مقاطع عرضی"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JhToolStripMenuItem})
        Me.ToolStripMenuItem8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripMenuItem8.Text = "قوس قائم"
        Me.ToolStripMenuItem8.Visible = False
        '
        'JhToolStripMenuItem
        '
        Me.JhToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JhToolStripMenuItem.Name = "JhToolStripMenuItem"
        Me.JhToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.JhToolStripMenuItem.Text = "محاسبه قوس قائم"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KjToolStripMenuItem, Me.HgToolStripMenuItem2, Me.ToolStripMenuItem10, Me.HjToolStripMenuItem, Me.JhToolStripMenuItem1, Me.FghToolStripMenuItem, Me.SfToolStripMenuItem, Me.HgfToolStripMenuItem, Me.HhToolStripMenuItem, Me.UyToolStripMenuItem, Me.UnToolStripMenuItem, Me.HkToolStripMenuItem, Me.ToolStripMenuItem12, Me.HgfToolStripMenuItem1})
        Me.ToolStripMenuItem9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(82, 20)
        Me.ToolStripMenuItem9.Text = "عملیات خاکی"
        Me.ToolStripMenuItem9.Visible = False
        '
        'KjToolStripMenuItem
        '
        Me.KjToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KjToolStripMenuItem.Name = "KjToolStripMenuItem"
        Me.KjToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.KjToolStripMenuItem.Text = "کل حجم عملیات خاکی"
        '
        'HgToolStripMenuItem2
        '
        Me.HgToolStripMenuItem2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HgToolStripMenuItem2.Name = "HgToolStripMenuItem2"
        Me.HgToolStripMenuItem2.Size = New System.Drawing.Size(207, 22)
        Me.HgToolStripMenuItem2.Text = "حجم خاک بین دو مقطع"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(204, 6)
        '
        'HjToolStripMenuItem
        '
        Me.HjToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HjToolStripMenuItem.Name = "HjToolStripMenuItem"
        Me.HjToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HjToolStripMenuItem.Text = "معرفی سطح راه"
        '
        'JhToolStripMenuItem1
        '
        Me.JhToolStripMenuItem1.Name = "JhToolStripMenuItem1"
        Me.JhToolStripMenuItem1.Size = New System.Drawing.Size(204, 6)
        '
        'FghToolStripMenuItem
        '
        Me.FghToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FghToolStripMenuItem.Name = "FghToolStripMenuItem"
        Me.FghToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.FghToolStripMenuItem.Text = "محاسبه سطح عملیات خاکی"
        '
        'SfToolStripMenuItem
        '
        Me.SfToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SfToolStripMenuItem.Name = "SfToolStripMenuItem"
        Me.SfToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.SfToolStripMenuItem.Text = "ترسیم مقطع عرضی"
        '
        'HgfToolStripMenuItem
        '
        Me.HgfToolStripMenuItem.Name = "HgfToolStripMenuItem"
        Me.HgfToolStripMenuItem.Size = New System.Drawing.Size(204, 6)
        '
        'HhToolStripMenuItem
        '
        Me.HhToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HhToolStripMenuItem.Name = "HhToolStripMenuItem"
        Me.HhToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HhToolStripMenuItem.Text = "ترسیم پروفیل طولی"
        '
        'UyToolStripMenuItem
        '
        Me.UyToolStripMenuItem.Name = "UyToolStripMenuItem"
        Me.UyToolStripMenuItem.Size = New System.Drawing.Size(204, 6)
        '
        'UnToolStripMenuItem
        '
        Me.UnToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnToolStripMenuItem.Name = "UnToolStripMenuItem"
        Me.UnToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.UnToolStripMenuItem.Text = "معرفی خط پروژه"
        '
        'HkToolStripMenuItem
        '
        Me.HkToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HkToolStripMenuItem.Name = "HkToolStripMenuItem"
        Me.HkToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HkToolStripMenuItem.Text = "ترسیم خط پروژه"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(204, 6)
        '
        'HgfToolStripMenuItem1
        '
        Me.HgfToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GfgToolStripMenuItem, Me.GhToolStripMenuItem1, Me.GhToolStripMenuItem2})
        Me.HgfToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HgfToolStripMenuItem1.Name = "HgfToolStripMenuItem1"
        Me.HgfToolStripMenuItem1.Size = New System.Drawing.Size(207, 22)
        Me.HgfToolStripMenuItem1.Text = "محاسبه حجم عملیات خاکی"
        '
        'GfgToolStripMenuItem
        '
        Me.GfgToolStripMenuItem.Name = "GfgToolStripMenuItem"
        Me.GfgToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.GfgToolStripMenuItem.Text = "کل حجم عملیات خاکی پروژه"
        '
        'GhToolStripMenuItem1
        '
        Me.GhToolStripMenuItem1.Name = "GhToolStripMenuItem1"
        Me.GhToolStripMenuItem1.Size = New System.Drawing.Size(200, 6)
        '
        'GhToolStripMenuItem2
        '
        Me.GhToolStripMenuItem2.Name = "GhToolStripMenuItem2"
        Me.GhToolStripMenuItem2.Size = New System.Drawing.Size(203, 22)
        Me.GhToolStripMenuItem2.Text = "ترسیم منحنی بروکنر"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JkjToolStripMenuItem, Me.ToolStripMenuItem15})
        Me.ToolStripMenuItem13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripMenuItem13.Text = "روسازی"
        '
        'JkjToolStripMenuItem
        '
        Me.JkjToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JkjToolStripMenuItem.Name = "JkjToolStripMenuItem"
        Me.JkjToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.JkjToolStripMenuItem.Text = "تئوری یک لایه"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem15.Text = "تئوری دو لایه"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.IutyToolStripMenuItem, Me.ToolStripMenuItem17, Me.HdToolStripMenuItem, Me.ToolStripMenuItem16, Me.LanguageToolStripMenuItem})
        Me.ToolsMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(46, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        Me.OptionsToolStripMenuItem.Visible = False
        '
        'IutyToolStripMenuItem
        '
        Me.IutyToolStripMenuItem.Image = CType(resources.GetObject("IutyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IutyToolStripMenuItem.Name = "IutyToolStripMenuItem"
        Me.IutyToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.IutyToolStripMenuItem.Text = "Calculator"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(149, 6)
        '
        'HdToolStripMenuItem
        '
        Me.HdToolStripMenuItem.Name = "HdToolStripMenuItem"
        Me.HdToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HdToolStripMenuItem.Text = "Notepad"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(149, 6)
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ToolStripSeparator1, Me.SdToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(109, 6)
        '
        'SdToolStripMenuItem
        '
        Me.SdToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SdToolStripMenuItem.Name = "SdToolStripMenuItem"
        Me.SdToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.SdToolStripMenuItem.Text = "فارسی"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(62, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        Me.NewWindowToolStripMenuItem.Visible = False
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        Me.ArrangeIconsToolStripMenuItem.Visible = False
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        Me.SearchToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(159, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel5, Me.tx, Me.ToolStripStatusLabel4, Me.ty, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.tarikhshamsi})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 431)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(697, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel.Text = "FendeBex"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel5.Text = "|"
        Me.ToolStripStatusLabel5.Visible = False
        '
        'tx
        '
        Me.tx.Name = "tx"
        Me.tx.Size = New System.Drawing.Size(20, 17)
        Me.tx.Text = "x="
        Me.tx.Visible = False
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        Me.ToolStripStatusLabel4.Visible = False
        '
        'ty
        '
        Me.ty.Name = "ty"
        Me.ty.Size = New System.Drawing.Size(21, 17)
        Me.ty.Text = "y="
        Me.ty.Visible = False
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        Me.ToolStripStatusLabel3.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(525, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "[Design by Alex Sample]"
        '
        'tarikhshamsi
        '
        Me.tarikhshamsi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tarikhshamsi.Name = "tarikhshamsi"
        Me.tarikhshamsi.Size = New System.Drawing.Size(111, 17)
        Me.tarikhshamsi.Text = "ToolStripStatusLabel1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.NewToolStripButton.Text = "New"
        Me.NewToolStripButton.Visible = False
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.OpenToolStripButton.Text = "Open Drawing"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.SaveToolStripButton.Text = "Save Drawing"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.PrintToolStripButton.Text = "Print Drawing"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.PrintPreviewToolStripButton.Text = "Print Preview"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(23, 6)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 20)
        Me.HelpToolStripButton.Text = "Help"
        Me.HelpToolStripButton.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton21, Me.ToolStripSeparator21, Me.ToolStripButton18, Me.ToolStripButton16, Me.ToolStripButton20, Me.ToolStripButton17, Me.ToolStripButton19, Me.ToolStripButton15, Me.ToolStripSeparator10, Me.PrintPreviewToolStripButton, Me.PrintToolStripButton, Me.ToolStripSeparator11, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(26, 407)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(23, 15)
        Me.ToolStripLabel1.Text = "      "
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.point1
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton4.Text = "Point"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.line2
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton5.Text = "Line"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton6.Text = "Properties"
        Me.ToolStripButton6.ToolTipText = "properties"
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton21.Text = "Distance"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(23, 6)
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = My.Resources.Resources.pan
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton18.Text = "Pan"
        Me.ToolStripButton18.ToolTipText = "Pan"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources.ext
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton16.Text = "Zoom Extents"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = My.Resources.Resources.win
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton20.Text = "Zoom Window"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = My.Resources.Resources.zoom_in
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton17.Text = "Zoom In"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.zoom_out
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton19.Text = "Zoom Out"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.pre
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton15.Text = "Zoom previous"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(23, 6)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(23, 6)
        Me.ToolStripSeparator11.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator9, Me.ToolStripSplitButton2, Me.ToolStripSeparator12, Me.ToolStripButton7, Me.ToolStripSplitButton1, Me.ToolStripButton12, Me.ToolStripSeparator18, Me.ToolStripButton11, Me.ToolStripButton14, Me.ToolStripButton13, Me.ToolStripButton10, Me.ToolStripButton22, Me.ToolStripSeparator19, Me.ToolStripButton8, Me.ToolStripButton9})
        Me.ToolStrip1.Location = New System.Drawing.Point(26, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(671, 25)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "New Project"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Open Project"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Save Project"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator9.Visible = False
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M1ToolStripMenuItem, Me.ToolStripMenuItem1, Me.M2ToolStripMenuItem, Me.M3ToolStripMenuItem, Me.M4ToolStripMenuItem, Me.M5ToolStripMenuItem, Me.M6ToolStripMenuItem, Me.ToolStripMenuItem2, Me.M7ToolStripMenuItem})
        Me.ToolStripSplitButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripSplitButton2.Text = "قوس افقی"
        Me.ToolStripSplitButton2.Visible = False
        '
        'M1ToolStripMenuItem
        '
        Me.M1ToolStripMenuItem.Name = "M1ToolStripMenuItem"
        Me.M1ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M1ToolStripMenuItem.Text = "شعاع حداقل قوس"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 6)
        '
        'M2ToolStripMenuItem
        '
        Me.M2ToolStripMenuItem.Name = "M2ToolStripMenuItem"
        Me.M2ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M2ToolStripMenuItem.Text = "قوس ساده "
        '
        'M3ToolStripMenuItem
        '
        Me.M3ToolStripMenuItem.Name = "M3ToolStripMenuItem"
        Me.M3ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M3ToolStripMenuItem.Text = "قوس دو مرکزی"
        '
        'M4ToolStripMenuItem
        '
        Me.M4ToolStripMenuItem.Name = "M4ToolStripMenuItem"
        Me.M4ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M4ToolStripMenuItem.Text = "قوس سه مرکزی"
        '
        'M5ToolStripMenuItem
        '
        Me.M5ToolStripMenuItem.Name = "M5ToolStripMenuItem"
        Me.M5ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M5ToolStripMenuItem.Text = "قوس سرپانتین"
        '
        'M6ToolStripMenuItem
        '
        Me.M6ToolStripMenuItem.Name = "M6ToolStripMenuItem"
        Me.M6ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M6ToolStripMenuItem.Text = "قوس کلوتوئید-دایری-کلوتوئید"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 6)
        '
        'M7ToolStripMenuItem
        '
        Me.M7ToolStripMenuItem.Name = "M7ToolStripMenuItem"
        Me.M7ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.M7ToolStripMenuItem.Text = " حداقل طول سرشکن "
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton7.Text = "عملیات خاکی"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HToolStripMenuItem1, Me.HToolStripMenuItem2, Me.HToolStripMenuItem3, Me.HToolStripMenuItem4, Me.HToolStripMenuItem5, Me.HToolStripMenuItem6, Me.DToolStripMenuItem, Me.KToolStripMenuItem1, Me.GfToolStripMenuItem, Me.ErrorsToolStripMenuItem})
        Me.ToolStripSplitButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Visible = False
        '
        'HToolStripMenuItem1
        '
        Me.HToolStripMenuItem1.Name = "HToolStripMenuItem1"
        Me.HToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem1.Text = "ایستگاه گذاری"
        '
        'HToolStripMenuItem2
        '
        Me.HToolStripMenuItem2.Name = "HToolStripMenuItem2"
        Me.HToolStripMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem2.Text = "ارتفاع زمین"
        '
        'HToolStripMenuItem3
        '
        Me.HToolStripMenuItem3.Name = "HToolStripMenuItem3"
        Me.HToolStripMenuItem3.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem3.Text = "خط پروژه"
        '
        'HToolStripMenuItem4
        '
        Me.HToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HToolStripMenuItem7, Me.HToolStripMenuItem8, Me.HToolStripMenuItem9, Me.GToolStripMenuItem1, Me.HToolStripMenuItem10, Me.GToolStripMenuItem3})
        Me.HToolStripMenuItem4.Name = "HToolStripMenuItem4"
        Me.HToolStripMenuItem4.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem4.Text = "تیپ راه"
        '
        'HToolStripMenuItem7
        '
        Me.HToolStripMenuItem7.Name = "HToolStripMenuItem7"
        Me.HToolStripMenuItem7.Size = New System.Drawing.Size(140, 22)
        Me.HToolStripMenuItem7.Text = "سطح جاده"
        '
        'HToolStripMenuItem8
        '
        Me.HToolStripMenuItem8.Name = "HToolStripMenuItem8"
        Me.HToolStripMenuItem8.Size = New System.Drawing.Size(140, 22)
        Me.HToolStripMenuItem8.Text = "برم"
        '
        'HToolStripMenuItem9
        '
        Me.HToolStripMenuItem9.Name = "HToolStripMenuItem9"
        Me.HToolStripMenuItem9.Size = New System.Drawing.Size(140, 22)
        Me.HToolStripMenuItem9.Text = "شیب  خاکریز"
        '
        'GToolStripMenuItem1
        '
        Me.GToolStripMenuItem1.Name = "GToolStripMenuItem1"
        Me.GToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.GToolStripMenuItem1.Text = "روسازی"
        '
        'HToolStripMenuItem10
        '
        Me.HToolStripMenuItem10.Name = "HToolStripMenuItem10"
        Me.HToolStripMenuItem10.Size = New System.Drawing.Size(140, 22)
        Me.HToolStripMenuItem10.Text = "تیپ بندی راه"
        '
        'GToolStripMenuItem3
        '
        Me.GToolStripMenuItem3.Name = "GToolStripMenuItem3"
        Me.GToolStripMenuItem3.Size = New System.Drawing.Size(140, 22)
        Me.GToolStripMenuItem3.Text = "پل و تونل"
        '
        'HToolStripMenuItem5
        '
        Me.HToolStripMenuItem5.Name = "HToolStripMenuItem5"
        Me.HToolStripMenuItem5.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem5.Text = "مقاطع عرضی"
        '
        'HToolStripMenuItem6
        '
        Me.HToolStripMenuItem6.Name = "HToolStripMenuItem6"
        Me.HToolStripMenuItem6.Size = New System.Drawing.Size(163, 22)
        Me.HToolStripMenuItem6.Text = "کل عملیات خاکی"
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DfToolStripMenuItem, Me.DToolStripMenuItem1, Me.GToolStripMenuItem2, Me.DToolStripMenuItem3})
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.DToolStripMenuItem.Text = "ترسیم"
        '
        'DfToolStripMenuItem
        '
        Me.DfToolStripMenuItem.Name = "DfToolStripMenuItem"
        Me.DfToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.DfToolStripMenuItem.Text = "پروفیل طولی"
        '
        'DToolStripMenuItem1
        '
        Me.DToolStripMenuItem1.Name = "DToolStripMenuItem1"
        Me.DToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.DToolStripMenuItem1.Text = "خط پروژه"
        '
        'GToolStripMenuItem2
        '
        Me.GToolStripMenuItem2.Name = "GToolStripMenuItem2"
        Me.GToolStripMenuItem2.Size = New System.Drawing.Size(142, 22)
        Me.GToolStripMenuItem2.Text = "منحنی بروکنر"
        '
        'DToolStripMenuItem3
        '
        Me.DToolStripMenuItem3.Name = "DToolStripMenuItem3"
        Me.DToolStripMenuItem3.Size = New System.Drawing.Size(142, 22)
        Me.DToolStripMenuItem3.Text = "مقاطع عرضی"
        '
        'KToolStripMenuItem1
        '
        Me.KToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HToolStripMenuItem11, Me.DToolStripMenuItem2})
        Me.KToolStripMenuItem1.Name = "KToolStripMenuItem1"
        Me.KToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.KToolStripMenuItem1.Text = "قوس افقی"
        '
        'HToolStripMenuItem11
        '
        Me.HToolStripMenuItem11.Name = "HToolStripMenuItem11"
        Me.HToolStripMenuItem11.Size = New System.Drawing.Size(191, 22)
        Me.HToolStripMenuItem11.Text = "معرفی قوس افقی"
        '
        'DToolStripMenuItem2
        '
        Me.DToolStripMenuItem2.Name = "DToolStripMenuItem2"
        Me.DToolStripMenuItem2.Size = New System.Drawing.Size(191, 22)
        Me.DToolStripMenuItem2.Text = "ترسیم قوس های افقی"
        '
        'GfToolStripMenuItem
        '
        Me.GfToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JToolStripMenuItem, Me.JhToolStripMenuItem2})
        Me.GfToolStripMenuItem.Name = "GfToolStripMenuItem"
        Me.GfToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.GfToolStripMenuItem.Text = "چاپ نتایج"
        '
        'JToolStripMenuItem
        '
        Me.JToolStripMenuItem.Name = "JToolStripMenuItem"
        Me.JToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.JToolStripMenuItem.Text = "داده های ورودی"
        '
        'JhToolStripMenuItem2
        '
        Me.JhToolStripMenuItem2.Name = "JhToolStripMenuItem2"
        Me.JhToolStripMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.JhToolStripMenuItem2.Text = "داده های خروجی"
        '
        'ErrorsToolStripMenuItem
        '
        Me.ErrorsToolStripMenuItem.Name = "ErrorsToolStripMenuItem"
        Me.ErrorsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ErrorsToolStripMenuItem.Text = "Error check"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "Horizontal Alignment"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "Station Maneger"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "Ground Elevation"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "Vpi"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "Sections"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton22.Text = "Total Volume"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "Error check"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "Tables"
        '
        'print
        '
        Me.print.UseEXDialog = True
        '
        'ttt1
        '
        Me.ttt1.Location = New System.Drawing.Point(666, 68)
        Me.ttt1.Name = "ttt1"
        Me.ttt1.Size = New System.Drawing.Size(0, 20)
        Me.ttt1.TabIndex = 12
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(150, 150)
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Aqua_Graphite
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(697, 453)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ttt1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "main"
        Me.Text = "FendeBex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
