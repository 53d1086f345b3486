<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkillAnswer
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
    Public WithEvents lblCount As System.Windows.Forms.Label
    Public WithEvents lstResult As System.Windows.Forms.ListBox
    Public WithEvents cmdMenu As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblCount = New System.Windows.Forms.Label
        Me.lstResult = New System.Windows.Forms.ListBox
        Me.cmdMenu = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(12, 12)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(300, 20)
        Me.lblCount.TabIndex = 0
        '
        'lstResult
        '
        Me.lstResult.Location = New System.Drawing.Point(12, 36)
        Me.lstResult.Name = "lstResult"
        Me.lstResult.Size = New System.Drawing.Size(300, 200)
        Me.lstResult.TabIndex = 1
        '
        'cmdMenu
        '
        Me.cmdMenu.Location = New System.Drawing.Point(168, 244)
        Me.cmdMenu.Name = "cmdMenu"
        Me.cmdMenu.Size = New System.Drawing.Size(144, 36)
        Me.cmdMenu.TabIndex = 2
        Me.cmdMenu.Text = "メインメニュー"
        '
        'frmSkillAnswer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(324, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lstResult)
        Me.Controls.Add(Me.cmdMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSkillAnswer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スキル別結果"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
