Friend Class frmQuestion
    Inherits System.Windows.Forms.Form

    ''' <summary>The tasks (QuestionNo) walked in this run, and the place in that list.</summary>
    Public Tasks As List(Of Short)
    Private Position As Integer
    Private RemainTime As TimeSpan

    ''' <summary>Where a graded task is recorded: the result shown for a retry, else the exam's own.</summary>
    Private Function ScoreIndex() As Short
        If HintMode = HintModeList.RETRY Then Return frmTotalScore.HistoryIndex
        Return 0
    End Function

    ''' <summary>Opens the first of the given tasks of set BunruiNo in Access, in mode HintMode.</summary>
    Public Sub StartTasks(ByVal TaskList As List(Of Short))
        Tasks = TaskList
        Position = 0
        ' A new run: tasks never reached stay not correct.
        If HintMode <> HintModeList.RETRY Then HistoryInfo(0).Initialize()
        ExamStartTime = Now
        RemainTime = TimeSpan.Parse(REMAIN_TIME)
        lblTime.Visible = HintMode <> HintModeList.HINT
        Me.Location = New Point(0, Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height)
        Me.Show()
        ShowTask()
        Timer1.Enabled = HintMode <> HintModeList.HINT
    End Sub

    ''' <summary>Shows task Tasks(Position) and opens it in Access.</summary>
    Private Sub ShowTask()
        Dim i As Short
        Dim Text As String
        QuestionNo = Tasks(Position)
        lblNumber.Text = "問題 " & (Position + 1) & " / " & Tasks.Count
        With ShikenInfo(BunruiNo, QuestionNo)
            Text = .Question
            For i = 0 To .SetsumonCount - 1
                Text = Text & vbCrLf & .QuestionInfo(i).Question
            Next
        End With
        txtQuestion.Font = New Font(txtQuestion.Font.FontFamily, QuestionFontSize)
        txtQuestion.Text = Text
        ShowTime()
        ActivateQuestion()
    End Sub

    Private Sub ShowTime()
        lblTime.Text = "残り時間 " & RemainTime.ToString("hh\:mm\:ss")
    End Sub

    ''' <summary>Grades the open task with the set's checker and records the result (not in HINT mode).</summary>
    Private Sub CheckTask()
        If HintMode = HintModeList.HINT Then Exit Sub
        EveCheckQuestion()
        Q1 = False
        Select Case BunruiNo
            Case 0
                CheckQ1(QuestionNo)
            Case 1
                CheckQ2(QuestionNo)
            Case 2
                CheckQ3(QuestionNo)
            Case 3
                CheckQ4(QuestionNo)
        End Select
        RecordScore(ScoreIndex())
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        CheckTask()
        CloseQuestion()
        Position += 1
        If Position < Tasks.Count Then
            ShowTask()
        Else
            FinishTasks()
        End If
    End Sub

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
        ' Stopped first: the waits while the task closes let the timer tick again.
        Timer1.Enabled = False
        CheckTask()
        CloseQuestion()
        FinishTasks()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RemainTime = RemainTime.Subtract(TimeSpan.FromSeconds(1))
        ShowTime()
        If RemainTime <= TimeSpan.Zero Then cmdEnd_Click(cmdEnd, EventArgs.Empty)
    End Sub

    Private Sub FinishTasks()
        Timer1.Enabled = False
        ExamEndTime = Now
        Me.Visible = False
        frmFinish.Show()
    End Sub
End Class
