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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AudioConverter.GlobalString", GetType(GlobalString).Assembly)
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

        Friend Shared ReadOnly Property AddChapterFile_ThisCommandHasBeenTerminated_() As String
            Get
                Return ResourceManager.GetString("AddChapterFile_ThisCommandHasBeenTerminated_", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddDVD_CannotReadTheFolder() As String
            Get
                Return ResourceManager.GetString("AddDVD_CannotReadTheFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddDVD_Title_() As String
            Get
                Return ResourceManager.GetString("AddDVD_Title_", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddFile_CannotReadTheFile() As String
            Get
                Return ResourceManager.GetString("AddFile_CannotReadTheFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddFile_FilesCount() As String
            Get
                Return ResourceManager.GetString("AddFile_FilesCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddFile_NotSupported() As String
            Get
                Return ResourceManager.GetString("AddFile_NotSupported", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddFile_SecurityErrorPleaseContactYourAdministratorForDetails() As String
            Get
                Return ResourceManager.GetString("AddFile_SecurityErrorPleaseContactYourAdministratorForDetails", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddFile_ThisIsAnUnsupportedFileFormat() As String
            Get
                Return ResourceManager.GetString("AddFile_ThisIsAnUnsupportedFileFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddMedia_FrameSize_Unknown() As String
            Get
                Return ResourceManager.GetString("AddMedia_FrameSize_Unknown", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllSupportedVideoFiles() As String
            Get
                Return ResourceManager.GetString("AllSupportedVideoFiles", resourceCulture)
            End Get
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

        Friend Shared ReadOnly Property Button_Convert() As String
            Get
                Return ResourceManager.GetString("Button_Convert", resourceCulture)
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

        Friend Shared ReadOnly Property ClickPlayThenTrimAndApply() As String
            Get
                Return ResourceManager.GetString("ClickPlayThenTrimAndApply", resourceCulture)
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

        Friend Shared ReadOnly Property ConverterControl_GetMediaInfo_RAW_TheDiscMayBeDirtyOrScratchedOrTheDiscManufacturerMayHaveEncodedTheDiscIncorrectly() As String
            Get
                Return ResourceManager.GetString("ConverterControl_GetMediaInfo_RAW_TheDiscMayBeDirtyOrScratchedOrTheDiscManufacturerMayHaveEncodedTheDiscIncorrectly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConverterControl_MergeMedia_AnUnexpectedErrorOccurred() As String
            Get
                Return ResourceManager.GetString("ConverterControl_MergeMedia_AnUnexpectedErrorOccurred", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConverterControl_MergeMedia_UnableToMergeVideoFiles() As String
            Get
                Return ResourceManager.GetString("ConverterControl_MergeMedia_UnableToMergeVideoFiles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConverterControl_Start__Function() As String
            Get
                Return ResourceManager.GetString("ConverterControl_Start__Function", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadControl_Cancel_AreYouSureYouWantToDeleteTheDownloadingFile() As String
            Get
                Return ResourceManager.GetString("DownloadControl_Cancel_AreYouSureYouWantToDeleteTheDownloadingFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileListControl_Add_Audio() As String
            Get
                Return ResourceManager.GetString("FileListControl_Add_Audio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileListControl_Add_Subtitles() As String
            Get
                Return ResourceManager.GetString("FileListControl_Add_Subtitles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FormatSetting_Button_OpenOutput_Click() As String
            Get
                Return ResourceManager.GetString("FormatSetting_Button_OpenOutput_Click", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FormatSetting_SelectMaker() As String
            Get
                Return ResourceManager.GetString("FormatSetting_SelectMaker", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FormatSetting_SelectPreset() As String
            Get
                Return ResourceManager.GetString("FormatSetting_SelectPreset", resourceCulture)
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

        Friend Shared ReadOnly Property FrmBrowseDisc_FlowLayoutPanel_Childs_Click_ChooseDVDFolder() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_FlowLayoutPanel_Childs_Click_ChooseDVDFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_FlowLayoutPanel_Childs_Click_Open", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmBrowseDisc_MakeDriveList_Browse() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_MakeDriveList_Browse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmBrowseDisc_MakeDriveList_ISOFile() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_MakeDriveList_ISOFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmBrowseDisc_MakeDriveList_NoDisc() As String
            Get
                Return ResourceManager.GetString("FrmBrowseDisc_MakeDriveList_NoDisc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FormElementsStatus_Analyzing() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FormElementsStatus_Analyzing", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FormElementsStatus_Downloading() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FormElementsStatus_Downloading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FormElementsStatus_DownloadingPlaylist() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FormElementsStatus_DownloadingPlaylist", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FormElementsStatus_Updating() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FormElementsStatus_Updating", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FrmDownload_Load_Download() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FrmDownload_Load_Download", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_FrmDownload_Load_EnterTheURLOfTheVideoYouWantToDownload() As String
            Get
                Return ResourceManager.GetString("FrmDownload_FrmDownload_Load_EnterTheURLOfTheVideoYouWantToDownload", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_StartDownload_FailedToObtainVideoInformation() As String
            Get
                Return ResourceManager.GetString("FrmDownload_StartDownload_FailedToObtainVideoInformation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_StartDownload_TheURLIsNotValid() As String
            Get
                Return ResourceManager.GetString("FrmDownload_StartDownload_TheURLIsNotValid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet() As String
            Get
                Return ResourceManager.GetString("FrmDownload_StartDownload_YouNeedToBeConnectedToTheInternet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_Button_Convert_Click_NotEnoughDiskSpaceAvailable() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_Button_Convert_Click_NotEnoughDiskSpaceAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_Button_Convert_Click_YouCanFreeUpSpaceOnTheHardDriveOrChooseAnotherOutputFolder() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_Button_Convert_Click_YouCanFreeUpSpaceOnTheHardDriveOrChooseAnotherOutputFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_Button_OpenOutput_Click_At() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_Button_OpenOutput_Click_At", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_Button_OpenOutput_Click_PleaseSelectAFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_frmDVDFormatSetting_Load_AspectRatio() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_frmDVDFormatSetting_Load_AspectRatio", resourceCulture)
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

        Friend Shared ReadOnly Property frmDVDFormatSetting_GetTotalDVDSize_HighQuality() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_GetTotalDVDSize_HighQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_GetTotalDVDSize_LowQuality() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_GetTotalDVDSize_LowQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_GetTotalDVDSize_MediumQuality() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_GetTotalDVDSize_MediumQuality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_GetTotalDVDSize_Mono() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_GetTotalDVDSize_Mono", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDFormatSetting_GetTotalDVDSize_Stereo() As String
            Get
                Return ResourceManager.GetString("frmDVDFormatSetting_GetTotalDVDSize_Stereo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property frmDVDSelectMenu_frmDVDSelectMenu_Load_OK() As String
            Get
                Return ResourceManager.GetString("frmDVDSelectMenu_frmDVDSelectMenu_Load_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditSlideShow_FrmEditSlideShow_FormClosing_DoYouWantToSaveChanges() As String
            Get
                Return ResourceManager.GetString("FrmEditSlideShow_FrmEditSlideShow_FormClosing_DoYouWantToSaveChanges", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditSlideShow_FrmEditSlideShow_Load_Add() As String
            Get
                Return ResourceManager.GetString("FrmEditSlideShow_FrmEditSlideShow_Load_Add", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditSlideShow_FrmEditSlideShow_Load_Apply() As String
            Get
                Return ResourceManager.GetString("FrmEditSlideShow_FrmEditSlideShow_Load_Apply", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExists() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExists", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExistsReplaceIt() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_AlreadyExistsReplaceIt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_AreYouSureYouWantToDelete() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_AreYouSureYouWantToDelete", resourceCulture)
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

        Friend Shared ReadOnly Property FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_Button_RemoveEQPreset_Click_ThePreset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_ApplyToAll() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_ApplyToAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Duration() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Duration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_EndTime() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_EndTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_ExtraStereo() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_ExtraStereo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Height() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Height", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Karaoke() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Karaoke", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Preset() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Preset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Reset() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Reset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_StartTime() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_StartTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Subtitle() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Subtitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Trim() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Trim", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Volume() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Volume", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEdit_Load_Width() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEdit_Load_Width", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_FrmEditVideo_Activated_Original() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_FrmEditVideo_Activated_Original", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_ReadFileInfo_PleaseConvertItFirstThenYouCanEditYourConvertedFile() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_ReadFileInfo_PleaseConvertItFirstThenYouCanEditYourConvertedFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmEditVideo_ReadFileInfo_TheTimeDurationOfThisFileIsNotCorrect() As String
            Get
                Return ResourceManager.GetString("FrmEditVideo_ReadFileInfo_TheTimeDurationOfThisFileIsNotCorrect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFinished_FrmFinished_Load_Close() As String
            Get
                Return ResourceManager.GetString("FrmFinished_FrmFinished_Load_Close", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFinished_FrmFinished_Load_ConversionIsCompleted() As String
            Get
                Return ResourceManager.GetString("FrmFinished_FrmFinished_Load_ConversionIsCompleted", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFinished_FrmFinished_Load_OpenOutputFolder() As String
            Get
                Return ResourceManager.GetString("FrmFinished_FrmFinished_Load_OpenOutputFolder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_Button_AddPreset_Click_AreYouSureYouWantToDelete() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_Button_AddPreset_Click_AreYouSureYouWantToDelete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_Button_AddPreset_Click_At() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_Button_AddPreset_Click_At", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_Button_AddPreset_Click_Preset() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_Button_AddPreset_Click_Preset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_ComboBox_Preset_DrawItem_SameAsInput() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_ComboBox_Preset_DrawItem_SameAsInput", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToAAC() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToAAC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToFLAC() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToFLAC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToM4A() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToM4A", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToMP3() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToMP3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToOGG() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToOGG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToPlayer() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToPlayer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToWAV() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToWAV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_ConvertToWMA() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_ConvertToWMA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_MergeAllAudiosIntoOneFile() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_MergeAllAudiosIntoOneFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Activated_More() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Activated_More", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Load_ConvertTo() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Load_ConvertTo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmFormatSetting_FormatSetting_Load_MergeAllVideosIntoOneFile() As String
            Get
                Return ResourceManager.GetString("FrmFormatSetting_FormatSetting_Load_MergeAllVideosIntoOneFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Button_Output1_Click_NoInputFiles() As String
            Get
                Return ResourceManager.GetString("FrmMain_Button_Output1_Click_NoInputFiles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Button_Output1_Click_PleaseAddInputFilesBeforeConverting() As String
            Get
                Return ResourceManager.GetString("FrmMain_Button_Output1_Click_PleaseAddInputFilesBeforeConverting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Button_Output1_Click_PleaseAddURLBeforeConverting() As String
            Get
                Return ResourceManager.GetString("FrmMain_Button_Output1_Click_PleaseAddURLBeforeConverting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Buttons_ClickAction_AddAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_Buttons_ClickAction_AddAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Buttons_ClickAction_AddVideo() As String
            Get
                Return ResourceManager.GetString("FrmMain_Buttons_ClickAction_AddVideo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Buttons_ClickAction_PleaseChooseDVDSource() As String
            Get
                Return ResourceManager.GetString("FrmMain_Buttons_ClickAction_PleaseChooseDVDSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Form_ElementsStatus_Convert() As String
            Get
                Return ResourceManager.GetString("FrmMain_Form_ElementsStatus_Convert", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Form_ElementsStatus_Converting() As String
            Get
                Return ResourceManager.GetString("FrmMain_Form_ElementsStatus_Converting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Form_ElementsStatus_Item() As String
            Get
                Return ResourceManager.GetString("FrmMain_Form_ElementsStatus_Item", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Form_ElementsStatus_Items() As String
            Get
                Return ResourceManager.GetString("FrmMain_Form_ElementsStatus_Items", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_Form_ElementsStatus_Stop() As String
            Get
                Return ResourceManager.GetString("FrmMain_Form_ElementsStatus_Stop", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Activated_ConvertAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Activated_ConvertAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Activated_DownloadAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Activated_DownloadAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Activated_ExtractAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Activated_ExtractAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Activate() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Activate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddAfterNameMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddAfterNameMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddAudio() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddAudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddBeforeNameMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddBeforeNameMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddDVD() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddDVD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddURL() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddURL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddURLMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddURLMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_AddVideo() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_AddVideo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_CapitalizeEachWordMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_CapitalizeEachWordMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_CloseApplication() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_CloseApplication", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_DoNothing() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_DoNothing", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_DragYourFilesHere() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_DragYourFilesHere", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_DuplicateMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_DuplicateMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_EditMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_EditMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_File() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_File", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_LowercaseMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_LowercaseMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_More() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_More", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Normal() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Normal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Numbers123Menu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Numbers123Menu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_OpenFileLocation() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_OpenFileLocation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_PlayMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_PlayMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_PlaySound() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_PlaySound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Properties() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Properties", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_PropertiesMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_PropertiesMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_RemoveAllMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_RemoveAllMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_RemoveMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_RemoveMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Rename() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Rename", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_RenameAllMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_RenameAllMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_RenameMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_RenameMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ReplaceMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ReplaceMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ResetAllChangesMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ResetAllChangesMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Search() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Search", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_SentenceCaseMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_SentenceCaseMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ShutdownPC() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ShutdownPC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_Stop() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_Stop", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToAAC() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToAAC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToFLAC() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToFLAC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToM4A() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToM4A", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToMP3() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToMP3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToOGG() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToOGG", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToPlayer() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToPlayer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToWAV() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToWAV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_ToWMA() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_ToWMA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_FrmMain_Load_UPPERCASEMenu() As String
            Get
                Return ResourceManager.GetString("FrmMain_FrmMain_Load_UPPERCASEMenu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_ShowElapsedTime_Elapsed() As String
            Get
                Return ResourceManager.GetString("FrmMain_ShowElapsedTime_Elapsed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_StartConversion_Converting() As String
            Get
                Return ResourceManager.GetString("FrmMain_StartConversion_Converting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid() As String
            Get
                Return ResourceManager.GetString("FrmMain_StartConversion_ThePathOfFileSpecifiedIsNotValid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid() As String
            Get
                Return ResourceManager.GetString("FrmMain_StartConversion_ThePathOfFolderSpecifiedIsNotValid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_BitRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_BitSize() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_BitSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Channels", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Codec", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Custom() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Custom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Format() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Format", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_FrameRate() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_FrameRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_MaximumTitleLengthIs50Characters() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_MaximumTitleLengthIs50Characters", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_NewPreset() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_NewPreset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_SampleRate() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_SampleRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Save() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_FrmNewFormatSetting_Load_Title() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_FrmNewFormatSetting_Load_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_SavePreset_PleaseEnterATitle() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_SavePreset_PleaseEnterATitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_ValueAuto() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_ValueAuto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewFormatSetting_ValueCustom() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_ValueCustom", resourceCulture)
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

        Friend Shared ReadOnly Property FrmNewFormatSetting_ValueSurround() As String
            Get
                Return ResourceManager.GetString("FrmNewFormatSetting_ValueSurround", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmNewPreset_FrmNewPreset_Load_Name() As String
            Get
                Return ResourceManager.GetString("FrmNewPreset_FrmNewPreset_Load_Name", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallyRenameFiles() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_AutomaticallyRenameFiles", resourceCulture)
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

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_OutputFileName() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_OutputFileName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_OverwriteExistingFile() As String
            Get
                Return ResourceManager.GetString("FrmPreferences_FrmPreferences_Load_OverwriteExistingFile", resourceCulture)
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

        Friend Shared ReadOnly Property FrmProperties_AddLine_NotAvailable() As String
            Get
                Return ResourceManager.GetString("FrmProperties_AddLine_NotAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_AddLine_Property() As String
            Get
                Return ResourceManager.GetString("FrmProperties_AddLine_Property", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_AddLine_Value() As String
            Get
                Return ResourceManager.GetString("FrmProperties_AddLine_Value", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_FrmProperties_Load_Copy() As String
            Get
                Return ResourceManager.GetString("FrmProperties_FrmProperties_Load_Copy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_FrmProperties_Load_CopyAll() As String
            Get
                Return ResourceManager.GetString("FrmProperties_FrmProperties_Load_CopyAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_FrmProperties_Load_Details() As String
            Get
                Return ResourceManager.GetString("FrmProperties_FrmProperties_Load_Details", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_GetFileAttribute_Archive() As String
            Get
                Return ResourceManager.GetString("FrmProperties_GetFileAttribute_Archive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_GetFileAttribute_Hidden() As String
            Get
                Return ResourceManager.GetString("FrmProperties_GetFileAttribute_Hidden", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_GetFileAttribute_ReadOnly() As String
            Get
                Return ResourceManager.GetString("FrmProperties_GetFileAttribute_ReadOnly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_GetFileAttribute_System() As String
            Get
                Return ResourceManager.GetString("FrmProperties_GetFileAttribute_System", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_GetFileAttribute_Unknown() As String
            Get
                Return ResourceManager.GetString("FrmProperties_GetFileAttribute_Unknown", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_Show_AudioChannels_Name_1ChannelMono() As String
            Get
                Return ResourceManager.GetString("FrmProperties_Show_AudioChannels_Name_1ChannelMono", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_Show_AudioChannels_Name_2ChannelsStereo() As String
            Get
                Return ResourceManager.GetString("FrmProperties_Show_AudioChannels_Name_2ChannelsStereo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_Show_AudioChannels_Name_Channels() As String
            Get
                Return ResourceManager.GetString("FrmProperties_Show_AudioChannels_Name_Channels", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Camera() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Camera", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Copyright() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Copyright", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Description() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Description", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Digitized() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Digitized", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_ExposureMode() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_ExposureMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_ExposureProgram() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_ExposureProgram", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_ExposureTime() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_ExposureTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Flash() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Flash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_FocalLength() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_FocalLength", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_General() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_General", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Image() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Image", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_ISOSensitivity() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_ISOSensitivity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_LightSource() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_LightSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Maker() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Maker", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Model() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Model", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Orientation() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Orientation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_Software() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_Software", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowImageInfo_SubjectDistance() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowImageInfo_SubjectDistance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Attributes() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Attributes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_BitRate() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_BitRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_BluRay() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_BluRay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Content() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Content", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_DateCreated() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_DateCreated", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_DateModified() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_DateModified", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_DiscVolume() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_DiscVolume", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_DVD() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_DVD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Extention() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Extention", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_FolderPath() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_FolderPath", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_FrameHeight() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_FrameHeight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_FramesSecond() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_FramesSecond", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_FrameWidth() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_FrameWidth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Language() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Language", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Length() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Length", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Pixels() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Pixels", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_SampleRate() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_SampleRate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Size() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Size", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Type() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Type", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmProperties_ShowInfo_Video() As String
            Get
                Return ResourceManager.GetString("FrmProperties_ShowInfo_Video", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmRename_FrmRename_Load_StartAt() As String
            Get
                Return ResourceManager.GetString("FrmRename_FrmRename_Load_StartAt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmRename_FrmRename_Load_Text() As String
            Get
                Return ResourceManager.GetString("FrmRename_FrmRename_Load_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmReplace_FrmRename_Replace_Load_FindWhat() As String
            Get
                Return ResourceManager.GetString("FrmReplace_FrmRename_Replace_Load_FindWhat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmReplace_FrmRename_Replace_Load_ReplaceWith() As String
            Get
                Return ResourceManager.GetString("FrmReplace_FrmRename_Replace_Load_ReplaceWith", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrmSearch_FrmSearch_Load_TypeDeviceOrFormatName() As String
            Get
                Return ResourceManager.GetString("FrmSearch_FrmSearch_Load_TypeDeviceOrFormatName", resourceCulture)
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

        Friend Shared ReadOnly Property GetMediaInfo_VideoStream_Title() As String
            Get
                Return ResourceManager.GetString("GetMediaInfo_VideoStream_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenPreset_FileNotFound() As String
            Get
                Return ResourceManager.GetString("OpenPreset_FileNotFound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PlayerControl_Load_CanNotPlayThisFile() As String
            Get
                Return ResourceManager.GetString("PlayerControl_Load_CanNotPlayThisFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PlayerControl_Load_Play() As String
            Get
                Return ResourceManager.GetString("PlayerControl_Load_Play", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PlayerControl_Load_TryPlayingSomethingElseThisItemSFileFormatMayBeUnsupportedTheFileExtensionMayBeIncorrectOrTheFileMayBeCorrupted() As String
            Get
                Return ResourceManager.GetString("PlayerControl_Load_TryPlayingSomethingElseThisItemSFileFormatMayBeUnsupportedTheFileExtensionMayBeIncorrectOrTheFileMayBeCorrupted", resourceCulture)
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

        Friend Shared ReadOnly Property Setup_DataDictionary_Abkhazian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Abkhazian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Afrikaans() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Afrikaans", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Albanian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Albanian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Album() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Album", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_AlbumSortOrder() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_AlbumSortOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Amharic() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Amharic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Arabic() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Arabic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Armenian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Armenian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Assamese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Assamese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_AttachedPicture() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_AttachedPicture", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_AudioEncryption() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_AudioEncryption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_AudioSeekPointIndex() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_AudioSeekPointIndex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Aymara() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Aymara", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Azerbaijani() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Azerbaijani", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Band() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Band", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bashkir() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bashkir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Basque() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Basque", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bengali() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bengali", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bhutani() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bhutani", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bihari() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bihari", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bislama() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bislama", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_BPM() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_BPM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Breton() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Breton", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Bulgarian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Bulgarian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Burmese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Burmese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Byelorussian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Byelorussian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Cambodian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Cambodian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Catalan() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Catalan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Chinese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Chinese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Comments() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Comments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_CommercialFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_CommercialFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_CommercialInformation() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_CommercialInformation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Composer() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Composer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Conductor() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Conductor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_ContentGroupDescription() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_ContentGroupDescription", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_ContentType() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_ContentType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_CopyrightMessage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_CopyrightMessage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Corsican() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Corsican", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Croatian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Croatian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Czech() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Czech", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Danish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Danish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Dutch() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Dutch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_EncodedBy() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_EncodedBy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_EncodingTime() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_EncodingTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_EncryptionMethodRegistration() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_EncryptionMethodRegistration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_English() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_English", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Equalisation() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Equalisation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Esperanto() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Esperanto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Estonian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Estonian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_EventTimingCodes() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_EventTimingCodes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Faeroese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Faeroese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Fiji() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Fiji", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_FileType() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_FileType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Finnish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Finnish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_French() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_French", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Frisian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Frisian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Gaelic() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Gaelic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Galician() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Galician", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_GeneralEncapsulatedObject() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_GeneralEncapsulatedObject", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Georgian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Georgian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_German() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_German", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Greek() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Greek", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Greenlandic() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Greenlandic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_GroupIdentificationRegistration() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_GroupIdentificationRegistration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Guarani() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Guarani", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Gujarati() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Gujarati", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Hausa() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Hausa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Hebrew() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Hebrew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Hindi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Hindi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Hungarian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Hungarian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Icelandic() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Icelandic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Indonesian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Indonesian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_InitialKey() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_InitialKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Interlingua() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Interlingua", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Interlingue() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Interlingue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_InternetRadioStationName() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_InternetRadioStationName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_InternetRadioStationOwner() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_InternetRadioStationOwner", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Interpreted() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Interpreted", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Inupiak() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Inupiak", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_InvolvedPeopleList() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_InvolvedPeopleList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Irish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Irish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_ISRC() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_ISRC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Italian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Italian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Japanese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Japanese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Javanese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Javanese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kannada() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kannada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kashmiri() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kashmiri", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kazakh() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kazakh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kinyarwanda() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kinyarwanda", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kirghiz() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kirghiz", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kirundi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kirundi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Korean() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Korean", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Kurdish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Kurdish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_LanguageS() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_LanguageS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Laothian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Laothian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Latin() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Latin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Latvian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Latvian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_LeadPerformerS() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_LeadPerformerS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Licensee() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Licensee", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Lingala() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Lingala", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_LinkedInformation() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_LinkedInformation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Lithuanian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Lithuanian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Lyricist() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Lyricist", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Macedonian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Macedonian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Malagasy() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Malagasy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Malay() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Malay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Malayalam() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Malayalam", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Maltese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Maltese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Maori() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Maori", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Marathi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Marathi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_MediaType() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_MediaType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Moldavian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Moldavian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Mongolian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Mongolian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Mood() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Mood", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_MPEGLocationLookupTable() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_MPEGLocationLookupTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_MusicCDIdentifier() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_MusicCDIdentifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_MusicianCreditsList() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_MusicianCreditsList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Nauru() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Nauru", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Nepali() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Nepali", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Norwegian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Norwegian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Occitan() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Occitan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OfficialArtistPerformerWebpage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OfficialArtistPerformerWebpage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OfficialAudioFileWebpage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OfficialAudioFileWebpage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OfficialAudioSourceWebpage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OfficialAudioSourceWebpage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OfficialInternetRadioStationHomepage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OfficialInternetRadioStationHomepage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OriginalAlbum() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OriginalAlbum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OriginalArtistS() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OriginalArtistS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OriginalFilename() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OriginalFilename", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OriginalLyricistS() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OriginalLyricistS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OriginalReleaseTime() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OriginalReleaseTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Oriya() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Oriya", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Oromo() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Oromo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_OwnershipFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_OwnershipFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PartOfASet() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PartOfASet", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Pashto() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Pashto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Payment() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Payment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PerformerSortOrder() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PerformerSortOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Persian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Persian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PlayCounter() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PlayCounter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PlaylistDelay() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PlaylistDelay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Polish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Polish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Popularimeter() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Popularimeter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Portuguese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Portuguese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PositionSynchronisationFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PositionSynchronisationFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PrivateFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PrivateFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_ProducedNotice() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_ProducedNotice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Publisher() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Publisher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_PublishersOfficialWebpage() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_PublishersOfficialWebpage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Punjabi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Punjabi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Quechua() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Quechua", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_RecommendedBufferSize() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_RecommendedBufferSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_RecordingTime() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_RecordingTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_RelativeVolumeAdjustment() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_RelativeVolumeAdjustment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_ReleaseTime() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_ReleaseTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Reverb() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Reverb", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_RhaetoRomance() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_RhaetoRomance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Romanian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Romanian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Russian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Russian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Samoan() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Samoan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Sangro() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Sangro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Sanskrit() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Sanskrit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SeekFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SeekFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Serbian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Serbian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SerboCroatian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SerboCroatian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Sesotho() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Sesotho", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SetSubtitle() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SetSubtitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Setswana() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Setswana", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Shona() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Shona", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SignatureFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SignatureFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Sindhi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Sindhi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Singhalese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Singhalese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Siswati() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Siswati", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Slovak() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Slovak", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Slovenian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Slovenian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SoftwareHardwareAndSettingsUsedForEncoding() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SoftwareHardwareAndSettingsUsedForEncoding", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Somali() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Somali", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Spanish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Spanish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Sudanese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Sudanese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Swahili() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Swahili", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Swedish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Swedish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SynchronisedLyricText() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SynchronisedLyricText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_SynchronisedTempoCodes() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_SynchronisedTempoCodes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tagalog() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tagalog", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_TaggingTime() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_TaggingTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tajik() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tajik", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tamil() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tamil", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tatar() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tatar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tegulu() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tegulu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_TermsOfUse() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_TermsOfUse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Thai() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Thai", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tibetan() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tibetan", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tigrinya() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tigrinya", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_TitleSortOrder() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_TitleSortOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tonga() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tonga", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_TrackNumber() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_TrackNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Tsonga() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Tsonga", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Turkish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Turkish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Turkmen() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Turkmen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Twi() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Twi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Ukrainian() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Ukrainian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_UniqueFileIdentifier() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_UniqueFileIdentifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_UnsynchronisedLyric() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_UnsynchronisedLyric", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Urdu() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Urdu", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_URL() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_URL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_UserDefinedTextInformationFrame() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_UserDefinedTextInformationFrame", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Uzbek() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Uzbek", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Vietnamese() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Vietnamese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Volapuk() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Volapuk", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Welsh() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Welsh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Wolof() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Wolof", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Xhosa() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Xhosa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Yiddish() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Yiddish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Yoruba() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Yoruba", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Setup_DataDictionary_Zulu() As String
            Get
                Return ResourceManager.GetString("Setup_DataDictionary_Zulu", resourceCulture)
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

        Friend Shared ReadOnly Property WaitForm_Show_PleaseWait() As String
            Get
                Return ResourceManager.GetString("WaitForm_Show_PleaseWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property X_Function_Error() As String
            Get
                Return ResourceManager.GetString("X_Function_Error", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
