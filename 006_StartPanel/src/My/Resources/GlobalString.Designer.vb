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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("StartPanel.GlobalString", GetType(GlobalString).Assembly)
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

        Friend Shared ReadOnly Property FrmAbout_Load_2018EvlaRixIncAllRightsReserved() As String
            Get
                Return ResourceManager.GetString("FrmAbout_Load_2018EvlaRixIncAllRightsReserved", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_ActivateApp_Finish() As String
            Get
                Return ResourceManager.GetString("FrmActivate_ActivateApp_Finish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_Activation() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_Activation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_ActivationCompletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_ActivationCompletedSuccessfully", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_BuyNow() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_BuyNow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_Cancel() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_PleaseEnterYourActivationCode() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_PleaseEnterYourActivationCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_ThankYouForChoosingAProgram4PcApplication() As String
            Get
                Return ResourceManager.GetString("FrmActivate_FrmActivateKey_Load_ThankYouForChoosingAProgram4PcApplication", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix", resourceCulture)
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

        Friend Shared ReadOnly Property SplashScreen_SplashScreen_Load_Copyright() As String
            Get
                Return ResourceManager.GetString("SplashScreen_SplashScreen_Load_Copyright", resourceCulture)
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

        Friend Shared ReadOnly Property frmAbout_FrmAbout_Load_Version() As String
            Get
                Return ResourceManager.GetString("frmAbout_FrmAbout_Load_Version", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio() As String
            Get
                Return ResourceManager.GetString("frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmBurnAudioCD_frmBurnAudioCD_Activated_BurnAudioCD() As String
            Get
                Return ResourceManager.GetString("frmBurnAudioCD_frmBurnAudioCD_Activated_BurnAudioCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmCDRipper_frmCDRipper_Activated_RipAudioCD() As String
            Get
                Return ResourceManager.GetString("frmCDRipper_frmCDRipper_Activated_RipAudioCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDSelectMenu_frmDVDSelectMenu_Load_OK() As String
            Get
                Return ResourceManager.GetString("frmDVDSelectMenu_frmDVDSelectMenu_Load_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram() As String
            Get
                Return ResourceManager.GetString("frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_SetFormCtrlText_WhereWouldYouLikeToStart() As String
            Get
                Return ResourceManager.GetString("frmMain_SetFormCtrlText_WhereWouldYouLikeToStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Activated_ConvertAudio() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Activated_ConvertAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Activated_DownloadAudio() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Activated_DownloadAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Activated_ExtractAudio() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Activated_ExtractAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_About() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_About", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_Activate() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_Activate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_CheckForUpdates() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_CheckForUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_ContactSupport() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_ContactSupport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_Feedback() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_Feedback", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_GetMoreEvlaRixSoftware() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_GetMoreEvlaRixSoftware", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_Help() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_Help", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmMain_frmMain_Load_WwwEvlarixCom() As String
            Get
                Return ResourceManager.GetString("frmMain_frmMain_Load_WwwEvlarixCom", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
