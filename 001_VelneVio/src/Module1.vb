''' <summary>
''' Keeps process-wide values in Shared fields of a nested class, so every form reads the value any
''' form assigned last; until they are set, the strings are Nothing and the flag is False.
''' </summary>
Module Module1

    ' Values that Form1 and Konfiguration share.
    Public Class MyGlobals
        Public Shared Sprache_Val As String
        Public Shared Inst_Path_Val As String
        Public Shared Liz_Mode As String
        Public Shared TSV_Path_Filename_Inf_Var As String
        Public Shared TSV_Path_Key_Var As String
        Public Shared TSV_Filename_Key_Var As String
        Public Shared TSV_Path_Filename_Key_Var As String
        Public Shared Check_Exist_Inf_File_Var As Boolean
        Public Shared Msg_Var As String
    End Class

End Module
