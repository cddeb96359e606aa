Partial Class FrmCDRipper
    Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCDRipper))
		Me.ComboBox_CDROM = New System.Windows.Forms.ComboBox()
		Me.columnIndex1 = New System.Windows.Forms.ColumnHeader()
		Me.columnDuration1 = New System.Windows.Forms.ColumnHeader()
		Me.columnTitle1 = New System.Windows.Forms.ColumnHeader()
		Me.Timer_Startup = New System.Windows.Forms.Timer(Me.components)
		Me.TableLayoutPanel_Steps = New System.Windows.Forms.TableLayoutPanel()
		Me.Label_SelectStep3 = New System.Windows.Forms.Label()
		Me.Button_Step3 = New System.Windows.Forms.Button()
		Me.Label_SelectStep2 = New System.Windows.Forms.Label()
		Me.Button_Step2 = New System.Windows.Forms.Button()
		Me.Label_SelectStep1 = New System.Windows.Forms.Label()
		Me.Button_Step1 = New System.Windows.Forms.Button()
		Me.Panel_Step1 = New System.Windows.Forms.Panel()
		Me.Label_Title_Panel1 = New System.Windows.Forms.Label()
		Me.PictureBox_CD = New System.Windows.Forms.PictureBox()
		Me.TableLayoutPanel_Drive = New System.Windows.Forms.TableLayoutPanel()
		Me.Label_Drive = New System.Windows.Forms.Label()
		Me.Button_Eject = New System.Windows.Forms.Button()
		Me.Button_Next1 = New System.Windows.Forms.Button()
		Me.Panel_Step2 = New System.Windows.Forms.Panel()
		Me.Label_Title_Panel2 = New System.Windows.Forms.Label()
		Me.ListView_CdTracks = New System.Windows.Forms.ListView()
		Me.Button_Next2 = New System.Windows.Forms.Button()
		Me.Button_Back2 = New System.Windows.Forms.Button()
		Me.CheckBox_Tracks = New System.Windows.Forms.CheckBox()
		Me.Panel_CDInfo = New System.Windows.Forms.Panel()
		Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
		Me.Label_YearValue = New System.Windows.Forms.TextBox()
		Me.Label_AlbumValue = New System.Windows.Forms.TextBox()
		Me.Label_AuthorValue = New System.Windows.Forms.TextBox()
		Me.ComboBox_Genre = New System.Windows.Forms.ComboBox()
		Me.Label_Album = New System.Windows.Forms.Label()
		Me.Label_Year = New System.Windows.Forms.Label()
		Me.Label_Genre = New System.Windows.Forms.Label()
		Me.Label_Author = New System.Windows.Forms.Label()
		Me.Panel_Step3 = New System.Windows.Forms.Panel()
		Me.Panel_Finished = New System.Windows.Forms.Panel()
		Me.Button_OpenFolder = New System.Windows.Forms.Button()
		Me.Button_Close = New System.Windows.Forms.Button()
		Me.Label_Done = New System.Windows.Forms.Label()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.Label_Title_Panel3 = New System.Windows.Forms.Label()
		Me.Panel_Progress = New System.Windows.Forms.Panel()
		Me.Label_TrackName = New System.Windows.Forms.Label()
		Me.Label_ProgressPercent = New System.Windows.Forms.Label()
		Me.ProgressBar_Rip = New System.Windows.Forms.ProgressBar()
		Me.Button_Stop = New System.Windows.Forms.Button()
		Me.Panel_Output = New System.Windows.Forms.Panel()
		Me.TextBox_OutputPath = New System.Windows.Forms.TextBox()
		Me.Button_OutputBrowse = New System.Windows.Forms.Button()
		Me.Label_Output = New System.Windows.Forms.Label()
		Me.ComboBox_OutputFormat = New System.Windows.Forms.ComboBox()
		Me.Label_ConvertTo = New System.Windows.Forms.Label()
		Me.Button_Convert = New System.Windows.Forms.Button()
		Me.Button_OpenOutput = New System.Windows.Forms.Button()
		Me.TableLayoutPanel_Steps.SuspendLayout()
		Me.Panel_Step1.SuspendLayout()
		CType(Me.PictureBox_CD, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TableLayoutPanel_Drive.SuspendLayout()
		Me.Panel_Step2.SuspendLayout()
		Me.Panel_CDInfo.SuspendLayout()
		Me.TableLayoutPanel2.SuspendLayout()
		Me.Panel_Step3.SuspendLayout()
		Me.Panel_Finished.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel_Progress.SuspendLayout()
		Me.Panel_Output.SuspendLayout()
		Me.SuspendLayout()
		'
		'ComboBox_CDROM
		'
		Me.ComboBox_CDROM.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ComboBox_CDROM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox_CDROM.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboBox_CDROM.FormattingEnabled = True
		Me.ComboBox_CDROM.Location = New System.Drawing.Point(275, 3)
		Me.ComboBox_CDROM.Name = "ComboBox_CDROM"
		Me.ComboBox_CDROM.Size = New System.Drawing.Size(111, 24)
		Me.ComboBox_CDROM.TabIndex = 1
		'
		'columnIndex1
		'
		Me.columnIndex1.Text = "Track #"
		Me.columnIndex1.Width = 80
		'
		'columnDuration1
		'
		Me.columnDuration1.Text = "Duration"
		Me.columnDuration1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.columnDuration1.Width = 150
		'
		'columnTitle1
		'
		Me.columnTitle1.Text = "Title"
		Me.columnTitle1.Width = 470
		'
		'Timer_Startup
		'
		Me.Timer_Startup.Interval = 500
		'
		'TableLayoutPanel_Steps
		'
		Me.TableLayoutPanel_Steps.ColumnCount = 3
		Me.TableLayoutPanel_Steps.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel_Steps.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel_Steps.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel_Steps.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Label_SelectStep3, 2, 1)
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Button_Step3, 2, 0)
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Label_SelectStep2, 1, 1)
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Button_Step2, 1, 0)
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Label_SelectStep1, 0, 1)
		Me.TableLayoutPanel_Steps.Controls.Add(Me.Button_Step1, 0, 0)
		Me.TableLayoutPanel_Steps.Dock = System.Windows.Forms.DockStyle.Top
		Me.TableLayoutPanel_Steps.Location = New System.Drawing.Point(0, 0)
		Me.TableLayoutPanel_Steps.Name = "TableLayoutPanel_Steps"
		Me.TableLayoutPanel_Steps.RowCount = 2
		Me.TableLayoutPanel_Steps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel_Steps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 3.0!))
		Me.TableLayoutPanel_Steps.Size = New System.Drawing.Size(786, 83)
		Me.TableLayoutPanel_Steps.TabIndex = 116
		'
		'Label_SelectStep3
		'
		Me.Label_SelectStep3.BackColor = System.Drawing.Color.DodgerBlue
		Me.Label_SelectStep3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_SelectStep3.Location = New System.Drawing.Point(527, 80)
		Me.Label_SelectStep3.Name = "Label_SelectStep3"
		Me.Label_SelectStep3.Size = New System.Drawing.Size(256, 3)
		Me.Label_SelectStep3.TabIndex = 119
		Me.Label_SelectStep3.Visible = False
		'
		'Button_Step3
		'
		Me.Button_Step3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Button_Step3.FlatAppearance.BorderSize = 0
		Me.Button_Step3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button_Step3.Image = My.Resources.Resources.cd_convert
		Me.Button_Step3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Button_Step3.Location = New System.Drawing.Point(527, 3)
		Me.Button_Step3.Name = "Button_Step3"
		Me.Button_Step3.Size = New System.Drawing.Size(256, 74)
		Me.Button_Step3.TabIndex = 117
		Me.Button_Step3.Tag = ""
		Me.Button_Step3.Text = "Convert"
		Me.Button_Step3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Button_Step3.UseVisualStyleBackColor = True
		'
		'Label_SelectStep2
		'
		Me.Label_SelectStep2.BackColor = System.Drawing.Color.DodgerBlue
		Me.Label_SelectStep2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_SelectStep2.Location = New System.Drawing.Point(265, 80)
		Me.Label_SelectStep2.Name = "Label_SelectStep2"
		Me.Label_SelectStep2.Size = New System.Drawing.Size(256, 3)
		Me.Label_SelectStep2.TabIndex = 118
		Me.Label_SelectStep2.Visible = False
		'
		'Button_Step2
		'
		Me.Button_Step2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Button_Step2.FlatAppearance.BorderSize = 0
		Me.Button_Step2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button_Step2.Image = My.Resources.Resources.audio_tracks
		Me.Button_Step2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Button_Step2.Location = New System.Drawing.Point(265, 3)
		Me.Button_Step2.Name = "Button_Step2"
		Me.Button_Step2.Size = New System.Drawing.Size(256, 74)
		Me.Button_Step2.TabIndex = 117
		Me.Button_Step2.Tag = ""
		Me.Button_Step2.Text = "Select Tracks"
		Me.Button_Step2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Button_Step2.UseVisualStyleBackColor = True
		'
		'Label_SelectStep1
		'
		Me.Label_SelectStep1.BackColor = System.Drawing.Color.DodgerBlue
		Me.Label_SelectStep1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_SelectStep1.Location = New System.Drawing.Point(3, 80)
		Me.Label_SelectStep1.Name = "Label_SelectStep1"
		Me.Label_SelectStep1.Size = New System.Drawing.Size(256, 3)
		Me.Label_SelectStep1.TabIndex = 117
		'
		'Button_Step1
		'
		Me.Button_Step1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Button_Step1.FlatAppearance.BorderSize = 0
		Me.Button_Step1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button_Step1.Image = My.Resources.Resources.insert_cd
		Me.Button_Step1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Button_Step1.Location = New System.Drawing.Point(3, 3)
		Me.Button_Step1.Name = "Button_Step1"
		Me.Button_Step1.Size = New System.Drawing.Size(256, 74)
		Me.Button_Step1.TabIndex = 0
		Me.Button_Step1.Tag = ""
		Me.Button_Step1.Text = "Insert CD"
		Me.Button_Step1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Button_Step1.UseVisualStyleBackColor = True
		'
		'Panel_Step1
		'
		Me.Panel_Step1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel_Step1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
		Me.Panel_Step1.Controls.Add(Me.Button_Next1)
		Me.Panel_Step1.Controls.Add(Me.Label_Title_Panel1)
		Me.Panel_Step1.Controls.Add(Me.PictureBox_CD)
		Me.Panel_Step1.Controls.Add(Me.TableLayoutPanel_Drive)
		Me.Panel_Step1.Location = New System.Drawing.Point(1, 84)
		Me.Panel_Step1.Name = "Panel_Step1"
		Me.Panel_Step1.Size = New System.Drawing.Size(784, 516)
		Me.Panel_Step1.TabIndex = 117
		'
		'Label_Title_Panel1
		'
		Me.Label_Title_Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label_Title_Panel1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Title_Panel1.Location = New System.Drawing.Point(3, 19)
		Me.Label_Title_Panel1.Name = "Label_Title_Panel1"
		Me.Label_Title_Panel1.Size = New System.Drawing.Size(778, 49)
		Me.Label_Title_Panel1.TabIndex = 24
		Me.Label_Title_Panel1.Text = "Insert an audio CD"
		Me.Label_Title_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'PictureBox_CD
		'
		Me.PictureBox_CD.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox_CD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.PictureBox_CD.Image = My.Resources.Resources.cdripper_audiocd
		Me.PictureBox_CD.Location = New System.Drawing.Point(266, 98)
		Me.PictureBox_CD.Name = "PictureBox_CD"
		Me.PictureBox_CD.Size = New System.Drawing.Size(250, 250)
		Me.PictureBox_CD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.PictureBox_CD.TabIndex = 2
		Me.PictureBox_CD.TabStop = False
		'
		'TableLayoutPanel_Drive
		'
		Me.TableLayoutPanel_Drive.ColumnCount = 2
		Me.TableLayoutPanel_Drive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
		Me.TableLayoutPanel_Drive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
		Me.TableLayoutPanel_Drive.Controls.Add(Me.ComboBox_CDROM, 1, 0)
		Me.TableLayoutPanel_Drive.Controls.Add(Me.Button_Eject, 1, 2)
		Me.TableLayoutPanel_Drive.Controls.Add(Me.Label_Drive, 0, 0)
		Me.TableLayoutPanel_Drive.Location = New System.Drawing.Point(63, 383)
		Me.TableLayoutPanel_Drive.Name = "TableLayoutPanel_Drive"
		Me.TableLayoutPanel_Drive.RowCount = 3
		Me.TableLayoutPanel_Drive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
		Me.TableLayoutPanel_Drive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
		Me.TableLayoutPanel_Drive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
		Me.TableLayoutPanel_Drive.Size = New System.Drawing.Size(389, 80)
		Me.TableLayoutPanel_Drive.TabIndex = 27
		'
		'Label_Drive
		'
		Me.Label_Drive.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_Drive.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Drive.Location = New System.Drawing.Point(3, 0)
		Me.Label_Drive.Name = "Label_Drive"
		Me.Label_Drive.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.Label_Drive.Size = New System.Drawing.Size(266, 28)
		Me.Label_Drive.TabIndex = 7
		Me.Label_Drive.Text = "Drive"
		Me.Label_Drive.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Button_Eject
		'
		Me.Button_Eject.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Eject.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Button_Eject.FlatAppearance.BorderSize = 0
		Me.Button_Eject.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Eject.Image = My.Resources.Resources.cdripper_eject
		Me.Button_Eject.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button_Eject.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_Eject.Location = New System.Drawing.Point(275, 41)
		Me.Button_Eject.Name = "Button_Eject"
		Me.Button_Eject.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
		Me.Button_Eject.Size = New System.Drawing.Size(111, 36)
		Me.Button_Eject.TabIndex = 23
		Me.Button_Eject.Text = "Eject"
		Me.Button_Eject.UseVisualStyleBackColor = True
		'
		'Button_Next1
		'
		Me.Button_Next1.Enabled = False
		Me.Button_Next1.Location = New System.Drawing.Point(649, 469)
		Me.Button_Next1.Name = "Button_Next1"
		Me.Button_Next1.Size = New System.Drawing.Size(124, 36)
		Me.Button_Next1.TabIndex = 25
		Me.Button_Next1.Text = ""
		Me.Button_Next1.UseVisualStyleBackColor = True
		'
		'Panel_Step2
		'
		Me.Panel_Step2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel_Step2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
		Me.Panel_Step2.Controls.Add(Me.Label_Title_Panel2)
		Me.Panel_Step2.Controls.Add(Me.Button_Back2)
		Me.Panel_Step2.Controls.Add(Me.Button_Next2)
		Me.Panel_Step2.Controls.Add(Me.CheckBox_Tracks)
		Me.Panel_Step2.Controls.Add(Me.ListView_CdTracks)
		Me.Panel_Step2.Controls.Add(Me.Panel_CDInfo)
		Me.Panel_Step2.Location = New System.Drawing.Point(1, 84)
		Me.Panel_Step2.Name = "Panel_Step2"
		Me.Panel_Step2.Size = New System.Drawing.Size(784, 516)
		Me.Panel_Step2.TabIndex = 118
		Me.Panel_Step2.Visible = False
		'
		'Label_Title_Panel2
		'
		Me.Label_Title_Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label_Title_Panel2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Title_Panel2.Location = New System.Drawing.Point(3, 19)
		Me.Label_Title_Panel2.Name = "Label_Title_Panel2"
		Me.Label_Title_Panel2.Size = New System.Drawing.Size(778, 49)
		Me.Label_Title_Panel2.TabIndex = 107
		Me.Label_Title_Panel2.Text = "Select Tracks"
		Me.Label_Title_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'ListView_CdTracks
		'
		Me.ListView_CdTracks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ListView_CdTracks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnIndex1, Me.columnDuration1, Me.columnTitle1})
		Me.ListView_CdTracks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView_CdTracks.FullRowSelect = True
		Me.ListView_CdTracks.GridLines = True
		Me.ListView_CdTracks.CheckBoxes = True
		Me.ListView_CdTracks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
		Me.ListView_CdTracks.HideSelection = False
		Me.ListView_CdTracks.Location = New System.Drawing.Point(11, 85)
		Me.ListView_CdTracks.MultiSelect = False
		Me.ListView_CdTracks.Name = "ListView_CdTracks"
		Me.ListView_CdTracks.Size = New System.Drawing.Size(762, 240)
		Me.ListView_CdTracks.TabIndex = 106
		Me.ListView_CdTracks.UseCompatibleStateImageBehavior = False
		Me.ListView_CdTracks.View = System.Windows.Forms.View.Details
		'
		'Button_Next2
		'
		Me.Button_Next2.Location = New System.Drawing.Point(649, 469)
		Me.Button_Next2.Name = "Button_Next2"
		Me.Button_Next2.Size = New System.Drawing.Size(124, 36)
		Me.Button_Next2.TabIndex = 108
		Me.Button_Next2.Text = ""
		Me.Button_Next2.UseVisualStyleBackColor = True
		'
		'Button_Back2
		'
		Me.Button_Back2.Location = New System.Drawing.Point(519, 469)
		Me.Button_Back2.Name = "Button_Back2"
		Me.Button_Back2.Size = New System.Drawing.Size(124, 36)
		Me.Button_Back2.TabIndex = 110
		Me.Button_Back2.Text = "Back"
		Me.Button_Back2.UseVisualStyleBackColor = True
		'
		'CheckBox_Tracks
		'
		Me.CheckBox_Tracks.AutoSize = True
		Me.CheckBox_Tracks.Location = New System.Drawing.Point(11, 331)
		Me.CheckBox_Tracks.Name = "CheckBox_Tracks"
		Me.CheckBox_Tracks.Size = New System.Drawing.Size(151, 17)
		Me.CheckBox_Tracks.TabIndex = 109
		Me.CheckBox_Tracks.Text = "Check/Uncheck all tracks"
		Me.CheckBox_Tracks.UseVisualStyleBackColor = True
		'
		'Panel_CDInfo
		'
		Me.Panel_CDInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel_CDInfo.Controls.Add(Me.TableLayoutPanel2)
		Me.Panel_CDInfo.Location = New System.Drawing.Point(11, 357)
		Me.Panel_CDInfo.Name = "Panel_CDInfo"
		Me.Panel_CDInfo.Padding = New System.Windows.Forms.Padding(10)
		Me.Panel_CDInfo.Size = New System.Drawing.Size(762, 79)
		Me.Panel_CDInfo.TabIndex = 8
		'
		'TableLayoutPanel2
		'
		Me.TableLayoutPanel2.ColumnCount = 4
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel2.Controls.Add(Me.Label_YearValue, 3, 1)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_AlbumValue, 1, 1)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_AuthorValue, 1, 0)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_Album, 0, 1)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_Year, 2, 1)
		Me.TableLayoutPanel2.Controls.Add(Me.ComboBox_Genre, 3, 0)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_Author, 0, 0)
		Me.TableLayoutPanel2.Controls.Add(Me.Label_Genre, 2, 0)
		Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel2.Location = New System.Drawing.Point(10, 10)
		Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
		Me.TableLayoutPanel2.RowCount = 2
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel2.Size = New System.Drawing.Size(740, 57)
		Me.TableLayoutPanel2.TabIndex = 110
		'
		'Label_YearValue
		'
		Me.Label_YearValue.BackColor = System.Drawing.Color.Black
		Me.Label_YearValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label_YearValue.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_YearValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_YearValue.ForeColor = System.Drawing.Color.White
		Me.Label_YearValue.Location = New System.Drawing.Point(473, 31)
		Me.Label_YearValue.MaxLength = 4
		Me.Label_YearValue.Name = "Label_YearValue"
		Me.Label_YearValue.Size = New System.Drawing.Size(264, 22)
		Me.Label_YearValue.TabIndex = 123
		'
		'Label_AlbumValue
		'
		Me.Label_AlbumValue.BackColor = System.Drawing.Color.Black
		Me.Label_AlbumValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label_AlbumValue.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_AlbumValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_AlbumValue.ForeColor = System.Drawing.Color.White
		Me.Label_AlbumValue.Location = New System.Drawing.Point(103, 31)
		Me.Label_AlbumValue.MaxLength = 250
		Me.Label_AlbumValue.Name = "Label_AlbumValue"
		Me.Label_AlbumValue.Size = New System.Drawing.Size(264, 22)
		Me.Label_AlbumValue.TabIndex = 111
		'
		'Label_AuthorValue
		'
		Me.Label_AuthorValue.BackColor = System.Drawing.Color.Black
		Me.Label_AuthorValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label_AuthorValue.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_AuthorValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_AuthorValue.ForeColor = System.Drawing.Color.White
		Me.Label_AuthorValue.Location = New System.Drawing.Point(103, 3)
		Me.Label_AuthorValue.MaxLength = 250
		Me.Label_AuthorValue.Name = "Label_AuthorValue"
		Me.Label_AuthorValue.Size = New System.Drawing.Size(264, 22)
		Me.Label_AuthorValue.TabIndex = 110
		'
		'ComboBox_Genre
		'
		Me.ComboBox_Genre.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ComboBox_Genre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.ComboBox_Genre.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ComboBox_Genre.FormattingEnabled = True
		Me.ComboBox_Genre.Location = New System.Drawing.Point(473, 3)
		Me.ComboBox_Genre.Name = "ComboBox_Genre"
		Me.ComboBox_Genre.Size = New System.Drawing.Size(264, 24)
		Me.ComboBox_Genre.TabIndex = 122
		'
		'Label_Album
		'
		Me.Label_Album.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_Album.Location = New System.Drawing.Point(3, 28)
		Me.Label_Album.Name = "Label_Album"
		Me.Label_Album.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
		Me.Label_Album.Size = New System.Drawing.Size(94, 29)
		Me.Label_Album.TabIndex = 115
		Me.Label_Album.Text = "Album"
		Me.Label_Album.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_Year
		'
		Me.Label_Year.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_Year.Location = New System.Drawing.Point(373, 28)
		Me.Label_Year.Name = "Label_Year"
		Me.Label_Year.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
		Me.Label_Year.Size = New System.Drawing.Size(94, 29)
		Me.Label_Year.TabIndex = 117
		Me.Label_Year.Text = "Year"
		Me.Label_Year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_Genre
		'
		Me.Label_Genre.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_Genre.Location = New System.Drawing.Point(373, 0)
		Me.Label_Genre.Name = "Label_Genre"
		Me.Label_Genre.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
		Me.Label_Genre.Size = New System.Drawing.Size(94, 28)
		Me.Label_Genre.TabIndex = 116
		Me.Label_Genre.Text = "Genre"
		Me.Label_Genre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label_Author
		'
		Me.Label_Author.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label_Author.Location = New System.Drawing.Point(3, 0)
		Me.Label_Author.Name = "Label_Author"
		Me.Label_Author.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
		Me.Label_Author.Size = New System.Drawing.Size(94, 28)
		Me.Label_Author.TabIndex = 114
		Me.Label_Author.Text = ""
		Me.Label_Author.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Panel_Step3
		'
		Me.Panel_Step3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel_Step3.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
		Me.Panel_Step3.Controls.Add(Me.Panel_Finished)
		Me.Panel_Step3.Controls.Add(Me.Label_Title_Panel3)
		Me.Panel_Step3.Controls.Add(Me.Panel_Progress)
		Me.Panel_Step3.Controls.Add(Me.Panel_Output)
		Me.Panel_Step3.Location = New System.Drawing.Point(1, 84)
		Me.Panel_Step3.Name = "Panel_Step3"
		Me.Panel_Step3.Size = New System.Drawing.Size(784, 516)
		Me.Panel_Step3.TabIndex = 119
		Me.Panel_Step3.Visible = False
		'
		'Panel_Finished
		'
		Me.Panel_Finished.Controls.Add(Me.Button_OpenFolder)
		Me.Panel_Finished.Controls.Add(Me.Button_Close)
		Me.Panel_Finished.Controls.Add(Me.Label_Done)
		Me.Panel_Finished.Controls.Add(Me.PictureBox1)
		Me.Panel_Finished.Location = New System.Drawing.Point(168, 23)
		Me.Panel_Finished.Name = "Panel_Finished"
		Me.Panel_Finished.Size = New System.Drawing.Size(453, 468)
		Me.Panel_Finished.TabIndex = 119
		Me.Panel_Finished.Visible = False
		'
		'Button_OpenFolder
		'
		Me.Button_OpenFolder.Image = My.Resources.Resources.open_folder
		Me.Button_OpenFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button_OpenFolder.Location = New System.Drawing.Point(234, 360)
		Me.Button_OpenFolder.Name = "Button_OpenFolder"
		Me.Button_OpenFolder.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
		Me.Button_OpenFolder.Size = New System.Drawing.Size(172, 48)
		Me.Button_OpenFolder.TabIndex = 119
		Me.Button_OpenFolder.Text = ""
		Me.Button_OpenFolder.UseVisualStyleBackColor = True
		'
		'Button_Close
		'
		Me.Button_Close.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button_Close.Image = My.Resources.Resources.close_app
		Me.Button_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button_Close.Location = New System.Drawing.Point(47, 360)
		Me.Button_Close.Name = "Button_Close"
		Me.Button_Close.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
		Me.Button_Close.Size = New System.Drawing.Size(172, 48)
		Me.Button_Close.TabIndex = 118
		Me.Button_Close.Text = ""
		Me.Button_Close.UseVisualStyleBackColor = True
		Me.Button_Close.Visible = False
		'
		'Label_Done
		'
		Me.Label_Done.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label_Done.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Done.Location = New System.Drawing.Point(3, 279)
		Me.Label_Done.Name = "Label_Done"
		Me.Label_Done.Size = New System.Drawing.Size(449, 49)
		Me.Label_Done.TabIndex = 118
		Me.Label_Done.Text = "The conversion is finished."
		Me.Label_Done.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = My.Resources.Resources.completed
		Me.PictureBox1.Location = New System.Drawing.Point(124, 74)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(200, 200)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Label_Title_Panel3
		'
		Me.Label_Title_Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label_Title_Panel3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_Title_Panel3.Location = New System.Drawing.Point(3, 19)
		Me.Label_Title_Panel3.Name = "Label_Title_Panel3"
		Me.Label_Title_Panel3.Size = New System.Drawing.Size(778, 49)
		Me.Label_Title_Panel3.TabIndex = 117
		Me.Label_Title_Panel3.Text = "Conversion finished"
		Me.Label_Title_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Panel_Progress
		'
		Me.Panel_Progress.Controls.Add(Me.Label_TrackName)
		Me.Panel_Progress.Controls.Add(Me.Label_ProgressPercent)
		Me.Panel_Progress.Controls.Add(Me.ProgressBar_Rip)
		Me.Panel_Progress.Controls.Add(Me.Button_Stop)
		Me.Panel_Progress.Location = New System.Drawing.Point(11, 113)
		Me.Panel_Progress.Name = "Panel_Progress"
		Me.Panel_Progress.Size = New System.Drawing.Size(762, 224)
		Me.Panel_Progress.TabIndex = 116
		Me.Panel_Progress.Visible = False
		'
		'Label_TrackName
		'
		Me.Label_TrackName.AutoSize = True
		Me.Label_TrackName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_TrackName.Location = New System.Drawing.Point(13, 13)
		Me.Label_TrackName.Name = "Label_TrackName"
		Me.Label_TrackName.Size = New System.Drawing.Size(11, 15)
		Me.Label_TrackName.TabIndex = 108
		Me.Label_TrackName.Text = "-"
		'
		'Label_ProgressPercent
		'
		Me.Label_ProgressPercent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label_ProgressPercent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label_ProgressPercent.Location = New System.Drawing.Point(393, 12)
		Me.Label_ProgressPercent.Name = "Label_ProgressPercent"
		Me.Label_ProgressPercent.Size = New System.Drawing.Size(353, 17)
		Me.Label_ProgressPercent.TabIndex = 107
		Me.Label_ProgressPercent.Text = "Progress"
		Me.Label_ProgressPercent.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'ProgressBar_Rip
		'
		Me.ProgressBar_Rip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ProgressBar_Rip.Location = New System.Drawing.Point(16, 36)
		Me.ProgressBar_Rip.Name = "ProgressBar_Rip"
		Me.ProgressBar_Rip.Size = New System.Drawing.Size(730, 32)
		Me.ProgressBar_Rip.TabIndex = 106
		'
		'Button_Stop
		'
		Me.Button_Stop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_Stop.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Stop.FlatAppearance.BorderSize = 0
		Me.Button_Stop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button_Stop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Stop.Image = My.Resources.Resources.cdripper_stop
		Me.Button_Stop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button_Stop.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_Stop.Location = New System.Drawing.Point(309, 160)
		Me.Button_Stop.Name = "Button_Stop"
		Me.Button_Stop.Padding = New System.Windows.Forms.Padding(9, 0, 0, 0)
		Me.Button_Stop.Size = New System.Drawing.Size(168, 48)
		Me.Button_Stop.TabIndex = 105
		Me.Button_Stop.Text = "Stop"
		Me.Button_Stop.UseVisualStyleBackColor = True
		'
		'Panel_Output
		'
		Me.Panel_Output.Controls.Add(Me.TextBox_OutputPath)
		Me.Panel_Output.Controls.Add(Me.Button_OutputBrowse)
		Me.Panel_Output.Controls.Add(Me.Label_Output)
		Me.Panel_Output.Controls.Add(Me.ComboBox_OutputFormat)
		Me.Panel_Output.Controls.Add(Me.Label_ConvertTo)
		Me.Panel_Output.Controls.Add(Me.Button_Convert)
		Me.Panel_Output.Controls.Add(Me.Button_OpenOutput)
		Me.Panel_Output.Location = New System.Drawing.Point(11, 113)
		Me.Panel_Output.Name = "Panel_Output"
		Me.Panel_Output.Size = New System.Drawing.Size(762, 252)
		Me.Panel_Output.TabIndex = 105
		'
		'TextBox_OutputPath
		'
		Me.TextBox_OutputPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TextBox_OutputPath.Font = New System.Drawing.Font("Segoe UI", 11.25!)
		Me.TextBox_OutputPath.Location = New System.Drawing.Point(14, 30)
		Me.TextBox_OutputPath.Name = "TextBox_OutputPath"
		Me.TextBox_OutputPath.ReadOnly = True
		Me.TextBox_OutputPath.Size = New System.Drawing.Size(580, 27)
		Me.TextBox_OutputPath.TabIndex = 43
		'
		'Button_OutputBrowse
		'
		Me.Button_OutputBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_OutputBrowse.BackColor = System.Drawing.SystemColors.Control
		Me.Button_OutputBrowse.FlatAppearance.BorderSize = 0
		Me.Button_OutputBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
		Me.Button_OutputBrowse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_OutputBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_OutputBrowse.Location = New System.Drawing.Point(601, 30)
		Me.Button_OutputBrowse.Name = "Button_OutputBrowse"
		Me.Button_OutputBrowse.Size = New System.Drawing.Size(30, 27)
		Me.Button_OutputBrowse.TabIndex = 44
		Me.Button_OutputBrowse.Text = "..."
		Me.Button_OutputBrowse.UseVisualStyleBackColor = True
		'
		'Label_Output
		'
		Me.Label_Output.AutoSize = True
		Me.Label_Output.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_Output.Location = New System.Drawing.Point(11, 11)
		Me.Label_Output.Name = "Label_Output"
		Me.Label_Output.Size = New System.Drawing.Size(60, 13)
		Me.Label_Output.TabIndex = 47
		Me.Label_Output.Text = "Output:"
		'
		'ComboBox_OutputFormat
		'
		Me.ComboBox_OutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.ComboBox_OutputFormat.FormattingEnabled = True
		Me.ComboBox_OutputFormat.Location = New System.Drawing.Point(12, 95)
		Me.ComboBox_OutputFormat.Name = "ComboBox_OutputFormat"
		Me.ComboBox_OutputFormat.Size = New System.Drawing.Size(66, 21)
		Me.ComboBox_OutputFormat.TabIndex = 106
		'
		'Label_ConvertTo
		'
		Me.Label_ConvertTo.AutoSize = True
		Me.Label_ConvertTo.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label_ConvertTo.Location = New System.Drawing.Point(11, 75)
		Me.Label_ConvertTo.Name = "Label2"
		Me.Label_ConvertTo.Size = New System.Drawing.Size(56, 13)
		Me.Label_ConvertTo.TabIndex = 105
		Me.Label_ConvertTo.Text = "Convert to:"
		'
		'Button_Convert
		'
		Me.Button_Convert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Button_Convert.BackColor = System.Drawing.SystemColors.Control
		Me.Button_Convert.FlatAppearance.BorderSize = 0
		Me.Button_Convert.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button_Convert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_Convert.Image = My.Resources.Resources.cd_convert
		Me.Button_Convert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Button_Convert.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_Convert.Location = New System.Drawing.Point(309, 160)
		Me.Button_Convert.Name = "Button_Convert"
		Me.Button_Convert.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
		Me.Button_Convert.Size = New System.Drawing.Size(168, 48)
		Me.Button_Convert.TabIndex = 104
		Me.Button_Convert.Text = "Convert"
		Me.Button_Convert.UseVisualStyleBackColor = True
		'
		'Button_OpenOutput
		'
		Me.Button_OpenOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button_OpenOutput.BackColor = System.Drawing.SystemColors.Control
		Me.Button_OpenOutput.FlatAppearance.BorderSize = 0
		Me.Button_OpenOutput.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button_OpenOutput.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button_OpenOutput.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Button_OpenOutput.Location = New System.Drawing.Point(638, 30)
		Me.Button_OpenOutput.Name = "Button_OpenOutput"
		Me.Button_OpenOutput.Size = New System.Drawing.Size(108, 27)
		Me.Button_OpenOutput.TabIndex = 46
		Me.Button_OpenOutput.Text = "Open Output"
		Me.Button_OpenOutput.UseVisualStyleBackColor = True
		'
		'FrmCDRipper
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(786, 601)
		Me.Controls.Add(Me.TableLayoutPanel_Steps)
		Me.Controls.Add(Me.Panel_Step3)
		Me.Controls.Add(Me.Panel_Step1)
		Me.Controls.Add(Me.Panel_Step2)
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.Name = "FrmCDRipper"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TableLayoutPanel_Steps.ResumeLayout(False)
		Me.Panel_Step1.ResumeLayout(False)
		CType(Me.PictureBox_CD, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TableLayoutPanel_Drive.ResumeLayout(False)
		Me.Panel_Step2.ResumeLayout(False)
		Me.Panel_Step2.PerformLayout()
		Me.Panel_CDInfo.ResumeLayout(False)
		Me.TableLayoutPanel2.ResumeLayout(False)
		Me.TableLayoutPanel2.PerformLayout()
		Me.Panel_Step3.ResumeLayout(False)
		Me.Panel_Finished.ResumeLayout(False)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel_Progress.ResumeLayout(False)
		Me.Panel_Progress.PerformLayout()
		Me.Panel_Output.ResumeLayout(False)
		Me.Panel_Output.PerformLayout()
		Me.ResumeLayout(False)

    End Sub
End Class
