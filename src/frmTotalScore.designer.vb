<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTotalScore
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
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents lblTime As System.Windows.Forms.Label
    Public WithEvents lblScore As System.Windows.Forms.Label
    Public WithEvents lblSkill As System.Windows.Forms.Label
    Public WithEvents lstResult As System.Windows.Forms.ListBox
    Public WithEvents cmdRetry As System.Windows.Forms.Button
    Public WithEvents cmdMenu As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.lblSkill = New System.Windows.Forms.Label
        Me.lstResult = New System.Windows.Forms.ListBox
        Me.cmdRetry = New System.Windows.Forms.Button
        Me.cmdMenu = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(12, 12)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(300, 20)
        Me.lblDate.TabIndex = 0
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(12, 36)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(300, 20)
        Me.lblTime.TabIndex = 1
        '
        'lblScore
        '
        Me.lblScore.Location = New System.Drawing.Point(12, 60)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(300, 20)
        Me.lblScore.TabIndex = 2
        '
        'lblSkill
        '
        Me.lblSkill.Location = New System.Drawing.Point(12, 88)
        Me.lblSkill.Name = "lblSkill"
        Me.lblSkill.Size = New System.Drawing.Size(300, 120)
        Me.lblSkill.TabIndex = 3
        '
        'lstResult
        '
        Me.lstResult.Location = New System.Drawing.Point(324, 12)
        Me.lstResult.Name = "lstResult"
        Me.lstResult.Size = New System.Drawing.Size(204, 244)
        Me.lstResult.TabIndex = 4
        '
        'cmdRetry
        '
        Me.cmdRetry.Location = New System.Drawing.Point(12, 220)
        Me.cmdRetry.Name = "cmdRetry"
        Me.cmdRetry.Size = New System.Drawing.Size(144, 36)
        Me.cmdRetry.TabIndex = 5
        Me.cmdRetry.Text = "再挑戦"
        '
        'cmdMenu
        '
        Me.cmdMenu.Location = New System.Drawing.Point(168, 220)
        Me.cmdMenu.Name = "cmdMenu"
        Me.cmdMenu.Size = New System.Drawing.Size(144, 36)
        Me.cmdMenu.TabIndex = 6
        Me.cmdMenu.Text = "メインメニュー"
        '
        'frmTotalScore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(540, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblSkill)
        Me.Controls.Add(Me.lstResult)
        Me.Controls.Add(Me.cmdRetry)
        Me.Controls.Add(Me.cmdMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmTotalScore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試験結果"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
