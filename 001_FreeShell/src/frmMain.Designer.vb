Partial Class frmMain
	Inherits System.Windows.Forms.Form
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cdlDialog As AxMSComDlg.AxCommonDialog
	Public WithEvents StatusBar1 As Axmscomctl.AxStatusBar
	Public WithEvents imlIcons As Axmscomctl.AxImageList
	Public WithEvents tbrToolBar As Axmscomctl.AxToolbar
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Public WithEvents mnuFileNew As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSep1 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSep2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSep3 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
	Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
	Public WithEvents lstStaticList As System.Windows.Forms.ListBox
	Public WithEvents lblInfo As System.Windows.Forms.Label
	Public WithEvents fraVariables As System.Windows.Forms.GroupBox
	Public WithEvents lvwVariables As Axmscomctl.AxListView
	Public WithEvents btnAddVariable As System.Windows.Forms.Button
	Public WithEvents btnEditVariable As System.Windows.Forms.Button
	Public WithEvents btnRemoveVariable As System.Windows.Forms.Button
	Public WithEvents txtIf As System.Windows.Forms.TextBox
	Public WithEvents lblIf As System.Windows.Forms.Label
	Public WithEvents fraRules As System.Windows.Forms.GroupBox
	Public WithEvents btnRemove As System.Windows.Forms.Button
	Public WithEvents btnAdd As System.Windows.Forms.Button
	Public WithEvents lvwRule As Axmscomctl.AxListView
	Friend WithEvents pnlConditions As System.Windows.Forms.Panel
	Friend WithEvents pnlRules As System.Windows.Forms.Panel
	Friend WithEvents pnlVariableValues As System.Windows.Forms.Panel
	Friend WithEvents pnlVariables As System.Windows.Forms.Panel
	Friend WithEvents pnlValues As System.Windows.Forms.Panel
	Friend WithEvents lblValues As System.Windows.Forms.Label
	Public WithEvents lblThen As System.Windows.Forms.Label
	Public WithEvents txtThen As System.Windows.Forms.TextBox
	Friend WithEvents btnEditRule As System.Windows.Forms.Button
	Friend WithEvents mnuFilePublish As System.Windows.Forms.MenuItem
	Friend WithEvents dlgSavePublish As System.Windows.Forms.SaveFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar1 = New Axmscomctl.AxStatusBar
        Me.imlIcons = New Axmscomctl.AxImageList
        Me.tbrToolBar = New Axmscomctl.AxToolbar
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuFileSep1 = New System.Windows.Forms.MenuItem
        Me.mnuFilePublish = New System.Windows.Forms.MenuItem
        Me.mnuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFileSep2 = New System.Windows.Forms.MenuItem
        Me.mnuFilePrint = New System.Windows.Forms.MenuItem
        Me.mnuFileSep3 = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.lstStaticList = New System.Windows.Forms.ListBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.fraVariables = New System.Windows.Forms.GroupBox
        Me.pnlValues = New System.Windows.Forms.Panel
        Me.lblValues = New System.Windows.Forms.Label
        Me.btnEditVariable = New System.Windows.Forms.Button
        Me.lvwVariables = New Axmscomctl.AxListView
        Me.btnRemoveVariable = New System.Windows.Forms.Button
        Me.btnAddVariable = New System.Windows.Forms.Button
        Me.txtIf = New System.Windows.Forms.TextBox
        Me.lblIf = New System.Windows.Forms.Label
        Me.fraRules = New System.Windows.Forms.GroupBox
        Me.btnEditRule = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lvwRule = New Axmscomctl.AxListView
        Me.pnlConditions = New System.Windows.Forms.Panel
        Me.lblThen = New System.Windows.Forms.Label
        Me.txtThen = New System.Windows.Forms.TextBox
        Me.pnlRules = New System.Windows.Forms.Panel
        Me.pnlVariableValues = New System.Windows.Forms.Panel
        Me.pnlVariables = New System.Windows.Forms.Panel
        Me.dlgSavePublish = New System.Windows.Forms.SaveFileDialog
        CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imlIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbrToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVariables.SuspendLayout()
        Me.pnlValues.SuspendLayout()
        CType(Me.lvwVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRules.SuspendLayout()
        CType(Me.lvwRule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConditions.SuspendLayout()
        Me.pnlRules.SuspendLayout()
        Me.pnlVariableValues.SuspendLayout()
        Me.pnlVariables.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StatusBar1.Location = New System.Drawing.Point(0, 442)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.OcxState = CType(resources.GetObject("StatusBar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.StatusBar1.Size = New System.Drawing.Size(742, 27)
        Me.StatusBar1.TabIndex = 1
        '
        'imlIcons
        '
        Me.imlIcons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imlIcons.ContainingControl = Me
        Me.imlIcons.Enabled = True
        Me.imlIcons.Location = New System.Drawing.Point(112, 344)
        Me.imlIcons.Name = "imlIcons"
        Me.imlIcons.OcxState = CType(resources.GetObject("imlIcons.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imlIcons.Size = New System.Drawing.Size(38, 38)
        Me.imlIcons.TabIndex = 2
        '
        'tbrToolBar
        '
        Me.tbrToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrToolBar.Location = New System.Drawing.Point(0, 0)
        Me.tbrToolBar.Name = "tbrToolBar"
        Me.tbrToolBar.OcxState = CType(resources.GetObject("tbrToolBar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tbrToolBar.Buttons.Add(, , "New")
        Me.tbrToolBar.Buttons.Add(, , "Open")
        Me.tbrToolBar.Buttons.Add(, , "Save")
        Me.tbrToolBar.Buttons.Add(, , , mscomctl.ButtonStyleConstants.tbrSeparator)
        Me.tbrToolBar.Buttons.Add(, , "Print")
        Me.tbrToolBar.Buttons.Add(, , , mscomctl.ButtonStyleConstants.tbrSeparator)
        Me.tbrToolBar.Buttons.Add(, , "Publish")
        Me.tbrToolBar.Buttons.Add(, , , mscomctl.ButtonStyleConstants.tbrSeparator)
        Me.tbrToolBar.Buttons.Add(, , "About")
        Me.tbrToolBar.Size = New System.Drawing.Size(742, 38)
        Me.tbrToolBar.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSep1, Me.mnuFilePublish, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSep2, Me.mnuFilePrint, Me.mnuFileSep3, Me.mnuFileExit})
        Me.mnuFile.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuFileSep1
        '
        Me.mnuFileSep1.Index = 2
        Me.mnuFileSep1.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileSep1.Text = "-"
        '
        'mnuFilePublish
        '
        Me.mnuFilePublish.Index = 3
        Me.mnuFilePublish.Text = "&Publish"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Enabled = False
        Me.mnuFileSave.Index = 4
        Me.mnuFileSave.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Enabled = False
        Me.mnuFileSaveAs.Index = 5
        Me.mnuFileSaveAs.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileSaveAs.Text = "Save &As..."
        '
        'mnuFileSep2
        '
        Me.mnuFileSep2.Index = 6
        Me.mnuFileSep2.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileSep2.Text = "-"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Enabled = False
        Me.mnuFilePrint.Index = 7
        Me.mnuFilePrint.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFilePrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuFilePrint.Text = "&Print..."
        '
        'mnuFileSep3
        '
        Me.mnuFileSep3.Index = 8
        Me.mnuFileSep3.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileSep3.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 9
        Me.mnuFileExit.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 1
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpAbout})
        Me.mnuHelp.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 0
        Me.mnuHelpAbout.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuHelpAbout.Text = "&About..."
        '
        'lstStaticList
        '
        Me.lstStaticList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStaticList.BackColor = System.Drawing.SystemColors.Window
        Me.lstStaticList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStaticList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStaticList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStaticList.ItemHeight = 14
        Me.lstStaticList.Location = New System.Drawing.Point(5, 24)
        Me.lstStaticList.Name = "lstStaticList"
        Me.lstStaticList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStaticList.Size = New System.Drawing.Size(276, 74)
        Me.lstStaticList.TabIndex = 7
        Me.lstStaticList.TabStop = False
        Me.lstStaticList.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfo.Location = New System.Drawing.Point(5, 24)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(276, 74)
        Me.lblInfo.TabIndex = 8
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraVariables
        '
        Me.fraVariables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraVariables.BackColor = System.Drawing.SystemColors.Control
        Me.fraVariables.Controls.Add(Me.pnlValues)
        Me.fraVariables.Controls.Add(Me.btnEditVariable)
        Me.fraVariables.Controls.Add(Me.lvwVariables)
        Me.fraVariables.Controls.Add(Me.btnRemoveVariable)
        Me.fraVariables.Controls.Add(Me.btnAddVariable)
        Me.fraVariables.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraVariables.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraVariables.Location = New System.Drawing.Point(0, 0)
        Me.fraVariables.Name = "fraVariables"
        Me.fraVariables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraVariables.Size = New System.Drawing.Size(294, 404)
        Me.fraVariables.TabIndex = 5
        Me.fraVariables.TabStop = False
        Me.fraVariables.Text = "Variables"
        '
        'pnlValues
        '
        Me.pnlValues.Controls.Add(Me.lblValues)
        Me.pnlValues.Controls.Add(Me.lstStaticList)
        Me.pnlValues.Controls.Add(Me.lblInfo)
        Me.pnlValues.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlValues.Location = New System.Drawing.Point(3, 288)
        Me.pnlValues.Name = "pnlValues"
        Me.pnlValues.Size = New System.Drawing.Size(288, 113)
        Me.pnlValues.TabIndex = 9
        '
        'lblValues
        '
        Me.lblValues.Location = New System.Drawing.Point(5, 0)
        Me.lblValues.Name = "lblValues"
        Me.lblValues.Size = New System.Drawing.Size(72, 16)
        Me.lblValues.TabIndex = 9
        Me.lblValues.Text = "Values"
        '
        'btnEditVariable
        '
        Me.btnEditVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditVariable.BackColor = System.Drawing.SystemColors.Control
        Me.btnEditVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEditVariable.Enabled = False
        Me.btnEditVariable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditVariable.Location = New System.Drawing.Point(214, 54)
        Me.btnEditVariable.Name = "btnEditVariable"
        Me.btnEditVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEditVariable.Size = New System.Drawing.Size(73, 25)
        Me.btnEditVariable.TabIndex = 2
        Me.btnEditVariable.Text = "&Edit"
        '
        'lvwVariables
        '
        Me.lvwVariables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwVariables.ContainingControl = Me
        Me.lvwVariables.Location = New System.Drawing.Point(8, 22)
        Me.lvwVariables.Name = "lvwVariables"
        Me.lvwVariables.OcxState = CType(resources.GetObject("lvwVariables.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvwVariables.ColumnHeaders.Add(, , "Name", 100)
        Me.lvwVariables.ColumnHeaders.Add(, , "Type", 130)
        Me.lvwVariables.Size = New System.Drawing.Size(202, 258)
        Me.lvwVariables.TabIndex = 0
        '
        'btnRemoveVariable
        '
        Me.btnRemoveVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveVariable.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemoveVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRemoveVariable.Enabled = False
        Me.btnRemoveVariable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemoveVariable.Location = New System.Drawing.Point(214, 86)
        Me.btnRemoveVariable.Name = "btnRemoveVariable"
        Me.btnRemoveVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRemoveVariable.Size = New System.Drawing.Size(73, 25)
        Me.btnRemoveVariable.TabIndex = 3
        Me.btnRemoveVariable.Text = "&Remove"
        '
        'btnAddVariable
        '
        Me.btnAddVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddVariable.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAddVariable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddVariable.Location = New System.Drawing.Point(214, 22)
        Me.btnAddVariable.Name = "btnAddVariable"
        Me.btnAddVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAddVariable.Size = New System.Drawing.Size(73, 25)
        Me.btnAddVariable.TabIndex = 1
        Me.btnAddVariable.Text = "&Add"
        '
        'txtIf
        '
        Me.txtIf.AcceptsReturn = True
        Me.txtIf.AutoSize = False
        Me.txtIf.BackColor = System.Drawing.SystemColors.Window
        Me.txtIf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIf.Location = New System.Drawing.Point(8, 20)
        Me.txtIf.MaxLength = 0
        Me.txtIf.Multiline = True
        Me.txtIf.Name = "txtIf"
        Me.txtIf.ReadOnly = True
        Me.txtIf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIf.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIf.Size = New System.Drawing.Size(233, 144)
        Me.txtIf.TabIndex = 7
        Me.txtIf.TabStop = False
        Me.txtIf.Text = ""
        '
        'lblIf
        '
        Me.lblIf.BackColor = System.Drawing.SystemColors.Control
        Me.lblIf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIf.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIf.Location = New System.Drawing.Point(8, 0)
        Me.lblIf.Name = "lblIf"
        Me.lblIf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIf.Size = New System.Drawing.Size(33, 16)
        Me.lblIf.TabIndex = 5
        Me.lblIf.Text = "If..."
        '
        'fraRules
        '
        Me.fraRules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraRules.BackColor = System.Drawing.SystemColors.Control
        Me.fraRules.Controls.Add(Me.btnEditRule)
        Me.fraRules.Controls.Add(Me.btnRemove)
        Me.fraRules.Controls.Add(Me.btnAdd)
        Me.fraRules.Controls.Add(Me.lvwRule)
        Me.fraRules.Controls.Add(Me.imlIcons)
        Me.fraRules.Controls.Add(Me.pnlConditions)
        Me.fraRules.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRules.Location = New System.Drawing.Point(8, 0)
        Me.fraRules.Name = "fraRules"
        Me.fraRules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRules.Size = New System.Drawing.Size(440, 404)
        Me.fraRules.TabIndex = 9
        Me.fraRules.TabStop = False
        Me.fraRules.Text = "Rules"
        '
        'btnEditRule
        '
        Me.btnEditRule.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditRule.Location = New System.Drawing.Point(108, 54)
        Me.btnEditRule.Name = "btnEditRule"
        Me.btnEditRule.Size = New System.Drawing.Size(73, 25)
        Me.btnEditRule.TabIndex = 12
        Me.btnEditRule.Text = "&Edit"
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRemove.Enabled = False
        Me.btnRemove.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemove.Location = New System.Drawing.Point(108, 86)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRemove.Size = New System.Drawing.Size(73, 25)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "&Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(108, 22)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd.Size = New System.Drawing.Size(73, 25)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        '
        'lvwRule
        '
        Me.lvwRule.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwRule.ContainingControl = Me
        Me.lvwRule.Location = New System.Drawing.Point(8, 22)
        Me.lvwRule.Name = "lvwRule"
        Me.lvwRule.OcxState = CType(resources.GetObject("lvwRule.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvwRule.ColumnHeaders.Add(, , "Rule", 80)
        Me.lvwRule.Size = New System.Drawing.Size(92, 370)
        Me.lvwRule.TabIndex = 9
        '
        'pnlConditions
        '
        Me.pnlConditions.Controls.Add(Me.lblThen)
        Me.pnlConditions.Controls.Add(Me.txtThen)
        Me.pnlConditions.Controls.Add(Me.lblIf)
        Me.pnlConditions.Controls.Add(Me.txtIf)
        Me.pnlConditions.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlConditions.Location = New System.Drawing.Point(189, 22)
        Me.pnlConditions.Name = "pnlConditions"
        Me.pnlConditions.Size = New System.Drawing.Size(248, 379)
        Me.pnlConditions.TabIndex = 11
        '
        'lblThen
        '
        Me.lblThen.BackColor = System.Drawing.SystemColors.Control
        Me.lblThen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThen.Location = New System.Drawing.Point(8, 184)
        Me.lblThen.Name = "lblThen"
        Me.lblThen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThen.Size = New System.Drawing.Size(65, 16)
        Me.lblThen.TabIndex = 9
        Me.lblThen.Text = "Then..."
        '
        'txtThen
        '
        Me.txtThen.AcceptsReturn = True
        Me.txtThen.AutoSize = False
        Me.txtThen.BackColor = System.Drawing.SystemColors.Window
        Me.txtThen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThen.Location = New System.Drawing.Point(8, 204)
        Me.txtThen.MaxLength = 0
        Me.txtThen.Multiline = True
        Me.txtThen.Name = "txtThen"
        Me.txtThen.ReadOnly = True
        Me.txtThen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtThen.Size = New System.Drawing.Size(233, 165)
        Me.txtThen.TabIndex = 10
        Me.txtThen.TabStop = False
        Me.txtThen.Text = ""
        '
        'pnlRules
        '
        Me.pnlRules.Controls.Add(Me.fraRules)
        Me.pnlRules.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRules.Location = New System.Drawing.Point(294, 38)
        Me.pnlRules.Name = "pnlRules"
        Me.pnlRules.Size = New System.Drawing.Size(448, 404)
        Me.pnlRules.TabIndex = 12
        '
        'pnlVariableValues
        '
        Me.pnlVariableValues.Controls.Add(Me.pnlVariables)
        Me.pnlVariableValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVariableValues.Location = New System.Drawing.Point(0, 38)
        Me.pnlVariableValues.Name = "pnlVariableValues"
        Me.pnlVariableValues.Size = New System.Drawing.Size(294, 404)
        Me.pnlVariableValues.TabIndex = 13
        '
        'pnlVariables
        '
        Me.pnlVariables.Controls.Add(Me.fraVariables)
        Me.pnlVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVariables.Location = New System.Drawing.Point(0, 0)
        Me.pnlVariables.Name = "pnlVariables"
        Me.pnlVariables.Size = New System.Drawing.Size(294, 404)
        Me.pnlVariables.TabIndex = 8
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(742, 469)
        Me.Controls.Add(Me.pnlVariableValues)
        Me.Controls.Add(Me.pnlRules)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.tbrToolBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(15, 38)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(750, 496)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "::: FreeShell :::"
        Me.TransparencyKey = System.Drawing.Color.Purple
        CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imlIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbrToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVariables.ResumeLayout(False)
        Me.pnlValues.ResumeLayout(False)
        CType(Me.lvwVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRules.ResumeLayout(False)
        CType(Me.lvwRule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConditions.ResumeLayout(False)
        Me.pnlRules.ResumeLayout(False)
        Me.pnlVariableValues.ResumeLayout(False)
        Me.pnlVariables.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
