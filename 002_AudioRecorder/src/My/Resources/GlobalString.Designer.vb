Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class GlobalString

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AudioRecorder.GlobalString", GetType(GlobalString).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property AppNonActivated() As String
            Get
                Return ResourceManager.GetString("AppNonActivated", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckUpdate_CheckForUpdates() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_CheckForUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckUpdate_ThereIsANewVersionOfAudioRecorderAvailable() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_ThereIsANewVersionOfAudioRecorderAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckUpdate_WouldYouLikeToDownloadItNow() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_WouldYouLikeToDownloadItNow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckUpdate_YourSoftwareIsUpToDate() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_YourSoftwareIsUpToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileListControl_Add_Audio() As String
            Get
                Return ResourceManager.GetString("FileListControl_Add_Audio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_ActivateApp_Finish() As String
            Get
                Return ResourceManager.GetString("frmActivate_ActivateApp_Finish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_Activation() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_Activation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_ActivationCompletedSuccessfully", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_BuyNow() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_BuyNow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_Cancel() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_PleaseEnterYourActivationCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication() As String
            Get
                Return ResourceManager.GetString("frmActivate_frmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAmplify_FrmAmplify_Load_Decibel() As String
            Get
                Return ResourceManager.GetString("FrmAmplify_FrmAmplify_Load_Decibel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_AudioSoundRecorder1_RecordingStopped_RecordingSessionWasTerminated() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_AudioSoundRecorder1_RecordingStopped_RecordingSessionWasTerminated",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_ComboBox_InputDevices_SelectedIndexChanged_TheSelectedDeviceIsNotAccessible() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_ComboBox_InputDevices_SelectedIndexChanged_TheSelectedDeviceIsNotA" &
                                                 "ccessible", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_FrmAudioRecorder_FormClosing_SaveChanges", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SaveFile_SaveAs() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SaveFile_SaveAs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SaveFile_SaveSelectionAs() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SaveFile_SaveSelectionAs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Amplify() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Amplify", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_End() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_End", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_SetFormCtrlText_InputDevices() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_SetFormCtrlText_InputDevices", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Manual() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Manual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Paste() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Paste", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Playback() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Playback", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Record() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Record", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_RemoveSelection() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_RemoveSelection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_RemoveSilence() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_RemoveSilence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_SoundActivatedRecording() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_SoundActivatedRecording", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_Undo() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_Undo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetFormCtrlText_WindowsRecordingControl() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetFormCtrlText_WindowsRecordingControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_SetupRecorder_NoDeviceFound() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_SetupRecorder_NoDeviceFound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetupRecorder_NoRecordingDevicesWereFound() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetupRecorder_NoRecordingDevicesWereFound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmAudioRecorder_SetupRecorder_PleaseEnableStereoMixToStartRecording() As String
            Get
                Return ResourceManager.GetString("FrmAudioRecorder_SetupRecorder_PleaseEnableStereoMixToStartRecording", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_CreateOutputFileNameEx_Example() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_CreateOutputFileNameEx_Example", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_AfterName() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_AfterName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_BeforeName() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_BeforeName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Date() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Date", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_DateAndTime() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_DateAndTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileName() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileRenaming() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_FileRenaming", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_OriginalName() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_OriginalName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Time() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Where() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorderPreferences_frmAudioRecorderPreferences_Load_Where", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmBrowseDisc_MakeDriveList_Browse() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_MakeDriveList_Browse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_StartRip() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_StartRip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDSelectMenu_frmDVDSelectMenu_Load_OK() As String
            Get
                Return ResourceManager.GetString("frmDVDSelectMenu_frmDVDSelectMenu_Load_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditSlideShow_FrmEditSlideShow_Load_Apply() As String
            Get
                Return ResourceManager.GetString("FrmEditSlideShow_FrmEditSlideShow_Load_Apply", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_Confirmation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_Delete() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_Delete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Volume() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Volume", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFinished_FrmFinished_Load_Close() As String
            Get
                Return ResourceManager.GetString("FrmFinished_FrmFinished_Load_Close", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Activate() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Activate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_SelectAllMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_SelectAllMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Stop() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Stop", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_SaveFile_CannotSaveThisFile() As String
            Get
                Return ResourceManager.GetString("FrmMain_SaveFile_CannotSaveThisFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_SaveFile_PleaseChangeTheCurrentFormatSettingsAndTryItAgain() As String
            Get
                Return ResourceManager.GetString("FrmMain_SaveFile_PleaseChangeTheCurrentFormatSettingsAndTryItAgain", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEdit_CannotPasteFromClipboard() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEdit_CannotPasteFromClipboard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundEditDone_EditingFailed() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundEditDone_EditingFailed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundEditPerc_Applying() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundEditPerc_Applying", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportDone_CannotSaveFile() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportDone_CannotSaveFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportDone_PleaseTryAgain() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportDone_PleaseTryAgain", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportPerc_Saving() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportPerc_Saving", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundLoadingDone_CannotOpenUnknownFormatOrFileCorrupted() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundLoadingDone_CannotOpenUnknownFormatOrFileCorrupted",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundLoadingDone_FailedToOpenFile() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundLoadingDone_FailedToOpenFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundLoadingPerc_Loading() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundLoadingPerc_Loading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_WaveAnalysisPerc_AnalyzingWaveform() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_WaveAnalysisPerc_AnalyzingWaveform", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Format() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Format", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Save() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_ValueMono() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_ValueMono", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_ValueStereo() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_ValueStereo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewWave_FrmNewWave_Load_BitDepth() As String
            Get
                Return ResourceManager.GetString("FrmNewWave_FrmNewWave_Load_BitDepth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewWave_FrmNewWave_Load_Bits() As String
            Get
                Return ResourceManager.GetString("FrmNewWave_FrmNewWave_Load_Bits", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewWave_FrmNewWave_Load_Hz() As String
            Get
                Return ResourceManager.GetString("FrmNewWave_FrmNewWave_Load_Hz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewWave_FrmNewWave_Load_NewFile() As String
            Get
                Return ResourceManager.GetString("FrmNewWave_FrmNewWave_Load_NewFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Default() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_Default", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Languages() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_Languages", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_OutputFileName() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_OutputFileName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Preferences() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_Preferences", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Settings() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_Settings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_FrmProperties_Load_Copy() As String
            Get
                Return ResourceManager.GetString("FrmProperties_FrmProperties_Load_Copy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_SampleRate() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_SampleRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_Button_Browse_Click_PleaseSelectAFolder() As String
            Get
                Return ResourceManager.GetString("FrmSave_Button_Browse_Click_PleaseSelectAFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_Button_Click_TheFileAlreadyExists() As String
            Get
                Return ResourceManager.GetString("FrmSave_Button_Click_TheFileAlreadyExists", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_Button_Click_WouldYouLikeToOverwriteIt() As String
            Get
                Return ResourceManager.GetString("FrmSave_Button_Click_WouldYouLikeToOverwriteIt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_FrmSave_Load_ConstantCBR() As String
            Get
                Return ResourceManager.GetString("FrmSave_FrmSave_Load_ConstantCBR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_FrmSave_Load_FileName() As String
            Get
                Return ResourceManager.GetString("FrmSave_FrmSave_Load_FileName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_FrmSave_Load_Kbps() As String
            Get
                Return ResourceManager.GetString("FrmSave_FrmSave_Load_Kbps", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_FrmSave_Load_Location() As String
            Get
                Return ResourceManager.GetString("FrmSave_FrmSave_Load_Location", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_FrmSave_Load_VariableVBR() As String
            Get
                Return ResourceManager.GetString("FrmSave_FrmSave_Load_VariableVBR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_Bitrate() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_Bitrate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_HighQuality() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_HighQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_MediumQuality() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_MediumQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_Quality() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_Quality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_StandardQuality() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_StandardQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSave_RadioButton_MP3_CBR_CheckedChanged_VeryHighQuality() As String
            Get
                Return ResourceManager.GetString("FrmSave_RadioButton_MP3_CBR_CheckedChanged_VeryHighQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_Activated() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_Activated", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_Continue() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_Continue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_FreeTechnicalSupport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_MainFeature() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_MainFeature", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_RipUnprotectedAudioCDs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ThisIsANonActivatedVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_Trial() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_Trial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_TrialReminder() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_TrialReminder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmWait_Cmd_Cancel_Click_CancelingProcess() As String
            Get
                Return ResourceManager.GetString("FrmWait_Cmd_Cancel_Click_CancelingProcess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmWait_FrmWait_Load_PleaseWait() As String
            Get
                Return ResourceManager.GetString("FrmWait_FrmWait_Load_PleaseWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_Bytes() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_Bytes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_GB() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_GB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_KB() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_KB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_MB() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_MB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_PB() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_PB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoundObjectSize_TB() As String
            Get
                Return ResourceManager.GetString("RoundObjectSize_TB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_Attention() As String
            Get
                Return ResourceManager.GetString("UserActivate_Attention", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance() As String
            Get
                Return ResourceManager.GetString("UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance",
                                                 resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_TheActivationKeyIsIncorrect() As String
            Get
                Return ResourceManager.GetString("UserActivate_TheActivationKeyIsIncorrect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_YouNeedToBeConnectedToTheInternetToActivateYourKey() As String
            Get
                Return ResourceManager.GetString("UserActivate_YouNeedToBeConnectedToTheInternetToActivateYourKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAttemptedToUseTheSameActivationKey() As String
            Get
                Return ResourceManager.GetString("UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAtt" &
                                                 "emptedToUseTheSameActivationKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_YourInternetConnectionIsNotValid() As String
            Get
                Return ResourceManager.GetString("UserActivate_YourInternetConnectionIsNotValid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WaitForm_Show_PleaseWait() As String
            Get
                Return ResourceManager.GetString("WaitForm_Show_PleaseWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AudioFiles() As String
            Get
                Return ResourceManager.GetString("AudioFiles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property [Error]() As String
            Get
                Return ResourceManager.GetString("Error", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Forms_Logs_ExportFile_SaveFileLOG_1() As String
            Get
                Return ResourceManager.GetString("Forms_Logs_ExportFile_SaveFileLOG_1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Forms_Logs_ExportFile_SaveFileLOG_2() As String
            Get
                Return ResourceManager.GetString("Forms_Logs_ExportFile_SaveFileLOG_2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Forms_Logs_ExportFile_SaveFileLOG_3() As String
            Get
                Return ResourceManager.GetString("Forms_Logs_ExportFile_SaveFileLOG_3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Forms_Logs_ExportFile_SaveFileLOG_4() As String
            Get
                Return ResourceManager.GetString("Forms_Logs_ExportFile_SaveFileLOG_4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_SaveFile_FileFormatErrorLog() As String
            Get
                Return ResourceManager.GetString("FrmMain_SaveFile_FileFormatErrorLog", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportDone_FailedToSaveSpecifiedFile() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportDone_FailedToSaveSpecifiedFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportDone_OrDisplayName() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportDone_OrDisplayName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_WaveEditor_SoundExportDone_PleaseTryAgainUsingDifferentDirectory() As String
            Get
                Return ResourceManager.GetString("FrmMain_WaveEditor_SoundExportDone_PleaseTryAgainUsingDifferentDirectory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SoundExportDone() As String
            Get
                Return ResourceManager.GetString("SoundExportDone", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
