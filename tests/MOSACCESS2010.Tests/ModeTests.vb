Imports System.Xml.Linq
Imports MOSACCESS2010.My

''' <summary>The hint, retry and skill modes, each from its start to the screen frmFinish names for it.</summary>
Public Class ModeTests
    ''' <summary>
    ''' Ships a passing file for task 1 and, for task 3, a form file that the retry test sees graded
    ''' wrong.
    ''' </summary>
    Private Shared Sub ShipSetOne()
        Candidate.Prepare()
        Ship("a01-01.accdb", CustomerForm(1000))
        Ship("a01-03.accdb", CustomerForm(500))
    End Sub

    <Fact>
    Public Sub HintWalksTheSetWithoutGrading()
        ShipSetOne()
        With MyProject.Forms
            .frmMenu.optKai0.Checked = True
            .frmMenu.cmdHint.PerformClick()
            ' Hint mode neither shows nor runs the timer.
            Assert.False(.frmQuestion.lblTime.Visible)
            Assert.False(.frmQuestion.Timer1.Enabled)
            ' Ending and leaving the finish screen return straight to the menu without grading, so
            ' slot 0's first result keeps no DateTime.
            .frmQuestion.cmdEnd.PerformClick()
            .frmFinish.cmdScore.PerformClick()
            Assert.True(.frmMenu.Visible)
        End With
        Assert.Equal(Nothing, HistoryInfo(0).ScoreInfo(0).DateTime)
    End Sub

    <Fact>
    Public Sub RetryWalksTheWrongTasksAndRecordsThem()
        ShipSetOne()
        ' Slot 2 gets every task right except tasks 1 and 3, so the retry walks just those two.
        HistoryInfo(2).Initialize()
        For i As Short = 0 To QuestionNum - 1
            HistoryInfo(2).ScoreInfo(i).Correct = i <> 0 AndAlso i <> 2
        Next
        With MyProject.Forms
            .frmTotalScore.HistoryIndex = 2
            .frmTotalScore.Show()
            .frmTotalScore.cmdRetry.PerformClick()
            Assert.Equal("問題 1 / 2", .frmQuestion.lblNumber.Text)
            ' Two Next clicks pass both retried tasks and reach the finish screen.
            .frmQuestion.cmdNext.PerformClick()
            .frmQuestion.cmdNext.PerformClick()
            .frmFinish.cmdScore.PerformClick()
            Assert.True(.frmTotalScore.Visible)
            ' Task 1 now passes with the shipped file while task 3 stays wrong, and both results
            ' are written back into slot 2.
            Assert.Equal("問題1 ○", .frmTotalScore.lstResult.Items(0))
            Assert.Equal("問題3 ×", .frmTotalScore.lstResult.Items(2))
            .frmTotalScore.cmdMenu.PerformClick()
        End With
        Assert.True(HistoryInfo(2).ScoreInfo(0).Correct)
        Assert.False(HistoryInfo(2).ScoreInfo(2).Correct)
    End Sub

    <Fact>
    Public Sub SkillWalksOneSkillAndShowsItsAnswers()
        ShipSetOne()
        ' Counts the first set's tasks of skill 3; the combo's index 2 picks that skill.
        Dim Skill3 As Integer = Enumerable.Range(0, 34).Count(Function(i) ShikenInfo(0, i).QuestionInfo(0).Skill = "3")
        With MyProject.Forms
            .frmMenu.optKai0.Checked = True
            .frmMenu.cboSkill.SelectedIndex = 2
            .frmMenu.cmdSkill.PerformClick()
            Assert.Equal("問題 1 / " & Skill3, .frmQuestion.lblNumber.Text)
            .frmQuestion.cmdEnd.PerformClick()
            .frmFinish.cmdScore.PerformClick()
            Assert.True(.frmSkillAnswer.Visible)
            ' Task 1 is skill 3 and passes, so one of the skill's tasks is right. The skill answer
            ' screen, not the score screen, lists the results.
            Assert.Equal(Skill3 & "問中 1問正解", .frmSkillAnswer.lblCount.Text)
            Assert.Equal("問題1 ○", .frmSkillAnswer.lstResult.Items(0))
            .frmSkillAnswer.cmdMenu.PerformClick()
            Assert.True(.frmMenu.Visible)
        End With
    End Sub
End Class
