Partial Class frmEPM
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEPM))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.tmrFormLoad = New System.Windows.Forms.Timer(Me.components)
Me.StatusBar1 = New System.Windows.Forms.StatusStrip
Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
Me.imgFolders = New System.Windows.Forms.ImageList(Me.components)
Me.imgFolderIcons = New System.Windows.Forms.ImageList(Me.components)
Me.ButtonBar1 = New AxCalviDex.AxButtonBar
Me.MainMenu1 = New System.Windows.Forms.MenuStrip
Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem
Me.mnuRptAllFldrs = New System.Windows.Forms.ToolStripMenuItem
Me.mnuRptSelFldrs = New System.Windows.Forms.ToolStripMenuItem
Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
Me.mnuHelpFile = New System.Windows.Forms.ToolStripMenuItem
Me.mnuSpace = New System.Windows.Forms.ToolStripSeparator
Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
Me.mnuActivate = New System.Windows.Forms.ToolStripMenuItem
Me.mnuTreeview = New System.Windows.Forms.ContextMenu
Me.mnuClearChecked = New System.Windows.Forms.MenuItem
Me.mnuNodeClick = New System.Windows.Forms.ContextMenu
Me.mnuGetFldrRights = New System.Windows.Forms.MenuItem
Me.mnuCheckAllChildren = New System.Windows.Forms.MenuItem
Me.mnuUncheckAllChildren = New System.Windows.Forms.MenuItem
Me.mnuExpandAllChildren = New System.Windows.Forms.MenuItem
Me.mnuCollapseAllChildren = New System.Windows.Forms.MenuItem
Me.mnuNodeClickSingle = New System.Windows.Forms.ContextMenu
Me.mnuExpandAllChildrenSingle = New System.Windows.Forms.MenuItem
Me.mnuCollapseAllChildrenSingle = New System.Windows.Forms.MenuItem
Me.mnuUserRoleClick = New System.Windows.Forms.ContextMenu
Me.mnuRoleOwner = New System.Windows.Forms.MenuItem
Me.mnuRolePubEditor = New System.Windows.Forms.MenuItem
Me.mnuRoleEditor = New System.Windows.Forms.MenuItem
Me.mnuRolePubAuthor = New System.Windows.Forms.MenuItem
Me.mnuRoleAuthor = New System.Windows.Forms.MenuItem
Me.mnuRoleNonEditAuthor = New System.Windows.Forms.MenuItem
Me.mnuRoleReviewer = New System.Windows.Forms.MenuItem
Me.mnuRoleContributor = New System.Windows.Forms.MenuItem
Me.mnuRoleNone = New System.Windows.Forms.MenuItem
Me.Panel1 = New System.Windows.Forms.Panel
Me.cmdRemoveMailbox = New System.Windows.Forms.Button
Me.trvMain = New System.Windows.Forms.TreeView
Me.cboFolderType = New System.Windows.Forms.ComboBox
Me.lblFolderType = New System.Windows.Forms.Label
Me.cmdAddMailbox = New System.Windows.Forms.Button
Me.cmdApply = New System.Windows.Forms.Button
Me.lblAction = New System.Windows.Forms.Label
Me.cmdExit = New System.Windows.Forms.Button
Me.cboOperation = New System.Windows.Forms.ComboBox
Me.grbPermissions = New System.Windows.Forms.GroupBox
Me.cmdProperties = New System.Windows.Forms.Button
Me.cmdRemove = New System.Windows.Forms.Button
Me.frPermissions = New System.Windows.Forms.GroupBox
Me.chkFolderVisible = New System.Windows.Forms.CheckBox
Me.chkFolderContact = New System.Windows.Forms.CheckBox
Me.chkFolderOwner = New System.Windows.Forms.CheckBox
Me.chkCreateSubFolders = New System.Windows.Forms.CheckBox
Me.chkReadItems = New System.Windows.Forms.CheckBox
Me.chkCreateItems = New System.Windows.Forms.CheckBox
Me.cmbRole = New System.Windows.Forms.ComboBox
Me.frDelete = New System.Windows.Forms.GroupBox
Me.rdbDeleteAll = New System.Windows.Forms.RadioButton
Me.rdbDeleteOwn = New System.Windows.Forms.RadioButton
Me.rdbDeleteNone = New System.Windows.Forms.RadioButton
Me.frEdit = New System.Windows.Forms.GroupBox
Me.rdbEditAll = New System.Windows.Forms.RadioButton
Me.rdbEditOwn = New System.Windows.Forms.RadioButton
Me.rdbEditNone = New System.Windows.Forms.RadioButton
Me.lblRoles = New System.Windows.Forms.Label
Me.cmdAdd = New System.Windows.Forms.Button
Me.lvwUserList = New System.Windows.Forms.ListView
Me._lvwUserList_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
Me._lvwUserList_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
Me.grbRemoveList = New System.Windows.Forms.GroupBox
Me.lblSelectedFolder = New System.Windows.Forms.Label
Me.lvwSelectedFolder = New System.Windows.Forms.ListView
Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
Me.lblRemoveList = New System.Windows.Forms.Label
Me.cmdRemoveRemove = New System.Windows.Forms.Button
Me.cmdAddRemove = New System.Windows.Forms.Button
Me.lvwUserListRemove = New System.Windows.Forms.ListView
Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
Me.grbReports = New System.Windows.Forms.GroupBox
Me.chkAllUsers = New System.Windows.Forms.CheckBox
Me.cmdRemoveReport = New System.Windows.Forms.Button
Me.cmdAddReport = New System.Windows.Forms.Button
Me.lvwUserListReport = New System.Windows.Forms.ListView
Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
Me.cmdReportSelected = New System.Windows.Forms.Button
Me.cmdReportAll = New System.Windows.Forms.Button
Me.Panel2 = New System.Windows.Forms.Panel
Me.cmdMailBoxSave = New System.Windows.Forms.Button
Me.txtServer = New System.Windows.Forms.TextBox
Me.txtMailbox = New System.Windows.Forms.TextBox
Me.lblServer = New System.Windows.Forms.Label
Me.lblMailbox = New System.Windows.Forms.Label
Me.PictureBox1 = New System.Windows.Forms.PictureBox
Me.lblDisclaimer = New System.Windows.Forms.Label
Me.lblDescription = New System.Windows.Forms.Label
Me.lblWelcomeText = New System.Windows.Forms.Label
Me.lblWelcome = New System.Windows.Forms.Label
Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
Me.mnuBuyNow = New System.Windows.Forms.ToolStripMenuItem
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
Me.mnuEnterActivation = New System.Windows.Forms.ToolStripMenuItem
Me.StatusBar1.SuspendLayout()
CType(Me.ButtonBar1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.MainMenu1.SuspendLayout()
Me.Panel1.SuspendLayout()
Me.grbPermissions.SuspendLayout()
Me.frPermissions.SuspendLayout()
Me.frDelete.SuspendLayout()
Me.frEdit.SuspendLayout()
Me.grbRemoveList.SuspendLayout()
Me.grbReports.SuspendLayout()
Me.Panel2.SuspendLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'tmrFormLoad
'
Me.tmrFormLoad.Interval = 50
'
'StatusBar1
'
Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2})
Me.StatusBar1.Location = New System.Drawing.Point(0, 485)
Me.StatusBar1.Name = "StatusBar1"
Me.StatusBar1.Size = New System.Drawing.Size(697, 25)
Me.StatusBar1.TabIndex = 3
'
'_StatusBar1_Panel1
'
Me._StatusBar1_Panel1.AutoSize = False
Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 25)
Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'_StatusBar1_Panel2
'
Me._StatusBar1_Panel2.AutoSize = False
Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
Me._StatusBar1_Panel2.Size = New System.Drawing.Size(717, 25)
Me._StatusBar1_Panel2.Spring = True
Me._StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'imgFolders
'
Me.imgFolders.ImageStream = CType(resources.GetObject("imgFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
Me.imgFolders.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.imgFolders.Images.SetKeyName(0, "")
Me.imgFolders.Images.SetKeyName(1, "")
Me.imgFolders.Images.SetKeyName(2, "")
Me.imgFolders.Images.SetKeyName(3, "")
'
'imgFolderIcons
'
Me.imgFolderIcons.ImageStream = CType(resources.GetObject("imgFolderIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
Me.imgFolderIcons.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.imgFolderIcons.Images.SetKeyName(0, "")
Me.imgFolderIcons.Images.SetKeyName(1, "")
Me.imgFolderIcons.Images.SetKeyName(2, "")
Me.imgFolderIcons.Images.SetKeyName(3, "")
Me.imgFolderIcons.Images.SetKeyName(4, "")
Me.imgFolderIcons.Images.SetKeyName(5, "")
Me.imgFolderIcons.Images.SetKeyName(6, "")
Me.imgFolderIcons.Images.SetKeyName(7, "")
Me.imgFolderIcons.Images.SetKeyName(8, "")
Me.imgFolderIcons.Images.SetKeyName(9, "")
Me.imgFolderIcons.Images.SetKeyName(10, "")
Me.imgFolderIcons.Images.SetKeyName(11, "")
Me.imgFolderIcons.Images.SetKeyName(12, "")
'
'ButtonBar1
'
Me.ButtonBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.ButtonBar1.Location = New System.Drawing.Point(0, 27)
Me.ButtonBar1.Name = "ButtonBar1"
Me.ButtonBar1.OcxState = CType(resources.GetObject("ButtonBar1.OcxState"), System.Windows.Forms.AxHost.State)
Me.ButtonBar1.Size = New System.Drawing.Size(121, 450)
Me.ButtonBar1.TabIndex = 16
'
'MainMenu1
'
Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuReport, Me.mnuHelp, Me.mnuActivate})
Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
Me.MainMenu1.Name = "MainMenu1"
Me.MainMenu1.Size = New System.Drawing.Size(697, 24)
Me.MainMenu1.TabIndex = 18
'
'mnuFile
'
Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
Me.mnuFile.Name = "mnuFile"
Me.mnuFile.Size = New System.Drawing.Size(35, 20)
Me.mnuFile.Text = "&File"
'
'mnuExit
'
Me.mnuExit.Name = "mnuExit"
Me.mnuExit.Size = New System.Drawing.Size(103, 22)
Me.mnuExit.Text = "E&xit"
'
'mnuReport
'
Me.mnuReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRptAllFldrs, Me.mnuRptSelFldrs})
Me.mnuReport.Name = "mnuReport"
Me.mnuReport.Size = New System.Drawing.Size(52, 20)
Me.mnuReport.Text = "Report"
Me.mnuReport.Visible = False
'
'mnuRptAllFldrs
'
Me.mnuRptAllFldrs.Name = "mnuRptAllFldrs"
Me.mnuRptAllFldrs.Size = New System.Drawing.Size(164, 22)
Me.mnuRptAllFldrs.Text = "All Folders"
'
'mnuRptSelFldrs
'
Me.mnuRptSelFldrs.Enabled = False
Me.mnuRptSelFldrs.Name = "mnuRptSelFldrs"
Me.mnuRptSelFldrs.Size = New System.Drawing.Size(164, 22)
Me.mnuRptSelFldrs.Text = "Selected Folders"
'
'mnuHelp
'
Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpFile, Me.mnuSpace, Me.mnuAbout})
Me.mnuHelp.Name = "mnuHelp"
Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
Me.mnuHelp.Text = "&Help"
'
'mnuHelpFile
'
Me.mnuHelpFile.Name = "mnuHelpFile"
Me.mnuHelpFile.ShortcutKeys = System.Windows.Forms.Keys.F1
Me.mnuHelpFile.Size = New System.Drawing.Size(273, 22)
Me.mnuHelpFile.Text = "Exchange Permission Manager &Help"
'
'mnuSpace
'
Me.mnuSpace.Name = "mnuSpace"
Me.mnuSpace.Size = New System.Drawing.Size(270, 6)
'
'mnuAbout
'
Me.mnuAbout.Name = "mnuAbout"
Me.mnuAbout.Size = New System.Drawing.Size(273, 22)
Me.mnuAbout.Text = "&About Exchange Permission Manager"
'
'mnuActivate
'
Me.mnuActivate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBuyNow, Me.ToolStripSeparator1, Me.mnuEnterActivation})
Me.mnuActivate.Name = "mnuActivate"
Me.mnuActivate.Size = New System.Drawing.Size(59, 20)
Me.mnuActivate.Text = "&Activate"
'
'mnuTreeview
'
Me.mnuTreeview.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClearChecked})
'
'mnuClearChecked
'
Me.mnuClearChecked.Index = 0
Me.mnuClearChecked.Text = "Clear Checked"
'
'mnuNodeClick
'
Me.mnuNodeClick.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGetFldrRights, Me.mnuCheckAllChildren, Me.mnuUncheckAllChildren, Me.mnuExpandAllChildren, Me.mnuCollapseAllChildren})
'
'mnuGetFldrRights
'
Me.mnuGetFldrRights.Index = 0
Me.mnuGetFldrRights.Text = "Read Current Folder Rights"
'
'mnuCheckAllChildren
'
Me.mnuCheckAllChildren.Index = 1
Me.mnuCheckAllChildren.Text = "Check All Children"
'
'mnuUncheckAllChildren
'
Me.mnuUncheckAllChildren.Index = 2
Me.mnuUncheckAllChildren.Text = "Uncheck All Children"
'
'mnuExpandAllChildren
'
Me.mnuExpandAllChildren.Index = 3
Me.mnuExpandAllChildren.Text = "Expand All Children"
'
'mnuCollapseAllChildren
'
Me.mnuCollapseAllChildren.Index = 4
Me.mnuCollapseAllChildren.Text = "Collapse All Children"
'
'mnuNodeClickSingle
'
Me.mnuNodeClickSingle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExpandAllChildrenSingle, Me.mnuCollapseAllChildrenSingle})
'
'mnuExpandAllChildrenSingle
'
Me.mnuExpandAllChildrenSingle.Index = 0
Me.mnuExpandAllChildrenSingle.Text = "Expand All Children"
'
'mnuCollapseAllChildrenSingle
'
Me.mnuCollapseAllChildrenSingle.Index = 1
Me.mnuCollapseAllChildrenSingle.Text = "Collapse All Children"
'
'mnuUserRoleClick
'
Me.mnuUserRoleClick.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRoleOwner, Me.mnuRolePubEditor, Me.mnuRoleEditor, Me.mnuRolePubAuthor, Me.mnuRoleAuthor, Me.mnuRoleNonEditAuthor, Me.mnuRoleReviewer, Me.mnuRoleContributor, Me.mnuRoleNone})
'
'mnuRoleOwner
'
Me.mnuRoleOwner.Index = 0
Me.mnuRoleOwner.Text = "Owner"
'
'mnuRolePubEditor
'
Me.mnuRolePubEditor.Index = 1
Me.mnuRolePubEditor.Text = "Publishing Editor"
'
'mnuRoleEditor
'
Me.mnuRoleEditor.Index = 2
Me.mnuRoleEditor.Text = "Editor"
'
'mnuRolePubAuthor
'
Me.mnuRolePubAuthor.Index = 3
Me.mnuRolePubAuthor.Text = "Publishing Author"
'
'mnuRoleAuthor
'
Me.mnuRoleAuthor.Index = 4
Me.mnuRoleAuthor.Text = "Author"
'
'mnuRoleNonEditAuthor
'
Me.mnuRoleNonEditAuthor.Index = 5
Me.mnuRoleNonEditAuthor.Text = "Nonediting Author"
'
'mnuRoleReviewer
'
Me.mnuRoleReviewer.Index = 6
Me.mnuRoleReviewer.Text = "Reviewer"
'
'mnuRoleContributor
'
Me.mnuRoleContributor.Index = 7
Me.mnuRoleContributor.Text = "Contributor"
'
'mnuRoleNone
'
Me.mnuRoleNone.Index = 8
Me.mnuRoleNone.Text = "None"
'
'Panel1
'
Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.Panel1.Controls.Add(Me.cmdRemoveMailbox)
Me.Panel1.Controls.Add(Me.trvMain)
Me.Panel1.Controls.Add(Me.cboFolderType)
Me.Panel1.Controls.Add(Me.lblFolderType)
Me.Panel1.Controls.Add(Me.cmdAddMailbox)
Me.Panel1.Controls.Add(Me.cmdApply)
Me.Panel1.Controls.Add(Me.lblAction)
Me.Panel1.Controls.Add(Me.cmdExit)
Me.Panel1.Controls.Add(Me.cboOperation)
Me.Panel1.Controls.Add(Me.grbPermissions)
Me.Panel1.Controls.Add(Me.grbRemoveList)
Me.Panel1.Controls.Add(Me.grbReports)
Me.Panel1.Location = New System.Drawing.Point(127, 27)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(570, 452)
Me.Panel1.TabIndex = 20
'
'cmdRemoveMailbox
'
Me.cmdRemoveMailbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdRemoveMailbox.Location = New System.Drawing.Point(14, 424)
Me.cmdRemoveMailbox.Name = "cmdRemoveMailbox"
Me.cmdRemoveMailbox.Size = New System.Drawing.Size(101, 25)
Me.cmdRemoveMailbox.TabIndex = 33
Me.cmdRemoveMailbox.Text = "Remove Mailbox"
Me.cmdRemoveMailbox.UseVisualStyleBackColor = True
'
'trvMain
'
Me.trvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.trvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.trvMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.trvMain.HideSelection = False
Me.trvMain.ImageIndex = 0
Me.trvMain.ImageList = Me.imgFolderIcons
Me.trvMain.Indent = 12
Me.trvMain.Location = New System.Drawing.Point(2, 58)
Me.trvMain.Name = "trvMain"
Me.trvMain.SelectedImageIndex = 0
Me.trvMain.Size = New System.Drawing.Size(219, 365)
Me.trvMain.TabIndex = 22
'
'cboFolderType
'
Me.cboFolderType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cboFolderType.FormattingEnabled = True
Me.cboFolderType.Location = New System.Drawing.Point(77, 30)
Me.cboFolderType.Name = "cboFolderType"
Me.cboFolderType.Size = New System.Drawing.Size(144, 22)
Me.cboFolderType.TabIndex = 30
'
'lblFolderType
'
Me.lblFolderType.AutoSize = True
Me.lblFolderType.Location = New System.Drawing.Point(4, 33)
Me.lblFolderType.Name = "lblFolderType"
Me.lblFolderType.Size = New System.Drawing.Size(67, 14)
Me.lblFolderType.TabIndex = 29
Me.lblFolderType.Text = "Folder Type:"
'
'cmdAddMailbox
'
Me.cmdAddMailbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdAddMailbox.Location = New System.Drawing.Point(118, 424)
Me.cmdAddMailbox.Name = "cmdAddMailbox"
Me.cmdAddMailbox.Size = New System.Drawing.Size(101, 25)
Me.cmdAddMailbox.TabIndex = 24
Me.cmdAddMailbox.Text = "Add Mailbox"
Me.cmdAddMailbox.UseVisualStyleBackColor = True
'
'cmdApply
'
Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdApply.Location = New System.Drawing.Point(229, 424)
Me.cmdApply.Name = "cmdApply"
Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdApply.Size = New System.Drawing.Size(337, 25)
Me.cmdApply.TabIndex = 23
Me.cmdApply.Text = "Apply"
Me.cmdApply.UseVisualStyleBackColor = False
'
'lblAction
'
Me.lblAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblAction.BackColor = System.Drawing.SystemColors.Control
Me.lblAction.Cursor = System.Windows.Forms.Cursors.Default
Me.lblAction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblAction.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblAction.Location = New System.Drawing.Point(3, 0)
Me.lblAction.Name = "lblAction"
Me.lblAction.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblAction.Size = New System.Drawing.Size(558, 25)
Me.lblAction.TabIndex = 22
'
'cmdExit
'
Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Location = New System.Drawing.Point(483, 424)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(81, 21)
Me.cmdExit.TabIndex = 20
Me.cmdExit.Text = "Exit"
Me.cmdExit.UseVisualStyleBackColor = False
Me.cmdExit.Visible = False
'
'cboOperation
'
Me.cboOperation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cboOperation.FormattingEnabled = True
Me.cboOperation.Location = New System.Drawing.Point(227, 401)
Me.cboOperation.Name = "cboOperation"
Me.cboOperation.Size = New System.Drawing.Size(337, 22)
Me.cboOperation.Sorted = True
Me.cboOperation.TabIndex = 27
Me.cboOperation.Visible = False
'
'grbPermissions
'
Me.grbPermissions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.grbPermissions.BackColor = System.Drawing.SystemColors.Control
Me.grbPermissions.Controls.Add(Me.cmdProperties)
Me.grbPermissions.Controls.Add(Me.cmdRemove)
Me.grbPermissions.Controls.Add(Me.frPermissions)
Me.grbPermissions.Controls.Add(Me.cmdAdd)
Me.grbPermissions.Controls.Add(Me.lvwUserList)
Me.grbPermissions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.grbPermissions.ForeColor = System.Drawing.SystemColors.ControlText
Me.grbPermissions.Location = New System.Drawing.Point(221, 23)
Me.grbPermissions.Name = "grbPermissions"
Me.grbPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.grbPermissions.Size = New System.Drawing.Size(345, 372)
Me.grbPermissions.TabIndex = 18
Me.grbPermissions.TabStop = False
'
'cmdProperties
'
Me.cmdProperties.BackColor = System.Drawing.SystemColors.Control
Me.cmdProperties.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdProperties.Enabled = False
Me.cmdProperties.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdProperties.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdProperties.Location = New System.Drawing.Point(258, 88)
Me.cmdProperties.Name = "cmdProperties"
Me.cmdProperties.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdProperties.Size = New System.Drawing.Size(81, 25)
Me.cmdProperties.TabIndex = 37
Me.cmdProperties.Text = "Properties..."
Me.cmdProperties.UseVisualStyleBackColor = False
Me.cmdProperties.Visible = False
'
'cmdRemove
'
Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRemove.Location = New System.Drawing.Point(258, 56)
Me.cmdRemove.Name = "cmdRemove"
Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRemove.Size = New System.Drawing.Size(81, 25)
Me.cmdRemove.TabIndex = 36
Me.cmdRemove.Text = "Remove"
Me.cmdRemove.UseVisualStyleBackColor = False
'
'frPermissions
'
Me.frPermissions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.frPermissions.BackColor = System.Drawing.SystemColors.Control
Me.frPermissions.Controls.Add(Me.chkFolderVisible)
Me.frPermissions.Controls.Add(Me.chkFolderContact)
Me.frPermissions.Controls.Add(Me.chkFolderOwner)
Me.frPermissions.Controls.Add(Me.chkCreateSubFolders)
Me.frPermissions.Controls.Add(Me.chkReadItems)
Me.frPermissions.Controls.Add(Me.chkCreateItems)
Me.frPermissions.Controls.Add(Me.cmbRole)
Me.frPermissions.Controls.Add(Me.frDelete)
Me.frPermissions.Controls.Add(Me.frEdit)
Me.frPermissions.Controls.Add(Me.lblRoles)
Me.frPermissions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frPermissions.ForeColor = System.Drawing.SystemColors.ControlText
Me.frPermissions.Location = New System.Drawing.Point(6, 189)
Me.frPermissions.Name = "frPermissions"
Me.frPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frPermissions.Size = New System.Drawing.Size(246, 177)
Me.frPermissions.TabIndex = 19
Me.frPermissions.TabStop = False
Me.frPermissions.Text = "Permissions"
'
'chkFolderVisible
'
Me.chkFolderVisible.BackColor = System.Drawing.SystemColors.Control
Me.chkFolderVisible.Cursor = System.Windows.Forms.Cursors.Default
Me.chkFolderVisible.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkFolderVisible.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkFolderVisible.Location = New System.Drawing.Point(123, 77)
Me.chkFolderVisible.Name = "chkFolderVisible"
Me.chkFolderVisible.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkFolderVisible.Size = New System.Drawing.Size(92, 17)
Me.chkFolderVisible.TabIndex = 34
Me.chkFolderVisible.Text = "Folder visible"
Me.chkFolderVisible.UseVisualStyleBackColor = False
'
'chkFolderContact
'
Me.chkFolderContact.BackColor = System.Drawing.SystemColors.Control
Me.chkFolderContact.Cursor = System.Windows.Forms.Cursors.Default
Me.chkFolderContact.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkFolderContact.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkFolderContact.Location = New System.Drawing.Point(123, 61)
Me.chkFolderContact.Name = "chkFolderContact"
Me.chkFolderContact.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkFolderContact.Size = New System.Drawing.Size(108, 17)
Me.chkFolderContact.TabIndex = 33
Me.chkFolderContact.Text = "Folder contact"
Me.chkFolderContact.UseVisualStyleBackColor = False
'
'chkFolderOwner
'
Me.chkFolderOwner.BackColor = System.Drawing.SystemColors.Control
Me.chkFolderOwner.Cursor = System.Windows.Forms.Cursors.Default
Me.chkFolderOwner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkFolderOwner.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkFolderOwner.Location = New System.Drawing.Point(123, 45)
Me.chkFolderOwner.Name = "chkFolderOwner"
Me.chkFolderOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkFolderOwner.Size = New System.Drawing.Size(92, 17)
Me.chkFolderOwner.TabIndex = 32
Me.chkFolderOwner.Text = "Folder owner"
Me.chkFolderOwner.UseVisualStyleBackColor = False
'
'chkCreateSubFolders
'
Me.chkCreateSubFolders.BackColor = System.Drawing.SystemColors.Control
Me.chkCreateSubFolders.Cursor = System.Windows.Forms.Cursors.Default
Me.chkCreateSubFolders.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkCreateSubFolders.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkCreateSubFolders.Location = New System.Drawing.Point(11, 77)
Me.chkCreateSubFolders.Name = "chkCreateSubFolders"
Me.chkCreateSubFolders.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkCreateSubFolders.Size = New System.Drawing.Size(116, 17)
Me.chkCreateSubFolders.TabIndex = 31
Me.chkCreateSubFolders.Text = "Create subfolders"
Me.chkCreateSubFolders.UseVisualStyleBackColor = False
'
'chkReadItems
'
Me.chkReadItems.BackColor = System.Drawing.SystemColors.Control
Me.chkReadItems.Cursor = System.Windows.Forms.Cursors.Default
Me.chkReadItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkReadItems.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkReadItems.Location = New System.Drawing.Point(11, 61)
Me.chkReadItems.Name = "chkReadItems"
Me.chkReadItems.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkReadItems.Size = New System.Drawing.Size(116, 17)
Me.chkReadItems.TabIndex = 30
Me.chkReadItems.Text = "Read items"
Me.chkReadItems.UseVisualStyleBackColor = False
'
'chkCreateItems
'
Me.chkCreateItems.BackColor = System.Drawing.SystemColors.Control
Me.chkCreateItems.Cursor = System.Windows.Forms.Cursors.Default
Me.chkCreateItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkCreateItems.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkCreateItems.Location = New System.Drawing.Point(11, 45)
Me.chkCreateItems.Name = "chkCreateItems"
Me.chkCreateItems.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkCreateItems.Size = New System.Drawing.Size(116, 17)
Me.chkCreateItems.TabIndex = 29
Me.chkCreateItems.Text = "Create items"
Me.chkCreateItems.UseVisualStyleBackColor = False
'
'cmbRole
'
Me.cmbRole.BackColor = System.Drawing.SystemColors.Window
Me.cmbRole.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbRole.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbRole.ForeColor = System.Drawing.SystemColors.WindowText
Me.cmbRole.Items.AddRange(New Object() {"Owner", "Publishing Editor", "Editor", "Publishing Author", "Author", "Nonediting Author", "Reviewer", "Contributor", "None"})
Me.cmbRole.Location = New System.Drawing.Point(48, 24)
Me.cmbRole.Name = "cmbRole"
Me.cmbRole.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbRole.Size = New System.Drawing.Size(192, 22)
Me.cmbRole.TabIndex = 28
Me.cmbRole.Text = "None"
'
'frDelete
'
Me.frDelete.BackColor = System.Drawing.SystemColors.Control
Me.frDelete.Controls.Add(Me.rdbDeleteAll)
Me.frDelete.Controls.Add(Me.rdbDeleteOwn)
Me.frDelete.Controls.Add(Me.rdbDeleteNone)
Me.frDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frDelete.ForeColor = System.Drawing.SystemColors.ControlText
Me.frDelete.Location = New System.Drawing.Point(123, 96)
Me.frDelete.Name = "frDelete"
Me.frDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frDelete.Size = New System.Drawing.Size(105, 73)
Me.frDelete.TabIndex = 24
Me.frDelete.TabStop = False
Me.frDelete.Text = "Delete items"
'
'rdbDeleteAll
'
Me.rdbDeleteAll.AutoSize = True
Me.rdbDeleteAll.Location = New System.Drawing.Point(26, 50)
Me.rdbDeleteAll.Name = "rdbDeleteAll"
Me.rdbDeleteAll.Size = New System.Drawing.Size(37, 18)
Me.rdbDeleteAll.TabIndex = 5
Me.rdbDeleteAll.TabStop = True
Me.rdbDeleteAll.Text = "All"
Me.rdbDeleteAll.UseVisualStyleBackColor = True
'
'rdbDeleteOwn
'
Me.rdbDeleteOwn.AutoSize = True
Me.rdbDeleteOwn.Location = New System.Drawing.Point(26, 34)
Me.rdbDeleteOwn.Name = "rdbDeleteOwn"
Me.rdbDeleteOwn.Size = New System.Drawing.Size(49, 18)
Me.rdbDeleteOwn.TabIndex = 4
Me.rdbDeleteOwn.TabStop = True
Me.rdbDeleteOwn.Text = "Own"
Me.rdbDeleteOwn.UseVisualStyleBackColor = True
'
'rdbDeleteNone
'
Me.rdbDeleteNone.AutoSize = True
Me.rdbDeleteNone.Location = New System.Drawing.Point(26, 18)
Me.rdbDeleteNone.Name = "rdbDeleteNone"
Me.rdbDeleteNone.Size = New System.Drawing.Size(50, 18)
Me.rdbDeleteNone.TabIndex = 3
Me.rdbDeleteNone.TabStop = True
Me.rdbDeleteNone.Text = "None"
Me.rdbDeleteNone.UseVisualStyleBackColor = True
'
'frEdit
'
Me.frEdit.BackColor = System.Drawing.SystemColors.Control
Me.frEdit.Controls.Add(Me.rdbEditAll)
Me.frEdit.Controls.Add(Me.rdbEditOwn)
Me.frEdit.Controls.Add(Me.rdbEditNone)
Me.frEdit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frEdit.ForeColor = System.Drawing.SystemColors.ControlText
Me.frEdit.Location = New System.Drawing.Point(11, 96)
Me.frEdit.Name = "frEdit"
Me.frEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frEdit.Size = New System.Drawing.Size(105, 73)
Me.frEdit.TabIndex = 20
Me.frEdit.TabStop = False
Me.frEdit.Text = "Edit items"
'
'rdbEditAll
'
Me.rdbEditAll.AutoSize = True
Me.rdbEditAll.Location = New System.Drawing.Point(20, 50)
Me.rdbEditAll.Name = "rdbEditAll"
Me.rdbEditAll.Size = New System.Drawing.Size(37, 18)
Me.rdbEditAll.TabIndex = 2
Me.rdbEditAll.TabStop = True
Me.rdbEditAll.Text = "All"
Me.rdbEditAll.UseVisualStyleBackColor = True
'
'rdbEditOwn
'
Me.rdbEditOwn.AutoSize = True
Me.rdbEditOwn.Location = New System.Drawing.Point(20, 34)
Me.rdbEditOwn.Name = "rdbEditOwn"
Me.rdbEditOwn.Size = New System.Drawing.Size(49, 18)
Me.rdbEditOwn.TabIndex = 1
Me.rdbEditOwn.TabStop = True
Me.rdbEditOwn.Text = "Own"
Me.rdbEditOwn.UseVisualStyleBackColor = True
'
'rdbEditNone
'
Me.rdbEditNone.AutoSize = True
Me.rdbEditNone.Location = New System.Drawing.Point(20, 18)
Me.rdbEditNone.Name = "rdbEditNone"
Me.rdbEditNone.Size = New System.Drawing.Size(50, 18)
Me.rdbEditNone.TabIndex = 0
Me.rdbEditNone.TabStop = True
Me.rdbEditNone.Text = "None"
Me.rdbEditNone.UseVisualStyleBackColor = True
'
'lblRoles
'
Me.lblRoles.BackColor = System.Drawing.Color.Transparent
Me.lblRoles.Cursor = System.Windows.Forms.Cursors.Default
Me.lblRoles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblRoles.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblRoles.Location = New System.Drawing.Point(8, 24)
Me.lblRoles.Name = "lblRoles"
Me.lblRoles.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblRoles.Size = New System.Drawing.Size(41, 17)
Me.lblRoles.TabIndex = 35
Me.lblRoles.Text = "Roles:"
'
'cmdAdd
'
Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdAdd.Location = New System.Drawing.Point(259, 25)
Me.cmdAdd.Name = "cmdAdd"
Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdAdd.Size = New System.Drawing.Size(81, 25)
Me.cmdAdd.TabIndex = 18
Me.cmdAdd.Text = "Add..."
Me.cmdAdd.UseVisualStyleBackColor = False
'
'lvwUserList
'
Me.lvwUserList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lvwUserList.BackColor = System.Drawing.SystemColors.Window
Me.lvwUserList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._lvwUserList_ColumnHeader_1, Me._lvwUserList_ColumnHeader_2})
Me.lvwUserList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvwUserList.ForeColor = System.Drawing.SystemColors.WindowText
Me.lvwUserList.FullRowSelect = True
Me.lvwUserList.HideSelection = False
Me.lvwUserList.LabelWrap = False
Me.lvwUserList.Location = New System.Drawing.Point(8, 5)
Me.lvwUserList.Name = "lvwUserList"
Me.lvwUserList.Size = New System.Drawing.Size(244, 185)
Me.lvwUserList.Sorting = System.Windows.Forms.SortOrder.Ascending
Me.lvwUserList.TabIndex = 38
Me.lvwUserList.UseCompatibleStateImageBehavior = False
Me.lvwUserList.View = System.Windows.Forms.View.Details
'
'_lvwUserList_ColumnHeader_1
'
Me._lvwUserList_ColumnHeader_1.Text = "Name"
Me._lvwUserList_ColumnHeader_1.Width = 106
'
'_lvwUserList_ColumnHeader_2
'
Me._lvwUserList_ColumnHeader_2.Text = "Role"
Me._lvwUserList_ColumnHeader_2.Width = 100
'
'grbRemoveList
'
Me.grbRemoveList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.grbRemoveList.Controls.Add(Me.lblSelectedFolder)
Me.grbRemoveList.Controls.Add(Me.lvwSelectedFolder)
Me.grbRemoveList.Controls.Add(Me.lblRemoveList)
Me.grbRemoveList.Controls.Add(Me.cmdRemoveRemove)
Me.grbRemoveList.Controls.Add(Me.cmdAddRemove)
Me.grbRemoveList.Controls.Add(Me.lvwUserListRemove)
Me.grbRemoveList.Location = New System.Drawing.Point(221, 23)
Me.grbRemoveList.Name = "grbRemoveList"
Me.grbRemoveList.Size = New System.Drawing.Size(340, 372)
Me.grbRemoveList.TabIndex = 28
Me.grbRemoveList.TabStop = False
Me.grbRemoveList.Visible = False
'
'lblSelectedFolder
'
Me.lblSelectedFolder.AutoSize = True
Me.lblSelectedFolder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblSelectedFolder.Location = New System.Drawing.Point(6, 9)
Me.lblSelectedFolder.Name = "lblSelectedFolder"
Me.lblSelectedFolder.Size = New System.Drawing.Size(170, 14)
Me.lblSelectedFolder.TabIndex = 44
Me.lblSelectedFolder.Text = "Selected Folder Permissions:"
'
'lvwSelectedFolder
'
Me.lvwSelectedFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lvwSelectedFolder.BackColor = System.Drawing.SystemColors.Window
Me.lvwSelectedFolder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
Me.lvwSelectedFolder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvwSelectedFolder.ForeColor = System.Drawing.SystemColors.WindowText
Me.lvwSelectedFolder.FullRowSelect = True
Me.lvwSelectedFolder.HideSelection = False
Me.lvwSelectedFolder.LabelWrap = False
Me.lvwSelectedFolder.Location = New System.Drawing.Point(6, 26)
Me.lvwSelectedFolder.Name = "lvwSelectedFolder"
Me.lvwSelectedFolder.Size = New System.Drawing.Size(241, 128)
Me.lvwSelectedFolder.TabIndex = 43
Me.lvwSelectedFolder.UseCompatibleStateImageBehavior = False
Me.lvwSelectedFolder.View = System.Windows.Forms.View.Details
'
'ColumnHeader2
'
Me.ColumnHeader2.Text = "Name"
Me.ColumnHeader2.Width = 100
'
'ColumnHeader3
'
Me.ColumnHeader3.Text = "Role"
Me.ColumnHeader3.Width = 100
'
'lblRemoveList
'
Me.lblRemoveList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lblRemoveList.AutoSize = True
Me.lblRemoveList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblRemoveList.Location = New System.Drawing.Point(6, 160)
Me.lblRemoveList.Name = "lblRemoveList"
Me.lblRemoveList.Size = New System.Drawing.Size(79, 14)
Me.lblRemoveList.TabIndex = 42
Me.lblRemoveList.Text = "Remove List:"
'
'cmdRemoveRemove
'
Me.cmdRemoveRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.cmdRemoveRemove.BackColor = System.Drawing.SystemColors.Control
Me.cmdRemoveRemove.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRemoveRemove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdRemoveRemove.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRemoveRemove.Location = New System.Drawing.Point(253, 208)
Me.cmdRemoveRemove.Name = "cmdRemoveRemove"
Me.cmdRemoveRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRemoveRemove.Size = New System.Drawing.Size(81, 25)
Me.cmdRemoveRemove.TabIndex = 41
Me.cmdRemoveRemove.Text = "Remove"
Me.cmdRemoveRemove.UseVisualStyleBackColor = False
'
'cmdAddRemove
'
Me.cmdAddRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.cmdAddRemove.BackColor = System.Drawing.SystemColors.Control
Me.cmdAddRemove.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdAddRemove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdAddRemove.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdAddRemove.Location = New System.Drawing.Point(253, 177)
Me.cmdAddRemove.Name = "cmdAddRemove"
Me.cmdAddRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdAddRemove.Size = New System.Drawing.Size(81, 25)
Me.cmdAddRemove.TabIndex = 40
Me.cmdAddRemove.Text = "Add..."
Me.cmdAddRemove.UseVisualStyleBackColor = False
'
'lvwUserListRemove
'
Me.lvwUserListRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lvwUserListRemove.BackColor = System.Drawing.SystemColors.Window
Me.lvwUserListRemove.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
Me.lvwUserListRemove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvwUserListRemove.ForeColor = System.Drawing.SystemColors.WindowText
Me.lvwUserListRemove.FullRowSelect = True
Me.lvwUserListRemove.HideSelection = False
Me.lvwUserListRemove.LabelWrap = False
Me.lvwUserListRemove.Location = New System.Drawing.Point(6, 177)
Me.lvwUserListRemove.Name = "lvwUserListRemove"
Me.lvwUserListRemove.Size = New System.Drawing.Size(241, 189)
Me.lvwUserListRemove.TabIndex = 39
Me.lvwUserListRemove.UseCompatibleStateImageBehavior = False
Me.lvwUserListRemove.View = System.Windows.Forms.View.Details
'
'ColumnHeader1
'
Me.ColumnHeader1.Text = "Name"
Me.ColumnHeader1.Width = 200
'
'grbReports
'
Me.grbReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.grbReports.Controls.Add(Me.chkAllUsers)
Me.grbReports.Controls.Add(Me.cmdRemoveReport)
Me.grbReports.Controls.Add(Me.cmdAddReport)
Me.grbReports.Controls.Add(Me.lvwUserListReport)
Me.grbReports.Controls.Add(Me.cmdReportSelected)
Me.grbReports.Controls.Add(Me.cmdReportAll)
Me.grbReports.Location = New System.Drawing.Point(221, 23)
Me.grbReports.Name = "grbReports"
Me.grbReports.Size = New System.Drawing.Size(345, 426)
Me.grbReports.TabIndex = 32
Me.grbReports.TabStop = False
'
'chkAllUsers
'
Me.chkAllUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.chkAllUsers.AutoSize = True
Me.chkAllUsers.Checked = True
Me.chkAllUsers.CheckState = System.Windows.Forms.CheckState.Checked
Me.chkAllUsers.Location = New System.Drawing.Point(14, 340)
Me.chkAllUsers.Name = "chkAllUsers"
Me.chkAllUsers.Size = New System.Drawing.Size(70, 18)
Me.chkAllUsers.TabIndex = 46
Me.chkAllUsers.Text = "All Users"
Me.chkAllUsers.UseVisualStyleBackColor = True
'
'cmdRemoveReport
'
Me.cmdRemoveReport.BackColor = System.Drawing.SystemColors.Control
Me.cmdRemoveReport.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRemoveReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdRemoveReport.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRemoveReport.Location = New System.Drawing.Point(258, 57)
Me.cmdRemoveReport.Name = "cmdRemoveReport"
Me.cmdRemoveReport.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRemoveReport.Size = New System.Drawing.Size(81, 25)
Me.cmdRemoveReport.TabIndex = 45
Me.cmdRemoveReport.Text = "Remove"
Me.cmdRemoveReport.UseVisualStyleBackColor = False
'
'cmdAddReport
'
Me.cmdAddReport.BackColor = System.Drawing.SystemColors.Control
Me.cmdAddReport.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdAddReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdAddReport.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdAddReport.Location = New System.Drawing.Point(258, 26)
Me.cmdAddReport.Name = "cmdAddReport"
Me.cmdAddReport.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdAddReport.Size = New System.Drawing.Size(81, 25)
Me.cmdAddReport.TabIndex = 44
Me.cmdAddReport.Text = "Add..."
Me.cmdAddReport.UseVisualStyleBackColor = False
'
'lvwUserListReport
'
Me.lvwUserListReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lvwUserListReport.BackColor = System.Drawing.SystemColors.Window
Me.lvwUserListReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
Me.lvwUserListReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lvwUserListReport.ForeColor = System.Drawing.SystemColors.WindowText
Me.lvwUserListReport.FullRowSelect = True
Me.lvwUserListReport.HideSelection = False
Me.lvwUserListReport.LabelWrap = False
Me.lvwUserListReport.Location = New System.Drawing.Point(8, 10)
Me.lvwUserListReport.Name = "lvwUserListReport"
Me.lvwUserListReport.Size = New System.Drawing.Size(244, 321)
Me.lvwUserListReport.TabIndex = 43
Me.lvwUserListReport.UseCompatibleStateImageBehavior = False
Me.lvwUserListReport.View = System.Windows.Forms.View.Details
'
'ColumnHeader4
'
Me.ColumnHeader4.Text = "Name"
Me.ColumnHeader4.Width = 200
'
'cmdReportSelected
'
Me.cmdReportSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.cmdReportSelected.BackColor = System.Drawing.SystemColors.Control
Me.cmdReportSelected.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdReportSelected.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdReportSelected.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdReportSelected.Location = New System.Drawing.Point(7, 367)
Me.cmdReportSelected.Name = "cmdReportSelected"
Me.cmdReportSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdReportSelected.Size = New System.Drawing.Size(324, 25)
Me.cmdReportSelected.TabIndex = 29
Me.cmdReportSelected.Text = "Report Selected Folder Permissions"
Me.cmdReportSelected.UseVisualStyleBackColor = False
'
'cmdReportAll
'
Me.cmdReportAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.cmdReportAll.BackColor = System.Drawing.SystemColors.Control
Me.cmdReportAll.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdReportAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdReportAll.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdReportAll.Location = New System.Drawing.Point(7, 398)
Me.cmdReportAll.Name = "cmdReportAll"
Me.cmdReportAll.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdReportAll.Size = New System.Drawing.Size(326, 25)
Me.cmdReportAll.TabIndex = 30
Me.cmdReportAll.Text = "Report All Folder Permissions"
Me.cmdReportAll.UseVisualStyleBackColor = False
'
'Panel2
'
Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.Panel2.Controls.Add(Me.cmdMailBoxSave)
Me.Panel2.Controls.Add(Me.txtServer)
Me.Panel2.Controls.Add(Me.txtMailbox)
Me.Panel2.Controls.Add(Me.lblServer)
Me.Panel2.Controls.Add(Me.lblMailbox)
Me.Panel2.Controls.Add(Me.PictureBox1)
Me.Panel2.Controls.Add(Me.lblDisclaimer)
Me.Panel2.Controls.Add(Me.lblDescription)
Me.Panel2.Controls.Add(Me.lblWelcomeText)
Me.Panel2.Controls.Add(Me.lblWelcome)
Me.Panel2.Location = New System.Drawing.Point(127, 21)
Me.Panel2.Name = "Panel2"
Me.Panel2.Size = New System.Drawing.Size(570, 461)
Me.Panel2.TabIndex = 21
'
'cmdMailBoxSave
'
Me.cmdMailBoxSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.cmdMailBoxSave.Location = New System.Drawing.Point(205, 368)
Me.cmdMailBoxSave.Name = "cmdMailBoxSave"
Me.cmdMailBoxSave.Size = New System.Drawing.Size(68, 24)
Me.cmdMailBoxSave.TabIndex = 10
Me.cmdMailBoxSave.Text = "Save"
Me.cmdMailBoxSave.UseVisualStyleBackColor = True
'
'txtServer
'
Me.txtServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.txtServer.Location = New System.Drawing.Point(111, 340)
Me.txtServer.Name = "txtServer"
Me.txtServer.Size = New System.Drawing.Size(163, 20)
Me.txtServer.TabIndex = 9
'
'txtMailbox
'
Me.txtMailbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.txtMailbox.Location = New System.Drawing.Point(111, 314)
Me.txtMailbox.Name = "txtMailbox"
Me.txtMailbox.Size = New System.Drawing.Size(163, 20)
Me.txtMailbox.TabIndex = 8
'
'lblServer
'
Me.lblServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lblServer.AutoSize = True
Me.lblServer.Location = New System.Drawing.Point(11, 340)
Me.lblServer.Name = "lblServer"
Me.lblServer.Size = New System.Drawing.Size(94, 14)
Me.lblServer.TabIndex = 7
Me.lblServer.Text = "Exchange Server:"
'
'lblMailbox
'
Me.lblMailbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
Me.lblMailbox.AutoSize = True
Me.lblMailbox.Location = New System.Drawing.Point(11, 314)
Me.lblMailbox.Name = "lblMailbox"
Me.lblMailbox.Size = New System.Drawing.Size(97, 14)
Me.lblMailbox.TabIndex = 6
Me.lblMailbox.Text = "Exchange Mailbox:"
'
'PictureBox1
'
Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
Me.PictureBox1.Location = New System.Drawing.Point(293, 311)
Me.PictureBox1.Name = "PictureBox1"
Me.PictureBox1.Size = New System.Drawing.Size(26, 17)
Me.PictureBox1.TabIndex = 5
Me.PictureBox1.TabStop = False
'
'lblDisclaimer
'
Me.lblDisclaimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblDisclaimer.Location = New System.Drawing.Point(325, 385)
Me.lblDisclaimer.Name = "lblDisclaimer"
Me.lblDisclaimer.Size = New System.Drawing.Size(239, 73)
Me.lblDisclaimer.TabIndex = 4
'
'lblDescription
'
Me.lblDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblDescription.Location = New System.Drawing.Point(325, 311)
Me.lblDescription.Name = "lblDescription"
Me.lblDescription.Size = New System.Drawing.Size(237, 73)
Me.lblDescription.TabIndex = 3
Me.lblDescription.Text = "License Information"
'
'lblWelcomeText
'
Me.lblWelcomeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblWelcomeText.Location = New System.Drawing.Point(11, 46)
Me.lblWelcomeText.Name = "lblWelcomeText"
Me.lblWelcomeText.Size = New System.Drawing.Size(553, 221)
Me.lblWelcomeText.TabIndex = 1
'
'lblWelcome
'
Me.lblWelcome.AutoSize = True
Me.lblWelcome.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblWelcome.Location = New System.Drawing.Point(10, 21)
Me.lblWelcome.Name = "lblWelcome"
Me.lblWelcome.Size = New System.Drawing.Size(79, 19)
Me.lblWelcome.TabIndex = 0
Me.lblWelcome.Text = "Welcome"
'
'ToolStripMenuItem1
'
Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
Me.ToolStripMenuItem1.Size = New System.Drawing.Size(32, 19)
'
'OpenFileDialog1
'
Me.OpenFileDialog1.FileName = "OpenFileDialog1"
'
'mnuBuyNow
'
Me.mnuBuyNow.Name = "mnuBuyNow"
Me.mnuBuyNow.Size = New System.Drawing.Size(190, 22)
Me.mnuBuyNow.Text = "Buy Now"
'
'ToolStripSeparator1
'
Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
Me.ToolStripSeparator1.Size = New System.Drawing.Size(187, 6)
'
'mnuEnterActivation
'
Me.mnuEnterActivation.Name = "mnuEnterActivation"
Me.mnuEnterActivation.Size = New System.Drawing.Size(190, 22)
Me.mnuEnterActivation.Text = "Enter Activation Code"
'
'frmEPM
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(697, 510)
Me.Controls.Add(Me.StatusBar1)
Me.Controls.Add(Me.ButtonBar1)
Me.Controls.Add(Me.MainMenu1)
Me.Controls.Add(Me.Panel1)
Me.Controls.Add(Me.Panel2)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(11, 57)
Me.Name = "frmEPM"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text = "BELNOREL Exchange Permission Manager"
Me.StatusBar1.ResumeLayout(False)
Me.StatusBar1.PerformLayout()
CType(Me.ButtonBar1, System.ComponentModel.ISupportInitialize).EndInit()
Me.MainMenu1.ResumeLayout(False)
Me.MainMenu1.PerformLayout()
Me.Panel1.ResumeLayout(False)
Me.Panel1.PerformLayout()
Me.grbPermissions.ResumeLayout(False)
Me.frPermissions.ResumeLayout(False)
Me.frDelete.ResumeLayout(False)
Me.frDelete.PerformLayout()
Me.frEdit.ResumeLayout(False)
Me.frEdit.PerformLayout()
Me.grbRemoveList.ResumeLayout(False)
Me.grbRemoveList.PerformLayout()
Me.grbReports.ResumeLayout(False)
Me.grbReports.PerformLayout()
Me.Panel2.ResumeLayout(False)
Me.Panel2.PerformLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
