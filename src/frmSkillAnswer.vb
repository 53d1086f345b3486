''' <summary>
''' Each time this form is shown, it lists the tasks frmQuestion just walked, each with ○ or × read
''' from HistoryInfo(0), and counts the correct ones. Each entry is numbered by its task index plus
''' one, not by its place in the list. Menu hides this form and shows frmMenu again.
''' </summary>
Friend Class frmSkillAnswer
    Inherits System.Windows.Forms.Form

    ''' <summary>Shows the tasks of the skill just walked, each ○ or ×, and how many are right.</summary>
    Private Sub frmSkillAnswer_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim Correct As Integer = 0
        lstResult.Items.Clear()
        For Each i As Short In frmQuestion.Tasks
            If HistoryInfo(0).ScoreInfo(i).Correct Then Correct += 1
            lstResult.Items.Add("問題" & (i + 1) & " " & If(HistoryInfo(0).ScoreInfo(i).Correct, "○", "×"))
        Next
        lblCount.Text = frmQuestion.Tasks.Count & "問中 " & Correct & "問正解"
    End Sub

    Private Sub cmdMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMenu.Click
        frmMenu.Visible = True
        Me.Visible = False
    End Sub
End Class
