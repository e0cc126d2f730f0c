''' <summary>
''' Defines enumerations naming the application's forms and data-acquisition state flags.
''' </summary>
Module UserDefine

    Enum enumFORM
        FORM_MAIN = 0
        FORM_FILE_MANAGE = 1
    End Enum

    Enum enumDATAFLAG
        DATA_NONE = 0
        DATA_GET = 1
        DATA_SAVED = 2
    End Enum

End Module
