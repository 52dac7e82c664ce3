''' <summary>The dialog that shows and changes the operate passwords (Define.OperatePW).</summary>
Public Class OperateSet

    ''' <summary>English names of OperatePowers, in its order; the Chinese ones are its members' names.</summary>
    Private ReadOnly Powers_E() As String = {"Read only", "Self-test", "Monitor", "User", "Factory", "Test"}
    Private PWBox() As TextBox
    Private ReBox() As TextBox

    ''' <summary>
    ''' Row k holds the password of row k of InPW.PWIndex. A row can be changed at the level it
    ''' gives, and every row from 厂家 up; the others stay blank and disabled.
    ''' </summary>
    Private Sub OperateSet_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim k As Integer
        If Not Me.Visible Then Exit Sub
        Linguister()
        PWBox = {TxtPW1, TxtPW2, TxtPW3}
        ReBox = {TxtRe1, TxtRe2, TxtRe3}
        For k = 0 To 2
            PWBox(k).Enabled = (OperatePower = InPW.PWPower(k) Or OperatePower >= OperatePowers.厂家)
            ReBox(k).Enabled = PWBox(k).Enabled
            PWBox(k).Text = IIf(PWBox(k).Enabled, OperatePW(InPW.PWIndex(k, 0), InPW.PWIndex(k, 1)), "")
            ReBox(k).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' A changed password must be typed again alike, and none may be left empty (InPW takes no
    ''' empty password); nothing is kept until every changed row agrees. SaveConfig keeps OperatePW
    ''' in the settings when the program closes.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim k As Integer
        For k = 0 To 2
            If PWBox(k).Enabled And PWBox(k).Text = "" Then
                MsgBox(Info(info_Text.密码不能为空), MsgBoxStyle.Exclamation, Info(info_Text.提示))
                PWBox(k).Focus()
                Exit Sub
            End If
            If PWBox(k).Enabled And PWBox(k).Text <> OperatePW(InPW.PWIndex(k, 0), InPW.PWIndex(k, 1)) And PWBox(k).Text <> ReBox(k).Text Then
                MsgBox(Info(info_Text.密码输入不一致), MsgBoxStyle.Exclamation, Info(info_Text.提示))
                ReBox(k).Focus()
                Exit Sub
            End If
        Next
        For k = 0 To 2
            If PWBox(k).Enabled Then OperatePW(InPW.PWIndex(k, 0), InPW.PWIndex(k, 1)) = PWBox(k).Text
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            Me.Text = "操作密码设置"
            Label1.Text = "当前等级：" & CType(OperatePower, OperatePowers).ToString()
            Label2.Text = "密码"
            Label3.Text = "再次输入"
            Label4.Text = "用户1"
            Label5.Text = "用户2"
            Label6.Text = "管理员"
            BtnOK.Text = "确定"
            BtnCancel.Text = "取消"
        Else
            Me.Text = "Operate Passwords"
            Label1.Text = "Operate level: " & Powers_E(OperatePower)
            Label2.Text = "Password"
            Label3.Text = "Repeat"
            Label4.Text = "User 1"
            Label5.Text = "User 2"
            Label6.Text = "Admin"
            BtnOK.Text = "OK"
            BtnCancel.Text = "Cancel"
        End If
    End Sub
End Class
