Partial Class frmLineCounter
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents stsMain As System.Windows.Forms.StatusBar
    Friend WithEvents dlgFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lstFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFileExtensions As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents tabFiles As System.Windows.Forms.TabPage
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents colPerc As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblLP As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCountEmpty As System.Windows.Forms.CheckBox
    Friend WithEvents chkComments As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuBar1 As TD.SandBar.MenuBar
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents prgMain As System.Windows.Forms.ProgressBar
    Friend WithEvents lblTotalFiles As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkFastMode As System.Windows.Forms.CheckBox
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mnuFile As TD.SandBar.MenuBarItem
    Friend WithEvents mnuFolder As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuAddFiles As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuCount As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuExit As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuLst As TD.SandBar.MenuBarItem
    Friend WithEvents mnuRemSel As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuRemAll As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuSelAll As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuUnselAll As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuReverseSel As TD.SandBar.MenuButtonItem
    Friend WithEvents MenuItem3 As TD.SandBar.MenuButtonItem
    Friend WithEvents mnuOpenSelected As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolBar1 As TD.SandBar.ToolBar
    Friend WithEvents ButtonItem1 As TD.SandBar.ButtonItem
    Friend WithEvents ilStandard As System.Windows.Forms.ImageList
    Friend WithEvents sandBar As TD.SandBar.SandBarManager
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonItem2 As TD.SandBar.ButtonItem
    Friend WithEvents ButtonItem3 As TD.SandBar.ButtonItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLineCounter))
        Me.stsMain = New System.Windows.Forms.StatusBar()
        Me.dlgFiles = New System.Windows.Forms.OpenFileDialog()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabFiles = New System.Windows.Forms.TabPage()
        Me.prgMain = New System.Windows.Forms.ProgressBar()
        Me.lblTotalFiles = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblLP = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.colPerc = New System.Windows.Forms.ColumnHeader()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkFastMode = New System.Windows.Forms.CheckBox()
        Me.chkCountEmpty = New System.Windows.Forms.CheckBox()
        Me.chkComments = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.txtFileExtensions = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sandBar = New TD.SandBar.SandBarManager()
        Me.bottomSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.leftSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.rightSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.topSandBarDock = New TD.SandBar.ToolBarContainer()
        Me.MenuBar1 = New TD.SandBar.MenuBar()
        Me.mnuFile = New TD.SandBar.MenuBarItem()
        Me.mnuFolder = New TD.SandBar.MenuButtonItem()
        Me.mnuAddFiles = New TD.SandBar.MenuButtonItem()
        Me.mnuCount = New TD.SandBar.MenuButtonItem()
        Me.mnuExit = New TD.SandBar.MenuButtonItem()
        Me.mnuLst = New TD.SandBar.MenuBarItem()
        Me.mnuRemSel = New TD.SandBar.MenuButtonItem()
        Me.mnuRemAll = New TD.SandBar.MenuButtonItem()
        Me.mnuSelAll = New TD.SandBar.MenuButtonItem()
        Me.mnuUnselAll = New TD.SandBar.MenuButtonItem()
        Me.mnuReverseSel = New TD.SandBar.MenuButtonItem()
        Me.MenuItem3 = New TD.SandBar.MenuButtonItem()
        Me.mnuOpenSelected = New TD.SandBar.MenuButtonItem()
        Me.ilStandard = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New TD.SandBar.ToolBar()
        Me.ButtonItem3 = New TD.SandBar.ButtonItem()
        Me.ButtonItem1 = New TD.SandBar.ButtonItem()
        Me.ButtonItem2 = New TD.SandBar.ButtonItem()
        Me.tabMain.SuspendLayout()
        Me.tabFiles.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.topSandBarDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'stsMain
        '
        Me.stsMain.Location = New System.Drawing.Point(0, 367)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(576, 22)
        Me.stsMain.TabIndex = 1
        Me.stsMain.Text = "Drag and Drop Files or use ""File"" menu to open/add files"
        '
        'dlgFiles
        '
        Me.dlgFiles.Multiselect = True
        '
        'tabMain
        '
        Me.tabMain.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabFiles)
        Me.tabMain.Controls.Add(Me.TabPage2)
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Location = New System.Drawing.Point(0, 50)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(576, 246)
        Me.tabMain.TabIndex = 4
        '
        'tabFiles
        '
        Me.tabFiles.Controls.Add(Me.prgMain)
        Me.tabFiles.Controls.Add(Me.lblTotalFiles)
        Me.tabFiles.Controls.Add(Me.Label11)
        Me.tabFiles.Controls.Add(Me.lblLP)
        Me.tabFiles.Controls.Add(Me.Label4)
        Me.tabFiles.Controls.Add(Me.lblCount)
        Me.tabFiles.Controls.Add(Me.Label1)
        Me.tabFiles.Controls.Add(Me.lstFiles)
        Me.tabFiles.Location = New System.Drawing.Point(23, 4)
        Me.tabFiles.Name = "tabFiles"
        Me.tabFiles.Size = New System.Drawing.Size(549, 238)
        Me.tabFiles.TabIndex = 0
        Me.tabFiles.Text = "Files - Project"
        '
        'prgMain
        '
        Me.prgMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.prgMain.Location = New System.Drawing.Point(0, 222)
        Me.prgMain.Name = "prgMain"
        Me.prgMain.Size = New System.Drawing.Size(549, 16)
        Me.prgMain.TabIndex = 12
        '
        'lblTotalFiles
        '
        Me.lblTotalFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblTotalFiles.Location = New System.Drawing.Point(248, 198)
        Me.lblTotalFiles.Name = "lblTotalFiles"
        Me.lblTotalFiles.Size = New System.Drawing.Size(64, 16)
        Me.lblTotalFiles.TabIndex = 11
        Me.lblTotalFiles.Text = "0"
        Me.lblTotalFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tipMain.SetToolTip(Me.lblTotalFiles, "Total line count")
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(176, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Total Files :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLP
        '
        Me.lblLP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLP.Location = New System.Drawing.Point(448, 198)
        Me.lblLP.Name = "lblLP"
        Me.lblLP.Size = New System.Drawing.Size(100, 16)
        Me.lblLP.TabIndex = 9
        Me.lblLP.Text = "0"
        Me.lblLP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tipMain.SetToolTip(Me.lblLP, "Average line count for a file in list")
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(344, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "L/P (line per file) :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblCount.Location = New System.Drawing.Point(80, 198)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(88, 16)
        Me.lblCount.TabIndex = 5
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tipMain.SetToolTip(Me.lblCount, "Total line count")
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(8, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Line Count :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstFiles
        '
        Me.lstFiles.AllowColumnReorder = True
        Me.lstFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.colPerc})
        Me.lstFiles.FullRowSelect = True
        Me.lstFiles.GridLines = True
        Me.lstFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(549, 190)
        Me.lstFiles.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstFiles.TabIndex = 1
        Me.tipMain.SetToolTip(Me.lstFiles, "Add new files by drag and drop or from ""File"" menu")
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 380
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Line Count"
        Me.ColumnHeader2.Width = 90
        '
        'colPerc
        '
        Me.colPerc.Text = "Perc."
        Me.colPerc.Width = 50
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(23, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(549, 238)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Options"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkFastMode)
        Me.GroupBox2.Controls.Add(Me.chkCountEmpty)
        Me.GroupBox2.Controls.Add(Me.chkComments)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(549, 96)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Other Options"
        '
        'chkFastMode
        '
        Me.chkFastMode.Checked = True
        Me.chkFastMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFastMode.Location = New System.Drawing.Point(8, 16)
        Me.chkFastMode.Name = "chkFastMode"
        Me.chkFastMode.Size = New System.Drawing.Size(208, 24)
        Me.chkFastMode.TabIndex = 4
        Me.chkFastMode.Text = "Fast Mode (just count fuckin' lines)"
        Me.tipMain.SetToolTip(Me.chkFastMode, "Support (VB Syntax, C Syntax, HTML Syntax and ASM)")
        '
        'chkCountEmpty
        '
        Me.chkCountEmpty.Enabled = False
        Me.chkCountEmpty.Location = New System.Drawing.Point(8, 64)
        Me.chkCountEmpty.Name = "chkCountEmpty"
        Me.chkCountEmpty.Size = New System.Drawing.Size(152, 24)
        Me.chkCountEmpty.TabIndex = 3
        Me.chkCountEmpty.Text = "Count Empty Lines"
        Me.tipMain.SetToolTip(Me.chkCountEmpty, "Count empty lines")
        '
        'chkComments
        '
        Me.chkComments.Enabled = False
        Me.chkComments.Location = New System.Drawing.Point(8, 40)
        Me.chkComments.Name = "chkComments"
        Me.chkComments.Size = New System.Drawing.Size(152, 24)
        Me.chkComments.TabIndex = 0
        Me.chkComments.Text = "Count Comments"
        Me.tipMain.SetToolTip(Me.chkComments, "Count comment lines in source code files")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnFilter)
        Me.GroupBox1.Controls.Add(Me.txtFileExtensions)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(549, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Options"
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(488, 16)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(48, 23)
        Me.btnFilter.TabIndex = 2
        Me.btnFilter.Text = "&Filter"
        '
        'txtFileExtensions
        '
        Me.txtFileExtensions.Location = New System.Drawing.Point(112, 16)
        Me.txtFileExtensions.Name = "txtFileExtensions"
        Me.txtFileExtensions.Size = New System.Drawing.Size(368, 20)
        Me.txtFileExtensions.TabIndex = 1
        Me.txtFileExtensions.Text = ""
        Me.tipMain.SetToolTip(Me.txtFileExtensions, "Filter file list using these configuration")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Add These Files :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(23, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(549, 238)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "About"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.LinkLabel2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 88)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Developer"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(72, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Jan Novak"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(72, 40)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(120, 23)
        Me.LinkLabel2.TabIndex = 7
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "jan@novak.example"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tipMain.SetToolTip(Me.LinkLabel2, "Click to goto website")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.LinkLabel1)
        Me.GroupBox4.Location = New System.Drawing.Point(216, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 224)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Application"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(304, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Or simply can report how many lines in lots of file."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.Location = New System.Drawing.Point(80, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Line Counter"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(80, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 40)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Line Counter is small application which can help you to track how many lines you " & _
        "coded in a project ? "
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(312, 24)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Line Counter developed in VB .NET, Source code is avaliable on website and licens" & _
        "ed under GPL."
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(8, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(312, 32)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Menu && Toolbar : SandBar Copyright (c) 2004 by Sam Carter, http://www.sandbar-vend" & _
        "or.example/net/"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 152)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(136, 23)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.novak.example"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tipMain.SetToolTip(Me.LinkLabel1, "Click to goto website")
        '
        'btnCount
        '
        Me.btnCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCount.Location = New System.Drawing.Point(472, 300)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(96, 23)
        Me.btnCount.TabIndex = 7
        Me.btnCount.Text = "Start &Count"
        Me.tipMain.SetToolTip(Me.btnCount, "Start to count (F5)")
        '
        'dlgFolder
        '
        Me.dlgFolder.Description = "Add All files in this folder"
        Me.dlgFolder.ShowNewFolderButton = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 287)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(576, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.Location = New System.Drawing.Point(472, 332)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 24)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Add Files and Click ""Start Count"""
        '
        'sandBar
        '
        Me.sandBar.BottomContainer = Me.bottomSandBarDock
        Me.sandBar.LeftContainer = Me.leftSandBarDock
        Me.sandBar.OwnerForm = Me
        Me.sandBar.RightContainer = Me.rightSandBarDock
        Me.sandBar.TopContainer = Me.topSandBarDock
        '
        'bottomSandBarDock
        '
        Me.bottomSandBarDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandBarDock.Location = New System.Drawing.Point(0, 389)
        Me.bottomSandBarDock.Manager = Me.sandBar
        Me.bottomSandBarDock.Name = "bottomSandBarDock"
        Me.bottomSandBarDock.Size = New System.Drawing.Size(576, 0)
        Me.bottomSandBarDock.TabIndex = 17
        '
        'leftSandBarDock
        '
        Me.leftSandBarDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandBarDock.Location = New System.Drawing.Point(0, 50)
        Me.leftSandBarDock.Manager = Me.sandBar
        Me.leftSandBarDock.Name = "leftSandBarDock"
        Me.leftSandBarDock.Size = New System.Drawing.Size(0, 339)
        Me.leftSandBarDock.TabIndex = 15
        '
        'rightSandBarDock
        '
        Me.rightSandBarDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandBarDock.Location = New System.Drawing.Point(576, 50)
        Me.rightSandBarDock.Manager = Me.sandBar
        Me.rightSandBarDock.Name = "rightSandBarDock"
        Me.rightSandBarDock.Size = New System.Drawing.Size(0, 339)
        Me.rightSandBarDock.TabIndex = 16
        '
        'topSandBarDock
        '
        Me.topSandBarDock.Controls.Add(Me.MenuBar1)
        Me.topSandBarDock.Controls.Add(Me.ToolBar1)
        Me.topSandBarDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandBarDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandBarDock.Manager = Me.sandBar
        Me.topSandBarDock.Name = "topSandBarDock"
        Me.topSandBarDock.Size = New System.Drawing.Size(576, 50)
        Me.topSandBarDock.TabIndex = 18
        '
        'MenuBar1
        '
        Me.MenuBar1.AllowVerticalDock = False
        Me.MenuBar1.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.mnuFile, Me.mnuLst})
        Me.MenuBar1.Guid = New System.Guid("a59155e1-c8ec-4937-87bb-ac3009bc3f43")
        Me.MenuBar1.ImageList = Me.ilStandard
        Me.MenuBar1.Location = New System.Drawing.Point(2, 0)
        Me.MenuBar1.Movable = False
        Me.MenuBar1.Name = "MenuBar1"
        Me.MenuBar1.ShowShortcutsInToolTips = True
        Me.MenuBar1.Size = New System.Drawing.Size(574, 24)
        Me.MenuBar1.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.mnuFolder, Me.mnuAddFiles, Me.mnuCount, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFolder
        '
        Me.mnuFolder.ImageIndex = 2
        Me.mnuFolder.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFolder.Text = "&Add Project (Folder + Subfolders + Files)"
        '
        'mnuAddFiles
        '
        Me.mnuAddFiles.ImageIndex = 1
        Me.mnuAddFiles.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuAddFiles.Text = "&Add File(s)"
        '
        'mnuCount
        '
        Me.mnuCount.ImageIndex = 4
        Me.mnuCount.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuCount.Text = "Start &Count"
        '
        'mnuExit
        '
        Me.mnuExit.BeginGroup = True
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuExit.Text = "E&xit"
        '
        'mnuLst
        '
        Me.mnuLst.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.mnuRemSel, Me.mnuRemAll, Me.mnuSelAll, Me.mnuUnselAll, Me.mnuReverseSel, Me.MenuItem3, Me.mnuOpenSelected})
        Me.mnuLst.Text = "&List"
        '
        'mnuRemSel
        '
        Me.mnuRemSel.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuRemSel.Text = "&Remove Selected Item(s)"
        '
        'mnuRemAll
        '
        Me.mnuRemAll.Text = "Remove &All Item(s)"
        '
        'mnuSelAll
        '
        Me.mnuSelAll.BeginGroup = True
        Me.mnuSelAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuSelAll.Text = "&Select All"
        '
        'mnuUnselAll
        '
        Me.mnuUnselAll.Text = "&UnSelect All"
        '
        'mnuReverseSel
        '
        Me.mnuReverseSel.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuReverseSel.Text = "R&everse Selection"
        '
        'MenuItem3
        '
        Me.MenuItem3.BeginGroup = True
        Me.MenuItem3.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.MenuItem3.Text = "Re&check Options and Filter List"
        '
        'mnuOpenSelected
        '
        Me.mnuOpenSelected.Text = "&Open Selected File(s)"
        '
        'ilStandard
        '
        Me.ilStandard.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilStandard.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilStandard.ImageStream = CType(resources.GetObject("ilStandard.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilStandard.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.ButtonItem3, Me.ButtonItem1, Me.ButtonItem2})
        Me.ToolBar1.DockLine = 1
        Me.ToolBar1.Guid = New System.Guid("27a169af-2ce4-47dd-a43f-8e3c49be310b")
        Me.ToolBar1.ImageList = Me.ilStandard
        Me.ToolBar1.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar1.Movable = False
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowShortcutsInToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(574, 26)
        Me.ToolBar1.Stretch = True
        Me.ToolBar1.TabIndex = 1
        Me.ToolBar1.Text = "File"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.BuddyMenu = Me.mnuCount
        Me.ButtonItem3.ImageIndex = 4
        Me.ButtonItem3.Text = "Start Count"
        Me.ButtonItem3.ToolTipText = "Start Count"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.BeginGroup = True
        Me.ButtonItem1.BuddyMenu = Me.mnuAddFiles
        Me.ButtonItem1.ImageIndex = 1
        Me.ButtonItem1.Text = "Add File(s)"
        Me.ButtonItem1.ToolTipText = "Add File(s)"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.BuddyMenu = Me.mnuFolder
        Me.ButtonItem2.ImageIndex = 2
        Me.ButtonItem2.Text = "Add Project"
        Me.ButtonItem2.ToolTipText = "Add Project (Folder + Subfolders + Files)"
        '
        'frmLineCounter
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 389)
        Me.Controls.Add(Me.btnCount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.leftSandBarDock)
        Me.Controls.Add(Me.rightSandBarDock)
        Me.Controls.Add(Me.bottomSandBarDock)
        Me.Controls.Add(Me.topSandBarDock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLineCounter"
        Me.Text = "Line Counter v1.4"
        Me.tabMain.ResumeLayout(False)
        Me.tabFiles.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.topSandBarDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
