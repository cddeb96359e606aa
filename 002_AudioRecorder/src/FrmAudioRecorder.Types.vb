Partial Public Class FrmAudioRecorder

    Enum PlayType
        Play
        [Stop]
        ''' <summary>
        ''' StopPlaying has the same value as Stop, so the two names compare equal.
        ''' </summary>
        StopPlaying = [Stop]
    End Enum

    Enum EditType
        edit_Cut
        edit_Copy
        edit_PasteAppend
        edit_PasteInsert
        edit_DeleteSelection
        edit_SelectAll
        edit_SelectCurrentViewTime
        edit_Undo
        edit_DeSelect
    End Enum

End Class

''' <summary>
''' Declared outside the form class, so other code names it without the FrmAudioRecorder prefix.
''' </summary>
Enum SaveType
    SaveAs
    SaveSelectionAs
End Enum
