Partial Public Class FrmCDRipper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the ripper once the form is shown: the drive stand-in reads the folder the CdDriveFolder
    ''' setting names.
    ''' </summary>
    Private Sub Timer_Startup_Tick(sender As Object, e As EventArgs) Handles Timer_Startup.Tick
        Timer_Startup.Enabled = False
        AudioSoundRecorder1.CdDriveFolder = My.Settings.CdDriveFolder
        SetupRipper()
    End Sub

    ''' <summary>
    ''' Shows the panel of the step chosen by a step button or by Next/Back, and marks its button.
    ''' </summary>
    Private Sub Button_Step_Click(sender As Object, e As EventArgs) Handles Button_Step1.Click, Button_Step2.Click, Button_Step3.Click, Button_Next1.Click, Button_Next2.Click, Button_Back2.Click
        Dim StepNo As Integer = 1
        If sender Is Button_Step2 Or sender Is Button_Next1 Then StepNo = 2
        If sender Is Button_Step3 Or sender Is Button_Next2 Then StepNo = 3
        Panel_Step1.Visible = (StepNo = 1)
        Panel_Step2.Visible = (StepNo = 2)
        Panel_Step3.Visible = (StepNo = 3)
        Label_SelectStep1.Visible = (StepNo = 1)
        Label_SelectStep2.Visible = (StepNo = 2)
        Label_SelectStep3.Visible = (StepNo = 3)
        If StepNo = 3 And CD_RippingStatus <> RippingStatus.RippingStarted Then
            Label_Title_Panel3.Text = My.Resources.GlobalString.PleaseChooseDestinationFolder
            Panel_Finished.Visible = False
            Panel_Output.Visible = True
        End If
    End Sub

    ''' <summary>The track and output steps are closed until a disc is read.</summary>
    Private Sub ResetSteps()
        Button_Step2.Enabled = False
        Button_Step3.Enabled = False
    End Sub

    Private Sub ActiveSteps()
        Button_Step2.Enabled = True
        Button_Step3.Enabled = True
    End Sub

    ''' <summary>
    ''' Value is the progress over all selected tracks, 100 per track.
    ''' </summary>
    Private Sub TotalProgreesbar(ByVal Value As Integer, Optional ByVal CountAutomatically As Boolean = False)
        Try
            Dim ValueInPercent As Integer = CInt(Value / Math.Max(TotalTrackSelected, 1))
            If CountAutomatically Then ValueInPercent = TotalProgressPercent + 1
            ValueInPercent = Math.Min(Math.Max(ValueInPercent, 0), 100)
            TotalProgressPercent = ValueInPercent
            ProgressBar_Rip.Value = ValueInPercent
            Label_ProgressPercent.Text = ValueInPercent.ToString & "%"
        Catch ex As Exception
            LogsForm_Add(ex.Message & " " & Value.ToString, LogsSection.ErrorMsg)
        End Try
    End Sub

    ''' <summary>
    ''' A track is done: the next selected track is ripped, or ripping ends (stopped by the user or
    ''' completed) and the steps are open again.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CdRippingStopped(sender As Object, e As AudioSoundRecorder.CdRippingEventArgs)
        Try
            If Not CD_RippingStopped And CurrentTrackRipping < TotalTrackSelected Then
                CurrentTrackRipping += 1
                StartRipping(CShort(Val(Split(TotalTrackSelectedList, " ")(CurrentTrackRipping - 1))))
                Exit Sub
            End If
            CD_RippingStatus = If(CD_RippingStopped, RippingStatus.RippingStopped, RippingStatus.RippingCompleted)
            TableLayoutPanel_Steps.Enabled = True
            Panel_Progress.Visible = False
            Panel_Output.Visible = CD_RippingStopped
            Panel_Finished.Visible = Not CD_RippingStopped
            Label_Title_Panel3.Text = If(CD_RippingStopped, My.Resources.GlobalString.PleaseChooseDestinationFolder, "")
        Catch ex As Exception
            LogsForm_Add(ex.Message & "<CdRippingStopped> code Failed", LogsSection.ErrorMsg)
        End Try
    End Sub

    Private Sub CheckBox_Tracks_Click(sender As Object, e As EventArgs) Handles CheckBox_Tracks.Click
        For Each Item As ListViewItem In ListView_CdTracks.Items
            Item.Checked = CheckBox_Tracks.Checked
        Next
    End Sub

End Class
