Option Strict Off
Option Explicit On

Module basScore
    ''' <summary>When the exam in HistoryInfo(0) started and ended; frmQuestion sets both.</summary>
    Public ExamStartTime As Date
    Public ExamEndTime As Date

    ''' <summary>
    ''' Totals the exam in HistoryInfo(0): per skill (QuestionInfo(0).Skill, 1 to 5) the tasks in
    ''' the set, those answered and those correct, each skill's rate, the points of the correct
    ''' tasks, the time taken and the date.
    ''' </summary>
    Public Sub CalcScore()
        Dim i, Skill As Short
        For Skill = 0 To SkillNum
            AnsNum(Skill) = 0
            CorrectNum(Skill) = 0
            SkillCount(Skill) = 0
        Next
        With HistoryInfo(0)
            .TotalScore = 0
            For i = 0 To CourceQuestionNum(BunruiNo) - 1
                Skill = Val(ShikenInfo(BunruiNo, i).QuestionInfo(0).Skill)
                SkillCount(Skill) += 1
                If .ScoreInfo(i).DateTime <> Nothing Then AnsNum(Skill) += 1
                If .ScoreInfo(i).Correct Then
                    CorrectNum(Skill) += 1
                    .TotalScore += ShikenInfo(BunruiNo, i).QuestionInfo(0).Point1
                End If
            Next
            For Skill = 1 To SkillNum
                .SkillPercent(Skill) = If(SkillCount(Skill) = 0, 0, CorrectNum(Skill) * 100 / SkillCount(Skill))
            Next
            .TestDate = ExamStartTime
            .TotalTime = Date.MinValue.Add(ExamEndTime - ExamStartTime)
        End With
    End Sub

    ''' <summary>
    ''' Puts the exam just totalled into HistoryInfo(1); older results move down one place and the
    ''' oldest beyond MAX_HISTORY is dropped.
    ''' </summary>
    Public Sub MoveScoreInfo()
        For i As Short = MAX_HISTORY To 2 Step -1
            HistoryInfo(i) = HistoryInfo(i - 1)
        Next
        HistoryInfo(1) = HistoryInfo(0)
    End Sub

    ''' <summary>Records Q1 as the result of task QuestionNo in HistoryInfo(Index).</summary>
    Public Sub RecordScore(ByVal Index As Short)
        With HistoryInfo(Index).ScoreInfo(QuestionNo)
            .Initialize()
            .Number = BunruiNo
            .QuestionNumber = QuestionNo
            .SetsumonCount = ShikenInfo(BunruiNo, QuestionNo).SetsumonCount
            .DateTime = Now
            .Correct = Q1
            .Setsumon(0) = Q1
        End With
    End Sub
End Module
