Partial Class FrmAudioRecorder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAudioRecorder))
        Me.Button_Open_Recording_ControlPanel = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.RecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Record_MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Record_MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_WaveControl = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_SelectAll = New System.Windows.Forms.Button()
        Me.Button_Copy = New System.Windows.Forms.Button()
        Me.Button_RemoveSilence = New System.Windows.Forms.Button()
        Me.Button_RemoveSelection = New System.Windows.Forms.Button()
        Me.Button_Amplify = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Button_Paste = New System.Windows.Forms.Button()
        Me.Button_Undo = New System.Windows.Forms.Button()
        Me.Panel_Wave = New System.Windows.Forms.Panel()
        Me.Label_SelectionStart = New System.Windows.Forms.Label()
        Me.Label_Player_End = New System.Windows.Forms.Label()
        Me.Edit_SelectionEnd = New System.Windows.Forms.MaskedTextBox()
        Me.Label_Player_Start = New System.Windows.Forms.Label()
        Me.Label_SelectionEnd = New System.Windows.Forms.Label()
        Me.Edit_SelectionStart = New System.Windows.Forms.MaskedTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBox_OutputCBR = New System.Windows.Forms.ComboBox()
        Me.ComboBox_InputChannels = New System.Windows.Forms.ComboBox()
        Me.ComboBox_InputDevices = New System.Windows.Forms.ComboBox()
        Me.TrackBar_Volume = New System.Windows.Forms.TrackBar()
        Me.Label_InputDevices = New System.Windows.Forms.Label()
        Me.TableLayoutPanel_VU = New System.Windows.Forms.TableLayoutPanel()
        Me.Label_R = New System.Windows.Forms.Label()
        Me.Label_L = New System.Windows.Forms.Label()
        Me.Timer_RefreshWave = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_PlaybackPosition = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Reload = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RecorderReady = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Blink = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Timer_EnDis = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_GetStatus = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_SetupRecorder = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Black = New System.Windows.Forms.Panel()
        Me.Panel_Bottom = New System.Windows.Forms.Panel()
        Me.Button_Rec_Options = New System.Windows.Forms.Button()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_Rec = New System.Windows.Forms.Button()
        Me.Button_Play = New System.Windows.Forms.Button()
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.Button_Setting = New System.Windows.Forms.Button()
        Me.Label_ChannelVolume = New System.Windows.Forms.Label()
        Me.Timer_CheckInputDevices = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Spectrum = New System.Windows.Forms.Label()
        Me.CheckBox_DiscardSilence = New System.Windows.Forms.CheckBox()
        Me.ComboBox_InputFormats = New System.Windows.Forms.ComboBox()
        Me.Label_PlaybackPosition = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_WaveControl.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel_VU.SuspendLayout()
        Me.Panel_Top.SuspendLayout()
        Me.Panel_Black.SuspendLayout()
        Me.Panel_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_WaveControl
        '
        Me.Panel_WaveControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_WaveControl.BackColor = System.Drawing.Color.Transparent
        Me.Panel_WaveControl.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_WaveControl.Controls.Add(Me.Panel_Wave)
        Me.Panel_WaveControl.Controls.Add(Me.Label_Player_Start)
        Me.Panel_WaveControl.Controls.Add(Me.Label_SelectionEnd)
        Me.Panel_WaveControl.Controls.Add(Me.Label_Player_End)
        Me.Panel_WaveControl.Controls.Add(Me.Edit_SelectionEnd)
        Me.Panel_WaveControl.Controls.Add(Me.Edit_SelectionStart)
        Me.Panel_WaveControl.Controls.Add(Me.Label_SelectionStart)
        Me.Panel_WaveControl.Location = New System.Drawing.Point(0, 104)
        Me.Panel_WaveControl.Name = "Panel_WaveControl"
        Me.Panel_WaveControl.Size = New System.Drawing.Size(765, 353)
        Me.Panel_WaveControl.TabIndex = 13
        Me.Panel_WaveControl.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button_SelectAll, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Undo, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_RemoveSelection, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Copy, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Paste, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Delete, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Amplify, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_RemoveSilence, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(479, 56)
        Me.TableLayoutPanel1.TabIndex = 99
        '
        'Label_Player_Start
        '
        Me.Label_Player_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Player_Start.AutoSize = True
        Me.Label_Player_Start.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Player_Start.Location = New System.Drawing.Point(567, 11)
        Me.Label_Player_Start.Name = "Label_Player_Start"
        Me.Label_Player_Start.Size = New System.Drawing.Size(29, 13)
        Me.Label_Player_Start.TabIndex = 11
        Me.Label_Player_Start.Text = "Start"
        '
        'Panel_Wave
        '
        Me.Panel_Wave.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Wave.AutoScroll = True
        Me.Panel_Wave.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Panel_Wave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Wave.Location = New System.Drawing.Point(0, 69)
        Me.Panel_Wave.Name = "Panel_Wave"
        Me.Panel_Wave.Size = New System.Drawing.Size(765, 283)
        Me.Panel_Wave.TabIndex = 10
        '
        'Label_SelectionStart
        '
        Me.Label_SelectionStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SelectionStart.BackColor = System.Drawing.Color.White
        Me.Label_SelectionStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SelectionStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label_SelectionStart.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_SelectionStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_SelectionStart.Location = New System.Drawing.Point(570, 31)
        Me.Label_SelectionStart.Name = "Label_SelectionStart"
        Me.Label_SelectionStart.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label_SelectionStart.Size = New System.Drawing.Size(90, 25)
        Me.Label_SelectionStart.TabIndex = 8
        Me.Label_SelectionStart.Text = "0:00.000"
        Me.Label_SelectionStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Player_End
        '
        Me.Label_Player_End.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Player_End.AutoSize = True
        Me.Label_Player_End.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Player_End.Location = New System.Drawing.Point(663, 11)
        Me.Label_Player_End.Name = "Label_Player_End"
        Me.Label_Player_End.Size = New System.Drawing.Size(26, 13)
        Me.Label_Player_End.TabIndex = 10
        Me.Label_Player_End.Text = "End"
        '
        'Label_SelectionEnd
        '
        Me.Label_SelectionEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SelectionEnd.BackColor = System.Drawing.Color.White
        Me.Label_SelectionEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SelectionEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Label_SelectionEnd.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_SelectionEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_SelectionEnd.Location = New System.Drawing.Point(666, 31)
        Me.Label_SelectionEnd.Name = "Label_SelectionEnd"
        Me.Label_SelectionEnd.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label_SelectionEnd.Size = New System.Drawing.Size(90, 25)
        Me.Label_SelectionEnd.TabIndex = 6
        Me.Label_SelectionEnd.Text = "0:00.000"
        Me.Label_SelectionEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Edit_SelectionEnd
        '
        Me.Edit_SelectionEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Edit_SelectionEnd.BackColor = System.Drawing.Color.White
        Me.Edit_SelectionEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Edit_SelectionEnd.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Edit_SelectionEnd.ForeColor = System.Drawing.Color.Black
        Me.Edit_SelectionEnd.Location = New System.Drawing.Point(666, 31)
        Me.Edit_SelectionEnd.Mask = "0:00.000"
        Me.Edit_SelectionEnd.Name = "Edit_SelectionEnd"
        Me.Edit_SelectionEnd.ShortcutsEnabled = False
        Me.Edit_SelectionEnd.Size = New System.Drawing.Size(90, 25)
        Me.Edit_SelectionEnd.TabIndex = 8
        Me.Edit_SelectionEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Edit_SelectionEnd.Visible = False
        '
        'Edit_SelectionStart
        '
        Me.Edit_SelectionStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Edit_SelectionStart.BackColor = System.Drawing.Color.White
        Me.Edit_SelectionStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Edit_SelectionStart.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Edit_SelectionStart.ForeColor = System.Drawing.Color.Black
        Me.Edit_SelectionStart.Location = New System.Drawing.Point(570, 31)
        Me.Edit_SelectionStart.Mask = "0:00.000"
        Me.Edit_SelectionStart.Name = "Edit_SelectionStart"
        Me.Edit_SelectionStart.ShortcutsEnabled = False
        Me.Edit_SelectionStart.Size = New System.Drawing.Size(90, 25)
        Me.Edit_SelectionStart.TabIndex = 6
        Me.Edit_SelectionStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Edit_SelectionStart.Visible = False
        '
        'ComboBox_OutputCBR
        '
        Me.ComboBox_OutputCBR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OutputCBR.Location = New System.Drawing.Point(864, 200)
        Me.ComboBox_OutputCBR.Name = "ComboBox_OutputCBR"
        Me.ComboBox_OutputCBR.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox_OutputCBR.TabIndex = 81
        Me.ComboBox_OutputCBR.Visible = False
        '
        'ComboBox_InputFormats
        '
        Me.ComboBox_InputFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputFormats.Location = New System.Drawing.Point(864, 165)
        Me.ComboBox_InputFormats.Name = "ComboBox_InputFormats"
        Me.ComboBox_InputFormats.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox_InputFormats.TabIndex = 5
        Me.ComboBox_InputFormats.Visible = False
        '
        'ComboBox_InputChannels
        '
        Me.ComboBox_InputChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputChannels.Location = New System.Drawing.Point(864, 128)
        Me.ComboBox_InputChannels.Name = "ComboBox_InputChannels"
        Me.ComboBox_InputChannels.Size = New System.Drawing.Size(205, 21)
        Me.ComboBox_InputChannels.TabIndex = 3
        '
        'ComboBox_InputDevices
        '
        Me.ComboBox_InputDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_InputDevices.Location = New System.Drawing.Point(15, 27)
        Me.ComboBox_InputDevices.Name = "ComboBox_InputDevices"
        Me.ComboBox_InputDevices.Size = New System.Drawing.Size(248, 21)
        Me.ComboBox_InputDevices.TabIndex = 2
        '
        'TrackBar_Volume
        '
        Me.TrackBar_Volume.AutoSize = False
        Me.TrackBar_Volume.Location = New System.Drawing.Point(278, 22)
        Me.TrackBar_Volume.Maximum = 100
        Me.TrackBar_Volume.Name = "TrackBar_Volume"
        Me.TrackBar_Volume.Size = New System.Drawing.Size(219, 27)
        Me.TrackBar_Volume.TabIndex = 89
        Me.TrackBar_Volume.TickFrequency = 5
        Me.TrackBar_Volume.Value = 100
        '
        'Label_InputDevices
        '
        Me.Label_InputDevices.AutoSize = True
        Me.Label_InputDevices.Location = New System.Drawing.Point(12, 7)
        Me.Label_InputDevices.Name = "Label_InputDevices"
        Me.Label_InputDevices.Size = New System.Drawing.Size(76, 13)
        Me.Label_InputDevices.TabIndex = 82
        Me.Label_InputDevices.Text = "Input Devices:"
        '
        'Label_PlaybackPosition
        '
        Me.Label_PlaybackPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_PlaybackPosition.BackColor = System.Drawing.Color.Transparent
        Me.Label_PlaybackPosition.Font = New System.Drawing.Font("", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PlaybackPosition.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_PlaybackPosition.Location = New System.Drawing.Point(237, 16)
        Me.Label_PlaybackPosition.Name = "Label_PlaybackPosition"
        Me.Label_PlaybackPosition.Size = New System.Drawing.Size(388, 30)
        Me.Label_PlaybackPosition.TabIndex = 15
        Me.Label_PlaybackPosition.Text = "0:00.000"
        Me.Label_PlaybackPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer_PlaybackPosition
        '
        Me.Timer_PlaybackPosition.Interval = 50
        '
        'Timer_EnDis
        '
        Me.Timer_EnDis.Interval = 300
        '
        'Timer_SetupRecorder
        '
        Me.Timer_SetupRecorder.Interval = 1000
        '
        'Timer_Blink
        '
        Me.Timer_Blink.Interval = 800
        '
        'Panel_Top
        '
        Me.Panel_Top.Controls.Add(Me.TableLayoutPanel_VU)
        Me.Panel_Top.Controls.Add(Me.ComboBox_InputDevices)
        Me.Panel_Top.Controls.Add(Me.Button_Setting)
        Me.Panel_Top.Controls.Add(Me.TrackBar_Volume)
        Me.Panel_Top.Controls.Add(Me.Label_ChannelVolume)
        Me.Panel_Top.Controls.Add(Me.MenuStrip1)
        Me.Panel_Top.Controls.Add(Me.Button_Open_Recording_ControlPanel)
        Me.Panel_Top.Controls.Add(Me.Label_InputDevices)
        Me.Panel_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(765, 105)
        Me.Panel_Top.TabIndex = 101
        '
        'TableLayoutPanel_VU
        '
        Me.TableLayoutPanel_VU.ColumnCount = 1
        Me.TableLayoutPanel_VU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_VU.Controls.Add(Me.Label_R, 0, 0)
        Me.TableLayoutPanel_VU.Controls.Add(Me.Label_L, 0, 1)
        Me.TableLayoutPanel_VU.Location = New System.Drawing.Point(285, 63)
        Me.TableLayoutPanel_VU.Name = "TableLayoutPanel_VU"
        Me.TableLayoutPanel_VU.RowCount = 2
        Me.TableLayoutPanel_VU.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_VU.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_VU.Size = New System.Drawing.Size(204, 26)
        Me.TableLayoutPanel_VU.TabIndex = 101
        '
        'Label_R
        '
        Me.Label_R.BackColor = System.Drawing.Color.Black
        Me.Label_R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_R.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_R.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_R.Location = New System.Drawing.Point(3, 0)
        Me.Label_R.Name = "Label_R"
        Me.Label_R.Size = New System.Drawing.Size(198, 13)
        Me.Label_R.TabIndex = 96
        '
        'Label_L
        '
        Me.Label_L.BackColor = System.Drawing.Color.Black
        Me.Label_L.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_L.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_L.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_L.Location = New System.Drawing.Point(3, 13)
        Me.Label_L.Name = "Label_L"
        Me.Label_L.Size = New System.Drawing.Size(198, 13)
        Me.Label_L.TabIndex = 97
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecordToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(673, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'RecordToolStripMenuItem
        '
        Me.RecordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Record_MenuItem1, Me.Record_MenuItem2})
        Me.RecordToolStripMenuItem.Name = "RecordToolStripMenuItem"
        Me.RecordToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.RecordToolStripMenuItem.Text = "Record"
        '
        'Record_MenuItem1
        '
        Me.Record_MenuItem1.Name = "Record_MenuItem1"
        Me.Record_MenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.Record_MenuItem1.Text = "Start / Pause"
        '
        'Record_MenuItem2
        '
        Me.Record_MenuItem2.Name = "Record_MenuItem2"
        Me.Record_MenuItem2.Size = New System.Drawing.Size(130, 22)
        Me.Record_MenuItem2.Text = "Stop"
        '
        'Button_Open_Recording_ControlPanel
        '
        Me.Button_Open_Recording_ControlPanel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Open_Recording_ControlPanel.Location = New System.Drawing.Point(15, 56)
        Me.Button_Open_Recording_ControlPanel.Name = "Button_Open_Recording_ControlPanel"
        Me.Button_Open_Recording_ControlPanel.Size = New System.Drawing.Size(248, 36)
        Me.Button_Open_Recording_ControlPanel.TabIndex = 96
        Me.Button_Open_Recording_ControlPanel.Text = "Options"
        Me.Button_Open_Recording_ControlPanel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Open_Recording_ControlPanel.UseVisualStyleBackColor = True
        '
        'Label_ChannelVolume
        '
        Me.Label_ChannelVolume.Location = New System.Drawing.Point(282, 7)
        Me.Label_ChannelVolume.Name = "Label_ChannelVolume"
        Me.Label_ChannelVolume.Size = New System.Drawing.Size(108, 21)
        Me.Label_ChannelVolume.TabIndex = 92
        Me.Label_ChannelVolume.Text = ""
        '
        'Timer_CheckInputDevices
        '
        Me.Timer_CheckInputDevices.Interval = 2000
        '
        'Label_Spectrum
        '
        Me.Label_Spectrum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Spectrum.BackColor = System.Drawing.Color.Black
        Me.Label_Spectrum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Spectrum.Location = New System.Drawing.Point(0, 0)
        Me.Label_Spectrum.Name = "Label_Spectrum"
        Me.Label_Spectrum.Size = New System.Drawing.Size(14, 353)
        Me.Label_Spectrum.TabIndex = 93
        '
        'CheckBox_DiscardSilence
        '
        Me.CheckBox_DiscardSilence.AutoSize = True
        Me.CheckBox_DiscardSilence.Location = New System.Drawing.Point(864, 229)
        Me.CheckBox_DiscardSilence.Name = "CheckBox_DiscardSilence"
        Me.CheckBox_DiscardSilence.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox_DiscardSilence.TabIndex = 83
        Me.CheckBox_DiscardSilence.Text = ""
        Me.CheckBox_DiscardSilence.UseVisualStyleBackColor = True
        '
        'Panel_Black
        '
        Me.Panel_Black.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Black.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_Black.Controls.Add(Me.Label_Spectrum)
        Me.Panel_Black.Location = New System.Drawing.Point(0, 104)
        Me.Panel_Black.Name = "Panel_Black"
        Me.Panel_Black.Size = New System.Drawing.Size(765, 353)
        Me.Panel_Black.TabIndex = 102
        '
        'Panel_Bottom
        '
        Me.Panel_Bottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom.Controls.Add(Me.Button_Rec_Options)
        Me.Panel_Bottom.Controls.Add(Me.Button_Save)
        Me.Panel_Bottom.Controls.Add(Me.Label_PlaybackPosition)
        Me.Panel_Bottom.Controls.Add(Me.Button_Rec)
        Me.Panel_Bottom.Controls.Add(Me.Button_Stop)
        Me.Panel_Bottom.Controls.Add(Me.Button_Play)
        Me.Panel_Bottom.Location = New System.Drawing.Point(0, 456)
        Me.Panel_Bottom.Name = "Panel_Bottom"
        Me.Panel_Bottom.Size = New System.Drawing.Size(765, 63)
        Me.Panel_Bottom.TabIndex = 103
        '
        'Button_Rec_Options
        '
        Me.Button_Rec_Options.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Rec_Options.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Rec_Options.FlatAppearance.BorderSize = 0
        Me.Button_Rec_Options.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Button_Rec_Options.Image = My.Resources.Resources.record_more_options
        Me.Button_Rec_Options.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Rec_Options.Location = New System.Drawing.Point(11, 10)
        Me.Button_Rec_Options.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Rec_Options.Name = "Button_Rec_Options"
        Me.Button_Rec_Options.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Button_Rec_Options.Size = New System.Drawing.Size(18, 42)
        Me.Button_Rec_Options.TabIndex = 98
        Me.Button_Rec_Options.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Rec_Options.UseVisualStyleBackColor = False
        '
        'Button_Save
        '
        Me.Button_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Save.Image = My.Resources.Resources.record_save
        Me.Button_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Save.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Save.Location = New System.Drawing.Point(628, 10)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.Button_Save.Size = New System.Drawing.Size(126, 42)
        Me.Button_Save.TabIndex = 99
        Me.Button_Save.Text = ""
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'Button_Play
        '
        Me.Button_Play.Image = My.Resources.Resources.canvas_play
        Me.Button_Play.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Play.Location = New System.Drawing.Point(179, 10)
        Me.Button_Play.Name = "Button_Play"
        Me.Button_Play.Size = New System.Drawing.Size(54, 42)
        Me.Button_Play.TabIndex = 3
        Me.Button_Play.UseVisualStyleBackColor = True
        '
        'Button_Rec
        '
        Me.Button_Rec.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Rec.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Rec.FlatAppearance.BorderSize = 0
        Me.Button_Rec.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Button_Rec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Rec.Image = My.Resources.Resources.record_rec
        Me.Button_Rec.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Rec.Location = New System.Drawing.Point(30, 10)
        Me.Button_Rec.Name = "Button_Rec"
        Me.Button_Rec.Tag = "ready"
        Me.Button_Rec.Size = New System.Drawing.Size(92, 42)
        Me.Button_Rec.TabIndex = 19
        Me.Button_Rec.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Rec.UseVisualStyleBackColor = True
        '
        'Button_Stop
        '
        Me.Button_Stop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Stop.Font = New System.Drawing.Font("", 8.25!)
        Me.Button_Stop.Image = My.Resources.Resources.record_stop
        Me.Button_Stop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Stop.Location = New System.Drawing.Point(123, 10)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Size = New System.Drawing.Size(54, 42)
        Me.Button_Stop.TabIndex = 87
        Me.Button_Stop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button_Setting
        '
        Me.Button_Setting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Setting.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Setting.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Setting.FlatAppearance.BorderSize = 0
        Me.Button_Setting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Setting.Image = My.Resources.Resources.record_setting
        Me.Button_Setting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Setting.Location = New System.Drawing.Point(720, 11)
        Me.Button_Setting.Margin = New System.Windows.Forms.Padding(0)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.Button_Setting.Size = New System.Drawing.Size(34, 32)
        Me.Button_Setting.TabIndex = 14
        Me.Button_Setting.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Setting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.Button_Setting, "")
        Me.Button_Setting.UseVisualStyleBackColor = False
        '
        'Button_SelectAll
        '
        Me.Button_SelectAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_SelectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_SelectAll.Image = My.Resources.Resources.record_select_wave
        Me.Button_SelectAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_SelectAll.Location = New System.Drawing.Point(3, 3)
        Me.Button_SelectAll.Name = "Button_SelectAll"
        Me.Button_SelectAll.Size = New System.Drawing.Size(53, 50)
        Me.Button_SelectAll.TabIndex = 91
        Me.Button_SelectAll.UseVisualStyleBackColor = True
        '
        'Button_Undo
        '
        Me.Button_Undo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Undo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Undo.Image = My.Resources.Resources.record_undo
        Me.Button_Undo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Undo.Location = New System.Drawing.Point(416, 3)
        Me.Button_Undo.Name = "Button_Undo"
        Me.Button_Undo.Size = New System.Drawing.Size(60, 50)
        Me.Button_Undo.TabIndex = 98
        Me.Button_Undo.UseVisualStyleBackColor = True
        '
        'Button_RemoveSelection
        '
        Me.Button_RemoveSelection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_RemoveSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_RemoveSelection.Image = My.Resources.Resources.record_remove_select_wave
        Me.Button_RemoveSelection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_RemoveSelection.Location = New System.Drawing.Point(62, 3)
        Me.Button_RemoveSelection.Name = "Button_RemoveSelection"
        Me.Button_RemoveSelection.Size = New System.Drawing.Size(53, 50)
        Me.Button_RemoveSelection.TabIndex = 92
        Me.Button_RemoveSelection.UseVisualStyleBackColor = True
        '
        'Button_Copy
        '
        Me.Button_Copy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Copy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Copy.Image = My.Resources.Resources.record_wave_copy
        Me.Button_Copy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Copy.Location = New System.Drawing.Point(121, 3)
        Me.Button_Copy.Name = "Button_Copy"
        Me.Button_Copy.Size = New System.Drawing.Size(53, 50)
        Me.Button_Copy.TabIndex = 96
        Me.Button_Copy.UseVisualStyleBackColor = True
        '
        'Button_Paste
        '
        Me.Button_Paste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Paste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Paste.Image = My.Resources.Resources.record_wave_paste
        Me.Button_Paste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Paste.Location = New System.Drawing.Point(180, 3)
        Me.Button_Paste.Name = "Button_Paste"
        Me.Button_Paste.Size = New System.Drawing.Size(53, 50)
        Me.Button_Paste.TabIndex = 97
        Me.Button_Paste.UseVisualStyleBackColor = True
        '
        'Button_Delete
        '
        Me.Button_Delete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Delete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Delete.Image = My.Resources.Resources.record_wave_delete
        Me.Button_Delete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Delete.Location = New System.Drawing.Point(298, 3)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.Size = New System.Drawing.Size(53, 50)
        Me.Button_Delete.TabIndex = 95
        Me.Button_Delete.UseVisualStyleBackColor = True
        '
        'Button_Amplify
        '
        Me.Button_Amplify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_Amplify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Amplify.Image = My.Resources.Resources.record_wave_amplify
        Me.Button_Amplify.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Amplify.Location = New System.Drawing.Point(357, 3)
        Me.Button_Amplify.Name = "Button_Amplify"
        Me.Button_Amplify.Size = New System.Drawing.Size(53, 50)
        Me.Button_Amplify.TabIndex = 94
        Me.Button_Amplify.UseVisualStyleBackColor = True
        '
        'Button_RemoveSilence
        '
        Me.Button_RemoveSilence.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_RemoveSilence.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_RemoveSilence.Image = My.Resources.Resources.record_wave_delete_silence
        Me.Button_RemoveSilence.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_RemoveSilence.Location = New System.Drawing.Point(239, 3)
        Me.Button_RemoveSilence.Name = "Button_RemoveSilence"
        Me.Button_RemoveSilence.Size = New System.Drawing.Size(53, 50)
        Me.Button_RemoveSilence.TabIndex = 93
        Me.Button_RemoveSilence.UseVisualStyleBackColor = True
        '
        'FrmAudioRecorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(765, 519)
        Me.Controls.Add(Me.Panel_Bottom)
        Me.Controls.Add(Me.CheckBox_DiscardSilence)
        Me.Controls.Add(Me.ComboBox_InputChannels)
        Me.Controls.Add(Me.ComboBox_OutputCBR)
        Me.Controls.Add(Me.ComboBox_InputFormats)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.Panel_WaveControl)
        Me.Controls.Add(Me.Panel_Black)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FrmAudioRecorder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AudioRecorder"
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.TableLayoutPanel_VU.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_WaveControl.ResumeLayout(False)
        Me.Panel_WaveControl.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel_Black.ResumeLayout(False)
        Me.Panel_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
