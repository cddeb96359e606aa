' Declares two integer enumerations for the MediaTools module: one classifying media as video,
' audio, DVD or BD, and one numbering the fields of a preset, grouped as general, video, audio and
' DVD settings.
Partial Module MediaTools

    Public Enum m_MediaType As Integer
        ''' <summary>
        ''' Minus one stays outside the zero-to-three range used by the known kinds.
        ''' </summary>
        MediaType_Unkown = -1
        MediaType_VIDEO = 0
        MediaType_AUDIO = 1
        MediaType_DVD = 2
        MediaType_BD = 3
    End Enum

    ''' <summary>
    ''' The 26 members run contiguously from 0 to 25.
    ''' </summary>
    Public Enum PresetValue As Integer
        PRESET_ID = 0
        PRESET_DEVICE_TYPE = 1
        PRESET_FORMAT_TYPE = 2
        PRESET_FORMAT = 3
        PRESET_MAKER = 4
        PRESET_TITLE = 5
        PRESET_IMAGE = 6
        PRESET_REMOVABLE = 7
        PRESET_EDITABLE = 8
        PRESET_FAVORITE = 9
        PRESET_VIDEO_WIDTH = 10
        PRESET_VIDEO_HEIGHT = 11
        PRESET_VIDEO_FPS = 12
        PRESET_VIDEO_CODEC = 13
        PRESET_VIDEO_BITRATE = 14
        PRESET_VIDEO_ASPECT = 15
        PRESET_AUDIO_CODEC = 16
        PRESET_AUDIO_CHANNELS = 17
        PRESET_AUDIO_SAMPLE_RATE = 18
        PRESET_AUDIO_BITRATE = 19
        PRESET_AUDIO_BITSIZE = 20
        PRESET_DVD_TITLE = 21
        PRESET_DVD_OUTPUT_TYPE = 22
        PRESET_DVD_QUALITY = 23
        PRESET_DVD_DISC_SIZE = 24
        PRESET_DVD_DRIVE_NAME = 25
    End Enum

End Module
