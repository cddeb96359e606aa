Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AudioConverter.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property activated() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("activated", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_dvd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_dvd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_file", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_music() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_music", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_url() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_url", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_url_form() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_url_form", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property App_icon_Convert_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("App_icon_Convert_Audio", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property App_icon_Download_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("App_icon_Download_Audio", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property App_icon_Extract_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("App_icon_Extract_Audio", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property AppIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AppIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AppIcon2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AppIcon2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_add_preset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_add_preset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_extra_stereo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_extra_stereo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_karaoke() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_karaoke", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_mono() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_mono", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_remove_preset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_remove_preset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property audio_stereo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("audio_stereo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property completed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("completed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dragfilehere() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dragfilehere", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_apply_to_all() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_apply_to_all", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_backward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_backward", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_backward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_backward_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_forward", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_forward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_forward_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_pause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_play", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_vol_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_vol_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_player_vol_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_player_vol_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_tab_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_tab_audio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_tab_trim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_tab_trim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_trim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("edit_trim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filelist_removeall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filelist_removeall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filelist_renameall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filelist_renameall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property form_disc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("form_disc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property form_disc_nodisc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("form_disc_nodisc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property form_folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("form_folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property form_iso_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("form_iso_file", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_arrow_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info_arrow_back", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_arrow_next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info_arrow_next", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property more_final_action() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("more_final_action", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_aac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_aac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_convert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_convert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_flac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_flac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_m4a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_m4a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_more() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_more", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_mp3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_mp3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_ogg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_ogg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_pause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_player() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_player", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_search", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_unpaused() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_unpaused", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_wav() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_wav", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property out_wma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("out_wma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player_setting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_sign_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player_sign_audio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_sign_bluray() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player_sign_bluray", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_sign_dvd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player_sign_dvd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_sign_video() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player_sign_video", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preset_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("preset_add", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preset_remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("preset_remove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_audio_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_audio_sign", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_bluray_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_bluray_sign", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_dvd_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_dvd_sign", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_edit_title() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_edit_title", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_edited_tag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_edited_tag", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_move_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_move_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_move_down_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_move_down_hover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_move_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_move_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_move_up_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_move_up_hover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_play_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_play_sign", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_remove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_remove_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_remove_hover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_status_done() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_status_done", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_status_error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_status_error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property row_video_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("row_video_sign", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_erase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_erase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_find() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_find", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sound() As System.IO.Stream
            Get
                Return CType(ResourceManager.GetObject("sound", resourceCulture), System.IO.Stream)
            End Get
        End Property

        Friend ReadOnly Property str0125() As String
            Get
                Return ResourceManager.GetString("str0125", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str0126() As String
            Get
                Return ResourceManager.GetString("str0126", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property training1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("training1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trial_check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trial_check", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trial_cross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trial_cross", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_left", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_left_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_left_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_left_selected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_left_selected", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_pause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_play", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_reset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_reset", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_right", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_right_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_right_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trim_right_selected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_right_selected", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
