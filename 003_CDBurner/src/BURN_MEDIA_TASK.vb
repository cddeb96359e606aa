''' <summary>
''' Task stages, numbered preparing then writing.
''' </summary>
Public Enum BURN_MEDIA_TASK
    BURN_MEDIA_TASK_PREPARING = 0
    BURN_MEDIA_TASK_WRITING = 1
End Enum
