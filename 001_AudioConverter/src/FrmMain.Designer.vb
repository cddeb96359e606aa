Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.Panel_TopMenu = New System.Windows.Forms.Panel()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Button_AddMusic = New System.Windows.Forms.Button()
        Me.Button_AddDVD = New System.Windows.Forms.Button()
        Me.PictureBox_Training1 = New System.Windows.Forms.PictureBox()
        Me.Button_AddFiles = New System.Windows.Forms.Button()
        Me.Button_AddURL = New System.Windows.Forms.Button()
        Me.Button_Preferences = New System.Windows.Forms.Button()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Pause = New System.Windows.Forms.Button()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel_Percent = New System.Windows.Forms.TableLayoutPanel()
        Me.Label_ProgressMessage = New System.Windows.Forms.Label()
        Me.Label_TotalProgressPercent = New System.Windows.Forms.Label()
        Me.Label_ProgressTimeElapsed = New System.Windows.Forms.Label()
        Me.Panel_TotalProgressMain = New System.Windows.Forms.Panel()
        Me.Panel_TotalProgress = New System.Windows.Forms.Panel()
        Me.Panel_Convert = New System.Windows.Forms.Panel()
        Me.Button_Convert = New System.Windows.Forms.Button()
        Me.Button_ConvertMore = New System.Windows.Forms.Button()
        Me.Timer_CommandLine = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_FileList = New System.Windows.Forms.Panel()
        Me.Panel_FileListMain = New System.Windows.Forms.Panel()
        Me.Panel_DragFile = New System.Windows.Forms.Panel()
        Me.Label_DragInstruction = New System.Windows.Forms.Label()
        Me.Panel_FileListMainInfo = New System.Windows.Forms.Panel()
        Me.Button_FileListSetting = New System.Windows.Forms.Button()
        Me.Button_FileListRemoveAll = New System.Windows.Forms.Button()
        Me.Label_FileListTotal = New System.Windows.Forms.Label()
        Me.Panel_Out = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel_Output = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Output6 = New System.Windows.Forms.Button()
        Me.Button_Output5 = New System.Windows.Forms.Button()
        Me.Button_Search = New System.Windows.Forms.Button()
        Me.Button_Output4 = New System.Windows.Forms.Button()
        Me.Button_Output1 = New System.Windows.Forms.Button()
        Me.Button_Output9 = New System.Windows.Forms.Button()
        Me.Button_Output8 = New System.Windows.Forms.Button()
        Me.Button_Output7 = New System.Windows.Forms.Button()
        Me.Button_Output3 = New System.Windows.Forms.Button()
        Me.Button_Output2 = New System.Windows.Forms.Button()
        Me.Timer_Elapsed = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RowPulse = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.StripMenu_RenameAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenu_CapitalizeEachWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_SentenceCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Lowercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_UPPERCASE = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Numbers123 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_AddBeforeName = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_AddAfterName = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Replace = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_ResetAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_FinalActions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenu_FinalAction_DoNothing = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_FinalAction_CloseApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_FinalAction_PlaySound = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_FinalAction_Shutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_FileList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StripMenu_Duplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_Play = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_Remove = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line4 = New System.Windows.Forms.ToolStripSeparator()
        Me.StripMenu_OpenFileLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripMenu_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel_Top.SuspendLayout()
        Me.Panel_TopMenu.SuspendLayout()
        CType(Me.PictureBox_Training1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel_Progress.SuspendLayout()
        Me.TableLayoutPanel_Percent.SuspendLayout()
        Me.Panel_TotalProgressMain.SuspendLayout()
        Me.Panel_Convert.SuspendLayout()
        Me.Panel_FileList.SuspendLayout()
        Me.Panel_FileListMain.SuspendLayout()
        Me.Panel_DragFile.SuspendLayout()
        Me.Panel_FileListMainInfo.SuspendLayout()
        Me.Panel_Out.SuspendLayout()
        Me.TableLayoutPanel_Output.SuspendLayout()
        Me.StripMenu_RenameAll.SuspendLayout()
        Me.ContextMenu_FinalActions.SuspendLayout()
        Me.ContextMenu_FileList.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Top
        '
        Me.Panel_Top.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Top.Controls.Add(Me.Button_AddMusic)
        Me.Panel_Top.Controls.Add(Me.Button_AddDVD)
        Me.Panel_Top.Controls.Add(Me.Button_AddFiles)
        Me.Panel_Top.Controls.Add(Me.Button_AddURL)
        Me.Panel_Top.Controls.Add(Me.Panel1)
        Me.Panel_Top.Controls.Add(Me.Panel_TopMenu)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Padding = New System.Windows.Forms.Padding(11)
        Me.Panel_Top.Size = New System.Drawing.Size(984, 61)
        Me.Panel_Top.TabIndex = 54
        '
        'Button_AddMusic
        '
        Me.Button_AddMusic.AutoSize = True
        Me.Button_AddMusic.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddMusic.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddMusic.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddMusic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_AddMusic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddMusic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddMusic.Location = New System.Drawing.Point(11, 11)
        Me.Button_AddMusic.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddMusic.Name = "Button_AddMusic"
        Me.Button_AddMusic.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddMusic.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddMusic.TabIndex = 55
        Me.Button_AddMusic.Text = "Add Music"
        Me.Button_AddMusic.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddMusic.UseVisualStyleBackColor = True
        Me.Button_AddMusic.Visible = False
        '
        'Button_AddDVD
        '
        Me.Button_AddDVD.AutoSize = True
        Me.Button_AddDVD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddDVD.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddDVD.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddDVD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_AddDVD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddDVD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddDVD.Location = New System.Drawing.Point(277, 11)
        Me.Button_AddDVD.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddDVD.Name = "Button_AddDVD"
        Me.Button_AddDVD.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddDVD.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddDVD.TabIndex = 11
        Me.Button_AddDVD.Text = "Add DVD"
        Me.Button_AddDVD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddDVD.UseVisualStyleBackColor = True
        Me.Button_AddDVD.Visible = False
        '
        'PictureBox_Training1
        '
        Me.PictureBox_Training1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Training1.Image = Global.AudioConverter.My.Resources.Resources.training1
        Me.PictureBox_Training1.Location = New System.Drawing.Point(27, 12)
        Me.PictureBox_Training1.Name = "PictureBox_Training1"
        Me.PictureBox_Training1.Size = New System.Drawing.Size(101, 114)
        Me.PictureBox_Training1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Training1.TabIndex = 9
        Me.PictureBox_Training1.TabStop = False
        Me.PictureBox_Training1.Visible = False
        '
        'Button_AddFiles
        '
        Me.Button_AddFiles.AutoSize = True
        Me.Button_AddFiles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddFiles.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_AddFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddFiles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddFiles.Location = New System.Drawing.Point(141, 11)
        Me.Button_AddFiles.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddFiles.Name = "Button_AddFiles"
        Me.Button_AddFiles.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddFiles.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddFiles.TabIndex = 10
        Me.Button_AddFiles.Text = "Add Files..."
        Me.Button_AddFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddFiles.UseVisualStyleBackColor = True
        Me.Button_AddFiles.Visible = False
        '
        'Button_AddURL
        '
        Me.Button_AddURL.AutoSize = True
        Me.Button_AddURL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_AddURL.BackColor = System.Drawing.SystemColors.Control
        Me.Button_AddURL.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button_AddURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button_AddURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_AddURL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddURL.Location = New System.Drawing.Point(407, 11)
        Me.Button_AddURL.MinimumSize = New System.Drawing.Size(130, 0)
        Me.Button_AddURL.Name = "Button_AddURL"
        Me.Button_AddURL.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button_AddURL.Size = New System.Drawing.Size(130, 39)
        Me.Button_AddURL.TabIndex = 54
        Me.Button_AddURL.Text = "Add URL"
        Me.Button_AddURL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AddURL.UseVisualStyleBackColor = True
        Me.Button_AddURL.Visible = False
        '
        'Panel_TopMenu
        '
        Me.Panel_TopMenu.Controls.Add(Me.Button_Preferences)
        Me.Panel_TopMenu.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_TopMenu.Location = New System.Drawing.Point(927, 11)
        Me.Panel_TopMenu.Name = "Panel_TopMenu"
        Me.Panel_TopMenu.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel_TopMenu.Size = New System.Drawing.Size(46, 39)
        Me.Panel_TopMenu.TabIndex = 19
        '
        'Button_Preferences
        '
        Me.Button_Preferences.BackColor = System.Drawing.Color.Transparent
        Me.Button_Preferences.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Preferences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Preferences.FlatAppearance.BorderSize = 0
        Me.Button_Preferences.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Preferences.Image = Global.AudioConverter.My.Resources.Resources.player_setting
        Me.Button_Preferences.Location = New System.Drawing.Point(1, 1)
        Me.Button_Preferences.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Preferences.Name = "Button_Preferences"
        Me.Button_Preferences.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Preferences.Size = New System.Drawing.Size(44, 37)
        Me.Button_Preferences.TabIndex = 56
        Me.ToolTip_Main.SetToolTip(Me.Button_Preferences, "Open Setting")
        Me.Button_Preferences.UseVisualStyleBackColor = False
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Bottom.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 536)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.Panel_Bottom.Size = New System.Drawing.Size(984, 75)
        Me.Panel_Bottom.TabIndex = 56
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel_Convert, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 65)
        Me.TableLayoutPanel1.TabIndex = 40
        '
        'Button_Pause
        '
        Me.Button_Pause.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Pause.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_Pause.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.Button_Pause.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Pause.Image = Global.AudioConverter.My.Resources.Resources.out_pause
        Me.Button_Pause.Location = New System.Drawing.Point(147, 0)
        Me.Button_Pause.Name = "Button_Pause"
        Me.Button_Pause.Size = New System.Drawing.Size(77, 59)
        Me.Button_Pause.TabIndex = 1
        Me.Button_Pause.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Pause.UseVisualStyleBackColor = True
        Me.Button_Pause.Visible = False
        '
        'Panel_Progress
        '
        Me.Panel_Progress.BackColor = System.Drawing.Color.Black
        Me.Panel_Progress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Progress.Location = New System.Drawing.Point(93, 0)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Panel_Progress.Size = New System.Drawing.Size(811, 45)
        Me.Panel_Progress.TabIndex = 10
        Me.Panel_Progress.Controls.Add(Me.TableLayoutPanel_Percent)
        Me.Panel_Progress.Controls.Add(Me.Panel_TotalProgressMain)
        '
        'TableLayoutPanel_Percent
        '
        Me.TableLayoutPanel_Percent.ColumnCount = 3
        Me.TableLayoutPanel_Percent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel_Percent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel_Percent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel_Percent.Controls.Add(Me.Label_ProgressMessage, 0, 0)
        Me.TableLayoutPanel_Percent.Controls.Add(Me.Label_TotalProgressPercent, 1, 0)
        Me.TableLayoutPanel_Percent.Controls.Add(Me.Label_ProgressTimeElapsed, 2, 0)
        Me.TableLayoutPanel_Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Percent.Location = New System.Drawing.Point(0, 2)
        Me.TableLayoutPanel_Percent.Name = "TableLayoutPanel_Percent"
        Me.TableLayoutPanel_Percent.RowCount = 1
        Me.TableLayoutPanel_Percent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Percent.Size = New System.Drawing.Size(811, 27)
        Me.TableLayoutPanel_Percent.TabIndex = 59
        '
        'Label_ProgressMessage
        '
        Me.Label_ProgressMessage.AutoSize = True
        Me.Label_ProgressMessage.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProgressMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_ProgressMessage.ForeColor = System.Drawing.Color.White
        Me.Label_ProgressMessage.Location = New System.Drawing.Point(3, 0)
        Me.Label_ProgressMessage.Name = "Label_ProgressMessage"
        Me.Label_ProgressMessage.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label_ProgressMessage.Size = New System.Drawing.Size(21, 27)
        Me.Label_ProgressMessage.TabIndex = 16
        Me.Label_ProgressMessage.Text = "..."
        Me.Label_ProgressMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_TotalProgressPercent
        '
        Me.Label_TotalProgressPercent.BackColor = System.Drawing.Color.Transparent
        Me.Label_TotalProgressPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_TotalProgressPercent.ForeColor = System.Drawing.Color.White
        Me.Label_TotalProgressPercent.Location = New System.Drawing.Point(30, 0)
        Me.Label_TotalProgressPercent.Name = "Label_TotalProgressPercent"
        Me.Label_TotalProgressPercent.Size = New System.Drawing.Size(46, 27)
        Me.Label_TotalProgressPercent.TabIndex = 18
        Me.Label_TotalProgressPercent.Text = "0%"
        Me.Label_TotalProgressPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_ProgressTimeElapsed
        '
        Me.Label_ProgressTimeElapsed.BackColor = System.Drawing.Color.Transparent
        Me.Label_ProgressTimeElapsed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_ProgressTimeElapsed.ForeColor = System.Drawing.Color.White
        Me.Label_ProgressTimeElapsed.Location = New System.Drawing.Point(82, 0)
        Me.Label_ProgressTimeElapsed.Name = "Label_ProgressTimeElapsed"
        Me.Label_ProgressTimeElapsed.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.Label_ProgressTimeElapsed.Size = New System.Drawing.Size(726, 27)
        Me.Label_ProgressTimeElapsed.TabIndex = 17
        Me.Label_ProgressTimeElapsed.Text = "00:00:00"
        Me.Label_ProgressTimeElapsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_TotalProgressMain
        '
        Me.Panel_TotalProgressMain.BackColor = System.Drawing.Color.Transparent
        Me.Panel_TotalProgressMain.Controls.Add(Me.Panel_TotalProgress)
        Me.Panel_TotalProgressMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_TotalProgressMain.Location = New System.Drawing.Point(0, 29)
        Me.Panel_TotalProgressMain.Name = "Panel_TotalProgressMain"
        Me.Panel_TotalProgressMain.Size = New System.Drawing.Size(811, 16)
        Me.Panel_TotalProgressMain.TabIndex = 15
        '
        'Panel_TotalProgress
        '
        Me.Panel_TotalProgress.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel_TotalProgress.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_TotalProgress.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TotalProgress.Name = "Panel_TotalProgress"
        Me.Panel_TotalProgress.Size = New System.Drawing.Size(135, 16)
        Me.Panel_TotalProgress.TabIndex = 0
        '
        'Panel_Convert
        '
        Me.Panel_Convert.Controls.Add(Me.Button_Convert)
        Me.Panel_Convert.Controls.Add(Me.Button_Pause)
        Me.Panel_Convert.Controls.Add(Me.Button_ConvertMore)
        Me.Panel_Convert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Convert.Location = New System.Drawing.Point(370, 3)
        Me.Panel_Convert.Name = "Panel_Convert"
        Me.Panel_Convert.Size = New System.Drawing.Size(244, 59)
        Me.Panel_Convert.TabIndex = 39
        '
        'Button_Convert
        '
        Me.Button_Convert.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Convert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Convert.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Button_Convert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Convert.Image = Global.AudioConverter.My.Resources.Resources.out_stop
        Me.Button_Convert.Location = New System.Drawing.Point(0, 0)
        Me.Button_Convert.Name = "Button_Convert"
        Me.Button_Convert.Size = New System.Drawing.Size(224, 59)
        Me.Button_Convert.TabIndex = 0
        Me.Button_Convert.Text = "Convert All"
        Me.Button_Convert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Convert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Convert.UseVisualStyleBackColor = True
        '
        'Button_ConvertMore
        '
        Me.Button_ConvertMore.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ConvertMore.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_ConvertMore.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!)
        Me.Button_ConvertMore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ConvertMore.Image = Global.AudioConverter.My.Resources.Resources.more_final_action
        Me.Button_ConvertMore.Location = New System.Drawing.Point(224, 0)
        Me.Button_ConvertMore.Name = "Button_ConvertMore"
        Me.Button_ConvertMore.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Button_ConvertMore.Size = New System.Drawing.Size(20, 59)
        Me.Button_ConvertMore.TabIndex = 2
        Me.Button_ConvertMore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ConvertMore.UseVisualStyleBackColor = True
        Me.Button_ConvertMore.Visible = False
        '
        'Timer_CommandLine
        '
        Me.Timer_CommandLine.Interval = 1000
        '
        'Panel_FileList
        '
        Me.Panel_FileList.BackColor = System.Drawing.Color.Transparent
        Me.Panel_FileList.Controls.Add(Me.Panel_FileListMain)
        Me.Panel_FileList.Controls.Add(Me.Panel_FileListMainInfo)
        Me.Panel_FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_FileList.Location = New System.Drawing.Point(0, 61)
        Me.Panel_FileList.Name = "Panel_FileList"
        Me.Panel_FileList.Padding = New System.Windows.Forms.Padding(0, 0, 0, 12)
        Me.Panel_FileList.Size = New System.Drawing.Size(984, 357)
        Me.Panel_FileList.TabIndex = 55
        '
        'Panel_FileListMain
        '
        Me.Panel_FileListMain.AutoScroll = True
        Me.Panel_FileListMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_FileListMain.Controls.Add(Me.Panel_DragFile)
        Me.Panel_FileListMain.Controls.Add(Me.PictureBox_Training1)
        Me.Panel_FileListMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_FileListMain.Location = New System.Drawing.Point(0, 0)
        Me.Panel_FileListMain.Name = "Panel_FileListMain"
        Me.Panel_FileListMain.AllowDrop = True
        Me.Panel_FileListMain.Size = New System.Drawing.Size(984, 300)
        Me.Panel_FileListMain.TabIndex = 52
        '
        'Panel_DragFile
        '
        Me.Panel_DragFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel_DragFile.Controls.Add(Me.Label_DragInstruction)
        Me.Panel_DragFile.Location = New System.Drawing.Point(222, 62)
        Me.Panel_DragFile.Name = "Panel_DragFile"
        Me.Panel_DragFile.AllowDrop = True
        Me.Panel_DragFile.Size = New System.Drawing.Size(544, 222)
        Me.Panel_DragFile.TabIndex = 10
        '
        'Label_DragInstruction
        '
        Me.Label_DragInstruction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_DragInstruction.BackColor = System.Drawing.Color.Transparent
        Me.Label_DragInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label_DragInstruction.ForeColor = System.Drawing.Color.White
        Me.Label_DragInstruction.Image = Global.AudioConverter.My.Resources.Resources.dragfilehere
        Me.Label_DragInstruction.Location = New System.Drawing.Point(13, 4)
        Me.Label_DragInstruction.Name = "Label_DragInstruction"
        Me.Label_DragInstruction.AllowDrop = True
        Me.Label_DragInstruction.Padding = New System.Windows.Forms.Padding(0, 50, 0, 0)
        Me.Label_DragInstruction.Size = New System.Drawing.Size(519, 213)
        Me.Label_DragInstruction.TabIndex = 8
        Me.Label_DragInstruction.Text = "Drag files here..."
        Me.Label_DragInstruction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_FileListMainInfo
        '
        Me.Panel_FileListMainInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Panel_FileListMainInfo.Controls.Add(Me.Panel_Progress)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Button_FileListRemoveAll)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Button_FileListSetting)
        Me.Panel_FileListMainInfo.Controls.Add(Me.Label_FileListTotal)
        Me.Panel_FileListMainInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_FileListMainInfo.Location = New System.Drawing.Point(0, 300)
        Me.Panel_FileListMainInfo.Name = "Panel_FileListMainInfo"
        Me.Panel_FileListMainInfo.Size = New System.Drawing.Size(984, 45)
        Me.Panel_FileListMainInfo.TabIndex = 41
        '
        'Button_FileListSetting
        '
        Me.Button_FileListSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_FileListSetting.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_FileListSetting.FlatAppearance.BorderSize = 0
        Me.Button_FileListSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FileListSetting.Image = Global.AudioConverter.My.Resources.Resources.filelist_renameall
        Me.Button_FileListSetting.Location = New System.Drawing.Point(944, 0)
        Me.Button_FileListSetting.Name = "Button_FileListSetting"
        Me.Button_FileListSetting.Size = New System.Drawing.Size(40, 45)
        Me.Button_FileListSetting.TabIndex = 13
        Me.ToolTip_Main.SetToolTip(Me.Button_FileListSetting, "Rename All...")
        Me.Button_FileListSetting.UseVisualStyleBackColor = True
        '
        'Button_FileListRemoveAll
        '
        Me.Button_FileListRemoveAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_FileListRemoveAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button_FileListRemoveAll.FlatAppearance.BorderSize = 0
        Me.Button_FileListRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FileListRemoveAll.Image = Global.AudioConverter.My.Resources.Resources.filelist_removeall
        Me.Button_FileListRemoveAll.Location = New System.Drawing.Point(904, 0)
        Me.Button_FileListRemoveAll.Name = "Button_FileListRemoveAll"
        Me.Button_FileListRemoveAll.Size = New System.Drawing.Size(40, 45)
        Me.Button_FileListRemoveAll.TabIndex = 14
        Me.ToolTip_Main.SetToolTip(Me.Button_FileListRemoveAll, "Remove All Files")
        Me.Button_FileListRemoveAll.UseVisualStyleBackColor = True
        '
        'Label_FileListTotal
        '
        Me.Label_FileListTotal.BackColor = System.Drawing.Color.Transparent
        Me.Label_FileListTotal.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label_FileListTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label_FileListTotal.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label_FileListTotal.Location = New System.Drawing.Point(0, 0)
        Me.Label_FileListTotal.Name = "Label_FileListTotal"
        Me.Label_FileListTotal.Padding = New System.Windows.Forms.Padding(9, 0, 0, 2)
        Me.Label_FileListTotal.Size = New System.Drawing.Size(93, 45)
        Me.Label_FileListTotal.TabIndex = 0
        Me.Label_FileListTotal.Text = "0 File(s)"
        Me.Label_FileListTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Out
        '
        Me.Panel_Out.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Out.Controls.Add(Me.TableLayoutPanel_Output)
        Me.Panel_Out.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Out.Location = New System.Drawing.Point(0, 418)
        Me.Panel_Out.Name = "Panel_Out"
        Me.Panel_Out.Padding = New System.Windows.Forms.Padding(8, 0, 8, 10)
        Me.Panel_Out.Size = New System.Drawing.Size(984, 118)
        Me.Panel_Out.TabIndex = 34
        '
        'TableLayoutPanel_Output
        '
        Me.TableLayoutPanel_Output.ColumnCount = 10
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.999102!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0001!))
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output6, 5, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output5, 4, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output4, 3, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output1, 0, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output8, 8, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output9, 6, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output7, 7, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Search, 9, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output3, 2, 0)
        Me.TableLayoutPanel_Output.Controls.Add(Me.Button_Output2, 1, 0)
        Me.TableLayoutPanel_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_Output.Location = New System.Drawing.Point(8, 0)
        Me.TableLayoutPanel_Output.Name = "TableLayoutPanel_Output"
        Me.TableLayoutPanel_Output.RowCount = 1
        Me.TableLayoutPanel_Output.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Output.Size = New System.Drawing.Size(968, 108)
        Me.TableLayoutPanel_Output.TabIndex = 31
        '
        'Button_Output6
        '
        Me.Button_Output6.AutoEllipsis = True
        Me.Button_Output6.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output6.FlatAppearance.BorderColor = System.Drawing.SystemColors.Window
        Me.Button_Output6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output6.Image = Global.AudioConverter.My.Resources.Resources.out_aac
        Me.Button_Output6.Location = New System.Drawing.Point(483, 3)
        Me.Button_Output6.Name = "Button_Output6"
        Me.Button_Output6.Tag = "Output6"
        Me.Button_Output6.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output6.TabIndex = 13
        Me.Button_Output6.Text = "AAC"
        Me.Button_Output6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output6.UseVisualStyleBackColor = True
        '
        'Button_Output5
        '
        Me.Button_Output5.AutoEllipsis = True
        Me.Button_Output5.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output5.Image = Global.AudioConverter.My.Resources.Resources.out_m4a
        Me.Button_Output5.Location = New System.Drawing.Point(387, 3)
        Me.Button_Output5.Name = "Button_Output5"
        Me.Button_Output5.Tag = "Output5"
        Me.Button_Output5.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output5.TabIndex = 10
        Me.Button_Output5.Text = "M4A"
        Me.Button_Output5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output5.UseVisualStyleBackColor = True
        '
        'Button_Search
        '
        Me.Button_Search.AutoEllipsis = True
        Me.Button_Search.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Search.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Search.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Search.Image = Global.AudioConverter.My.Resources.Resources.out_search
        Me.Button_Search.Location = New System.Drawing.Point(867, 3)
        Me.Button_Search.Name = "Button_Search"
        Me.Button_Search.Tag = "Search"
        Me.Button_Search.Size = New System.Drawing.Size(98, 102)
        Me.Button_Search.TabIndex = 12
        Me.Button_Search.Text = "Search"
        Me.Button_Search.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Search.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Search.UseVisualStyleBackColor = True
        '
        'Button_Output4
        '
        Me.Button_Output4.AutoEllipsis = True
        Me.Button_Output4.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output4.Image = Global.AudioConverter.My.Resources.Resources.out_wma
        Me.Button_Output4.Location = New System.Drawing.Point(291, 3)
        Me.Button_Output4.Name = "Button_Output4"
        Me.Button_Output4.Tag = "Output4"
        Me.Button_Output4.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output4.TabIndex = 7
        Me.Button_Output4.Text = "WMA"
        Me.Button_Output4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output4.UseVisualStyleBackColor = True
        '
        'Button_Output1
        '
        Me.Button_Output1.AutoEllipsis = True
        Me.Button_Output1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_Output1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_Output1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output1.Image = Global.AudioConverter.My.Resources.Resources.out_mp3
        Me.Button_Output1.Location = New System.Drawing.Point(3, 3)
        Me.Button_Output1.Name = "Button_Output1"
        Me.Button_Output1.Tag = "Output1"
        Me.Button_Output1.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output1.TabIndex = 8
        Me.Button_Output1.Text = "MP3"
        Me.Button_Output1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output1.UseVisualStyleBackColor = True
        '
        'Button_Output9
        '
        Me.Button_Output9.AutoEllipsis = True
        Me.Button_Output9.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output9.Image = Global.AudioConverter.My.Resources.Resources.out_flac
        Me.Button_Output9.Location = New System.Drawing.Point(579, 3)
        Me.Button_Output9.Name = "Button_Output9"
        Me.Button_Output9.Tag = "Output9"
        Me.Button_Output9.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output9.TabIndex = 15
        Me.Button_Output9.Text = "FLAC"
        Me.Button_Output9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output9.UseVisualStyleBackColor = True
        '
        'Button_Output8
        '
        Me.Button_Output8.AutoEllipsis = True
        Me.Button_Output8.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output8.Image = Global.AudioConverter.My.Resources.Resources.out_more
        Me.Button_Output8.Location = New System.Drawing.Point(771, 3)
        Me.Button_Output8.Name = "Button_Output8"
        Me.Button_Output8.Tag = "Output8"
        Me.Button_Output8.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output8.TabIndex = 11
        Me.Button_Output8.Text = "More"
        Me.Button_Output8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output8.UseVisualStyleBackColor = True
        '
        'Button_Output7
        '
        Me.Button_Output7.AutoEllipsis = True
        Me.Button_Output7.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output7.Image = Global.AudioConverter.My.Resources.Resources.out_player
        Me.Button_Output7.Location = New System.Drawing.Point(675, 3)
        Me.Button_Output7.Name = "Button_Output7"
        Me.Button_Output7.Tag = "Output7"
        Me.Button_Output7.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output7.TabIndex = 14
        Me.Button_Output7.Text = "Player"
        Me.Button_Output7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output7.UseVisualStyleBackColor = True
        '
        'Button_Output3
        '
        Me.Button_Output3.AutoEllipsis = True
        Me.Button_Output3.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output3.Image = Global.AudioConverter.My.Resources.Resources.out_ogg
        Me.Button_Output3.Location = New System.Drawing.Point(195, 3)
        Me.Button_Output3.Name = "Button_Output3"
        Me.Button_Output3.Tag = "Output3"
        Me.Button_Output3.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output3.TabIndex = 6
        Me.Button_Output3.Text = "OGG"
        Me.Button_Output3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output3.UseVisualStyleBackColor = True
        '
        'Button_Output2
        '
        Me.Button_Output2.AutoEllipsis = True
        Me.Button_Output2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Output2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Output2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Output2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button_Output2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Output2.Image = Global.AudioConverter.My.Resources.Resources.out_wav
        Me.Button_Output2.Location = New System.Drawing.Point(99, 3)
        Me.Button_Output2.Name = "Button_Output2"
        Me.Button_Output2.Tag = "Output2"
        Me.Button_Output2.Size = New System.Drawing.Size(90, 102)
        Me.Button_Output2.TabIndex = 9
        Me.Button_Output2.Text = "WAV"
        Me.Button_Output2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Output2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button_Output2.UseVisualStyleBackColor = True
        '
        'Timer_Elapsed
        '
        Me.Timer_Elapsed.Interval = 1000
        '
        'Timer_Progress
        '
        Me.Timer_Progress.Interval = 350
        '
        'Timer_RowPulse
        '
        Me.Timer_RowPulse.Interval = 50
        '
        'StripMenu_RenameAll
        '
        Me.StripMenu_RenameAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenu_CapitalizeEachWord, Me.StripMenu_SentenceCase, Me.StripMenu_Lowercase, Me.StripMenu_UPPERCASE, Me.StripMenu_Numbers123, Me.Line_1, Me.StripMenu_AddBeforeName, Me.StripMenu_AddAfterName, Me.StripMenu_Replace, Me.Line_2, Me.StripMenu_ResetAll})
        Me.StripMenu_RenameAll.Name = "StripMenu_RenameAll"
        Me.StripMenu_RenameAll.Size = New System.Drawing.Size(186, 214)
        Me.StripMenu_RenameAll.Text = ""
        '
        'StripMenu_CapitalizeEachWord
        '
        Me.StripMenu_CapitalizeEachWord.Name = "StripMenu_CapitalizeEachWord"
        Me.StripMenu_CapitalizeEachWord.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_CapitalizeEachWord.Text = "Capitalize Each Word"
        '
        'StripMenu_SentenceCase
        '
        Me.StripMenu_SentenceCase.Name = "StripMenu_SentenceCase"
        Me.StripMenu_SentenceCase.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_SentenceCase.Text = "Sentence case"
        '
        'StripMenu_Lowercase
        '
        Me.StripMenu_Lowercase.Name = "StripMenu_Lowercase"
        Me.StripMenu_Lowercase.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Lowercase.Text = "lowercase"
        '
        'StripMenu_UPPERCASE
        '
        Me.StripMenu_UPPERCASE.Name = "StripMenu_UPPERCASE"
        Me.StripMenu_UPPERCASE.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_UPPERCASE.Text = "UPPERCASE"
        '
        'StripMenu_Numbers123
        '
        Me.StripMenu_Numbers123.Name = "StripMenu_Numbers123"
        Me.StripMenu_Numbers123.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Numbers123.Text = "123 numbers"
        '
        'Line_1
        '
        Me.Line_1.Name = "Line_1"
        Me.Line_1.Size = New System.Drawing.Size(182, 6)
        '
        'StripMenu_AddBeforeName
        '
        Me.StripMenu_AddBeforeName.Name = "StripMenu_AddBeforeName"
        Me.StripMenu_AddBeforeName.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_AddBeforeName.Text = "Add before names..."
        '
        'StripMenu_AddAfterName
        '
        Me.StripMenu_AddAfterName.Name = "StripMenu_AddAfterName"
        Me.StripMenu_AddAfterName.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_AddAfterName.Text = "Add after names..."
        '
        'StripMenu_Replace
        '
        Me.StripMenu_Replace.Name = "StripMenu_Replace"
        Me.StripMenu_Replace.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_Replace.Text = "Replace..."
        '
        'Line_2
        '
        Me.Line_2.Name = "Line_2"
        Me.Line_2.Size = New System.Drawing.Size(182, 6)
        '
        'StripMenu_ResetAll
        '
        Me.StripMenu_ResetAll.Name = "StripMenu_ResetAll"
        Me.StripMenu_ResetAll.Size = New System.Drawing.Size(185, 22)
        Me.StripMenu_ResetAll.Text = "Reset all"
        '
        'ContextMenu_FinalActions
        '
        Me.ContextMenu_FinalActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenu_FinalAction_DoNothing, Me.StripMenu_FinalAction_CloseApp, Me.StripMenu_FinalAction_PlaySound, Me.StripMenu_FinalAction_Shutdown})
        Me.ContextMenu_FinalActions.Name = "ContextMenu_FinalActions"
        Me.ContextMenu_FinalActions.Size = New System.Drawing.Size(168, 92)
        '
        'StripMenu_FinalAction_DoNothing
        '
        Me.StripMenu_FinalAction_DoNothing.Checked = True
        Me.StripMenu_FinalAction_DoNothing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StripMenu_FinalAction_DoNothing.Name = "StripMenu_FinalAction_DoNothing"
        Me.StripMenu_FinalAction_DoNothing.Size = New System.Drawing.Size(167, 22)
        Me.StripMenu_FinalAction_DoNothing.Text = "Do nothing"
        '
        'StripMenu_FinalAction_CloseApp
        '
        Me.StripMenu_FinalAction_CloseApp.Name = "StripMenu_FinalAction_CloseApp"
        Me.StripMenu_FinalAction_CloseApp.Size = New System.Drawing.Size(167, 22)
        Me.StripMenu_FinalAction_CloseApp.Text = "Close application"
        '
        'StripMenu_FinalAction_PlaySound
        '
        Me.StripMenu_FinalAction_PlaySound.Name = "StripMenu_FinalAction_PlaySound"
        Me.StripMenu_FinalAction_PlaySound.Size = New System.Drawing.Size(167, 22)
        Me.StripMenu_FinalAction_PlaySound.Text = "Play sound"
        '
        'StripMenu_FinalAction_Shutdown
        '
        Me.StripMenu_FinalAction_Shutdown.Name = "StripMenu_FinalAction_Shutdown"
        Me.StripMenu_FinalAction_Shutdown.Size = New System.Drawing.Size(167, 22)
        Me.StripMenu_FinalAction_Shutdown.Text = "Turn off computer"
        '
        'ContextMenu_FileList
        '
        Me.ContextMenu_FileList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StripMenu_Duplicate, Me.Line1, Me.StripMenu_Play, Me.StripMenu_Edit, Me.StripMenu_Rename, Me.Line2, Me.StripMenu_Remove, Me.Line4, Me.StripMenu_OpenFileLocation, Me.StripMenu_Properties})
        Me.ContextMenu_FileList.Name = "ContextMenu_FileList"
        Me.ContextMenu_FileList.Size = New System.Drawing.Size(178, 176)
        '
        'StripMenu_Duplicate
        '
        Me.StripMenu_Duplicate.Name = "StripMenu_Duplicate"
        Me.StripMenu_Duplicate.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Duplicate.Text = "Duplicate File"
        '
        'Line1
        '
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_Play
        '
        Me.StripMenu_Play.Name = "StripMenu_Play"
        Me.StripMenu_Play.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Play.Text = "Play"
        '
        'StripMenu_Edit
        '
        Me.StripMenu_Edit.Name = "StripMenu_Edit"
        Me.StripMenu_Edit.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Edit.Text = "Edit..."
        '
        'StripMenu_Rename
        '
        Me.StripMenu_Rename.Name = "StripMenu_Rename"
        Me.StripMenu_Rename.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Rename.Text = "Rename..."
        '
        'Line2
        '
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_Remove
        '
        Me.StripMenu_Remove.Name = "StripMenu_Remove"
        Me.StripMenu_Remove.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Remove.Text = "Remove"
        '
        'Line4
        '
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(174, 6)
        '
        'StripMenu_OpenFileLocation
        '
        Me.StripMenu_OpenFileLocation.Name = "StripMenu_OpenFileLocation"
        Me.StripMenu_OpenFileLocation.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_OpenFileLocation.Text = "Open File Location"
        '
        'StripMenu_Properties
        '
        Me.StripMenu_Properties.Name = "StripMenu_Properties"
        Me.StripMenu_Properties.Size = New System.Drawing.Size(177, 22)
        Me.StripMenu_Properties.Text = "Properties"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(271, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(6, 39)
        Me.Panel1.TabIndex = 58
        Me.Panel1.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.Panel_FileList)
        Me.Controls.Add(Me.Panel_Out)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.Panel_Top)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(940, 610)
        Me.AllowDrop = True
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.Panel_TopMenu.ResumeLayout(False)
        CType(Me.PictureBox_Training1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bottom.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel_Progress.ResumeLayout(False)
        Me.TableLayoutPanel_Percent.ResumeLayout(False)
        Me.TableLayoutPanel_Percent.PerformLayout()
        Me.Panel_TotalProgressMain.ResumeLayout(False)
        Me.Panel_Convert.ResumeLayout(False)
        Me.Panel_FileList.ResumeLayout(False)
        Me.Panel_FileListMain.ResumeLayout(False)
        Me.Panel_DragFile.ResumeLayout(False)
        Me.Panel_FileListMainInfo.ResumeLayout(False)
        Me.Panel_Out.ResumeLayout(False)
        Me.TableLayoutPanel_Output.ResumeLayout(False)
        Me.StripMenu_RenameAll.ResumeLayout(False)
        Me.ContextMenu_FinalActions.ResumeLayout(False)
        Me.ContextMenu_FileList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
