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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CDRipper.GlobalString", GetType(GlobalString).Assembly)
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

        Friend Shared ReadOnly Property Back() As String
            Get
                Return ResourceManager.GetString("Back", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Button_Next() As String
            Get
                Return ResourceManager.GetString("Button_Next", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Button_Setting_Click() As String
            Get
                Return ResourceManager.GetString("Button_Setting_Click", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Button_Setting_Click_Because() As String
            Get
                Return ResourceManager.GetString("Button_Setting_Click_Because", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CDDVDDrive() As String
            Get
                Return ResourceManager.GetString("CDDVDDrive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckUpdate_CheckForUpdates() As String
            Get
                Return ResourceManager.GetString("CheckUpdate_CheckForUpdates", resourceCulture)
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

        Friend Shared ReadOnly Property ConverterControl_Cancel_AreYouSureYouWantToTerminateIt() As String
            Get
                Return ResourceManager.GetString("ConverterControl_Cancel_AreYouSureYouWantToTerminateIt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConverterControl_Cancel_ConversionIsNotCompleted() As String
            Get
                Return ResourceManager.GetString("ConverterControl_Cancel_ConversionIsNotCompleted", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Drive() As String
            Get
                Return ResourceManager.GetString("Drive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Eject() As String
            Get
                Return ResourceManager.GetString("Eject", resourceCulture)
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

        Friend Shared ReadOnly Property frmCDRipper_Button_Setting_Click_Because() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_Button_Setting_Click_Because", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_Button_Setting_Click_PleaseInsertAudioCD() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_Button_Setting_Click_PleaseInsertAudioCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_frmCDRipper_Activated_RipAudioCD() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_frmCDRipper_Activated_RipAudioCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_Album() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_Album", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_Author() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_Author", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_Duration() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_Duration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_Genre() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_Genre", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_No() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_No", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_StartRip() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_StartRip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetFormCtrlText_Year() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetFormCtrlText_Year", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_SetupRipper_NoCDDriveAvailable() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_SetupRipper_NoCDDriveAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_StartRipping_AudioTrack() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_StartRipping_AudioTrack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_frmDVDFormatSetting_Load_Destination", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_frmDVDFormatSetting_Load_OpenFolder", resourceCulture)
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

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Stop() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Stop", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Title() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Title", resourceCulture)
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

        Friend Shared ReadOnly Property OpenFolder() As String
            Get
                Return ResourceManager.GetString("OpenFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseChooseDestinationFolder() As String
            Get
                Return ResourceManager.GetString("PleaseChooseDestinationFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseInsertAudioDiscIntoYourCDDVDDriveAndClickNext() As String
            Get
                Return ResourceManager.GetString("PleaseInsertAudioDiscIntoYourCDDVDDriveAndClickNext", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseSelectTheAudioTracksForConversion() As String
            Get
                Return ResourceManager.GetString("PleaseSelectTheAudioTracksForConversion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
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

        Friend Shared ReadOnly Property SetFormCtrlText_AudioTracks() As String
            Get
                Return ResourceManager.GetString("SetFormCtrlText_AudioTracks", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetFormCtrlText_CDDVD() As String
            Get
                Return ResourceManager.GetString("SetFormCtrlText_CDDVD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetFormCtrlText_ConvertTo() As String
            Get
                Return ResourceManager.GetString("SetFormCtrlText_ConvertTo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetFormCtrlText_Done() As String
            Get
                Return ResourceManager.GetString("SetFormCtrlText_Done", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetFormCtrlText_RipCD() As String
            Get
                Return ResourceManager.GetString("SetFormCtrlText_RipCD", resourceCulture)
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
                Return ResourceManager.GetString("UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAttemptedToUseTheSameActivationKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserActivate_YourInternetConnectionIsNotValid() As String
            Get
                Return ResourceManager.GetString("UserActivate_YourInternetConnectionIsNotValid", resourceCulture)
            End Get
        End Property

    End Class
End Namespace
