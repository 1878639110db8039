Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.comFont = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.comFontSize = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFontColor = New System.Windows.Forms.ToolStripButton()
        Me.btnHighLight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHTML = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LoadLocalFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRename = New System.Windows.Forms.ToolStripButton()
        Me.btnCloneTab = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCloseTab = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCut = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnPaste = New System.Windows.Forms.ToolStripButton()
        Me.btnSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnRedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAppendText = New System.Windows.Forms.ToolStripButton()
        Me.btnFindReplace = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLeftAlign = New System.Windows.Forms.ToolStripButton()
        Me.btnCenterAlign = New System.Windows.Forms.ToolStripButton()
        Me.btnRightAlign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBullets = New System.Windows.Forms.ToolStripButton()
        Me.btnIndent = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBold = New System.Windows.Forms.ToolStripButton()
        Me.btnItalics = New System.Windows.Forms.ToolStripButton()
        Me.btnUnderline = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateAndTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppendToDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControlAlignmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopdefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectedTabOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableWordWrapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeWindowColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetWindowColourToDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeTextColourwindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeTextfieldBackgroundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.RestartTheProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GettingStartedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutJunkPadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.IconLegendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.GettingStartedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.AssociateWithDILDFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HidePanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTab = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTabs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTabLimit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCharCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblWords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tabimg = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgColour = New System.Windows.Forms.ColorDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.cmsMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateAndTimeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppendTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblpath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlTop.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.cmsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ToolStrip2)
        Me.pnlTop.Controls.Add(Me.ToolStrip1)
        Me.pnlTop.Controls.Add(Me.MenuStrip1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(784, 74)
        Me.pnlTop.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AllowItemReorder = True
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.comFont, Me.ToolStripSeparator6, Me.comFontSize, Me.ToolStripSeparator7, Me.btnFontColor, Me.btnHighLight, Me.ToolStripSeparator21, Me.btnHTML, Me.ToolStripSeparator14})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 5
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'comFont
        '
        Me.comFont.BackColor = System.Drawing.SystemColors.Window
        Me.comFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFont.DropDownWidth = 170
        Me.comFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.comFont.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.comFont.Name = "comFont"
        Me.comFont.Size = New System.Drawing.Size(170, 25)
        Me.comFont.ToolTipText = "Select from all of the fonts installed on your computer."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'comFontSize
        '
        Me.comFontSize.AutoSize = False
        Me.comFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comFontSize.DropDownWidth = 30
        Me.comFontSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.comFontSize.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "14", "16", "18", "20", "24", "28", "36", "48", "72", "84", "96", "108", "121", "144", "200"})
        Me.comFontSize.MaxDropDownItems = 30
        Me.comFontSize.Name = "comFontSize"
        Me.comFontSize.Size = New System.Drawing.Size(50, 23)
        Me.comFontSize.ToolTipText = "Set your font size here. Right-click to specify a custom value."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnFontColor
        '
        Me.btnFontColor.Image = CType(resources.GetObject("btnFontColor.Image"), System.Drawing.Image)
        Me.btnFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFontColor.Name = "btnFontColor"
        Me.btnFontColor.Size = New System.Drawing.Size(90, 22)
        Me.btnFontColor.Text = "Font Colour"
        Me.btnFontColor.ToolTipText = "Change the selected font colour."
        '
        'btnHighLight
        '
        Me.btnHighLight.Image = CType(resources.GetObject("btnHighLight.Image"), System.Drawing.Image)
        Me.btnHighLight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHighLight.Name = "btnHighLight"
        Me.btnHighLight.Size = New System.Drawing.Size(102, 22)
        Me.btnHighLight.Text = "Highlight Text"
        Me.btnHighLight.ToolTipText = "Highlight the selected text. Right click - Highlight the whole window except selec" &
    "ted text."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'btnHTML
        '
        Me.btnHTML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadLocalFileToolStripMenuItem, Me.PreviewFileToolStripMenuItem1})
        Me.btnHTML.Image = CType(resources.GetObject("btnHTML.Image"), System.Drawing.Image)
        Me.btnHTML.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHTML.Name = "btnHTML"
        Me.btnHTML.Size = New System.Drawing.Size(69, 22)
        Me.btnHTML.Text = "HTML"
        '
        'LoadLocalFileToolStripMenuItem
        '
        Me.LoadLocalFileToolStripMenuItem.Image = CType(resources.GetObject("LoadLocalFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadLocalFileToolStripMenuItem.Name = "LoadLocalFileToolStripMenuItem"
        Me.LoadLocalFileToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LoadLocalFileToolStripMenuItem.Text = "Load local file"
        '
        'PreviewFileToolStripMenuItem1
        '
        Me.PreviewFileToolStripMenuItem1.Image = CType(resources.GetObject("PreviewFileToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PreviewFileToolStripMenuItem1.Name = "PreviewFileToolStripMenuItem1"
        Me.PreviewFileToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.PreviewFileToolStripMenuItem1.Text = "Preview File"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator3, Me.btnRename, Me.btnCloneTab, Me.ToolStripSeparator1, Me.btnCloseTab, Me.ToolStripSeparator2, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.btnSelectAll, Me.ToolStripSeparator5, Me.btnUndo, Me.btnRedo, Me.ToolStripSeparator4, Me.btnAppendText, Me.btnFindReplace, Me.ToolStripSeparator16, Me.btnLeftAlign, Me.btnCenterAlign, Me.btnRightAlign, Me.ToolStripSeparator22, Me.btnBullets, Me.btnIndent, Me.ToolStripSeparator19, Me.btnBold, Me.btnItalics, Me.btnUnderline, Me.ToolStripSeparator18})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 49)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.ToolTipText = "New empty tab"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRename
        '
        Me.btnRename.Image = CType(resources.GetObject("btnRename.Image"), System.Drawing.Image)
        Me.btnRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(23, 22)
        Me.btnRename.ToolTipText = "Access the QuickTabs menu"
        '
        'btnCloneTab
        '
        Me.btnCloneTab.Image = CType(resources.GetObject("btnCloneTab.Image"), System.Drawing.Image)
        Me.btnCloneTab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloneTab.Name = "btnCloneTab"
        Me.btnCloneTab.Size = New System.Drawing.Size(23, 22)
        Me.btnCloneTab.ToolTipText = "Duplicate the selected tab (text only)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnCloseTab
        '
        Me.btnCloseTab.Image = CType(resources.GetObject("btnCloseTab.Image"), System.Drawing.Image)
        Me.btnCloseTab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseTab.Name = "btnCloseTab"
        Me.btnCloseTab.Size = New System.Drawing.Size(23, 22)
        Me.btnCloseTab.ToolTipText = "Close the selected tab. Be sure to save your changes!"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCut
        '
        Me.btnCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(23, 22)
        Me.btnCut.Text = "Cut"
        Me.btnCut.ToolTipText = "Cuts contents from the tab."
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(23, 22)
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.ToolTipText = "Copies content in the tab."
        '
        'btnPaste
        '
        Me.btnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(23, 22)
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.ToolTipText = "Pastes content into the tab."
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Image = CType(resources.GetObject("btnSelectAll.Image"), System.Drawing.Image)
        Me.btnSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(23, 22)
        Me.btnSelectAll.ToolTipText = "Selects all text in the tab."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnUndo
        '
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(23, 22)
        Me.btnUndo.ToolTipText = "Undoes the last action"
        '
        'btnRedo
        '
        Me.btnRedo.Image = CType(resources.GetObject("btnRedo.Image"), System.Drawing.Image)
        Me.btnRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Size = New System.Drawing.Size(23, 22)
        Me.btnRedo.ToolTipText = "Redo the last action"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnAppendText
        '
        Me.btnAppendText.Image = CType(resources.GetObject("btnAppendText.Image"), System.Drawing.Image)
        Me.btnAppendText.Name = "btnAppendText"
        Me.btnAppendText.Size = New System.Drawing.Size(23, 22)
        Me.btnAppendText.ToolTipText = "Appends text from a file to your project."
        '
        'btnFindReplace
        '
        Me.btnFindReplace.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFindReplace.Image = CType(resources.GetObject("btnFindReplace.Image"), System.Drawing.Image)
        Me.btnFindReplace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFindReplace.Name = "btnFindReplace"
        Me.btnFindReplace.Size = New System.Drawing.Size(23, 22)
        Me.btnFindReplace.ToolTipText = "Find and replace text in the document."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'btnLeftAlign
        '
        Me.btnLeftAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLeftAlign.Image = CType(resources.GetObject("btnLeftAlign.Image"), System.Drawing.Image)
        Me.btnLeftAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLeftAlign.Name = "btnLeftAlign"
        Me.btnLeftAlign.Size = New System.Drawing.Size(23, 22)
        Me.btnLeftAlign.Text = "ToolStripButton1"
        Me.btnLeftAlign.ToolTipText = "Align text to the left in your tab."
        '
        'btnCenterAlign
        '
        Me.btnCenterAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCenterAlign.Image = CType(resources.GetObject("btnCenterAlign.Image"), System.Drawing.Image)
        Me.btnCenterAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCenterAlign.Name = "btnCenterAlign"
        Me.btnCenterAlign.Size = New System.Drawing.Size(23, 22)
        Me.btnCenterAlign.Text = "ToolStripButton1"
        Me.btnCenterAlign.ToolTipText = "Align text to the centre in your tab."
        '
        'btnRightAlign
        '
        Me.btnRightAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRightAlign.Image = CType(resources.GetObject("btnRightAlign.Image"), System.Drawing.Image)
        Me.btnRightAlign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRightAlign.Name = "btnRightAlign"
        Me.btnRightAlign.Size = New System.Drawing.Size(23, 22)
        Me.btnRightAlign.Text = "ToolStripButton1"
        Me.btnRightAlign.ToolTipText = "Align text to the right in your tab."
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'btnBullets
        '
        Me.btnBullets.CheckOnClick = True
        Me.btnBullets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBullets.Image = CType(resources.GetObject("btnBullets.Image"), System.Drawing.Image)
        Me.btnBullets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBullets.Name = "btnBullets"
        Me.btnBullets.Size = New System.Drawing.Size(23, 22)
        Me.btnBullets.Text = "ToolStripButton1"
        Me.btnBullets.ToolTipText = "Adds or removes bullet points to your tab."
        '
        'btnIndent
        '
        Me.btnIndent.CheckOnClick = True
        Me.btnIndent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnIndent.Image = CType(resources.GetObject("btnIndent.Image"), System.Drawing.Image)
        Me.btnIndent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnIndent.Name = "btnIndent"
        Me.btnIndent.Size = New System.Drawing.Size(23, 22)
        Me.btnIndent.Text = "ToolStripButton1"
        Me.btnIndent.ToolTipText = "Adds or removes bullet points to your tab."
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'btnBold
        '
        Me.btnBold.CheckOnClick = True
        Me.btnBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBold.Image = CType(resources.GetObject("btnBold.Image"), System.Drawing.Image)
        Me.btnBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Size = New System.Drawing.Size(23, 22)
        Me.btnBold.Text = "ToolStripButton1"
        Me.btnBold.ToolTipText = "Make your selected text bold."
        '
        'btnItalics
        '
        Me.btnItalics.CheckOnClick = True
        Me.btnItalics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnItalics.Image = CType(resources.GetObject("btnItalics.Image"), System.Drawing.Image)
        Me.btnItalics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnItalics.Name = "btnItalics"
        Me.btnItalics.Size = New System.Drawing.Size(23, 22)
        Me.btnItalics.Text = "ToolStripButton1"
        Me.btnItalics.ToolTipText = "Make your selected text italic."
        '
        'btnUnderline
        '
        Me.btnUnderline.CheckOnClick = True
        Me.btnUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUnderline.Image = CType(resources.GetObject("btnUnderline.Image"), System.Drawing.Image)
        Me.btnUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUnderline.Name = "btnUnderline"
        Me.btnUnderline.Size = New System.Drawing.Size(23, 22)
        Me.btnUnderline.Text = "ToolStripButton1"
        Me.btnUnderline.ToolTipText = "Make your selected text italic."
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.tsmInsert, Me.ToolStripMenuItem1, Me.MoreToolStripMenuItem, Me.GettingStartedToolStripMenuItem, Me.HidePanelToolStripMenuItem, Me.ShowPanelToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.ToolStripSeparator11, Me.OpenToolStripMenuItem, Me.ToolStripSeparator12, Me.SaveToolStripMenuItem, Me.btnSaveAs, Me.ToolStripSeparator13, Me.PrintToolStripMenuItem, Me.ToolStripSeparator17, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = CType(resources.GetObject("FileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(111, 6)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(111, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Image = CType(resources.GetObject("btnSaveAs.Image"), System.Drawing.Image)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(114, 22)
        Me.btnSaveAs.Text = "Save As"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(111, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.PrintToolStripMenuItem.ToolTipText = "Takes you to the print window where you can inspect your document before you print" &
    "."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(111, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'tsmInsert
        '
        Me.tsmInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageToolStripMenuItem, Me.DateAndTimeToolStripMenuItem, Me.AppendToDocumentToolStripMenuItem})
        Me.tsmInsert.Image = CType(resources.GetObject("tsmInsert.Image"), System.Drawing.Image)
        Me.tsmInsert.Name = "tsmInsert"
        Me.tsmInsert.Size = New System.Drawing.Size(64, 20)
        Me.tsmInsert.Text = "Insert"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.Image = CType(resources.GetObject("ImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ImageToolStripMenuItem.Text = "Image"
        '
        'DateAndTimeToolStripMenuItem
        '
        Me.DateAndTimeToolStripMenuItem.Image = CType(resources.GetObject("DateAndTimeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DateAndTimeToolStripMenuItem.Name = "DateAndTimeToolStripMenuItem"
        Me.DateAndTimeToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.DateAndTimeToolStripMenuItem.Text = "Date and time"
        '
        'AppendToDocumentToolStripMenuItem
        '
        Me.AppendToDocumentToolStripMenuItem.Image = CType(resources.GetObject("AppendToDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AppendToDocumentToolStripMenuItem.Name = "AppendToDocumentToolStripMenuItem"
        Me.AppendToDocumentToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AppendToDocumentToolStripMenuItem.Text = "Append to document"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabControlAlignmentToolStripMenuItem, Me.ToolStripSeparator15, Me.SelectedTabOptionsToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(63, 20)
        Me.ToolStripMenuItem1.Text = "More"
        '
        'TabControlAlignmentToolStripMenuItem
        '
        Me.TabControlAlignmentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopdefaultToolStripMenuItem, Me.LeftToolStripMenuItem, Me.RightToolStripMenuItem, Me.BottomToolStripMenuItem})
        Me.TabControlAlignmentToolStripMenuItem.Image = CType(resources.GetObject("TabControlAlignmentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TabControlAlignmentToolStripMenuItem.Name = "TabControlAlignmentToolStripMenuItem"
        Me.TabControlAlignmentToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.TabControlAlignmentToolStripMenuItem.Text = "Tab Control Alignment"
        '
        'TopdefaultToolStripMenuItem
        '
        Me.TopdefaultToolStripMenuItem.Enabled = False
        Me.TopdefaultToolStripMenuItem.Image = CType(resources.GetObject("TopdefaultToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TopdefaultToolStripMenuItem.Name = "TopdefaultToolStripMenuItem"
        Me.TopdefaultToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.TopdefaultToolStripMenuItem.Text = "Top (default)"
        '
        'LeftToolStripMenuItem
        '
        Me.LeftToolStripMenuItem.Image = CType(resources.GetObject("LeftToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeftToolStripMenuItem.Name = "LeftToolStripMenuItem"
        Me.LeftToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.LeftToolStripMenuItem.Text = "Left"
        '
        'RightToolStripMenuItem
        '
        Me.RightToolStripMenuItem.Image = CType(resources.GetObject("RightToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RightToolStripMenuItem.Name = "RightToolStripMenuItem"
        Me.RightToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.RightToolStripMenuItem.Text = "Right"
        '
        'BottomToolStripMenuItem
        '
        Me.BottomToolStripMenuItem.Image = CType(resources.GetObject("BottomToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BottomToolStripMenuItem.Name = "BottomToolStripMenuItem"
        Me.BottomToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.BottomToolStripMenuItem.Text = "Bottom"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(193, 6)
        '
        'SelectedTabOptionsToolStripMenuItem
        '
        Me.SelectedTabOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisableWordWrapToolStripMenuItem})
        Me.SelectedTabOptionsToolStripMenuItem.Image = CType(resources.GetObject("SelectedTabOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectedTabOptionsToolStripMenuItem.Name = "SelectedTabOptionsToolStripMenuItem"
        Me.SelectedTabOptionsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.SelectedTabOptionsToolStripMenuItem.Text = "Selected Tab Options"
        '
        'DisableWordWrapToolStripMenuItem
        '
        Me.DisableWordWrapToolStripMenuItem.Image = CType(resources.GetObject("DisableWordWrapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DisableWordWrapToolStripMenuItem.Name = "DisableWordWrapToolStripMenuItem"
        Me.DisableWordWrapToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DisableWordWrapToolStripMenuItem.Text = "Disable WordWrap"
        '
        'MoreToolStripMenuItem
        '
        Me.MoreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeWindowColourToolStripMenuItem, Me.ResetWindowColourToDefaultToolStripMenuItem, Me.ToolStripSeparator9, Me.ChangeTextColourwindowToolStripMenuItem, Me.ToolStripSeparator10, Me.ChangeTextfieldBackgroundToolStripMenuItem, Me.ToolStripSeparator8, Me.RestartTheProgramToolStripMenuItem})
        Me.MoreToolStripMenuItem.Image = CType(resources.GetObject("MoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoreToolStripMenuItem.Name = "MoreToolStripMenuItem"
        Me.MoreToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.MoreToolStripMenuItem.Text = "Fun"
        '
        'ChangeWindowColourToolStripMenuItem
        '
        Me.ChangeWindowColourToolStripMenuItem.Name = "ChangeWindowColourToolStripMenuItem"
        Me.ChangeWindowColourToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ChangeWindowColourToolStripMenuItem.Text = "Change Window Colour"
        '
        'ResetWindowColourToDefaultToolStripMenuItem
        '
        Me.ResetWindowColourToDefaultToolStripMenuItem.Name = "ResetWindowColourToDefaultToolStripMenuItem"
        Me.ResetWindowColourToDefaultToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ResetWindowColourToDefaultToolStripMenuItem.Text = "Reset Window Colour to default"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(239, 6)
        '
        'ChangeTextColourwindowToolStripMenuItem
        '
        Me.ChangeTextColourwindowToolStripMenuItem.Name = "ChangeTextColourwindowToolStripMenuItem"
        Me.ChangeTextColourwindowToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ChangeTextColourwindowToolStripMenuItem.Text = "Change Text Colour (window)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(239, 6)
        '
        'ChangeTextfieldBackgroundToolStripMenuItem
        '
        Me.ChangeTextfieldBackgroundToolStripMenuItem.Name = "ChangeTextfieldBackgroundToolStripMenuItem"
        Me.ChangeTextfieldBackgroundToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ChangeTextfieldBackgroundToolStripMenuItem.Text = "Highlight the whole window"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(239, 6)
        '
        'RestartTheProgramToolStripMenuItem
        '
        Me.RestartTheProgramToolStripMenuItem.Name = "RestartTheProgramToolStripMenuItem"
        Me.RestartTheProgramToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.RestartTheProgramToolStripMenuItem.Text = "Restart the program"
        '
        'GettingStartedToolStripMenuItem
        '
        Me.GettingStartedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutJunkPadToolStripMenuItem, Me.ToolStripSeparator24, Me.IconLegendToolStripMenuItem, Me.ToolStripSeparator25, Me.GettingStartedToolStripMenuItem1, Me.ToolStripSeparator26, Me.AssociateWithDILDFilesToolStripMenuItem})
        Me.GettingStartedToolStripMenuItem.Image = CType(resources.GetObject("GettingStartedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GettingStartedToolStripMenuItem.Name = "GettingStartedToolStripMenuItem"
        Me.GettingStartedToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.GettingStartedToolStripMenuItem.Text = "Help"
        '
        'AboutJunkPadToolStripMenuItem
        '
        Me.AboutJunkPadToolStripMenuItem.Image = CType(resources.GetObject("AboutJunkPadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutJunkPadToolStripMenuItem.Name = "AboutJunkPadToolStripMenuItem"
        Me.AboutJunkPadToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AboutJunkPadToolStripMenuItem.Text = "About JunkPad"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(202, 6)
        '
        'IconLegendToolStripMenuItem
        '
        Me.IconLegendToolStripMenuItem.Image = CType(resources.GetObject("IconLegendToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IconLegendToolStripMenuItem.Name = "IconLegendToolStripMenuItem"
        Me.IconLegendToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.IconLegendToolStripMenuItem.Text = "Icon Legend"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(202, 6)
        '
        'GettingStartedToolStripMenuItem1
        '
        Me.GettingStartedToolStripMenuItem1.Image = CType(resources.GetObject("GettingStartedToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.GettingStartedToolStripMenuItem1.Name = "GettingStartedToolStripMenuItem1"
        Me.GettingStartedToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.GettingStartedToolStripMenuItem1.Text = "Getting Started"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(202, 6)
        '
        'AssociateWithDILDFilesToolStripMenuItem
        '
        Me.AssociateWithDILDFilesToolStripMenuItem.Image = CType(resources.GetObject("AssociateWithDILDFilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AssociateWithDILDFilesToolStripMenuItem.Name = "AssociateWithDILDFilesToolStripMenuItem"
        Me.AssociateWithDILDFilesToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AssociateWithDILDFilesToolStripMenuItem.Text = "Associate with .DILD files"
        '
        'HidePanelToolStripMenuItem
        '
        Me.HidePanelToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HidePanelToolStripMenuItem.Image = CType(resources.GetObject("HidePanelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HidePanelToolStripMenuItem.Name = "HidePanelToolStripMenuItem"
        Me.HidePanelToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.HidePanelToolStripMenuItem.Text = "Hide Panel"
        '
        'ShowPanelToolStripMenuItem
        '
        Me.ShowPanelToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ShowPanelToolStripMenuItem.Enabled = False
        Me.ShowPanelToolStripMenuItem.Image = CType(resources.GetObject("ShowPanelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowPanelToolStripMenuItem.Name = "ShowPanelToolStripMenuItem"
        Me.ShowPanelToolStripMenuItem.Size = New System.Drawing.Size(28, 20)
        Me.ShowPanelToolStripMenuItem.Text = "Show Panel"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTab, Me.lblTabs, Me.lblTabLimit, Me.lblCharCount, Me.lblWords, Me.lblpath})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 687)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTab
        '
        Me.lblTab.Name = "lblTab"
        Me.lblTab.Size = New System.Drawing.Size(38, 17)
        Me.lblTab.Text = "Tabs :"
        '
        'lblTabs
        '
        Me.lblTabs.Name = "lblTabs"
        Me.lblTabs.Size = New System.Drawing.Size(13, 17)
        Me.lblTabs.Text = "0"
        '
        'lblTabLimit
        '
        Me.lblTabLimit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTabLimit.Name = "lblTabLimit"
        Me.lblTabLimit.Size = New System.Drawing.Size(106, 17)
        Me.lblTabLimit.Text = "Tab limit reached!"
        Me.lblTabLimit.ToolTipText = "You have reached the tab limit. Delete some tabs to make a new one."
        '
        'lblCharCount
        '
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(75, 17)
        Me.lblCharCount.Text = "Characters: 0"
        '
        'lblWords
        '
        Me.lblWords.Name = "lblWords"
        Me.lblWords.Size = New System.Drawing.Size(53, 17)
        Me.lblWords.Text = "Words: 0"
        '
        'tabimg
        '
        Me.tabimg.ImageStream = CType(resources.GetObject("tabimg.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.tabimg.TransparentColor = System.Drawing.Color.Transparent
        Me.tabimg.Images.SetKeyName(0, "pg.png")
        Me.tabimg.Images.SetKeyName(1, "page_red.png")
        Me.tabimg.Images.SetKeyName(2, "page_edit.png")
        Me.tabimg.Images.SetKeyName(3, "page_save.png")
        Me.tabimg.Images.SetKeyName(4, "page_go.png")
        Me.tabimg.Images.SetKeyName(5, "folder_page.png")
        Me.tabimg.Images.SetKeyName(6, "html.png")
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.cmsMain
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.tabimg
        Me.TabControl1.Location = New System.Drawing.Point(0, 74)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(784, 613)
        Me.TabControl1.TabIndex = 1
        '
        'cmsMain
        '
        Me.cmsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator20, Me.InsertToolStripMenuItem, Me.ToolStripSeparator23, Me.SelectAllToolStripMenuItem})
        Me.cmsMain.Name = "cmsMain"
        Me.cmsMain.Size = New System.Drawing.Size(123, 148)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(119, 6)
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageToolStripMenuItem1, Me.DateAndTimeToolStripMenuItem1, Me.AppendTextToolStripMenuItem})
        Me.InsertToolStripMenuItem.Image = CType(resources.GetObject("InsertToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.InsertToolStripMenuItem.Text = "Insert"
        '
        'ImageToolStripMenuItem1
        '
        Me.ImageToolStripMenuItem1.Image = CType(resources.GetObject("ImageToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ImageToolStripMenuItem1.Name = "ImageToolStripMenuItem1"
        Me.ImageToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ImageToolStripMenuItem1.Text = "Image"
        '
        'DateAndTimeToolStripMenuItem1
        '
        Me.DateAndTimeToolStripMenuItem1.Image = CType(resources.GetObject("DateAndTimeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DateAndTimeToolStripMenuItem1.Name = "DateAndTimeToolStripMenuItem1"
        Me.DateAndTimeToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.DateAndTimeToolStripMenuItem1.Text = "Date and Time"
        '
        'AppendTextToolStripMenuItem
        '
        Me.AppendTextToolStripMenuItem.Image = CType(resources.GetObject("AppendTextToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AppendTextToolStripMenuItem.Name = "AppendTextToolStripMenuItem"
        Me.AppendTextToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AppendTextToolStripMenuItem.Text = "Append Text"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(119, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'lblpath
        '
        Me.lblpath.Name = "lblpath"
        Me.lblpath.Size = New System.Drawing.Size(121, 17)
        Me.lblpath.Text = "ToolStripStatusLabel1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(784, 709)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "JunkPad II"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cmsMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
