<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuestion
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public WithEvents lblNumber As System.Windows.Forms.Label
    Public WithEvents lblTime As System.Windows.Forms.Label
    Public WithEvents txtQuestion As System.Windows.Forms.TextBox
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblNumber = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.txtQuestion = New System.Windows.Forms.TextBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(8, 8)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(200, 20)
        Me.lblNumber.TabIndex = 0
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(216, 8)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(200, 20)
        Me.lblTime.TabIndex = 1
        '
        'txtQuestion
        '
        Me.txtQuestion.BackColor = System.Drawing.Color.White
        Me.txtQuestion.Location = New System.Drawing.Point(8, 32)
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.ReadOnly = True
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(640, 112)
        Me.txtQuestion.TabIndex = 2
        Me.txtQuestion.TabStop = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(660, 32)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(124, 36)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "次へ"
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(660, 108)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(124, 36)
        Me.cmdEnd.TabIndex = 4
        Me.cmdEnd.Text = "試験終了"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmQuestion
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(792, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.txtQuestion)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmQuestion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "問題"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
