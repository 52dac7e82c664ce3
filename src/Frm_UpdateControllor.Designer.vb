<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UpdateControllor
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtFile = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.BtnUpgrade = New System.Windows.Forms.Button()
        Me.LblState = New System.Windows.Forms.Label()
        Me.LblLink = New System.Windows.Forms.Label()
        Me.TmrState = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtFile)
        Me.GroupBox1.Controls.Add(Me.BtnBrowse)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.BtnUpgrade)
        Me.GroupBox1.Controls.Add(Me.LblState)
        Me.GroupBox1.Controls.Add(Me.LblLink)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(13, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 180)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "控制器升级"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "固件文件"
        '
        'TxtFile
        '
        Me.TxtFile.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtFile.Location = New System.Drawing.Point(110, 38)
        Me.TxtFile.Name = "TxtFile"
        Me.TxtFile.Size = New System.Drawing.Size(340, 23)
        Me.TxtFile.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnBrowse.ForeColor = System.Drawing.Color.Black
        Me.BtnBrowse.Location = New System.Drawing.Point(462, 36)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(120, 27)
        Me.BtnBrowse.TabIndex = 2
        Me.BtnBrowse.Text = "浏览..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(110, 80)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(340, 20)
        Me.ProgressBar1.TabIndex = 3
        '
        'BtnUpgrade
        '
        Me.BtnUpgrade.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnUpgrade.ForeColor = System.Drawing.Color.Black
        Me.BtnUpgrade.Location = New System.Drawing.Point(462, 76)
        Me.BtnUpgrade.Name = "BtnUpgrade"
        Me.BtnUpgrade.Size = New System.Drawing.Size(120, 27)
        Me.BtnUpgrade.TabIndex = 4
        Me.BtnUpgrade.Text = "升级"
        Me.BtnUpgrade.UseVisualStyleBackColor = True
        '
        'LblState
        '
        Me.LblState.AutoSize = True
        Me.LblState.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblState.ForeColor = System.Drawing.Color.Black
        Me.LblState.Location = New System.Drawing.Point(20, 116)
        Me.LblState.Name = "LblState"
        Me.LblState.Size = New System.Drawing.Size(0, 14)
        Me.LblState.TabIndex = 5
        '
        'LblLink
        '
        Me.LblLink.AutoSize = True
        Me.LblLink.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblLink.ForeColor = System.Drawing.Color.Red
        Me.LblLink.Location = New System.Drawing.Point(20, 144)
        Me.LblLink.Name = "LblLink"
        Me.LblLink.Size = New System.Drawing.Size(0, 14)
        Me.LblLink.TabIndex = 6
        Me.LblLink.Visible = False
        '
        'TmrState
        '
        Me.TmrState.Interval = 500
        '
        'Frm_UpdateControllor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 488)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_UpdateControllor"
        Me.Text = "Frm_UpdateControllor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnUpgrade As System.Windows.Forms.Button
    Friend WithEvents LblState As System.Windows.Forms.Label
    Friend WithEvents LblLink As System.Windows.Forms.Label
    Friend WithEvents TmrState As System.Windows.Forms.Timer
End Class
