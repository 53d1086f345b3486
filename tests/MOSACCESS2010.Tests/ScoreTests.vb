''' <summary>
''' Drives the scoring routines without the screens. RecordScore takes Q1 as the result of task
''' QuestionNo. CalcScore turns those results and the exam's start and end times into per-skill
''' answered and correct counts, percentages, a total score and a total time. MoveScoreInfo shifts
''' the history slots.
''' </summary>
Public Class ScoreTests
    <Fact>
    Public Sub CalcScoreTotalsEachSkill()
        Candidate.Prepare()
        BunruiNo = 0
        HistoryInfo(0).Initialize()
        ' Task 1, of skill 3, is recorded right, and task 2, of skill 2, is recorded wrong.
        QuestionNo = 0 : Q1 = True : RecordScore(0) ' スキル3
        QuestionNo = 1 : Q1 = False : RecordScore(0) ' スキル2
        ExamStartTime = #12/1/2026 10:00:00 AM#
        ExamEndTime = ExamStartTime.AddMinutes(12)
        CalcScore()
        Assert.Equal(34, SkillCount.Sum(Function(n) n))
        ' Both answers count in AnsNum under their skills, but only skill 3 counts in CorrectNum.
        Assert.Equal({0S, 0S, 1S, 1S, 0S, 0S}, AnsNum)
        Assert.Equal({0S, 0S, 0S, 1S, 0S, 0S}, CorrectNum)
        With HistoryInfo(0)
            Assert.Equal(1, .TotalScore)
            Assert.Equal(CSng(100 / SkillCount(3)), .SkillPercent(3))
            Assert.Equal(0, .SkillPercent(2))
            Assert.Equal("00:12:00", .TotalTime.ToString("HH:mm:ss"))
            Assert.Equal(ExamStartTime, .TestDate)
        End With
    End Sub

    <Fact>
    Public Sub MoveScoreInfoKeepsTheNewestResults()
        For i As Short = 0 To MAX_HISTORY
            HistoryInfo(i).Initialize()
            HistoryInfo(i).TotalScore = i
        Next
        MoveScoreInfo()
        ' Each slot i from 1 on now holds what slot i - 1 held, so the value from the last slot
        ' drops out.
        Assert.Equal(Enumerable.Range(0, MAX_HISTORY), Enumerable.Range(1, MAX_HISTORY).Select(Function(i) CInt(HistoryInfo(i).TotalScore)))
    End Sub
End Class
