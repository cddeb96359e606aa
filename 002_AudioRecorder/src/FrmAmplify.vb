''' <summary>
''' Modal dialog that lets the user pick one whole-number gain level from -15 to 15 on a trackbar
''' and hands it back to the caller. Load sets the captions, the range and a starting value of 3,
''' and the first activation applies the skin and fills the value label. Apply copies the trackbar
''' value into fx_amplify_all_channel and closes with OK, while Close or Escape close with Cancel
''' and leave the field unchanged, so callers should read it only after an OK result.
''' </summary>
Public Class FrmAmplify

    ''' <summary>
    ''' Holds the chosen level, from -15 to 15; it is set only by Apply and stays 0 until then.
    ''' </summary>
    Public fx_amplify_all_channel As Single

    ''' <summary>
    ''' Makes the Activated setup run only on the first activation, not each time the dialog regains
    ''' focus.
    ''' </summary>
    Private FormLoaded As Boolean = False

    '
    'Button_Cancel_Click
    '
    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '
    'Button_OK_Click
    '
    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Apply.Click
        fx_amplify_all_channel = TrackBar_Volume.Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '
    'TrackBar_Scroll
    '
    Private Sub TrackBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Volume.Scroll
        Try
            Label_Value_Volume.Text = TrackBar_Volume.Value.ToString("0")
        Catch
        End Try
    End Sub
    '
    'FrmAmplify_Load
    '
    Private Sub FrmAmplify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = My.Resources.GlobalString.FrmAudioRecorder_SetFormCtrlText_Amplify
            Label_Vol1.Text = My.Resources.GlobalString.FrmEditVideo_FrmEdit_Load_Volume
            Button_Apply.Text = My.Resources.GlobalString.FrmEditSlideShow_FrmEditSlideShow_Load_Apply
            Button_Close.Text = My.Resources.GlobalString.FrmFinished_FrmFinished_Load_Close
            Label_Unit1.Text = My.Resources.GlobalString.FrmAmplify_FrmAmplify_Load_Decibel
            TrackBar_Volume.Minimum = -15
            TrackBar_Volume.Maximum = 15

            ' Setting Value in code does not raise Scroll, so the label is filled later from the
            ' first Activated call.
            TrackBar_Volume.Value = 3

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add("FrmAmplify.FrmAmplify_Load : " & ex.Message)
        End Try
    End Sub
    '
    'FrmAmplify_Activated
    '
    Private Sub FrmAmplify_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try

            If FormLoaded = False Then
                FormLoaded = True
                SkinColor_Update(Me)
                TrackBar_Scroll(sender, e)
            End If

        Catch ex As Exception
            LogsForm_Add(ex.Message & "FrmAmplify.FrmAmplify_Activated : ")
        End Try
    End Sub
    '
    'FrmAmplify_KeyDown
    '
    Private Sub FrmAmplify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
