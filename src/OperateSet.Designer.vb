<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OperateSet
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPW1 = New System.Windows.Forms.TextBox()
        Me.TxtRe1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtPW2 = New System.Windows.Forms.TextBox()
        Me.TxtRe2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPW3 = New System.Windows.Forms.TextBox()
        Me.TxtRe3 = New System.Windows.Forms.TextBox()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当前等级："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(108, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "密码"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(248, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "再次输入"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "用户1"
        '
        'TxtPW1
        '
        Me.TxtPW1.Location = New System.Drawing.Point(110, 72)
        Me.TxtPW1.MaxLength = 16
        Me.TxtPW1.Name = "TxtPW1"
        Me.TxtPW1.Size = New System.Drawing.Size(130, 21)
        Me.TxtPW1.TabIndex = 4
        '
        'TxtRe1
        '
        Me.TxtRe1.Location = New System.Drawing.Point(250, 72)
        Me.TxtRe1.MaxLength = 16
        Me.TxtRe1.Name = "TxtRe1"
        Me.TxtRe1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtRe1.Size = New System.Drawing.Size(130, 21)
        Me.TxtRe1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "用户2"
        '
        'TxtPW2
        '
        Me.TxtPW2.Location = New System.Drawing.Point(110, 102)
        Me.TxtPW2.MaxLength = 16
        Me.TxtPW2.Name = "TxtPW2"
        Me.TxtPW2.Size = New System.Drawing.Size(130, 21)
        Me.TxtPW2.TabIndex = 7
        '
        'TxtRe2
        '
        Me.TxtRe2.Location = New System.Drawing.Point(250, 102)
        Me.TxtRe2.MaxLength = 16
        Me.TxtRe2.Name = "TxtRe2"
        Me.TxtRe2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtRe2.Size = New System.Drawing.Size(130, 21)
        Me.TxtRe2.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "管理员"
        '
        'TxtPW3
        '
        Me.TxtPW3.Location = New System.Drawing.Point(110, 132)
        Me.TxtPW3.MaxLength = 16
        Me.TxtPW3.Name = "TxtPW3"
        Me.TxtPW3.Size = New System.Drawing.Size(130, 21)
        Me.TxtPW3.TabIndex = 10
        '
        'TxtRe3
        '
        Me.TxtRe3.Location = New System.Drawing.Point(250, 132)
        Me.TxtRe3.MaxLength = 16
        Me.TxtRe3.Name = "TxtRe3"
        Me.TxtRe3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtRe3.Size = New System.Drawing.Size(130, 21)
        Me.TxtRe3.TabIndex = 11
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(224, 172)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 25)
        Me.BtnOK.TabIndex = 12
        Me.BtnOK.Text = "确定"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(305, 172)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 25)
        Me.BtnCancel.TabIndex = 13
        Me.BtnCancel.Text = "取消"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'OperateSet
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(400, 212)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPW1)
        Me.Controls.Add(Me.TxtRe1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtPW2)
        Me.Controls.Add(Me.TxtRe2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtPW3)
        Me.Controls.Add(Me.TxtRe3)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OperateSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "操作密码设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPW1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPW2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRe2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPW3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRe3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
