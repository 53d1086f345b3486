Option Strict Off
Option Explicit On

Module basVariable
    ''' <summary>
    ''' The folder that holds the question files (a01-01.accdb ... and the files the tasks copy),
    ''' ending in "\" because the code joins file names to it directly.
    ''' </summary>
    Public SourceDir As String = System.Windows.Forms.Application.StartupPath & "\Question\"
    Public BunruiNo As Short '試験回 0～3
    Public QuestionNo As Short '問題番号 0～33
    Public HintMode As HintModeList 'ヒントモード
    Public PreviousFileName As String '前問題のファイル名
    Public QuestionFileName As String '問題ファイル名
    Public WorkRect As RECT '作業領域(ポイント)
    Public ParentClassName As String
    Public ChildClassName As String
    Public SubFormTitle As String
    Public OfficeCource As Short
    Public ProductNameStr As String
    Public BaseKeyName As String
    Public DF_RegKeyName As String
    Public DF_RegKey As String
    Public DF_SartKeyword As String
End Module
