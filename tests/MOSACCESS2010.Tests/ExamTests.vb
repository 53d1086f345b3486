Imports System.Reflection
Imports MOSACCESS2010.My

Public Class ExamTests
    <Fact>
    Public Sub ExamIsGradedScoredAndShown()
        Candidate.Prepare()
        ' a01-01 gets a form that passes task 1, and a01-03 gets a StartUpForm of 顧客, which fails
        ' task 3. The exam should therefore score 1 of 34.
        Ship("a01-01.accdb", CustomerForm(1000))
        Ship("a01-03.accdb", <Database><Properties><Property Name="StartUpForm" Value="顧客"/></Properties></Database>)
        With MyProject.Forms
            .frmMenu.optKai0.Checked = True
            ' Starting the exam hides the menu and opens task 1 of the set's 34.
            .frmMenu.cmdExam.PerformClick()
            Assert.False(.frmMenu.Visible)
            Assert.Equal("問題 1 / 34", .frmQuestion.lblNumber.Text)
            Assert.Contains(ShikenInfo(0, 0).QuestionInfo(0).Question, .frmQuestion.txtQuestion.Text)
            ' Two Next clicks reach task 3, so tasks 1 to 3 have been visited, and AnsNum later
            ' sums these to 3.
            .frmQuestion.cmdNext.PerformClick()
            .frmQuestion.cmdNext.PerformClick()
            Assert.Equal("問題 3 / 34", .frmQuestion.lblNumber.Text)
            .frmQuestion.cmdEnd.PerformClick()
            Assert.True(.frmFinish.Visible)
            ' The score screen reads the HistoryInfo slot given by HistoryIndex, here 1.
            .frmFinish.cmdScore.PerformClick()
            Assert.True(.frmTotalScore.Visible)
            Assert.Equal(1, .frmTotalScore.HistoryIndex)
        End With
        With HistoryInfo(1)
            Assert.True(.ScoreInfo(0).Correct)
            Assert.Equal(Enumerable.Repeat(False, 33), Enumerable.Range(1, 33).Select(Function(i) .ScoreInfo(i).Correct))
            Assert.Equal(1, .TotalScore)
            ' Task 1 is the only correct task and counts towards skill 3, so that skill's percent
            ' is one task out of SkillCount(3).
            Assert.Equal(CSng(100 / SkillCount(3)), .SkillPercent(3))
        End With
        Assert.Equal(3, AnsNum.Sum(Function(n) n))
        Assert.Equal("得点 1 / 34", MyProject.Forms.frmTotalScore.lblScore.Text)
        Assert.Equal("問題1 ○", MyProject.Forms.frmTotalScore.lstResult.Items(0))
        Assert.Equal("問題3 ×", MyProject.Forms.frmTotalScore.lstResult.Items(2))
        MyProject.Forms.frmTotalScore.cmdMenu.PerformClick()
        Assert.True(MyProject.Forms.frmMenu.Visible)
    End Sub

    <Fact>
    Public Sub ExamEndsAndGradesTheOpenTaskWhenTimeRunsOut()
        Candidate.Prepare()
        Ship("a01-01.accdb", CustomerForm(1000))
        ' OnTick is protected, so it is called by reflection to play each second without waiting.
        Dim Tick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        With MyProject.Forms
            .frmMenu.cmdExam.PerformClick()
            ' One tick fewer than the seconds in REMAIN_TIME leaves one second shown; the next
            ' tick ends the exam.
            For Second As Integer = 1 To TimeSpan.Parse(REMAIN_TIME).TotalSeconds - 1
                Tick.Invoke(.frmQuestion.Timer1, {EventArgs.Empty})
            Next
            Assert.Equal("残り時間 00:00:01", .frmQuestion.lblTime.Text)
            Assert.True(.frmQuestion.Visible)
            Tick.Invoke(.frmQuestion.Timer1, {EventArgs.Empty})
            Assert.False(.frmQuestion.Visible)
            Assert.True(.frmFinish.Visible)
            ' Hides the finish screen and shows the menu again without scoring.
            .frmFinish.Hide()
            .frmMenu.Show()
        End With
        ' The task that was open when time ran out was graded into slot 0.
        Assert.True(HistoryInfo(0).ScoreInfo(0).Correct)
    End Sub
End Class
