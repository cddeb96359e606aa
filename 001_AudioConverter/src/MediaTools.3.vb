Option Explicit On
Imports System.IO
Imports AudioConverter.AudioTools
Imports System.Management
Imports RsABHsftQWPoXaHuuLKJXRHuKiYM

Partial Module MediaTools

    Public Function GetMediaType(ByVal DataInfo As String) As m_MediaType

        Try

            GetMediaType = m_MediaType.MediaType_Unkown

            Dim file_name As String = UCaseTxt(GetMediaInfo(DataInfo, MediaInfoType.FILENAME_ID, ""))

            '=================== Check If Its DVD File ==============================
            If InStr(file_name, "VIDEO_TS.IFO", CompareMethod.Text) <> 0 Then
                GetMediaType = m_MediaType.MediaType_DVD
            End If

            '=================== Check If Its BD File ==============================
            If InStr(file_name, "INDEX.BDMV", CompareMethod.Text) <> 0 Then
                ' Runs after the DVD check, so a name containing both markers is classed as
                ' Blu-ray.
                GetMediaType = m_MediaType.MediaType_BD
            End If

            ' DVD and Blu-ray results return here, before the existence check, so those sources
            ' are classified by file name alone.
            If GetMediaType <> m_MediaType.MediaType_Unkown Then Exit Function

            '=================== Check If File Exists ==============================
            Dim filePath As String = GetMediaInfo(DataInfo, MediaInfoType.SOURCE_MEDIA_PATH, "")

            If My.Computer.FileSystem.FileExists(filePath) = False Then
                GetMediaType = m_MediaType.MediaType_Unkown
                Exit Function
            End If

            Dim file_ext As String = ""

            ' Keys are lower-case extensions with the dot. An unlisted extension leaves file_ext
            ' empty, and the result stays unknown; a listed one is a video when the media
            ' information holds a picture stream, else an audio file.
            If Dictionary_Input_Format.TryGetValue(LCaseTxt(Path.GetExtension(filePath)), file_ext) Then file_ext = If(GetMediaInfo(DataInfo, MediaInfoType.VIDEO_FORMAT, "") = Language.M127, "Audio", "Video")

            '=================== Check If Its Video File ==============================
            If file_ext = "Video" Then
                GetMediaType = m_MediaType.MediaType_VIDEO
            End If

            '=================== Check If Its Audio File ==============================
            If file_ext = "Audio" Then
                GetMediaType = m_MediaType.MediaType_AUDIO
            End If

        Catch ex As Exception : LogsForm_Add(ex.ToString, LogsSection.ErrorMsg) : GetMediaType = m_MediaType.MediaType_Unkown
        End Try

    End Function

End Module
