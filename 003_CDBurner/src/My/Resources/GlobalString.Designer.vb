Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class GlobalString
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CDBurner.GlobalString", GetType(GlobalString).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property AppNonActivated() As String
            Get
                Return ResourceManager.GetString("AppNonActivated", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AudioFiles() As String
            Get
                Return ResourceManager.GetString("AudioFiles", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property BurnDisc_Finish() As String
            Get
                Return ResourceManager.GetString("BurnDisc_Finish", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CheckUpdate_CheckForUpdates() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_CheckForUpdates", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CheckUpdate_ThereIsANewVersionOfCDBurnerAvailable() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_ThereIsANewVersionOfCDBurnerAvailable", resourceCulture)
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
        
        Friend Shared ReadOnly Property ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile() As String
            Get
                Return ResourceManager.GetString("ConverterControl_GetMediaInfo_RAW_CanNotOpenThisFile", resourceCulture)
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
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_FrmBurnAudioCD_Activated_BurnAudioCD", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_Back() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_Back", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_Burn() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_Burn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_DiscRecorder() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_DiscRecorder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_MoveDown() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_MoveDown", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_MoveUp() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_MoveUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_MainForm_Load_NoCDRecorderAvailable() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_MainForm_Load_NoCDRecorderAvailable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_SetFormCtrlText_RemoveAll() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_SetFormCtrlText_RemoveAll", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_UpdateCapacity_Track() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_UpdateCapacity_Track", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmBurnAudioCD_UpdateCapacity_Tracks() As String
            Get
                Return ResourceManager.GetString("FrmBurnAudioCD_UpdateCapacity_Tracks", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_backgroundBurnWorker_ProgressChanged_Complete() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_backgroundBurnWorker_ProgressChanged_Complete", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_backgroundBurnWorker_ProgressChanged_Completed() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_backgroundBurnWorker_ProgressChanged_Completed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_AnErrorOccurredDuringProcessing() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_AnErrorOccurredDuringProcessi" & _ 
                        "ng", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_BurnedProcessCompletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_BurnedProcessCompletedSuccessf" & _ 
                        "ully", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_OperationCancelled() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_backgroundBurnWorker_RunWorkerCompleted_OperationCancelled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_DetectMedia_PleaseInsertAWritableDiscIntoDrive() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_DetectMedia_PleaseInsertAWritableDiscIntoDrive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_devicesComboBox_SelectedIndexChanged_ErrorGettingSupportedTypes() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_devicesComboBox_SelectedIndexChanged_ErrorGettingSupportedTypes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmBurnDisc_devicesComboBox_SelectedIndexChanged_RecorderNotSupported() As String
            Get
                Return ResourceManager.GetString("frmBurnDisc_devicesComboBox_SelectedIndexChanged_RecorderNotSupported", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmMain_Buttons_ClickAction_AddAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_Buttons_ClickAction_AddAudio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Activate() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Activate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_RemoveMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_RemoveMenu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Size() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Size", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_Activated() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_Activated", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_AtMost30OfEveryFileWillBeConverted", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_BenefitsForActivatedUsersInclude", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_BurnAudioCDsForCDPlayersAndMusicCenters", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_Continue() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_Continue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ConvertAudioBetweenPopularFormats", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ConvertFileWithHighSpeedConversion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_DownloadVideosFrom1000OnlineVideoSites", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo() As String
            Get
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_ExtractAudioFromUnprotectedDVDsAndVideo", resourceCulture)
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
                Return ResourceManager.GetString("FrmTrialReminder_FrmTrialReminder_Load_RecordMusicVoicesAndOtherAudioSources", resourceCulture)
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
                Return ResourceManager.GetString("UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance", resourceCulture)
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
                Return ResourceManager.GetString("UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHav" & _ 
                        "eAttemptedToUseTheSameActivationKey", resourceCulture)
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
    End Class
End Namespace
