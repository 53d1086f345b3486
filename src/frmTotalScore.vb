''' <summary>
''' Shows one stored result, HistoryInfo(HistoryIndex), whenever the form becomes visible: its set,
''' date, time taken, score out of the set's full points, each skill's rate and every task's ○ or ×.
''' Retry collects the × tasks and starts them through frmMenu.StartQuestions in RETRY mode, and
''' frmQuestion records their new outcome into this same result.
''' </summary>
Friend Class frmTotalScore
    Inherits System.Windows.Forms.Form

    ''' <summary>The result shown: an index of HistoryInfo.</summary>
    Public HistoryIndex As Short

    ''' <summary>The set that the result shown belongs to.</summary>
    Private Function ResultKai() As Short
        ' The set comes from the Number that RecordScore stored for task 0.
        Return HistoryInfo(HistoryIndex).ScoreInfo(0).Number
    End Function

    Private Sub frmTotalScore_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim i As Short
        Dim Kai As Short = ResultKai()
        Dim Points As Integer = 0
        ' Full marks are the Point1 of every task in the set; with tasks worth 10, 10 and 20 and
        ' only the third right, the label reads 得点 20 / 40.
        For i = 0 To CourceQuestionNum(Kai) - 1
            Points += ShikenInfo(Kai, i).QuestionInfo(0).Point1
        Next
        With HistoryInfo(HistoryIndex)
            Me.Text = "試験結果 第" & (Kai + 1) & "回"
            lblDate.Text = "試験日時 " & .TestDate.ToString("yyyy/MM/dd HH:mm")
            lblTime.Text = "試験時間 " & .TotalTime.ToString("HH:mm:ss")
            lblScore.Text = "得点 " & .TotalScore & " / " & Points
            lblSkill.Text = ""
            For i = 1 To SkillNum
                lblSkill.Text &= "スキル" & i & " 正答率 " & Format(.SkillPercent(i), "0") & "%" & vbCrLf
            Next
            lstResult.Items.Clear()
            For i = 0 To CourceQuestionNum(Kai) - 1
                lstResult.Items.Add("問題" & (i + 1) & " " & If(.ScoreInfo(i).Correct, "○", "×"))
            Next
        End With
    End Sub

    ''' <summary>再挑戦: walks the tasks that are × in this result and records their new outcome in it.</summary>
    Private Sub cmdRetry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRetry.Click
        Dim Tasks As New List(Of Short)
        BunruiNo = ResultKai()
        For i As Short = 0 To CourceQuestionNum(BunruiNo) - 1
            If Not HistoryInfo(HistoryIndex).ScoreInfo(i).Correct Then Tasks.Add(i)
        Next
        Me.Visible = False
        frmMenu.StartQuestions(HintModeList.RETRY, Tasks)
        ' StartQuestions returns without showing frmQuestion when the list is empty or
        ' CheckOfficeApp returns True, so this form reappears rather than leaving no window shown.
        If Not frmQuestion.Visible Then Me.Visible = True
    End Sub

    Private Sub cmdMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMenu.Click
        frmMenu.Visible = True
        Me.Visible = False
    End Sub
End Class
