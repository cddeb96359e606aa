Imports System.Collections.ObjectModel
Imports System.Reflection
Imports AudioConverter
Imports Microsoft.VisualBasic.ApplicationServices
Imports Xunit

' The parts' forms share one Mono WinForms loop, which is not safe from several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The class's tests run one after another, so what they set in shared places
''' (MainModule.AppTypeMode, the default FrmMain and My.Settings) is still set when the next test
''' starts.
''' </summary>
Public Class AudioConverterTests

    ''' <summary>
    ''' A shared constructor runs once, before the class is first used, so these overrides are in
    ''' place for every test of the class.
    ''' </summary>
    Shared Sub New()
        ' Every server the converter names points at a closed port of this machine.
        For Each Name As String In {"URL_Activation", "URL_Home", "URL_CheckUpdate", "URL_Support", "SendEmailSettingLink", "URL_Buy_App"}
            AudioConverter.My.Settings(Name) = "http://127.0.0.1:9/"
        Next
    End Sub

    <Theory>
    <InlineData("-ex", "AppExtractor")>
    <InlineData("-dl", "AppDownloader")>
    <InlineData("-other", "AppConverter")>
    Public Sub ModeComesFromTheLastArgument(Argument As String, Mode As String)
        ' MyApplication_Startup is non-public, so reflection calls it directly on a new
        ' MyApplication, with the application as sender and a StartupEventArgs built from a
        ' command line.
        Dim App As New AudioConverter.My.MyApplication
        Dim Startup As MethodInfo = GetType(AudioConverter.My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Every command line starts with "-dl", so only the last argument can make the cases
        ' differ: "-dl -ex" must give AppExtractor, and "-dl -other" falls back to AppConverter.
        Startup.Invoke(App, {App, New StartupEventArgs(New ReadOnlyCollection(Of String)({"-dl", Argument}))})
        Assert.Equal(Mode, MainModule.AppTypeMode.ToString)
    End Sub

    <Theory>
    <InlineData("AppConverter", "Convert audio", "Button_AddMusic")>
    <InlineData("AppExtractor", "Extract audio", "Button_AddDVD")>
    <InlineData("AppDownloader", "Download audio", "Button_AddURL")>
    Public Sub MainWindowStartsInEachMode(Mode As String, Title As String, ButtonName As String)
        ' The mode name is parsed into MainModule.AppType and set before the form is created and
        ' activated.
        MainModule.AppTypeMode = CType([Enum].Parse(GetType(MainModule.AppType), Mode), MainModule.AppType)
        ' Setting the My.Forms default instance to Nothing drops the form an earlier test left, so
        ' the next read builds a fresh FrmMain.
        AudioConverter.My.MyProject.Forms.FrmMain = Nothing
        Dim Main As FrmMain = AudioConverter.My.MyProject.Forms.FrmMain
        Main.Show()
        Raise(Main, "OnActivated", EventArgs.Empty)
        Wait(500)
        ' The expected title is a space, the mode's title and " - Not activated", e.g. " Convert
        ' audio - Not activated" in AppConverter mode.
        Assert.Equal(" " & Title & " - Not activated", Main.Text)
        Assert.True(Main.Controls.Find(ButtonName, True)(0).Visible)
        ' Button_AddMusic must be visible in AppConverter mode only, so the expected value is True
        ' in one case and False in the other two.
        Assert.Equal(Mode = "AppConverter", Main.Button_AddMusic.Visible)
        Main.Close()
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndReadBack()
        Dim Preferences As New FrmPreferences
        Preferences.Show()
        Preferences.RadioButton_Overwrite.Checked = True
        Preferences.Chk_CheckUpdates.Checked = False
        Preferences.Chk_SendReport.Checked = False
        Preferences.Button_OK.PerformClick()
        Assert.Equal("Overwrite", AudioConverter.My.Settings.Setting_OutputFileNameAction)
        Assert.Equal("False", AudioConverter.My.Settings.Setting_AutomaticallyCheckUpdate)
        Assert.Equal("False", AudioConverter.My.Settings.SendReport)

        ' A second, fresh form must show the choices, so they are known to come back from
        ' My.Settings and not from the first form.
        Preferences = New FrmPreferences
        Preferences.Show()
        Assert.True(Preferences.RadioButton_Overwrite.Checked)
        Assert.False(Preferences.Chk_CheckUpdates.Checked)
        ' Default and then OK put back the defaults (AutoRename, SendReport "True"), so the
        ' settings are at their defaults again when the test ends.
        Preferences.Button_Default.PerformClick()
        Preferences.Button_OK.PerformClick()
        Assert.Equal("AutoRename", AudioConverter.My.Settings.Setting_OutputFileNameAction)
        Assert.Equal("True", AudioConverter.My.Settings.SendReport)
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndEnterActivatesWithoutSpaces()
        Dim Refusals As Integer = 0
        Dim Activation As New FrmActivate
        Activation.Show()
        ' A typed space comes back marked Handled, so the code box never receives it.
        Dim Space As New KeyPressEventArgs(" "c)
        Raise(Activation.TextBox_Code, "OnKeyPress", Space)
        Assert.True(Space.Handled)
        Activation.TextBox_Code.Text = "ABCD"
        ' Each message box that opens is counted and closed; a single Enter on a refused code must
        ' produce exactly one.
        Answer("MessageBoxForm", Sub(Box)
                                     Refusals += 1
                                     Box.Close()
                                 End Sub)
        Raise(Activation.TextBox_Code, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(1, Refusals)
        Assert.True(Activation.TextBox_Code.Enabled)
        ' After the refusal the licence is still Trial and the code box is enabled again for
        ' another try.
        Assert.Equal(Activate.LicenseReportType.Trial, Activate.IsAppActivated())
        Activation.Close()
    End Sub

    <Theory>
    <InlineData("Button_Activate", DialogResult.OK)>
    <InlineData("Button_Continue", DialogResult.Retry)>
    <InlineData("", DialogResult.Cancel)>
    Public Sub TrialReminderAnswers(ButtonName As String, Result As DialogResult)
        Answer("FrmTrialReminder", Sub(Reminder)
                                       ' An empty button name means closing the reminder without a
                                       ' button, which ShowDialog reports as Cancel; Activate
                                       ' gives OK and Continue gives Retry.
                                       If ButtonName = "" Then Reminder.Close() Else CType(Reminder.Controls.Find(ButtonName, True)(0), Button).PerformClick()
                                   End Sub)
        Assert.Equal(Result, New FrmTrialReminder().ShowDialog())
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSettingsAndWipesTheTempFolder()
        ' A new user: the test host's user.config goes, so every setting holds its default, untouched.
        For Each Config As String In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            ' Only user.config files whose path contains the test assembly's name are deleted; the
            ' Reload after them then finds no stored values.
            If Config.Contains("AudioSuite.Tests") Then IO.File.Delete(Config)
        Next
        AudioConverter.My.Settings.Reload()
        MainModule.TempFolder = ""
        ' Clearing TempFolder first makes Create_TempFolder make a fresh folder; the file put in
        ' it means the check below needs a folder with contents removed.
        Dim Temp As String = MainModule.Create_TempFolder()
        IO.File.WriteAllText(IO.Path.Combine(Temp, "part.wav"), "")
        AudioConverter.My.MyProject.Forms.FrmMain = Nothing
        Dim Main As FrmMain = AudioConverter.My.MyProject.Forms.FrmMain
        Main.Show()
        Wait(500)
        ' The value is set after the window has been shown, so it can survive the Reload below
        ' only if closing saves the settings.
        AudioConverter.My.Settings.History_OpenFolder = Temp
        Main.Close()
        Assert.False(IO.Directory.Exists(Temp))
        AudioConverter.My.Settings.Reload()
        ' After Reload, the saved History_OpenFolder must come back, and the three other settings
        ' must still hold their defaults.
        Assert.Equal(Temp, AudioConverter.My.Settings.History_OpenFolder)
        Assert.Equal("AutoRename", AudioConverter.My.Settings.Setting_OutputFileNameAction)
        Assert.Equal("True", AudioConverter.My.Settings.Setting_AutomaticallyCheckUpdate)
        Assert.Equal("True", AudioConverter.My.Settings.SendReport)
    End Sub

End Class
