' Holds the program-wide subject code, Japanese and English names and a serial string as public
' fields that any code can reassign.
Option Explicit On

Module mdlSubject_E
    '科目コード　定数定義
    Public MY_SUBJECT_CODE As String = "J"
    Public MY_SUBJECT_JPN As String = "国語"
    Public MY_SUBJECT_ENG As String = "Japanese"
    Public MY_SERIAL_MASTER As String = "XXXX-XXXX-XXXX-XXXX"
End Module
