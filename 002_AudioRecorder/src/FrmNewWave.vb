''' <summary>
''' A dialog for choosing the audio format of a new wave: sample rate, channel count and bit depth.
''' Load fills the three combo boxes with localized captions and defaults of 37800 Hz, stereo and 16
''' bits. OK turns the selected list positions and the rate text into the public fields and closes
''' with DialogResult.OK. Cancel or Escape closes with DialogResult.Cancel and leaves the fields
''' unchanged. The fields are written only on OK, so they stay at zero, or keep earlier values,
''' unless the result is OK.
''' </summary>
Public Class FrmNewWave
    ' ----------- 通道数和位数的转换 ------------
    'Mono                 =1  'Channels=1
    'Stereo               =2  'Channels=2
    'QUADRAPHONIC         =4  'Channels=4  '四声道
    'FIVEPOINT1           =6  'Channels=6  '五点一声道 5.1 声道
    '                         'Channels=8  七点一声道 7.1声道

    'RM_CPCM_U8           =8     '8 bit
    'RM_CPCM_S16LE        =16    '16 bit
    'RM_CPCM_S24LE        =24    '24 bit
    'RM_CPCM_S32LE        =32    '32 bit

    'SampleRate=8000
    'SampleRate=11025
    'SampleRate=16000
    'SampleRate=22050
    'SampleRate=37800
    'SampleRate=44100
    'SampleRate=48000
    'SampleRate=96000
    Public _SampleRate As Integer
    ''' <summary>
    ''' Holds the real channel count (1, 2, 4, 6 or 8), not the list position, and is written only
    ''' when OK is clicked.
    ''' </summary>
    Public _Channels As Int16
    Public _BitDepth As Int16

    ''' <summary>
    ''' Set on the first Activated event so that the skin colors are applied once, not every time
    ''' the form regains focus.
    ''' </summary>
    Private FormLoaded As Boolean = False

    Private Sub FrmNewWave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_NewFile
        Me.Button_Cancel.Text = My.Resources.GlobalString.frmActivate_frmActivateKey_Load_Cancel '取消
        Me.Label2.Text = My.Resources.GlobalString.FrmProperties_ShowInfo_SampleRate '采样频率 (S)
        Label3.Text = My.Resources.GlobalString.FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels '声道数 
        Label4.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_BitDepth 'Bit Depth 位深度 
        Label_Unit2.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_Bits
        Label_Unit1.Text = My.Resources.GlobalString.FrmNewWave_FrmNewWave_Load_Hz
        Me.Button_OK.Text = My.Resources.GlobalString.frmDVDSelectMenu_frmDVDSelectMenu_Load_OK
        Me.ComboBox_SampleRate.Items.Clear()
        Me.ComboBox_SampleRate.Items.Add("8000")
        Me.ComboBox_SampleRate.Items.Add("11025")
        Me.ComboBox_SampleRate.Items.Add("16000")
        Me.ComboBox_SampleRate.Items.Add("22050")
        Me.ComboBox_SampleRate.Items.Add("37800")
        Me.ComboBox_SampleRate.Items.Add("44100")
        Me.ComboBox_SampleRate.Items.Add("48000")
        Me.ComboBox_SampleRate.Items.Add("96000")
        ' Index 4 is "37800" in the list above, so that rate is the default rather than 44100.
        Me.ComboBox_SampleRate.SelectedIndex = 4

        Me.ComboBox_Channels.Items.Clear()
        Me.ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueMono) '单声道
        Me.ComboBox_Channels.Items.Add(My.Resources.GlobalString.FrmNewFormatSetting_ValueStereo) '双声道 '1
        ' Index 1 is the stereo entry, which OK maps to 2 channels.
        Me.ComboBox_Channels.SelectedIndex = 1

        Me.ComboBox_BitDepth.Items.Clear()
        Me.ComboBox_BitDepth.Items.Add("8")
        Me.ComboBox_BitDepth.Items.Add("16")
        Me.ComboBox_BitDepth.Items.Add("24")
        Me.ComboBox_BitDepth.Items.Add("32")
        ' Index 1 is "16", which OK maps to a 16-bit depth.
        Me.ComboBox_BitDepth.SelectedIndex = 1
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button_OK.Click, Button_Cancel.Click
        ' Both buttons share this handler, and it tells them apart by the clicked control's Name.
        Select Case sender.Name
            Case "Button_OK"

                ' Load adds only two items, so only positions 0 and 1 can be chosen here;
                ' positions 2 to 4 follow the channel table in the class header.
                Select Case ComboBox_Channels.SelectedIndex
                    Case 0
                        _Channels = 1
                    Case 1
                        _Channels = 2
                    Case 2
                        _Channels = 4
                    Case 3
                        _Channels = 6
                    Case 4
                        _Channels = 8
                End Select

                Select Case ComboBox_BitDepth.SelectedIndex
                    Case 0
                        _BitDepth = 8
                    Case 1
                        _BitDepth = 16
                    Case 2
                        _BitDepth = 24
                    Case 3
                        _BitDepth = 32
                End Select

                ' The rate is parsed from the combo text rather than the index, so a selection of
                ' "44100" gives 44100.
                _SampleRate = CInt(Me.ComboBox_SampleRate.Text)

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Case "Button_Cancel"
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Private Sub FrmNewWave_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape takes the same path as Cancel and leaves the format fields untouched.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub FrmNewWave_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If FormLoaded = False Then
            FormLoaded = True
            SkinColors.SkinColor_Update(Me)
        End If
    End Sub

End Class
