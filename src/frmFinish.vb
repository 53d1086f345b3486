''' <summary>
''' Shows the finishing screen, whose score button takes the user onward according to the global
''' HintMode. On activation, the button image is picked from ButtonImage by mode, and the comment
''' labels and the send and print buttons are hidden. Mouse enter and leave swap between
''' ButtonImageOver and ButtonImage at the same index. Clicking score in HONBAN mode computes and
''' moves the score, then shows frmTotalScore; HINT returns to frmMenu, RETRY reopens the totals,
''' and SKILL opens frmSkillAnswer. Cancel returns to the menu, and each click path hides this form
''' rather than closing it.
''' </summary>
Friend Class frmFinish
    Inherits System.Windows.Forms.Form
    Private Sub frmFinish_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmFinish_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        ' Index 0 is used for HONBAN, 1 for HINT and 2 for every other mode, the same mapping the
        ' mouse handlers use.
        Select Case HintMode
            Case HintModeList.HONBAN
                cmdScore.Image = ButtonImage.Images(0)
            Case HintModeList.HINT
                cmdScore.Image = ButtonImage.Images(1)
            Case Else
                cmdScore.Image = ButtonImage.Images(2)
        End Select

        ' These are hidden again on every activation, so they stay hidden whenever the form is
        ' brought back.
        lblComment1.Visible = False
        lblComment2.Visible = False
        cmdSend.Visible = False
        cmdPrintOut.Visible = False
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next

        ' The menu is shown before this form is hidden, and the form is only hidden, not closed.
        frmMenu.Visible = True
        Me.Visible = False
    End Sub

    Private Sub cmdScore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScore.Click
        On Error Resume Next

        ' HONBAN computes and moves the score before opening the totals with HistoryIndex 1.
        ' Values outside 0 to 3 only hide this form.
        Select Case HintMode
            ' CalcScore runs before MoveScoreInfo, and HistoryIndex is set before Show so the
            ' totals form already has it when it opens.
            Case HintModeList.HONBAN
                Call CalcScore()
                Call MoveScoreInfo()
                frmTotalScore.HistoryIndex = 1
                frmTotalScore.Show()
            Case HintModeList.HINT
                frmMenu.Visible = True
            ' RETRY does not set HistoryIndex, so frmTotalScore keeps whatever value it last had.
            Case HintModeList.RETRY
                frmTotalScore.Show()
            Case HintModeList.SKILL
                frmSkillAnswer.Show()
        End Select
        ' This runs after every branch, including modes that match no case.
        Me.Visible = False
    End Sub

    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        On Error Resume Next
    End Sub

    Private Sub cmdPrintOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintOut.Click
        On Error Resume Next
    End Sub

    Private Sub cmdScore_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScore.MouseEnter
        On Error Resume Next
        Select Case HintMode
            Case HintModeList.HONBAN
                ' The hover image comes from ButtonImageOver at the same index that Activated
                ' uses.
                cmdScore.Image = ButtonImageOver.Images(0)
            Case HintModeList.HINT
                cmdScore.Image = ButtonImageOver.Images(1)
            Case Else
                cmdScore.Image = ButtonImageOver.Images(2)
        End Select

    End Sub

    Private Sub cmdScore_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScore.MouseLeave
        On Error Resume Next
        Select Case HintMode
            Case HintModeList.HONBAN
                ' The normal image is restored with the same mapping as in Activated.
                cmdScore.Image = ButtonImage.Images(0)
            Case HintModeList.HINT
                cmdScore.Image = ButtonImage.Images(1)
            Case Else
                cmdScore.Image = ButtonImage.Images(2)
        End Select
    End Sub

    ''' <summary>
    ''' Index 3 is the cancel image in ButtonImageOver.
    ''' </summary>
    Private Sub cmdCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.MouseEnter
        On Error Resume Next
        cmdCancel.Image = ButtonImageOver.Images(3)
    End Sub

    Private Sub cmdCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.MouseLeave
        On Error Resume Next
        ' The normal cancel image at index 3 of ButtonImage is restored.
        cmdCancel.Image = ButtonImage.Images(3)
    End Sub
End Class
