<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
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
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents fraKai As System.Windows.Forms.GroupBox
    Public WithEvents optKai0 As System.Windows.Forms.RadioButton
    Public WithEvents optKai1 As System.Windows.Forms.RadioButton
    Public WithEvents optKai2 As System.Windows.Forms.RadioButton
    Public WithEvents optKai3 As System.Windows.Forms.RadioButton
    Public WithEvents cmdExam As System.Windows.Forms.Button
    Public WithEvents cmdHint As System.Windows.Forms.Button
    Public WithEvents cboSkill As System.Windows.Forms.ComboBox
    Public WithEvents cmdSkill As System.Windows.Forms.Button
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.fraKai = New System.Windows.Forms.GroupBox
        Me.optKai0 = New System.Windows.Forms.RadioButton
        Me.optKai1 = New System.Windows.Forms.RadioButton
        Me.optKai2 = New System.Windows.Forms.RadioButton
        Me.optKai3 = New System.Windows.Forms.RadioButton
        Me.cmdExam = New System.Windows.Forms.Button
        Me.cmdHint = New System.Windows.Forms.Button
        Me.cboSkill = New System.Windows.Forms.ComboBox
        Me.cmdSkill = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.fraKai.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(416, 32)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fraKai
        '
        Me.fraKai.Controls.Add(Me.optKai0)
        Me.fraKai.Controls.Add(Me.optKai1)
        Me.fraKai.Controls.Add(Me.optKai2)
        Me.fraKai.Controls.Add(Me.optKai3)
        Me.fraKai.Location = New System.Drawing.Point(12, 52)
        Me.fraKai.Name = "fraKai"
        Me.fraKai.Size = New System.Drawing.Size(416, 52)
        Me.fraKai.TabIndex = 1
        Me.fraKai.TabStop = False
        Me.fraKai.Text = "模擬試験"
        '
        'optKai0
        '
        Me.optKai0.Checked = True
        Me.optKai0.Location = New System.Drawing.Point(16, 20)
        Me.optKai0.Name = "optKai0"
        Me.optKai0.Size = New System.Drawing.Size(90, 24)
        Me.optKai0.TabIndex = 0
        Me.optKai0.TabStop = True
        Me.optKai0.Text = "第1回"
        '
        'optKai1
        '
        Me.optKai1.Location = New System.Drawing.Point(116, 20)
        Me.optKai1.Name = "optKai1"
        Me.optKai1.Size = New System.Drawing.Size(90, 24)
        Me.optKai1.TabIndex = 1
        Me.optKai1.Text = "第2回"
        '
        'optKai2
        '
        Me.optKai2.Location = New System.Drawing.Point(216, 20)
        Me.optKai2.Name = "optKai2"
        Me.optKai2.Size = New System.Drawing.Size(90, 24)
        Me.optKai2.TabIndex = 2
        Me.optKai2.Text = "第3回"
        '
        'optKai3
        '
        Me.optKai3.Location = New System.Drawing.Point(316, 20)
        Me.optKai3.Name = "optKai3"
        Me.optKai3.Size = New System.Drawing.Size(90, 24)
        Me.optKai3.TabIndex = 3
        Me.optKai3.Text = "第4回"
        '
        'cmdExam
        '
        Me.cmdExam.Location = New System.Drawing.Point(12, 116)
        Me.cmdExam.Name = "cmdExam"
        Me.cmdExam.Size = New System.Drawing.Size(200, 36)
        Me.cmdExam.TabIndex = 2
        Me.cmdExam.Text = "試験開始"
        '
        'cmdHint
        '
        Me.cmdHint.Location = New System.Drawing.Point(228, 116)
        Me.cmdHint.Name = "cmdHint"
        Me.cmdHint.Size = New System.Drawing.Size(200, 36)
        Me.cmdHint.TabIndex = 3
        Me.cmdHint.Text = "ヒント"
        '
        'cboSkill
        '
        Me.cboSkill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSkill.Items.AddRange(New Object() {"スキル1", "スキル2", "スキル3", "スキル4", "スキル5"})
        Me.cboSkill.Location = New System.Drawing.Point(12, 170)
        Me.cboSkill.Name = "cboSkill"
        Me.cboSkill.Size = New System.Drawing.Size(200, 24)
        Me.cboSkill.TabIndex = 4
        '
        'cmdSkill
        '
        Me.cmdSkill.Location = New System.Drawing.Point(228, 164)
        Me.cmdSkill.Name = "cmdSkill"
        Me.cmdSkill.Size = New System.Drawing.Size(200, 36)
        Me.cmdSkill.TabIndex = 5
        Me.cmdSkill.Text = "スキル別"
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(228, 216)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(200, 36)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "終了"
        '
        'frmMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(440, 264)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.fraKai)
        Me.Controls.Add(Me.cmdExam)
        Me.Controls.Add(Me.cmdHint)
        Me.Controls.Add(Me.cboSkill)
        Me.Controls.Add(Me.cmdSkill)
        Me.Controls.Add(Me.cmdEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraKai.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
