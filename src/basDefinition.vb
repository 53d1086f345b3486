' Declares the record types, operation codes and constants that the program shares. Shiken carries
' one question file with its per-question STRQuestion settings, Score records one result, and
' History bundles a test run's totals with per-skill percentages and one Score per question.
' Arrays marked VBFixedArray stay Nothing after a structure is declared or ReDimmed. Each element
' therefore needs its Initialize call before those arrays are indexed, and this includes every
' nested Score inside a History. The enums number the before-question and after-question
' operations, the hint and run modes, and the courses.
Option Strict Off
Option Explicit On
Imports ADODB

Module basDefinition
'1		STRUCT設定

	'試験基本情報
    Public Structure Shiken
		Dim QuestionFile As String '問題ファイル
		Dim Question As String '問題文
        Dim SetsumonCount As Short '設問数
        ''' <summary>
        ''' VBFixedArray(1) fixes the size only for Visual Basic file functions such as FileGet and
        ''' FilePut, as two elements with bounds 0 and 1. The field itself stays Nothing until
        ''' Initialize runs.
        ''' </summary>
        <VBFixedArray(1)> Public QuestionInfo() As STRQuestion '問題設問情報
		Dim Score As Short '獲得得点

		Public Sub Initialize()
            ' ReDim without Preserve builds a fresh two-element array of default STRQuestion
            ' values, so calling Initialize again discards any questions already stored.
            ReDim QuestionInfo(1)
        End Sub

	End Structure

	'Question			'設問
	Public Structure STRQuestion
		Dim Question As String	'問題
		Dim Skill As String	'スキル
		Dim Rank As String	'ランク
		Dim SyouTask As Short	'章課題
		Dim Point1 As Short	'正解時点数
		Dim Point2 As Short	'不正解時点数
		Dim Keyword1 As String '設問キーワード１
		Dim Keyword2 As String '設問キーワード2
		Dim ContextID1 As Integer '設問HELPID
		Dim ContextID2 As Integer '設問挿入ファイルHELPID
		''' <summary>
		''' Shares its name with the BeforeQuestion enum below, whose codes start at 100. This field
		''' is a plain Short, and Option Strict Off lets it convert to and from that enum
		''' implicitly.
		''' </summary>
		Dim BeforeQuestion As Short '設問前操作番号
		Dim BeforePara1 As String '設問前操作パラメータ1
		Dim BeforePara2 As String '設問前操作パラメータ2
		Dim BeforePara3 As String '設問前操作パラメータ3
		Dim BeforePara4 As String '設問前操作パラメータ4
		Dim BeforePara5 As String '設問前操作パラメータ5
		Dim BeforePara6 As String '設問前操作パラメータ6
		''' <summary>
		''' Named like the AfterQuestion enum, whose codes also start at 100.
		''' </summary>
		Dim AfterQuestion As Short '設問後操作番号
		Dim AfterPara1 As String '設問後操作パラメータ1
		Dim AfterPara2 As String '設問後操作パラメータ2
		Dim AfterPara3 As String '設問後操作パラメータ3
		Dim AfterPara4 As String '設問後操作パラメータ4
		Dim AfterPara5 As String '設問後操作パラメータ5
		Dim AfterPara6 As String '設問後操作パラメータ6
	
	End Structure

	'Score			'得点
    Public Structure Score
		Dim Number As Short		'問題ファイル
		Dim ChapterNumber As Short	'章設問数
		Dim QuestionNumber As Short	'問題設問数
		Dim SetsumonCount As Short		'設問数
		Dim DateTime As Date	'日時
		Dim Correct As Boolean	'正解
        ''' <summary>
        ''' Like QuestionInfo, Setsumon stays Nothing until Initialize ReDims it to bounds 0 to 1.
        ''' </summary>
        <VBFixedArray(1)> Public Setsumon() As Boolean	'設問
		Dim Mark As Short		'マーク
        Dim Skip As Short   '1:関連事項変更のためのスキップ
        
        Public Sub Initialize()
            ReDim Setsumon(1)
        End Sub

	End Structure

	'4		　定数定義

	'------------------------------------------------
	'定　義
	'------------------------------------------------
	Public Const REMAIN_TIME As String = "00:50:00" '制限時間
	''' <summary>
	''' No explicit values are given, so the members count from zero: HONBAN is 0, HINT 1, RETRY 2
	''' and SKILL 3. Reordering them changes every value stored or compared.
	''' </summary>
	Public Enum HintModeList As Short
		HONBAN	'ヒントモード　本番モード
		HINT	'ヒントモード　ヒント表示モード
		RETRY	'ヒントモード　再挑戦モード
		SKILL	'ヒントモード　スキル別挑戦モード
	End Enum

	'実行モード
	Public Enum ExecModeList As Short
		LOCALMACHINE = 0		'単機で動作中
		CLASSMACHINE = 1		'クラスサーバーで動作中
        CLASSMACHINEGUEST = 2   'クラスサービスのゲストモード
    End Enum

    '10　　MOS操作コード（設問後）
    Public Enum AfterQuestion
        ''' <summary>
        ''' Only the first member is numbered, and each later one is one higher, so CloseResearch is
        ''' 101, CloseOutlook 102 and CloseWord 105. Inserting or removing a member shifts every
        ''' code after it.
        ''' </summary>
        CloseCommandBars = 100
        CloseResearch
        CloseOutlook
        CloseClipBoard
        CloseBrowser
        CloseWord
        CopyFile
        DelFile
        Del2File
        Del3File
        DelAllFilesRmDirDel
        DelSavedFile
        CloseFile
        CloseDelFile
        CloseDelQuit
        CloseDelPdfXps
        CloseDelWordFile
        RemoveDir
        RmDirCloseDel
        ResumePrinter
        RestoreAutoRecover
        RestoreOfficeUIFile
        QuitApp
        RestoreFormulaBar
        RestoreStatusBar
        RestoreCommentIndicator
        RestoreDocumentInformationPanel
        CloseSignaturesPane
        ChangeBrowser
        CloseDelTerminate
        CloseDelFileInvisible
        DelRegStringResearch
        RestoreResearchDicEnglish
        RestartApp
        RestoreAutoRecoverPath
        RestoreAutoFormatReplaceHyperlinks
        RestoreCheckSpellingAsYouType
        RestoreContextualSpeller
        RestoreUserNameInitials
        RestoreDocumentsPath
        RestoreInsertedTextMark
        RestoreOpenAttachmentsInFullScreen
        RestoreCommentsColor
        RestoreDeletedTextMark
        RestoreDisplayComments
        RestoreGrid
        RestoreRevisionsAndComments
        RestoreTrack
        RestoreTableGlidLines
        SaveFile
        DeleteBuildingBlockEntries
        DeleteAttachedBuildingBlockEntries
        DeleteTemplate2BuildingBlockEntries
        DeleteAutoCorrect
        DeleteOtherCorrectExceptions
        ClearSearchOption
        ResetPageFit
        HideEditMark
        PostIndexTest
        RestoreSpellingOptions
        RestoreDefaultFormat
        RestoreSaveAutoRecoveryInfo
        RestoreQuickAccessToolbarStyle
        DelPresentationPackage
        RestoreLabelErrorCheck
        TerminateWindow
        CloseGroupingPaneForReport
        CloseGroupingPaneForForm
        ClosePropertyWindowForForm
        ClosePropertyWindowForTable
        ClosePropertyWindowForReport

    End Enum

    '11　　MOS操作コード（設問前）
    Public Enum BeforeQuestion
        ''' <summary>
        ''' Numbered the same way from 100, but the two lists differ, so a shared name carries
        ''' different values. CopyFile is 101 here and 106 in AfterQuestion, and ChangeBrowser is
        ''' 112 here against 128 there.
        ''' </summary>
        CloseCommandBars = 100
        CopyFile
        CopyOpenFile
        CopyOpenWordFile
        CopyUnsavedFile
        Copy2File
        Copy3File
        CopySourceFilesToMyPictDir
        CopySourceFilesToMyDocDir
        MakeDir
        MakeDirCopyFile
        PausePrinter
        ChangeBrowser
        WindowMax
        SaveAutoRecover
        SaveAutoRecoverPath
        SaveStringResearch
        SaveResearchDicEnglish
        SaveUserNameInitials
        SaveDocumentsPath
        SaveOfficeUIFile
        OpenAttachmentsInFullScreen
        DisplayFormulaBar
        ShowStatusBar
        HideStatusBar
        DisplayCommentIndicatorOnly
        HideDocumentInformationPanel
        CheckPDFAddIn
        CheckCertificate
        DisplayCommentOn
        DisplayCommentOff
        DisplayGridOff
        DisplayTableGlidLinesOn
        DisplayTableGlidLinesOff
        DisplayHiddenTextOn
        DisplayHiddenTextOff
        DisplaySpacesOn
        DisplaySpacesOff
        CommentsColorPink
        HideEditMark
        ShowEditMark
        HideSection
        ShowRevisionsAndComments
        HideRevisionsAndComments
        FinalCommentOff
        ResetSpellingChecked
        SetInsertedTextMarkDefault
        SetIgnoreUppercase
        SetDeletedTextMarkDefault
        SaveTrack
        SaveAutoFormatReplaceHyperlinks
        SaveCheckSpellingAsYouType
        SaveContextualSpeller
        DeleteAutoCorrect
        DeleteOtherCorrectExceptions
        ResetSpellingOptions
        SetDefaultFormat
        SetBlackAndWhite
        ResetSaveAutoRecoveryInfo
        ResetQuickAccessToolbarStyle
        AddShapeBuildingBlockEntries
        SetMailMerge
        ResetEnforceStyle
        ResetProtectType
        PreIndexTest
        SetLabelErrorCheck
        UserControlOff
        SetWarnings
    End Enum

	'試験履歴
    Public Structure History
		Dim TestDate As Date	'試験日時
		Dim TotalTime As Date	'試験時間
		Dim Randum As Short	'ランダム問題数
		Dim QuestionMode As Short ' 0:問題中心 1:章中心
		Dim ChapterNo As Short	'章No
		Dim TotalScore As Short	'合計得点
        ''' <summary>
        ''' Bounds 0 to 5 give six entries, the same upper bound as AnsNum, CorrectNum and
        ''' SkillCount in basCommon.
        ''' </summary>
        <VBFixedArray(5)> Dim SkillPercent() As Single    'スキル別%
        ''' <summary>
        ''' Bounds 0 to 34 give thirty-five entries, matching the second dimension of ShikenInfo.
        ''' </summary>
        <VBFixedArray(34)> Public ScoreInfo() As Score	'得点情報

        ''' <summary>
        ''' ReDim fills both arrays with default values, so each ScoreInfo element still has
        ''' Setsumon as Nothing and needs its own Initialize call. Calling this again clears any
        ''' recorded percentages and scores.
        ''' </summary>
        Public Sub Initialize()
            ReDim SkillPercent(5)
            ReDim ScoreInfo(34)
        End Sub

	End Structure

	Public Const MAX_SKILLNUM As Short = 9	'最大スキル数
	''' <summary>
	''' HistoryInfo in basCommon is declared with upper bound 10, which gives slots 0 through 10.
	''' </summary>
	Public Const MAX_HISTORY As Short = 10	'試験履歴　最大記録数

	'5	ヘルプファイル
	Public Const TASK_LEARN As String = "タスク別学習.CHM"
	Public Const STANDARD_ANSWER As String = "標準解答.CHM"
	Public Const HOW_TO As String = "使い方.CHM"

    ''' <summary>
    ''' The values form version blocks. Where a version has a base member, such as OFFICE2007 at 50,
    ''' its eight courses follow at base+1 to base+8 in Excel, Word, Access, PowerPoint order, with
    ''' MASTER before USE, so WORD2007USE is 50+4=54. The 2000 courses have no base member and take
    ''' 1 to 8. In every block, MASTER values are odd and USE values even.
    ''' </summary>
    Public Enum OfficeCourceList As Short
        UNKNOWN = 0
        EXCEL2000MASTER = 1 'Excel2000一般
        EXCEL2000USE = 2   'Excel2000仕事
        WORD2000MASTER = 3  'Word2000一般
        WORD2000USE = 4    'Word2000仕事
        ACCESS2000MASTER = 5 'Access2000一般
        ACCESS2000USE = 6  'Access2000仕事
        PPT2000MASTER = 7    'PowerPoint2000一般
        PPT2000USE = 8      'PowerPoint2000仕事
        OFFICE97 = 12
        EXCEL97MASTER = 13  'Excel97一般
        EXCEL97USE = 14    'Excel97仕事
        WORD97MASTER = 15
        WORD97USE = 16
        ACCESS97MASTER = 17
        ACCESS97USE = 18
        PPT97MASTER = 19
        PPT97USE = 20
        OFFICE2002 = 24
        EXCEL2002MASTER = 25
        EXCEL2002USE = 26
        WORD2002MASTER = 27
        WORD2002USE = 28
        ACCESS2002MASTER = 29
        ACCESS2002USE = 30
        PPT2002MASTER = 31
        PPT2002USE = 32

        OFFICE2003 = 34

        EXCEL2003MASTER = 35
        EXCEL2003USE = 36
        WORD2003MASTER = 37
        WORD2003USE = 38
        ACCESS2003MASTER = 39
        ACCESS2003USE = 40
        PPT2003MASTER = 41
        PPT2003USE = 42

        OFFICE2007 = 50

        EXCEL2007MASTER = 51
        EXCEL2007USE = 52
        WORD2007MASTER = 53
        WORD2007USE = 54
        ACCESS2007MASTER = 55
        ACCESS2007USE = 56
        PPT2007MASTER = 57
        PPT2007USE = 58

        OFFICE2010 = 60

        EXCEL2010MASTER = 61
        EXCEL2010USE = 62
        WORD2010MASTER = 63
        WORD2010USE = 64
        ACCESS2010MASTER = 65
        ACCESS2010USE = 66
        PPT2010MASTER = 67
        PPT2010USE = 68

    End Enum
	
	''' <summary>
	''' The four 32-bit Integer fields, in Left, Top, Right, Bottom order, match the Win32 RECT
	''' layout. Changing their order or type would break passing this structure to Win32 functions.
	''' </summary>
	Public Structure RECT
		Dim Left As Integer
		Dim Top As Integer
		Dim Right As Integer
		Dim Bottom As Integer
    End Structure

    '合格コメント定数
	Public Const GOUKAKU_COMMENT As String = "合格おめでとうございます。"
	Public Const FUGOUKAKU_COMMENT As String = "不合格です。次回がんばってください。"
End Module
