' Keeps program-wide state that any module can read and write: exam records, answer history,
' per-skill tallies, and assorted flags and screen coordinates.
Option Strict Off
Option Explicit On

Module basCommon

    Public Q1, Q2, Q3, Q4 As Boolean
    Public SkipStatus, SkipCount, SkipTotalCount, SkipNo As Short
    Public StartRect_X, StartRect_Y, StartRect_Height, StartRect_Width As Short
    Public CancelSaitenFlag As Boolean = False
    Public ApplState As Short  'アプリケーション状態の退避
    Public QuestionFontSize As Short = 12
    Public CourceQuestionNum(3) As Short '各コースの問題数

    ''' <summary>
    ''' Each element starts with QuestionInfo set to Nothing, so Initialize must run on it before
    ''' that array is indexed.
    ''' </summary>
    Public ShikenInfo(3, 34) As Shiken	'試験情報
    Public AnsNum(5) As Short	'解答数	0=共通スキル　1以降=スキル1～n
    Public CorrectNum(5) As Short	'正解数	0=共通スキル　1以降=スキル1～n
    Public SkillCount(5) As Short	'スキルが含まれる数
    Public HistoryInfo(10) As History  '答解履歴

End Module
