' Drives one Microsoft Access instance through Office interop for a question-by-question practice
' and grading flow. CheckOfficeApp offers to end a running window of class ParentClassName,
' registers the documents folder as a trusted location with ResetAllOptions, and starts the
' instance with SetMyApplication. For each question, ActivateQuestion removes the previous
' question's copy, runs the MaeSyori setup steps, copies the new question file into the documents
' folder and opens it; AtoSyori runs the cleanup steps from the same ShikenInfo(BunruiNo,
' QuestionNo) entry. QuitApp or ForceQuit restore AutomationSecurity and quit, and
' RestoreAllOptions removes the registry key ResetAllOptions added. The routines share module
' fields such as MyApp, gHW, PreviousFileName, FullLocation and ApplState, so they depend on this
' call order.
Option Strict Off
Option Explicit On
Imports office = Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.VisualBasic.Compatibility.VB6

Module AccessControl
	
	''' <summary>
	''' The Access automation instance every routine here works on. SetMyApplication sets it, and
	''' QuitApp, ForceQuit and the failure paths of CheckOfficeApp set it back to Nothing.
	''' </summary>
	Public MyApp As Microsoft.Office.Interop.Access.Application
	
	''' <summary>
	''' AutomationSecurity as it was when the instance started. QuitApp and ForceQuit write it back
	''' before quitting, because ActivateQuestion forces macros off for each question.
	''' </summary>
	Private DefaultSecurityLevel As Integer
	''' <summary>
	''' Four course slots, the same count as AssignCource's 0 to 3 loop over CourceQuestionNum.
	''' </summary>
	Public Const CourceNum As Short = 4
	Public Const SkillNum As Short = 5
	''' <summary>
	''' The question count AssignCource gives to each of the four course slots.
	''' </summary>
	Public Const QuestionNum As Short = 34
	Public Const SetsumonMax As Short = 2
	
	''' <summary>
	''' Incremented once at the end of each ActivateQuestion call.
	''' </summary>
	Dim ExecTime As Integer = 0
    Public Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As Integer, ByVal bRevert As Short) As Short
    Public Declare Function DeleteMenu Lib "user32" (ByVal hMenu As Short, ByVal nPosition As Short, ByVal wFlags As Short) As Short
	
	'for AddKeyHook
    Private Const WS_MINIMIZEBOX As Integer = &H20000
    Private Const WS_MAXIMIZEBOX As Integer = &H10000
	
	''' <summary>
	''' Index values for GetWindowLong and SetWindowLong: -16 selects the window style and -4 the
	''' window procedure address that Unhook writes back.
	''' </summary>
	Private Const GWL_STYLE As Short = (-16)
	Private Const GWL_WNDPROC As Short = (-4)
    ''' <summary>
    ''' State bits that WindowsNormalize clears, and the visibility bit that WindowsVisible and
    ''' WindowsInVisible set and clear.
    ''' </summary>
    Private Const WS_MINIMIZE As Integer = &H20000000
    Private Const WS_MAXIMIZE As Integer = &H1000000
    Private Const WS_VISIBLE As Integer = &H10000000
	
	''' <summary>
	''' ANSI user32 imports that take 32-bit Integer handles. SetWindowLong returns the previous
	''' value, which callers here store in a local but do not inspect.
	''' </summary>
	Private Declare Function SetWindowLong Lib "user32"  Alias "SetWindowLongA"(ByVal hWnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
	Private Declare Function GetWindowLong Lib "user32"  Alias "GetWindowLongA"(ByVal hWnd As Integer, ByVal nIndex As Integer) As Integer
	Private Declare Function DefWindowProc Lib "user32"  Alias "DefWindowProcA"(ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	Private Declare Function CallWindowProc Lib "user32"  Alias "CallWindowProcA"(ByVal lpPrevWndFunc As Integer, ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	''' <summary>
	''' Two typed aliases of RtlMoveMemory let WindowProc copy a MINMAXINFO out of and back into the
	''' raw lParam pointer. Each copy moves Len(udtMMI) bytes: five points of two 4-byte integers,
	''' 40 bytes.
	''' </summary>
	Private Declare Sub CopyMemoryToMinMaxInfo Lib "KERNEL32"  Alias "RtlMoveMemory"(ByRef hpvDest As MINMAXINFO, ByVal hpvSource As Integer, ByVal cbCopy As Integer)
	Private Declare Sub CopyMemoryFromMinMaxInfo Lib "KERNEL32"  Alias "RtlMoveMemory"(ByVal hpvDest As Integer, ByRef hpvSource As MINMAXINFO, ByVal cbCopy As Integer)
	
	''' <summary>
	''' Insert-after handle for SetWindowPos in ActivateQuestion; it places the Access window at the
	''' top of the Z order.
	''' </summary>
	Private Const HWND_TOP As Integer = 0

    ''' <summary>
    ''' Window procedure address that Unhook restores and that WindowProc forwards every message
    ''' except WM_GETMINMAXINFO to.
    ''' </summary>
    Public lpPrevWndProc As Integer
    ''' <summary>
    ''' Top-level window handle of class ParentClassName. SetMyApplication and each window-style
    ''' routine refresh it with FindWindow before use.
    ''' </summary>
    Public gHW As Integer
    ''' <summary>
    ''' The one message WindowProc handles itself, to clamp the tracking size.
    ''' </summary>
    Const WM_GETMINMAXINFO As Short = &H24s

    Private Structure POINTAPI
        Dim X As Integer
        Dim Y As Integer
    End Structure

    ''' <summary>
    ''' Mirrors the Win32 MINMAXINFO layout field for field, so the byte copies in WindowProc line
    ''' up with the memory lParam points to. Reordering or retyping a field would shift every later
    ''' value.
    ''' </summary>
    Private Structure MINMAXINFO
        Dim ptReserved As POINTAPI
        Dim ptMaxSize As POINTAPI
        Dim ptMaxPosition As POINTAPI
        Dim ptMinTrackSize As POINTAPI
        Dim ptMaxTrackSize As POINTAPI
    End Structure

    Private savePDRegStr As String
	
	''' <summary>
	''' Holds five entries, matching SkillNum.
	''' </summary>
	Public SkillCountMin() As Short = {6, 9, 5, 8, 6}
	Private UserName As String
	Private UserInitials As String
	Private DefaultDocumentPath As String
	Private OpenAttachmentsInFullScreen As Boolean
	Private CommentsColor As Integer
	
	
	Private DeletedTextMark As Integer
	Private InsertedTextMark As Integer
	Private InsertedTextColor As Integer
	Private LaInsertedTextColor As Integer
	Private TrackMoves As Boolean
	Private TrackFormatting As Boolean
	
	Private ResearchDicEnglish As Boolean
	
	Private ShowHiddenText As Boolean
	Private DisplayComment As Boolean
	Private DisplayGrid As Boolean
	''' <summary>
	''' Written to the "New Unassociated Labels Error Checking" option by the RestoreLabelErrorCheck
	''' step in AtoSyori.
	''' </summary>
	Private LabelErrorCheck As Boolean
	
	''' <summary>
	''' Registry path of the trusted-location key ResetAllOptions created. It is left empty when no
	''' key was created or the documents folder was already trusted, so RestoreAllOptions deletes
	''' only a key this module added.
	''' </summary>
	Public FullLocation As String
	
	
	''' <summary>
	''' Fills the shared course, window-class and display-string globals; the three calls write
	''' separate globals. It must run before CheckOfficeApp and SetMyApplication, which find the
	''' window by ParentClassName.
	''' </summary>
	Public Sub AssignAppVariable()
		AssignCource()
		SetClassName()
		SetDispString()
	End Sub
	
	''' <summary>
	''' ParentClassName is the top-level class that every FindWindow(ParentClassName, ...) call in
	''' this module searches for.
	''' </summary>
	Public Sub SetClassName()
		ParentClassName = "OMain"
		ChildClassName = "EXCELC"
		SubFormTitle = "Microsoft Access"
	End Sub
	
	''' <summary>
	''' Returns True when the caller should stop and False when MyApp is ready. It returns True when
	''' the user declines to close a running window, when the version is not 14, or on any error.
	''' Example: if a window of the class is found and the user answers No, the function returns
	''' True before the registry is touched or Access is started.
	''' </summary>
	Public Function CheckOfficeApp() As Boolean
		Dim hWnd2 As Integer
		
        On Error GoTo ErrorHandler
        hWnd2 = FindWindow(ParentClassName, vbNullString)
		If hWnd2 <> 0 Then
			' Yes terminates the running process by class name, then pumps messages so the old
			' window can go away before a new instance is created.
			If MsgBox("Microsoft Accessが起動されています。" & vbCrLf & "Accessを終了してもよろしいですか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then 
				TerminateApplication(ParentClassName, vbNullString)
				System.Windows.Forms.Application.DoEvents()
			Else
				'キャンセル
				CheckOfficeApp = True
				Exit Function
			End If
		End If
		
		' Registers the documents folder as a trusted location before the new instance exists.
		ResetAllOptions()
		
		SetMyApplication()
		
		' Val reads only the leading number of Version, so "14.0" yields 14. Any other value
		' releases the instance and reports the failure.
		If Val(MyApp.Version) <> 14 Then
			MyApp = Nothing
			CheckOfficeApp = True
			MsgBox("Access2010でなければ採点できません。", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Exit Function
		End If
		CheckOfficeApp = False
		Exit Function
		
' Any interop or window failure above lands here. MyApp is released so that later calls, such as
' QuitApp, see Nothing.
ErrorHandler: 
		MyApp = Nothing
		MsgBox("申し訳ありませんが、動作環境をご確認の上、再度実行してください。" & vbCrLf & "エラー番号:" & Err.Number & " " & Err.Description & vbCrLf & "終了します。", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
		
		CheckOfficeApp = True
	End Function
	
	''' <summary>
	''' Creates a new Access instance, finds its window by class name and strips the minimize and
	''' maximize buttons. AutomationSecurity is read at this point, before ActivateQuestion forces
	''' macros off, so the value restored on quit is the instance's own starting setting.
	''' </summary>
	Public Sub SetMyApplication()
		
		MyApp = New Microsoft.Office.Interop.Access.Application
		
		gHW = FindWindow(ParentClassName, vbNullString)
		HideMinimizeAndMaximizeButtons()
		
		ApplState = 1 '起動中
		
		DefaultSecurityLevel = MyApp.AutomationSecurity
	End Sub
	
	''' <summary>
	''' Selects the course and gives each of the four course slots, indexes 0 to 3, QuestionNum (34)
	''' questions.
	''' </summary>
	Public Sub AssignCource()
		
		OfficeCource = OfficeCourceList.ACCESS2010MASTER 'a
		For i As Short = 0 To 3
			CourceQuestionNum(i) = QuestionNum
		Next 
	End Sub
	
	''' <summary>
	''' Only assigns fixed strings to shared globals; nothing is read from or written to the
	''' registry here.
	''' </summary>
	Public Sub SetDispString()
		ProductNameStr = "Access2010"
		BaseKeyName = "Software\LORVONEX\MOS\Access2010"
		'Download用レジストリ
		DF_RegKeyName = "Software\BrataTix\MCAS\Access2007"
		DF_RegKey = "SystemPrefix"
		DF_SartKeyword = "DF0077"
	End Sub
	
	''' <summary>
	''' Ends the current question. AtoSyori runs the cleanup steps and closes every open object and
	''' the database, and then the question copy in the documents folder is deleted.
	''' </summary>
	Public Sub CloseQuestion()
        On Error Resume Next
		
		' 1 is the same state SetMyApplication sets; ActivateQuestion later moves it to 2.
		ApplState = 1
		
		AtoSyori()
		
		' Attributes are reset to normal first, because Kill raises an error on a read-only file.
		If FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName) Then
			SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName, vbNormal)
			
			Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName)
			
			WaitSecond(1)
		End If
		
		' A file still present after the Kill and a one-second wait is handled by quitting Access
		' with acQuitSaveAll. The delete is then repeated and a fresh instance is started, so
		' MyApp stays usable.
		If FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName) Then
			MyApp.Quit(Microsoft.Office.Interop.Access.AcQuitOption.acQuitSaveAll)
			
			WaitSecond(1)
			
			SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName, vbNormal)
			Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName)
			
			SetMyApplication()
		End If
	End Sub
	
	''' <summary>
	''' Restores AutomationSecurity, quits saving all, releases MyApp, and then terminates any
	''' window of the Access class that is still present. It needs MyApp to be set: there is no
	''' Nothing check and no error handler, so an error reaches the caller.
	''' </summary>
	Public Sub ForceQuit()
		MyApp.AutomationSecurity = DefaultSecurityLevel
		MyApp.Quit(Microsoft.Office.Interop.Access.AcQuitOption.acQuitSaveAll)
		MyApp = Nothing
		
		Dim hWnd2 As Integer
		hWnd2 = FindWindow(ParentClassName, vbNullString)
		If hWnd2 <> 0 Then
			TerminateApplication(ParentClassName, vbNullString)
			System.Windows.Forms.Application.DoEvents()
		End If
		' 0 marks the application as ended, against 1 while starting and 2 once a question is
		' open.
		ApplState = 0 '終了
	End Sub
	
    ''' <summary>
    ''' Normal shutdown. It returns at once when there is no instance; otherwise it closes every
    ''' open object and the database, deletes the question copy, restores AutomationSecurity and
    ''' quits. On Error Resume Next lets each later step run even if an earlier one fails.
    ''' </summary>
    Public Sub QuitApp()

        On Error Resume Next
    
        If MyApp Is Nothing Then Exit Sub
    
        CloseAllDocuments()
                
        If FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName) Then
            Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName)
        End If
        MyApp.AutomationSecurity = DefaultSecurityLevel
    
        ' acQuitSaveNone discards unsaved changes, unlike ForceQuit and CloseQuestion, which quit
        ' with acQuitSaveAll.
        MyApp.Quit(Microsoft.Office.Interop.Access.AcQuitOption.acQuitSaveNone)
        MyApp = Nothing
    
        DeleteExtraFiles()

    End Sub
		
	''' <summary>
	''' Deletes the files in the documents folder that match a0?-*.*, that is "a0", one character, a
	''' dash and any name, such as a05-test.accdb. It then walks the ExtraFiles list, removing each
	''' entry that exists.
	''' </summary>
	Private Sub DeleteExtraFiles()
        On Error Resume Next
		
		Dim ExtraFiles() As String
		ReDim ExtraFiles(1)
		
		Dim afile As String
		
		If FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\a0?-*.*") Then
			SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\a0?-*.*", vbNormal)
			Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\a0?-*.*")
		End If
		
		ExtraFiles(0) = ""
		ExtraFiles(1) = ""
		
		For Each afile In ExtraFiles
			Dim FullName As String
			FullName = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & afile
			If FileExist(FullName) Then
				SetAttr(FullName, vbNormal)
				WaitSecond(1)
				RmDir(FullName)
			End If
		Next 
	End Sub
	
	Public Sub MyAppActivatePre()
        On Error Resume Next
		Exit Sub
		
		If Not MyApp Is Nothing Then
		End If
	End Sub
	
	Public Sub MyAppActivatePost()
        On Error Resume Next
	End Sub
	
	''' <summary>
	''' Opens the next question. It closes the previous database and deletes its copy, runs
	''' MaeSyori, copies the question file from SourceDir into the documents folder and opens it
	''' exclusively with macros forced off. The window stays hidden while it is sized over the work
	''' area, then it is shown, brought to the top and handed to the user.
	''' </summary>
	Public Sub ActivateQuestion()
        On Error Resume Next
		Dim hWnd2 As Integer
		
        ' The database is closed only when a previous file name is set and a project is connected.
        ' A Nothing name skips both this close and the deletion below.
        If PreviousFileName Is Nothing Then
        ElseIf Len(PreviousFileName) = 0 Or Not MyApp.CurrentProject.IsConnected() Then
        Else
            MyApp.CloseCurrentDatabase()
            WaitSecond(1)
        End If

        '前問題の処理
        If PreviousFileName Is Nothing Then
            'None
        ElseIf FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName) Then
            SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName, vbNormal)

            Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName)

            WaitSecond(1)

            If FileExist(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName) Then
                ' A second delete attempt runs only after Access has quit, and only for a file
                ' that the first Kill left in place.
                MyApp.Quit(Microsoft.Office.Interop.Access.AcQuitOption.acQuitSaveAll)

                WaitSecond(1)

                SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName, vbNormal)
                Kill(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & PreviousFileName)

                WaitSecond(1)
            End If
            Err.Clear()
        End If

        StartRect_Width = 800
        StartRect_Height = 600

        ' Starts a new instance when the current one is gone; SetMyApplication also removes the
        ' window buttons again and sets ApplState back to 1.
        If IsDBNull(MyApp.Name) Or MyApp Is Nothing Then
            SetMyApplication()
        End If

        MyAppActivatePre()

        MaeSyori()

        ' The question entry decides the file. "NEW" and an empty name copy nothing, and any other
        ' name is copied only if it exists under SourceDir. PreviousFileName is set now, so the
        ' next ActivateQuestion or CloseQuestion deletes this copy.
        QuestionFileName = ShikenInfo(BunruiNo, QuestionNo).QuestionFile
        PreviousFileName = QuestionFileName
        If QuestionFileName = "NEW" Then
            '新規の場合
            'None
        ElseIf QuestionFileName <> "" Then
            ' SourceDir is joined to the name with no separator, so it must end with a backslash.
            If FileExist(SourceDir & QuestionFileName) Then
                FileCopy(SourceDir & QuestionFileName, GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & QuestionFileName)
                SetAttr(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & QuestionFileName, vbNormal)
            End If
        End If

        ' During the open, UserControl is False and AutomationSecurity is ForceDisable, so macros
        ' in the question database are disabled when it loads programmatically. UserControl goes
        ' back to True at the end of this routine.
        MyApp.UserControl = False
        MyApp.AutomationSecurity = Microsoft.Office.Core.MsoAutomationSecurity.msoAutomationSecurityForceDisable

        ' The second argument True opens the database exclusively, with an empty password. An open
        ' error is cleared, so the window setup below still runs.
        MyApp.OpenCurrentDatabase(GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & QuestionFileName, True, "")
        If Err.Number <> 0 Then
            Err.Clear()
        End If

        ' Access のウィンドウを非表示にする
        MyApp.Application.Visible = False
        hWnd2 = FindWindow(ParentClassName, vbNullString)
        ' Each WorkRect value is multiplied by 20 before TwipsToPixelsX/Y, so one WorkRect unit
        ' counts as 20 twips. Example: Left 10 and Right 810 give x = TwipsToPixelsX(200) and
        ' width = TwipsToPixelsX(16000). The height is reduced by frmQuestion.Height.
        If hWnd2 <> 0 Then
            ' Accessのウィンドウ位置を設定
            SetWindowPos(hWnd2, HWND_TOP, TwipsToPixelsX(20 * WorkRect.Left), TwipsToPixelsY(20 * WorkRect.Top), TwipsToPixelsX(20 * (WorkRect.Right - WorkRect.Left)), TwipsToPixelsY(20 * (WorkRect.Bottom - WorkRect.Top)) - frmQuestion.Height, 0)
        End If

        HideMinimizeAndMaximizeButtons()

        ' Access のウィンドウを表示する
        MyApp.Application.Visible = True
        If hWnd2 <> 0 Then
            BringWindowToTop(hWnd2)
        End If

        ApplState = 2 '起動後

        ExecTime = ExecTime + 1

        MyApp.UserControl = True
    End Sub
	
	''' <summary>
	''' Runs the before-question setup steps held in QuestionInfo(0) to QuestionInfo(3) of the
	''' current question, then clears the clipboard through EveUserOperation. When every slot has
	''' BeforeQuestion 0, it returns early and leaves the clipboard as it is. Under On Error Resume
	''' Next a failing step, such as MkDir on an existing folder, is passed over and the rest still
	''' run.
	''' </summary>
	Public Sub MaeSyori()
        On Error Resume Next
    
        Dim i As Short
        Dim BeforeFlag As Boolean

        Dim NewFolderName As String
        Dim NewFolder2Name As String

        MyAppActivatePre()

        ' A BeforeQuestion value of 0 means the slot has no step.
        BeforeFlag = False
        For i = 0 To 3
            If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforeQuestion <> 0 Then
                BeforeFlag = True
                Exit For
            End If
        Next

        If BeforeFlag = False Then
            Exit Sub
        End If

        For i = 0 To 3
            Select Case ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforeQuestion
                Case BeforeQuestion.CopyFile
                    ' For CopyFile, Copy2File, Copy3File and MakeDirCopyFile the Para values are
                    ' full source and target paths. For CopySourceFilesToMyPictDir and
                    ' CopySourceFilesToMyDocDir they are bare file names under SourceDir.
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                Case BeforeQuestion.Copy2File '二つのファイル名を複写
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4)
                Case BeforeQuestion.Copy3File '三つのファイル名を複写
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4)
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6)
                Case BeforeQuestion.CopySourceFilesToMyPictDir 'フォルダを作成し、その中に、一つのファイル名を複写
                    ' BeforePara1 names a subfolder under the Pictures folder, and no folder is
                    ' made when it is empty. Para2 is copied unconditionally; Para3 to Para6 are
                    ' copied only when non-empty. Example: Para1 "Trip" and Para2 "a.jpg" copy
                    ' SourceDir & "a.jpg" into Trip\a.jpg under Pictures.
                    NewFolderName = GetFolderPath(Environment.SpecialFolder.MyPictures) & "\" & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1 & "\"
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1 = "" Then
                        MkDir(NewFolderName)
                    End If
                    FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2, NewFolderName & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3, NewFolderName & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4, NewFolderName & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5, NewFolderName & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6, NewFolderName & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6)
                    End If
                Case BeforeQuestion.CopySourceFilesToMyDocDir 'フォルダを作成し、その中に、三つのファイル名を複写
                    ' This is the same as CopySourceFilesToMyPictDir, but under the practice
                    ' documents folder.
                    NewFolder2Name = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1 & "\"
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1 = "" Then
                        MkDir(NewFolder2Name)
                    End If
                    FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2, NewFolder2Name & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3, NewFolder2Name & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4, NewFolder2Name & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara4)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5, NewFolder2Name & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara5)
                    End If
                    If Not ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6 = "" Then
                        FileCopy(SourceDir & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6, NewFolder2Name & ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara6)
                    End If
                ' Para1 is created first, so Para2 can name a folder inside it; Para2 is created
                ' only when non-empty.
                Case BeforeQuestion.MakeDir 'フォルダを作成 一つ下を削除
                    MkDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1)
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2.Length > 0 Then MkDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2)
                ' The target folder is made before the copy, so Para3 can point inside Para1.
                Case BeforeQuestion.MakeDirCopyFile
                    MkDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1)
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara2, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara3)
                Case BeforeQuestion.PausePrinter
                Case BeforeQuestion.OpenAttachmentsInFullScreen
                Case BeforeQuestion.UserControlOff
                    MyApp.UserControl = False
                Case BeforeQuestion.SetWarnings
                    ' BeforePara1 is compared with 0 under Option Strict Off: "0" turns Access
                    ' warnings off, and any other value turns them on.
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).BeforePara1 = 0 Then
                        MyApp.DoCmd.SetWarnings(False)
                    Else
                        MyApp.DoCmd.SetWarnings(True)
                    End If
            End Select
        Next 

        ' Reached only when at least one slot listed a step.
        EveUserOperation()
    End Sub
	
	''' <summary>
	''' Makes the documents folder an Access 14.0 trusted location for the current user by walking
	''' the keys Location0 to Location7. The first key that cannot be opened is created, given the
	''' documents path if it has no Path value, and kept in FullLocation. A key whose Path already
	''' equals the folder, ignoring case, ends the search with FullLocation empty.
	''' </summary>
	Public Sub ResetAllOptions()
        On Error Resume Next
		
		Dim Result As Integer
		Dim RegType As Integer
		Dim regnum As Integer
		Dim cbData As Integer
		
		Dim lpSecurityAttributes As SECURITY_ATTRIBUTES
		Dim dwdisposition As Integer
		
		Dim locationval As Object
		Dim ValueName As String
		Dim ValueData As String
		Dim Location As String
		Dim locationspe As String
		Dim strBaseKey As String
		Dim locations(7) As String
		
		locationval = ""
		ValueData = ""
		ValueName = ""
		
		locations(0) = "Location0"
		locations(1) = "Location1"
		locations(2) = "Location2"
		locations(3) = "Location3"
		locations(4) = "Location4"
		locations(5) = "Location5"
		locations(6) = "Location6"
		locations(7) = "Location7"
		
		strBaseKey = "Software\Microsoft\Office\14.0\Access\Security\Trusted Locations"
		For Each Location In locations
			FullLocation = strBaseKey & "\" & Location
			Result = RegOpenKeyEx(HKEY_CURRENT_USER, FullLocation, 0, &H3F, regnum)
			
			locationspe = "   "
			ValueName = "Path"
			ValueData = GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
			
			' A zero handle after the open is taken as a free slot.
			If regnum = 0 Then
                Result = RegCreateKeyEx(HKEY_CURRENT_USER, FullLocation, 0, vbNullChar, REG_OPTION_NON_VOLATILE, &H3F, lpSecurityAttributes, regnum, dwdisposition)
                If Result = ERROR_SUCCESS Then
                    ' The first query only asks for the size of Path. A cbData of 0 or 1 means
                    ' there is no usable value, so the documents path is written with its
                    ' terminating null counted; for example, a 30-character path is written with
                    ' length 31.
                    Result = RegQueryValueExLong(regnum, ValueName, 0, REG_SZ, 0, cbData)
                    If cbData <= 1 Then
                        Result = RegSetValueExString(regnum, ValueName, REG_NONE, REG_SZ, ValueData, Len(ValueData & vbNullChar))
                    Else
                        ' Otherwise the existing value is read into a buffer of cbData null
                        ' characters and cut at the first null.
                        ValueData = New String(vbNullChar, cbData)
                        Result = RegQueryValueExString(regnum, ValueName, 0, REG_SZ, ValueData, cbData)
                        ValueData = Left(ValueData, InStr(ValueData, vbNullChar) - 1)
                    End If
                End If
				RegCloseKey(regnum)
				' Leaving the loop here keeps FullLocation pointing at the created key, which
				' RestoreAllOptions later deletes.
				Exit For
			Else
				RegCloseKey(regnum)

                ' For a key that already exists, its Path is compared with the folder, ignoring
                ' case. A match means the folder is already trusted, so nothing is recorded for
                ' removal.
                If 0 = RegOpenQueryValue(HKEY_CURRENT_USER, FullLocation, ValueName, locationval) Then
                    If locationval.ToLower = ValueData.ToLower Then
                        FullLocation = ""
                        Exit For
                    End If
                End If
			End If
			' An existing key that does not match leaves FullLocation empty and moves on to the
			' next slot. If all eight keys exist and none match, nothing is added.
			FullLocation = ""
		Next 
	End Sub
	
	''' <summary>
	''' Deletes the trusted-location key only if ResetAllOptions created one. FullLocation is
	''' cleared only when the delete succeeds, so a failed delete can be tried again by a later
	''' call.
	''' </summary>
	Public Sub RestoreAllOptions()
        On Error Resume Next
		Dim regnum As Integer
		
		If FullLocation <> "" Then
			regnum = RegDeleteKey(HKEY_CURRENT_USER, FullLocation)
			If regnum = ERROR_SUCCESS Then
				FullLocation = ""
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Empties the system clipboard; any error from the clipboard is ignored.
	''' </summary>
	Public Sub EveUserOperation()
        On Error Resume Next
		My.Computer.Clipboard.Clear()
	End Sub

    ''' <summary>
    ''' Calls CloseModalDialogs with errors ignored.
    ''' </summary>
    Public Sub EveCheckQuestion()
        On Error Resume Next
        CloseModalDialogs()
    End Sub

    ''' <summary>
    ''' Cleanup after a question, by the AfterQuestion steps. CloseGroupingPaneForReport to
    ''' ClosePropertyWindowForReport close panes of the object named in AfterPara1 and run before
    ''' CloseAllDocuments, while the database is still open. The rest run only when AfterFlag is
    ''' set, after all documents are closed.
    ''' </summary>
    Public Sub AtoSyori()

        On Error Resume Next
        Dim AfterFlag As Boolean
        Dim hWnd2, ws As Integer
        ' A 516-character buffer that GetWindowText fills with the title of the browser window
        ' found in the CloseBrowser step.
        Dim MyBuf As New FixedLengthString(512 + 4)
    
        Dim ClassName As String
    
        MyAppActivatePre()
    
        MyApp.UserControl = False
        CloseModalDialogs()
    
        Dim i As Short
    
        AfterFlag = False
        For i = 0 To 3
            If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterQuestion <> 0 Then
                AfterFlag = True
                Exit For
            End If
        Next 
    
        ' In this first pass only the pane-closing steps and ClosePropertyWindowForTable act.
        ' Every other step value waits until after CloseAllDocuments.
        For i = 0 To 3
            Select Case ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterQuestion
                Case AfterQuestion.CloseGroupingPaneForForm
                    CloseGroupingPaneForForm(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.CloseGroupingPaneForReport
                    CloseGroupingPaneForReport(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.ClosePropertyWindowForForm
                    ClosePropertyWindowForForm(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.ClosePropertyWindowForReport
                    ClosePropertyWindowForReport(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.ClosePropertyWindowForTable
                    ClosePropertyWindowForTable(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
            End Select
        Next 
    
        ' Closes forms, reports, datasheets and the database, so the file steps below can delete
        ' or move files that Access had open.
        CloseAllDocuments()
    
        If AfterFlag = False Then
            Exit Sub
        End If
    
        For i = 0 To 3
            Select Case ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterQuestion
                Case AfterQuestion.CopyFile
                    FileCopy(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1, ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2)
                Case AfterQuestion.DelFile
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.Del2File
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2)
                Case AfterQuestion.Del3File
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2)
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara3)
                ' Para1 must be a folder: its files are deleted and, after a one-second wait, the
                ' folder is removed. Para2 and Para3 get the same treatment, and Para4 to Para6
                ' are deleted as single files, each only when its value is longer than 5
                ' characters. Example: Para2 "C:\ab" has 5 characters and is skipped.
                Case AfterQuestion.DelAllFilesRmDirDel
                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1 & "\*.*")
                    WaitSecond(1)
                    RmDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2 & "\*.*")
                        WaitSecond(1)
                        RmDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2)
                    End If
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara3.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara3 & "\*.*")
                        WaitSecond(1)
                        RmDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara3)
                    End If
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara4.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara4)
                    End If
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara5.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara5)
                    End If
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara6.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara6)
                    End If
                Case AfterQuestion.CloseFile
                    CloseAllDocuments()
                ' Waits two seconds after closing, then deletes Para1, and Para2 too when it is
                ' longer than 5 characters.
                Case AfterQuestion.CloseDelFile
                    CloseAllDocuments()
                    WaitSecond(2)

                    Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2.Length > 5 Then
                        Kill(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2)
                    End If
                ' Checks only the window FindWindow returns for class IEFrame, and posts WM_CLOSE
                ' when its title contains AfterPara1, ignoring case. ChangeDefaultBrowser(1) runs
                ' whether or not such a window was found.
                Case AfterQuestion.CloseBrowser
                    ClassName = "IEFrame"
                    hWnd2 = FindWindow(ClassName, vbNullString)
                    If hWnd2 <> 0 Then
                        ws = GetWindowText(hWnd2, MyBuf.Value, Len(MyBuf.Value))
                        Dim title As String = Left(MyBuf.Value, InStr(MyBuf.Value, vbNullChar) - 1)
                        If InStr(LCase(title), LCase(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)) > 0 Then
                            Call PostMessage(hWnd2, WM_CLOSE, 0, 0)
                        End If
                    End If

                    ChangeDefaultBrowser(1)
                Case AfterQuestion.CloseClipBoard
                    MyApp.CommandBars.Item("Office Clipboard").Visible = False
                Case AfterQuestion.RemoveDir
                    RmDir(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1)
                Case AfterQuestion.ResumePrinter
                    'None
                Case AfterQuestion.CloseResearch
                    MyApp.CommandBars("Research").Visible = False
                Case AfterQuestion.CloseCommandBars
                    MyApp.CommandBars(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1).Visible = False
                    ' Para2 names a second bar that is hidden only when its value is longer than 3
                    ' characters.
                    If ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2.Length > 3 Then
                        MyApp.CommandBars(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara2).Visible = False
                    End If
                ' QuitApp closes everything, deletes the question copy and quits; SetMyApplication
                ' then starts a fresh instance and leaves ApplState at 1.
                Case AfterQuestion.RestartApp
                    QuitApp()
                    SetMyApplication()
                ' GetObject with no path attaches to a running instance. When none is running it
                ' raises an error that Resume Next passes over, so Outlook stays Nothing and
                ' nothing is quit.
                Case AfterQuestion.CloseOutlook
                    Dim Outlook As Object
                    Outlook = GetObject(, "Outlook.Application")
                    If Outlook Is Nothing Then
                    Else
                        Outlook.Application.Quit()
                    End If
                Case AfterQuestion.RestoreGrid
                Case AfterQuestion.RestoreUserNameInitials
                Case AfterQuestion.RestoreOpenAttachmentsInFullScreen
                Case AfterQuestion.HideEditMark
                Case AfterQuestion.CloseSignaturesPane

                Case AfterQuestion.RestoreLabelErrorCheck
                    MyApp.SetOption("New Unassociated Labels Error Checking", LabelErrorCheck)
                ' AfterPara1 is used as a window class name, and DoEvents lets pending messages
                ' run after the termination.
                Case AfterQuestion.TerminateWindow
                    TerminateApplication(ShikenInfo(BunruiNo, QuestionNo).QuestionInfo(i).AfterPara1, vbNullString)
                    System.Windows.Forms.Application.DoEvents()
            End Select
        Next 
    End Sub
	
	''' <summary>
	''' Hides the property, field and design toolbars, then closes every open form, every open
	''' report, up to two active datasheets and the current object, all without saving. It then
	''' closes the project connection and the database. Forms and reports are closed at index 0 on
	''' each pass because every close shrinks the collection: with three forms open, the loop runs
	''' three times and each pass closes whatever is then Forms(0).
	''' </summary>
	Private Sub CloseAllDocuments()
		
		Dim cntFrms, cntRpts, cntQrys, cnt As Integer
        On Error Resume Next
		CloseCommandBar("プロパティ シート")
		CloseCommandBar("フィールド リスト")
		CloseCommandBar("フィールド テンプレート")
		CloseCommandBar("Formatting (Form/Report)")
		CloseCommandBar("Form View")
		CloseCommandBar("Form Design")
		CloseCommandBar("Report Design")
		CloseCommandBar("Relationship")
		
		cntFrms = MyApp.Forms.Count
		For cnt = 0 To cntFrms - 1
			MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, MyApp.Forms(0).Name, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
		Next 
		
		cntRpts = MyApp.Reports.Count
		For cnt = 0 To cntRpts - 1
			MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, MyApp.Reports(0).Name, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
		Next 
		
		' Closes at most two datasheets, and stops early when none is active.
		For cnt = 0 To 1
            If MyApp.Screen.ActiveDatasheet Is Nothing Then
                Exit For
            Else
                MyApp.DoCmd.Close(MyApp.CurrentObjectType, MyApp.Screen.ActiveDatasheet.Name, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            End If
		Next 
		
		If MyApp.CurrentObjectName <> "" Then
			MyApp.DoCmd.Close(MyApp.CurrentObjectType, MyApp.CurrentObjectName, Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
		End If
		
		' The connection and database are closed only while the project is connected, so with no
		' database open this step does nothing.
		If MyApp.CurrentProject.IsConnected Then
			MyApp.CurrentProject.CloseConnection()
			MyApp.CloseCurrentDatabase()
		End If
	End Sub
	
	''' <summary>
	''' Returns True unconditionally.
	''' </summary>
	Public Function CheckModalDialog() As Boolean
		
		Return True
		
	End Function
	
	Public Sub CloseCommandBarKeisen()
		CloseCommandBar("Tables and Borders")
	End Sub
	
	''' <summary>
	''' Hides a command bar by name, and only if it is visible. Errors from a name Access does not
	''' know are passed over by Resume Next.
	''' </summary>
	Public Sub CloseCommandBar(ByRef title As String)
        On Error Resume Next
		If Not MyApp.CommandBars(title) Is Nothing Then
            If MyApp.CommandBars(title).Visible = True Then
                MyApp.CommandBars(title).Visible = False
            End If
		End If
	End Sub
	
	''' <summary>
	''' Closes the object CurrentDb() returns, then waits one second; errors are ignored.
	''' </summary>
	Public Sub CloseCurrentDb()
        On Error Resume Next
		
		MyApp.CurrentDb().Close()
		WaitSecond(1)
	End Sub
	
	''' <summary>
	''' Hides the same three panes that CloseAllDocuments hides first.
	''' </summary>
	Public Sub ClosePropertyWindows()
        On Error Resume Next
		CloseCommandBar("プロパティ シート")
		CloseCommandBar("フィールド リスト")
		CloseCommandBar("フィールド テンプレート")
	End Sub
	
	
	''' <summary>
	''' Opens the table in Design view if needed and hides the property and field panes. It then
	''' closes the table, saving it.
	''' </summary>
	Public Sub ClosePropertyWindowForTable(ByVal CurrentTable As String)
        On Error Resume Next
        ' Leaves before opening anything when AllTables does not give back the requested name.
        If MyApp.CurrentData.AllTables.Item(CurrentTable).Name <> CurrentTable Then
            Exit Sub
        End If
        If MyApp.CurrentData.AllTables.Item(CurrentTable).IsLoaded = False Then
            MyApp.DoCmd.OpenTable(CurrentTable, Microsoft.Office.Interop.Access.AcView.acViewDesign, Microsoft.Office.Interop.Access.AcOpenDataMode.acEdit)
        ElseIf MyApp.CurrentData.AllTables.Item(CurrentTable).CurrentView <> Microsoft.Office.Interop.Access.AcCurrentView.acCurViewDesign Then
            ' A table open in another view is closed and reopened in Design view.
            MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acDefault, CurrentTable, Microsoft.Office.Interop.Access.AcCloseSave.acSavePrompt)
            MyApp.DoCmd.OpenTable(CurrentTable, Microsoft.Office.Interop.Access.AcView.acViewDesign, Microsoft.Office.Interop.Access.AcOpenDataMode.acEdit)
        End If
        ClosePropertyWindows()
        ' Closing with acSaveYes saves pending design changes without a prompt.
        MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acDefault, CurrentTable, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
    End Sub
	
	''' <summary>
	''' Brings the report into Layout view, reopening it when it is closed, hidden or shown in
	''' another view. It then hides the property panes and closes the report, saving it.
	''' </summary>
	Public Sub ClosePropertyWindowForReport(ByVal CurrentReport As String)
        On Error Resume Next

        If MyApp.CurrentProject.AllReports.Item(CurrentReport).Name <> CurrentReport Then
            Exit Sub
        End If
        If MyApp.CurrentProject.AllReports.Item(CurrentReport).IsLoaded = False Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewLayout)
        ElseIf MyApp.Reports.Item(CurrentReport).Visible = False Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewLayout)
        ElseIf MyApp.Reports.Item(CurrentReport).CurrentView <> Microsoft.Office.Interop.Access.AcView.acViewLayout Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewLayout)
        End If
        ClosePropertyWindows()
        MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, CurrentReport, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
    End Sub
	
	''' <summary>
	''' Brings the form into Design view, with data mode from the form's own property settings,
	''' reopening it when it is closed, hidden or shown in another view. It then hides the property
	''' panes and closes the form, saving it.
	''' </summary>
	Public Sub ClosePropertyWindowForForm(ByVal CurrentForm As String)
        On Error Resume Next
        If MyApp.CurrentProject.AllForms.Item(CurrentForm).Name <> CurrentForm Then
            Exit Sub
        End If
        If MyApp.CurrentProject.AllForms.Item(CurrentForm).IsLoaded = False Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)
        ElseIf MyApp.Forms.Item(CurrentForm).Visible = False Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)

        ElseIf MyApp.Forms.Item(CurrentForm).CurrentView <> Microsoft.Office.Interop.Access.AcFormView.acDesign Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)
        End If
        ClosePropertyWindows()
        MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, CurrentForm, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
    End Sub
	
    ''' <summary>
    ''' Opens the form in Design view the same way as ClosePropertyWindowForForm. When a grouping
    ''' pane host window is found under the first OMain window, it executes control 15 of the Report
    ''' Design command bar if that control's caption contains グループ. The form is then closed with
    ''' saving.
    ''' </summary>
    Public Sub CloseGroupingPaneForForm(ByVal CurrentForm As String)
        On Error Resume Next

        If MyApp.CurrentProject.AllForms.Item(CurrentForm).Name <> CurrentForm Then
            Exit Sub
        End If
        If MyApp.CurrentProject.AllForms.Item(CurrentForm).IsLoaded = False Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)
        ElseIf MyApp.Forms.Item(CurrentForm).Visible = False Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)

        ElseIf MyApp.Forms.Item(CurrentForm).CurrentView <> Microsoft.Office.Interop.Access.AcFormView.acDesign Then
            MyApp.DoCmd.OpenForm(CurrentForm, Microsoft.Office.Interop.Access.AcFormView.acDesign,,, Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings)
        End If
        On Error Resume Next
        Dim cmbHwnd As Integer
        Dim hwnd2 As Integer
        hwnd2 = FindWindow("OMain", vbNullString)
        ' FindWindowEx matches both the class NetUINativeHWNDHost and the title OGroupingPaneHost,
        ' so a positive handle means that host window exists.
        cmbHwnd = FindWindowEx(hwnd2, 0, "NetUINativeHWNDHost", "OGroupingPaneHost")
        If cmbHwnd > 0 Then
            If MyApp.CommandBars("Report Design").Controls(15).Caption.IndexOf("グループ") >= 0 Then
                MyApp.CommandBars("Report Design").Controls(15).Execute()
            End If
        End If
        MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, CurrentForm, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
    End Sub

	
	''' <summary>
	''' Same steps as CloseGroupingPaneForForm, but the report is opened in Design view and closed
	''' as a report.
	''' </summary>
	Public Sub CloseGroupingPaneForReport(ByVal CurrentReport As String)
        On Error Resume Next
        If MyApp.CurrentProject.AllReports.Item(CurrentReport).Name <> CurrentReport Then
            Exit Sub
        End If
        If MyApp.CurrentProject.AllReports.Item(CurrentReport).IsLoaded = False Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewDesign)
        ElseIf MyApp.Reports.Item(CurrentReport).Visible = False Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewDesign)
        ElseIf MyApp.Reports.Item(CurrentReport).CurrentView <> Microsoft.Office.Interop.Access.AcView.acViewDesign Then
            MyApp.DoCmd.OpenReport(CurrentReport, Microsoft.Office.Interop.Access.AcView.acViewDesign)
        End If
        On Error Resume Next
        Dim cmbHwnd As Integer
        Dim hwnd2 As Integer
        hwnd2 = FindWindow("OMain", vbNullString)
        cmbHwnd = FindWindowEx(hwnd2, 0, "NetUINativeHWNDHost", "OGroupingPaneHost")
        If cmbHwnd > 0 Then
            If MyApp.CommandBars("Report Design").Controls(15).Caption.IndexOf("グループ") >= 0 Then
                MyApp.CommandBars("Report Design").Controls(15).Execute()
            End If
        End If
        MyApp.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, CurrentReport, Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
    End Sub
	
	''' <summary>
	''' Terminates the window of class MSGRMAIN when one exists, then pumps messages.
	''' </summary>
	Public Sub ForceQuitAppGraph()
        On Error Resume Next
		Dim hWnd2 As Integer
		hWnd2 = FindWindow("MSGRMAIN", vbNullString)
		If hWnd2 <> 0 Then
			TerminateApplication("MSGRMAIN", vbNullString)
			System.Windows.Forms.Application.DoEvents()
		End If
	End Sub
	
	Public Sub basAnswerBeforeQuestion()
	End Sub
	
	Public Function CheckOLEServerDummy() As Boolean
	End Function
	
	Public Sub Disable_Control()
		
		Dim ControlNO As Short
		
		For ControlNO = 1 To 9
		Next 
	End Sub
	
	Public Sub RestoreSystemMenu()
		'今回は何もしない
	End Sub
	
	''' <summary>
	''' Clears the maximize and minimize state bits from the style of the ParentClassName window.
	''' Example: a style of &amp;H11000000, visible and maximized, becomes &amp;H10000000.
	''' </summary>
	Public Sub WindowsNormalize()
		Dim lWinStyle As Integer
        Dim ws As Integer
		gHW = FindWindow(ParentClassName, vbNullString)
		ws = GetWindowLong(gHW, GWL_STYLE)
		ws = (ws And Not WS_MAXIMIZE) And Not WS_MINIMIZE
		lWinStyle = SetWindowLong(gHW, GWL_STYLE, ws)
	End Sub
	
	''' <summary>
	''' Sets WS_VISIBLE directly in the style of the window found by class name.
	''' </summary>
	Public Sub WindowsVisible()
        Dim ws As Integer
        Dim lRet As Integer
        gHW = FindWindow(ParentClassName, vbNullString)
        ws = GetWindowLong(gHW, GWL_STYLE)
        ws = ws Or WS_VISIBLE
        lRet = SetWindowLong(gHW, GWL_STYLE, ws)
	End Sub
	
	''' <summary>
	''' Clears WS_VISIBLE directly in the style of the window found by class name.
	''' </summary>
	Public Sub WindowsInVisible()
        Dim ws As Integer
        Dim lRet As Integer
        gHW = FindWindow(ParentClassName, vbNullString)
        ws = GetWindowLong(gHW, GWL_STYLE)
        ws = ws And Not WS_VISIBLE
        lRet = SetWindowLong(gHW, GWL_STYLE, ws)
	End Sub
	
	Public Sub WindowsMinimize()
	End Sub
	
	Public Sub MyAppWindowsMinimize()
		
	End Sub
	
	''' <summary>
	''' Removes both box bits from the style of the window found by class name. Example: a style of
	''' &amp;HCF0000 loses &amp;H20000 and &amp;H10000 and becomes &amp;HCC0000.
	''' </summary>
	Public Sub HideMinimizeAndMaximizeButtons()
		
        Dim ws As Integer
        Dim lRet As Integer
		gHW = FindWindow(ParentClassName, vbNullString)
		
		'ウィンドウスタイル取得
		ws = GetWindowLong(gHW, GWL_STYLE)
		'ボタン非表示スタイル
		ws = ws And (Not WS_MINIMIZEBOX)
		ws = ws And (Not WS_MAXIMIZEBOX)
		
		'新しいウィンドウスタイルを設定
		lRet = SetWindowLong(gHW, GWL_STYLE, ws)
		
	End Sub
	
	Public Sub RestoreMinimizeAndMaximizeButtons()
		
	End Sub
	
	Public Sub Hook()
	End Sub
	
	''' <summary>
	''' Writes lpPrevWndProc back as the window procedure of gHW. It undoes a subclass only if
	''' lpPrevWndProc holds the address that a SetWindowLong(GWL_WNDPROC) call returned.
	''' </summary>
	Public Sub Unhook()
		'ウィンドウプロシージャを元に戻す
		Dim lRet As Integer
		
		lRet = SetWindowLong(gHW, GWL_WNDPROC, lpPrevWndProc)
	End Sub
	
	''' <summary>
	''' For WM_GETMINMAXINFO, copies the structure out of lParam and limits drag resizing to between
	''' 200 x 200 and 500 x 500. It then copies the structure back and passes the message to
	''' DefWindowProc. Every other message goes to the procedure saved in lpPrevWndProc, and its
	''' result is returned unchanged.
	''' </summary>
	Public Function WindowProc(ByVal hw As Integer, ByVal uMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
		Dim udtMMI As MINMAXINFO
		Dim lRet As Integer
		
		If uMsg = WM_GETMINMAXINFO Then
			CopyMemoryToMinMaxInfo(udtMMI, lParam, Len(udtMMI))
			udtMMI.ptMinTrackSize.X = 200 'フォームの最小値 幅
			udtMMI.ptMinTrackSize.Y = 200 '       〃       高さ
			udtMMI.ptMaxTrackSize.X = 500 'フォームの最大値 幅
			udtMMI.ptMaxTrackSize.Y = 500 '       〃       高さ
			CopyMemoryFromMinMaxInfo(lParam, udtMMI, Len(udtMMI))
			lRet = DefWindowProc(hw, uMsg, wParam, lParam)
		Else
			lRet = CallWindowProc(lpPrevWndProc, hw, uMsg, wParam, lParam)
		End If
		WindowProc = lRet
	End Function
	
	Public Sub OutputCommandBars()
		Dim I As Integer
		Exit Sub
        On Error Resume Next
        For I = 1 To MyApp.CommandBars.Count
            If MyApp.CommandBars(I).Visible = True Then
            End If
        Next
    End Sub
End Module
