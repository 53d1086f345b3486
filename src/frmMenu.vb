Friend Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub frmMenu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j As Short
        AssignAppVariable()
        ' 作業領域(ポイント): TwipsToPixels(20 * ポイント) の逆で、1 ピクセルは 15 twips
        With Screen.PrimaryScreen.WorkingArea
            WorkRect.Left = .Left * 3 \ 4
            WorkRect.Top = .Top * 3 \ 4
            WorkRect.Right = .Right * 3 \ 4
            WorkRect.Bottom = .Bottom * 3 \ 4
        End With
        ' ShikenInfo and HistoryInfo hold structures whose arrays start as Nothing.
        For i = 0 To CourceNum - 1
            For j = 0 To QuestionNum
                ShikenInfo(i, j).Initialize()
            Next
        Next
        For i = 0 To MAX_HISTORY
            HistoryInfo(i).Initialize()
        Next
        SetQuestion1()
        SetQuestion2()
        SetQuestion3()
        SetQuestion4()
        Me.Text = ProductNameStr
        lblTitle.Text = ProductNameStr & " 模擬試験"
        cboSkill.SelectedIndex = 0
    End Sub

    ''' <summary>The set chosen: 第1回 to 第4回 are BunruiNo 0 to 3.</summary>
    Private Function SelectedKai() As Short
        If optKai1.Checked Then Return 1
        If optKai2.Checked Then Return 2
        If optKai3.Checked Then Return 3
        Return 0
    End Function

    ''' <summary>Starts Access and the question window on the given tasks; stays on the menu when Access can't start.</summary>
    Public Sub StartQuestions(ByVal Mode As HintModeList, ByVal Tasks As List(Of Short))
        HintMode = Mode
        If Tasks.Count = 0 Then Exit Sub
        If CheckOfficeApp() Then Exit Sub
        Me.Visible = False
        frmQuestion.StartTasks(Tasks)
    End Sub

    ''' <summary>The tasks of the chosen set, or those of one skill when Skill is given.</summary>
    Private Function SetTasks(Optional ByVal Skill As String = Nothing) As List(Of Short)
        Dim Tasks As New List(Of Short)
        BunruiNo = SelectedKai()
        For i As Short = 0 To CourceQuestionNum(BunruiNo) - 1
            If Skill Is Nothing OrElse ShikenInfo(BunruiNo, i).QuestionInfo(0).Skill = Skill Then Tasks.Add(i)
        Next
        Return Tasks
    End Function

    Private Sub cmdExam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExam.Click
        StartQuestions(HintModeList.HONBAN, SetTasks())
    End Sub

    Private Sub cmdHint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHint.Click
        StartQuestions(HintModeList.HINT, SetTasks())
    End Sub

    Private Sub cmdSkill_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSkill.Click
        StartQuestions(HintModeList.SKILL, SetTasks(CStr(cboSkill.SelectedIndex + 1)))
    End Sub

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub frmMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        QuitApp()
        RestoreAllOptions()
    End Sub
End Class
