<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAIN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAIN))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsdRun = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsRUN = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsRunGrp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdNEW2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdNEW_BOT = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdNEW_GROUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdDEL = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdEDIT_GROUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.BotProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdSETTING = New System.Windows.Forms.ToolStripButton()
        Me.tsAbout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEXIT = New System.Windows.Forms.ToolStripButton()
        Me.lstBOTS = New System.Windows.Forms.ListView()
        Me.clmNAME = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clmGroup = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BotList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunSelectedBotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewBotProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grpStat = New System.Windows.Forms.GroupBox()
        Me.txtProf = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdImportConf = New System.Windows.Forms.Button()
        Me.cmdConfOpenFolder = New System.Windows.Forms.Button()
        Me.cmdConfOpen = New System.Windows.Forms.Button()
        Me.lstCONF = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdOpenLogFolder = New System.Windows.Forms.Button()
        Me.cmdOpenLog = New System.Windows.Forms.Button()
        Me.lstLOG = New System.Windows.Forms.ListBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdOpen_Plug = New System.Windows.Forms.Button()
        Me.cmdOpen_Logs = New System.Windows.Forms.Button()
        Me.cmdOpen_Conf = New System.Windows.Forms.Button()
        Me.txtPPlug = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPLog = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPConf = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmbINT = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbGroup2 = New System.Windows.Forms.ComboBox()
        Me.chkRun = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdSTART = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbGROUP = New System.Windows.Forms.ComboBox()
        Me.GroupList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RunAllBotsInGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteCurrentGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.stats = New System.Windows.Forms.Timer(Me.components)
        Me.tsMAP = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.BotList.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpStat.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupList.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsdRun, Me.tsMAP, Me.ToolStripSeparator1, Me.cmdNEW2, Me.tsdDEL, Me.cmdSETTING, Me.tsAbout, Me.ToolStripSeparator2, Me.cmdEXIT})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Margin = New System.Windows.Forms.Padding(5)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(633, 31)
        Me.ToolStrip1.TabIndex = 12
        '
        'tsdRun
        '
        Me.tsdRun.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsRUN, Me.tsRunGrp})
        Me.tsdRun.Image = CType(resources.GetObject("tsdRun.Image"), System.Drawing.Image)
        Me.tsdRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdRun.Name = "tsdRun"
        Me.tsdRun.Size = New System.Drawing.Size(65, 28)
        Me.tsdRun.Text = "Run"
        '
        'tsRUN
        '
        Me.tsRUN.Name = "tsRUN"
        Me.tsRUN.Size = New System.Drawing.Size(206, 22)
        Me.tsRUN.Text = "Selected Bot Profile"
        '
        'tsRunGrp
        '
        Me.tsRunGrp.Name = "tsRunGrp"
        Me.tsRunGrp.Size = New System.Drawing.Size(206, 22)
        Me.tsRunGrp.Text = "All Bots in Current Group"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'cmdNEW2
        '
        Me.cmdNEW2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNEW_BOT, Me.cmdNEW_GROUP})
        Me.cmdNEW2.Image = CType(resources.GetObject("cmdNEW2.Image"), System.Drawing.Image)
        Me.cmdNEW2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNEW2.Name = "cmdNEW2"
        Me.cmdNEW2.Size = New System.Drawing.Size(68, 28)
        Me.cmdNEW2.Text = "New"
        '
        'cmdNEW_BOT
        '
        Me.cmdNEW_BOT.Name = "cmdNEW_BOT"
        Me.cmdNEW_BOT.Size = New System.Drawing.Size(129, 22)
        Me.cmdNEW_BOT.Text = "Bot Profile"
        '
        'cmdNEW_GROUP
        '
        Me.cmdNEW_GROUP.Name = "cmdNEW_GROUP"
        Me.cmdNEW_GROUP.Size = New System.Drawing.Size(129, 22)
        Me.cmdNEW_GROUP.Text = "Group"
        '
        'tsdDEL
        '
        Me.tsdDEL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdEDIT_GROUP})
        Me.tsdDEL.Image = CType(resources.GetObject("tsdDEL.Image"), System.Drawing.Image)
        Me.tsdDEL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdDEL.Name = "tsdDEL"
        Me.tsdDEL.Size = New System.Drawing.Size(77, 28)
        Me.tsdDEL.Text = "Delete"
        '
        'cmdEDIT_GROUP
        '
        Me.cmdEDIT_GROUP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BotProfileToolStripMenuItem, Me.GroupToolStripMenuItem})
        Me.cmdEDIT_GROUP.Name = "cmdEDIT_GROUP"
        Me.cmdEDIT_GROUP.Size = New System.Drawing.Size(118, 22)
        Me.cmdEDIT_GROUP.Text = "Selected"
        '
        'BotProfileToolStripMenuItem
        '
        Me.BotProfileToolStripMenuItem.Name = "BotProfileToolStripMenuItem"
        Me.BotProfileToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.BotProfileToolStripMenuItem.Text = "Bot Profile"
        '
        'GroupToolStripMenuItem
        '
        Me.GroupToolStripMenuItem.Name = "GroupToolStripMenuItem"
        Me.GroupToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.GroupToolStripMenuItem.Text = "Group"
        '
        'cmdSETTING
        '
        Me.cmdSETTING.Image = CType(resources.GetObject("cmdSETTING.Image"), System.Drawing.Image)
        Me.cmdSETTING.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSETTING.Name = "cmdSETTING"
        Me.cmdSETTING.Size = New System.Drawing.Size(77, 28)
        Me.cmdSETTING.Text = "Settings"
        '
        'tsAbout
        '
        Me.tsAbout.Image = CType(resources.GetObject("tsAbout.Image"), System.Drawing.Image)
        Me.tsAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAbout.Name = "tsAbout"
        Me.tsAbout.Size = New System.Drawing.Size(68, 28)
        Me.tsAbout.Text = "About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'cmdEXIT
        '
        Me.cmdEXIT.Image = CType(resources.GetObject("cmdEXIT.Image"), System.Drawing.Image)
        Me.cmdEXIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEXIT.Name = "cmdEXIT"
        Me.cmdEXIT.Size = New System.Drawing.Size(53, 28)
        Me.cmdEXIT.Text = "Exit"
        '
        'lstBOTS
        '
        Me.lstBOTS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmNAME, Me.clmGroup})
        Me.lstBOTS.ContextMenuStrip = Me.BotList
        Me.lstBOTS.FullRowSelect = True
        Me.lstBOTS.GridLines = True
        Me.lstBOTS.HideSelection = False
        Me.lstBOTS.Location = New System.Drawing.Point(6, 19)
        Me.lstBOTS.MultiSelect = False
        Me.lstBOTS.Name = "lstBOTS"
        Me.lstBOTS.Size = New System.Drawing.Size(212, 299)
        Me.lstBOTS.TabIndex = 14
        Me.lstBOTS.UseCompatibleStateImageBehavior = False
        Me.lstBOTS.View = System.Windows.Forms.View.Details
        '
        'clmNAME
        '
        Me.clmNAME.Text = "Name"
        Me.clmNAME.Width = 121
        '
        'clmGroup
        '
        Me.clmGroup.Text = "Group"
        Me.clmGroup.Width = 82
        '
        'BotList
        '
        Me.BotList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunSelectedBotToolStripMenuItem, Me.NewBotProfileToolStripMenuItem, Me.DeleteSelectedToolStripMenuItem})
        Me.BotList.Name = "BotList"
        Me.BotList.Size = New System.Drawing.Size(164, 70)
        '
        'RunSelectedBotToolStripMenuItem
        '
        Me.RunSelectedBotToolStripMenuItem.Name = "RunSelectedBotToolStripMenuItem"
        Me.RunSelectedBotToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RunSelectedBotToolStripMenuItem.Text = "Run Selected Bot"
        '
        'NewBotProfileToolStripMenuItem
        '
        Me.NewBotProfileToolStripMenuItem.Name = "NewBotProfileToolStripMenuItem"
        Me.NewBotProfileToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.NewBotProfileToolStripMenuItem.Text = "New Bot Profile"
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "Delete Selected"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grpStat)
        Me.GroupBox2.Controls.Add(Me.TabControl1)
        Me.GroupBox2.Controls.Add(Me.cmdSTART)
        Me.GroupBox2.Location = New System.Drawing.Point(237, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(389, 382)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Properties"
        '
        'grpStat
        '
        Me.grpStat.Controls.Add(Me.txtProf)
        Me.grpStat.Controls.Add(Me.Label11)
        Me.grpStat.Controls.Add(Me.txtCname)
        Me.grpStat.Controls.Add(Me.Label6)
        Me.grpStat.Location = New System.Drawing.Point(6, 13)
        Me.grpStat.Name = "grpStat"
        Me.grpStat.Size = New System.Drawing.Size(375, 77)
        Me.grpStat.TabIndex = 20
        Me.grpStat.TabStop = False
        Me.grpStat.Text = "Last Bot Status: "
        '
        'txtProf
        '
        Me.txtProf.Location = New System.Drawing.Point(97, 19)
        Me.txtProf.Name = "txtProf"
        Me.txtProf.Size = New System.Drawing.Size(272, 20)
        Me.txtProf.TabIndex = 5
        Me.txtProf.Text = "No Bot Selected"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Bot Profile"
        '
        'txtCname
        '
        Me.txtCname.Location = New System.Drawing.Point(97, 45)
        Me.txtCname.Name = "txtCname"
        Me.txtCname.Size = New System.Drawing.Size(101, 20)
        Me.txtCname.TabIndex = 2
        Me.txtCname.Text = "No Bot Selected"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Character Name"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(6, 96)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(379, 242)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdImportConf)
        Me.TabPage2.Controls.Add(Me.cmdConfOpenFolder)
        Me.TabPage2.Controls.Add(Me.cmdConfOpen)
        Me.TabPage2.Controls.Add(Me.lstCONF)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(371, 216)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Config Files"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdImportConf
        '
        Me.cmdImportConf.Location = New System.Drawing.Point(180, 185)
        Me.cmdImportConf.Name = "cmdImportConf"
        Me.cmdImportConf.Size = New System.Drawing.Size(81, 27)
        Me.cmdImportConf.TabIndex = 6
        Me.cmdImportConf.Text = "Import Files"
        Me.cmdImportConf.UseVisualStyleBackColor = True
        '
        'cmdConfOpenFolder
        '
        Me.cmdConfOpenFolder.Location = New System.Drawing.Point(93, 185)
        Me.cmdConfOpenFolder.Name = "cmdConfOpenFolder"
        Me.cmdConfOpenFolder.Size = New System.Drawing.Size(81, 27)
        Me.cmdConfOpenFolder.TabIndex = 5
        Me.cmdConfOpenFolder.Text = "Open Folder"
        Me.cmdConfOpenFolder.UseVisualStyleBackColor = True
        '
        'cmdConfOpen
        '
        Me.cmdConfOpen.Location = New System.Drawing.Point(6, 185)
        Me.cmdConfOpen.Name = "cmdConfOpen"
        Me.cmdConfOpen.Size = New System.Drawing.Size(81, 27)
        Me.cmdConfOpen.TabIndex = 4
        Me.cmdConfOpen.Text = "Open File"
        Me.cmdConfOpen.UseVisualStyleBackColor = True
        '
        'lstCONF
        '
        Me.lstCONF.FormattingEnabled = True
        Me.lstCONF.Location = New System.Drawing.Point(6, 6)
        Me.lstCONF.Name = "lstCONF"
        Me.lstCONF.Size = New System.Drawing.Size(359, 173)
        Me.lstCONF.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdOpenLogFolder)
        Me.TabPage3.Controls.Add(Me.cmdOpenLog)
        Me.TabPage3.Controls.Add(Me.lstLOG)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(371, 216)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Log Files"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdOpenLogFolder
        '
        Me.cmdOpenLogFolder.Location = New System.Drawing.Point(93, 185)
        Me.cmdOpenLogFolder.Name = "cmdOpenLogFolder"
        Me.cmdOpenLogFolder.Size = New System.Drawing.Size(81, 27)
        Me.cmdOpenLogFolder.TabIndex = 7
        Me.cmdOpenLogFolder.Text = "Open Folder"
        Me.cmdOpenLogFolder.UseVisualStyleBackColor = True
        '
        'cmdOpenLog
        '
        Me.cmdOpenLog.Location = New System.Drawing.Point(6, 185)
        Me.cmdOpenLog.Name = "cmdOpenLog"
        Me.cmdOpenLog.Size = New System.Drawing.Size(81, 27)
        Me.cmdOpenLog.TabIndex = 6
        Me.cmdOpenLog.Text = "Open File"
        Me.cmdOpenLog.UseVisualStyleBackColor = True
        '
        'lstLOG
        '
        Me.lstLOG.FormattingEnabled = True
        Me.lstLOG.Location = New System.Drawing.Point(6, 6)
        Me.lstLOG.Name = "lstLOG"
        Me.lstLOG.Size = New System.Drawing.Size(359, 173)
        Me.lstLOG.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdOpen_Plug)
        Me.TabPage1.Controls.Add(Me.cmdOpen_Logs)
        Me.TabPage1.Controls.Add(Me.cmdOpen_Conf)
        Me.TabPage1.Controls.Add(Me.txtPPlug)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtPLog)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtPConf)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(371, 216)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Folders"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdOpen_Plug
        '
        Me.cmdOpen_Plug.Location = New System.Drawing.Point(311, 62)
        Me.cmdOpen_Plug.Name = "cmdOpen_Plug"
        Me.cmdOpen_Plug.Size = New System.Drawing.Size(54, 20)
        Me.cmdOpen_Plug.TabIndex = 10
        Me.cmdOpen_Plug.Text = "Open"
        Me.cmdOpen_Plug.UseVisualStyleBackColor = True
        '
        'cmdOpen_Logs
        '
        Me.cmdOpen_Logs.Location = New System.Drawing.Point(311, 37)
        Me.cmdOpen_Logs.Name = "cmdOpen_Logs"
        Me.cmdOpen_Logs.Size = New System.Drawing.Size(54, 20)
        Me.cmdOpen_Logs.TabIndex = 9
        Me.cmdOpen_Logs.Text = "Open"
        Me.cmdOpen_Logs.UseVisualStyleBackColor = True
        '
        'cmdOpen_Conf
        '
        Me.cmdOpen_Conf.Location = New System.Drawing.Point(311, 11)
        Me.cmdOpen_Conf.Name = "cmdOpen_Conf"
        Me.cmdOpen_Conf.Size = New System.Drawing.Size(54, 20)
        Me.cmdOpen_Conf.TabIndex = 8
        Me.cmdOpen_Conf.Text = "Open"
        Me.cmdOpen_Conf.UseVisualStyleBackColor = True
        '
        'txtPPlug
        '
        Me.txtPPlug.Location = New System.Drawing.Point(113, 63)
        Me.txtPPlug.Name = "txtPPlug"
        Me.txtPPlug.Size = New System.Drawing.Size(194, 20)
        Me.txtPPlug.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Plugins Folder"
        '
        'txtPLog
        '
        Me.txtPLog.Location = New System.Drawing.Point(113, 37)
        Me.txtPLog.Name = "txtPLog"
        Me.txtPLog.Size = New System.Drawing.Size(194, 20)
        Me.txtPLog.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Logs Folder"
        '
        'txtPConf
        '
        Me.txtPConf.Location = New System.Drawing.Point(113, 11)
        Me.txtPConf.Name = "txtPConf"
        Me.txtPConf.Size = New System.Drawing.Size(194, 20)
        Me.txtPConf.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Configuration Folder"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.txtName)
        Me.TabPage4.Controls.Add(Me.cmdSave)
        Me.TabPage4.Controls.Add(Me.cmbINT)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.cmbGroup2)
        Me.TabPage4.Controls.Add(Me.chkRun)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(371, 216)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(117, 5)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(186, 20)
        Me.txtName.TabIndex = 7
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(290, 190)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmbINT
        '
        Me.cmbINT.FormattingEnabled = True
        Me.cmbINT.Items.AddRange(New Object() {"start.exe", "wxstart.exe", "vxstart.exe"})
        Me.cmbINT.Location = New System.Drawing.Point(117, 31)
        Me.cmbINT.Name = "cmbINT"
        Me.cmbINT.Size = New System.Drawing.Size(186, 21)
        Me.cmbINT.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Interface"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Include in Group Run"
        '
        'cmbGroup2
        '
        Me.cmbGroup2.FormattingEnabled = True
        Me.cmbGroup2.Location = New System.Drawing.Point(117, 58)
        Me.cmbGroup2.Name = "cmbGroup2"
        Me.cmbGroup2.Size = New System.Drawing.Size(186, 21)
        Me.cmbGroup2.TabIndex = 2
        '
        'chkRun
        '
        Me.chkRun.AutoSize = True
        Me.chkRun.Location = New System.Drawing.Point(117, 86)
        Me.chkRun.Name = "chkRun"
        Me.chkRun.Size = New System.Drawing.Size(15, 14)
        Me.chkRun.TabIndex = 0
        Me.chkRun.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Group"
        '
        'cmdSTART
        '
        Me.cmdSTART.Location = New System.Drawing.Point(6, 340)
        Me.cmdSTART.Name = "cmdSTART"
        Me.cmdSTART.Size = New System.Drawing.Size(379, 35)
        Me.cmdSTART.TabIndex = 18
        Me.cmdSTART.Text = "Start Bot"
        Me.cmdSTART.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSTART.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstBOTS)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 325)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bot List"
        '
        'cmbGROUP
        '
        Me.cmbGROUP.ContextMenuStrip = Me.GroupList
        Me.cmbGROUP.FormattingEnabled = True
        Me.cmbGROUP.Location = New System.Drawing.Point(42, 19)
        Me.cmbGROUP.Name = "cmbGROUP"
        Me.cmbGROUP.Size = New System.Drawing.Size(176, 21)
        Me.cmbGROUP.TabIndex = 22
        Me.cmbGROUP.Text = "All"
        '
        'GroupList
        '
        Me.GroupList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunAllBotsInGroupToolStripMenuItem, Me.NewGroupToolStripMenuItem, Me.DeleteCurrentGroupToolStripMenuItem})
        Me.GroupList.Name = "GroupList"
        Me.GroupList.Size = New System.Drawing.Size(188, 70)
        '
        'RunAllBotsInGroupToolStripMenuItem
        '
        Me.RunAllBotsInGroupToolStripMenuItem.Name = "RunAllBotsInGroupToolStripMenuItem"
        Me.RunAllBotsInGroupToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RunAllBotsInGroupToolStripMenuItem.Text = "Run All Bots in Group"
        '
        'NewGroupToolStripMenuItem
        '
        Me.NewGroupToolStripMenuItem.Name = "NewGroupToolStripMenuItem"
        Me.NewGroupToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.NewGroupToolStripMenuItem.Text = "New Group"
        '
        'DeleteCurrentGroupToolStripMenuItem
        '
        Me.DeleteCurrentGroupToolStripMenuItem.Name = "DeleteCurrentGroupToolStripMenuItem"
        Me.DeleteCurrentGroupToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.DeleteCurrentGroupToolStripMenuItem.Text = "Delete Current Group"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Show"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbGROUP)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 33)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 51)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Groups"
        '
        'stats
        '
        Me.stats.Enabled = True
        Me.stats.Interval = 1000
        '
        'tsMAP
        '
        Me.tsMAP.Image = CType(resources.GetObject("tsMAP.Image"), System.Drawing.Image)
        Me.tsMAP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMAP.Name = "tsMAP"
        Me.tsMAP.Size = New System.Drawing.Size(97, 28)
        Me.tsMAP.Text = "Map Viewer"
        '
        'frmMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 425)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Botorganizer 3.3"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.BotList.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grpStat.ResumeLayout(False)
        Me.grpStat.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupList.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents lstBOTS As System.Windows.Forms.ListView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEXIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSETTING As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSTART As System.Windows.Forms.Button
    Friend WithEvents cmdNEW2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents clmNAME As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbGROUP As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtPLog As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPConf As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPPlug As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbGroup2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkRun As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstCONF As System.Windows.Forms.ListBox
    Friend WithEvents lstLOG As System.Windows.Forms.ListBox
    Friend WithEvents clmGroup As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdNEW_BOT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdNEW_GROUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdDEL As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdEDIT_GROUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbINT As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdConfOpen As System.Windows.Forms.Button
    Friend WithEvents cmdImportConf As System.Windows.Forms.Button
    Friend WithEvents cmdConfOpenFolder As System.Windows.Forms.Button
    Friend WithEvents cmdOpenLogFolder As System.Windows.Forms.Button
    Friend WithEvents cmdOpenLog As System.Windows.Forms.Button
    Friend WithEvents grpStat As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCname As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpen_Plug As System.Windows.Forms.Button
    Friend WithEvents cmdOpen_Logs As System.Windows.Forms.Button
    Friend WithEvents cmdOpen_Conf As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewBotProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteCurrentGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunSelectedBotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunAllBotsInGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdRun As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsRUN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsRunGrp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents stats As System.Windows.Forms.Timer
    Friend WithEvents txtProf As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tsAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsMAP As System.Windows.Forms.ToolStripButton

End Class
