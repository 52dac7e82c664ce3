''' <summary>The password dialog that sets the operate level (Define.OperatePower).</summary>
Public Class InPW

    ''' <summary>
    ''' The passwords, as their places in OperatePW, and the level each gives: User1 用户, which may
    ''' write a configuration; User2 自检, which may write calibration; Admin 厂家, which may do both.
    ''' </summary>
    Public Shared ReadOnly PWIndex(,) As Integer = {{0, 0}, {0, 1}, {1, 0}}
    Friend Shared ReadOnly PWPower() As OperatePowers = {OperatePowers.用户, OperatePowers.自检, OperatePowers.厂家}

    ''' <summary>
    ''' The row of PWIndex whose password this is, Admin first, or -1. An empty entry matches none.
    ''' </summary>
    Public Shared Function PWRow(ByVal PW As String) As Integer
        Dim k As Integer
        If PW = "" Then Return -1
        For k = 2 To 0 Step -1
            If PW = OperatePW(PWIndex(k, 0), PWIndex(k, 1)) Then Return k
        Next
        Return -1
    End Function

    ''' <summary>
    ''' A wrong password keeps the level and the dialog open, so ShowDialog returns OK only after a
    ''' right one, and Cancel otherwise.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim Row As Integer = PWRow(TxtPassword.Text)
        If Row < 0 Then
            MsgBox(Info(info_Text.密码错误或无权操作), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            TxtPassword.Text = ""
            TxtPassword.Focus()
            Exit Sub
        End If
        OperatePower = PWPower(Row)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The dialog is reused from one ShowDialog to the next, so each showing starts empty and in the
    ''' current language.
    ''' </summary>
    Private Sub InPW_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Linguister()
            TxtPassword.Text = ""
            TxtPassword.Focus()
        End If
    End Sub

    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            Me.Text = "操作权限"
            Label1.Text = "请输入操作密码"
            BtnOK.Text = "确定"
            BtnCancel.Text = "取消"
        Else
            Me.Text = "Operate Password"
            Label1.Text = "Please enter the operate password"
            BtnOK.Text = "OK"
            BtnCancel.Text = "Cancel"
        End If
    End Sub
End Class
