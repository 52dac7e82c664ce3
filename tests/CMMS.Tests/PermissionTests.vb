''' <summary>Option ▸ Operate Password: the password dialog (InPW) and the passwords (OperateSet).</summary>
''' <remarks>
''' Each test makes its own dialogs: under Mono, a dialog once shown modeless (as the wrong
''' password test shows it) does not come back from a later ShowDialog.
''' </remarks>
Public Class PermissionTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own InPW, and Dispose
    ''' disposes it.
    ''' </summary>
    Private ReadOnly PW As New CMMS.InPW
    ''' <summary>The passwords as the test found them, put back after it; SaveConfig keeps them.</summary>
    Private ReadOnly Saved(,) As String = CType(CMMS.Define.OperatePW.Clone(), String(,))

    ''' <summary>
    ''' Every test starts in English at the read-only level, with "1111" and "2222" in the two user
    ''' slots of row 0 and "8888" in the admin slot (1, 0).
    ''' </summary>
    Public Sub New()
        CMMS.Define.LanguageSoft = CMMS.Define.Language.英文
        CMMS.Define.OperatePW(0, 0) = "1111"
        CMMS.Define.OperatePW(0, 1) = "2222"
        CMMS.Define.OperatePW(1, 0) = "8888"
        CMMS.Define.OperatePower = CMMS.Define.OperatePowers.只读
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PW.Dispose()
        ' Array.Copy writes the saved values back into the same array rather than replacing it. It
        ' walks both 2-D arrays in row-major order over all Saved.Length elements, which needs
        ' Saved to keep Define.OperatePW's shape.
        Array.Copy(Saved, CMMS.Define.OperatePW, Saved.Length)
        CMMS.Define.OperatePower = CMMS.Define.OperatePowers.只读
    End Sub

    ''' <summary>Once the password dialog shows, types Password and presses OK (or Cancel).</summary>
    Private Sub EnterNext(Password As String, Optional Cancel As Boolean = False)
        ' The Tick handler runs on the message loop that ShowDialog pumps, so it can answer the
        ' dialog while the test's ShowDialog call is still blocked.
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                If Not PW.Visible Then Exit Sub
                ' The timer stops before the dialog is answered, so the handler acts only once and
                ' cannot answer a dialog shown later.
                Clock.Stop()
                PW.TxtPassword.Text = Password
                If Cancel Then PW.BtnCancel.PerformClick() Else PW.BtnOK.PerformClick()
            End Sub
        Clock.Start()
    End Sub

    Private Function Level() As CMMS.Define.OperatePowers
        Return CMMS.Define.OperatePower
    End Function

    <Fact>
    Public Sub UserOneGivesTheLevelThatWritesAConfigurationUserTwoCalibrationAdminBoth()
        ' EnterNext has to come before ShowDialog, because ShowDialog does not return until the
        ' tick closes the dialog.
        EnterNext("1111")
        Assert.Equal(DialogResult.OK, PW.ShowDialog())
        Assert.Equal(CMMS.Define.OperatePowers.用户, Level())
        EnterNext("2222")
        Assert.Equal(DialogResult.OK, PW.ShowDialog())
        Assert.Equal(CMMS.Define.OperatePowers.自检, Level())
        EnterNext("8888")
        Assert.Equal(DialogResult.OK, PW.ShowDialog())
        Assert.Equal(CMMS.Define.OperatePowers.厂家, Level())

        ' A correct password followed by Cancel returns Cancel and keeps the 厂家 level from the
        ' step before.
        EnterNext("1111", Cancel:=True)
        Assert.Equal(DialogResult.Cancel, PW.ShowDialog())
        Assert.Equal(CMMS.Define.OperatePowers.厂家, Level())
    End Sub

    <Fact>
    Public Sub AWrongPasswordKeepsTheLevelSaysSoAndLetsTheUserTryAgain()
        CMMS.Define.OperatePower = CMMS.Define.OperatePowers.用户
        ' Show is modeless here, so the test can press OK itself and then see that the dialog
        ' stays open after a wrong password.
        PW.Show()
        PW.TxtPassword.Text = "1112"
        ' The error box is modal, so its OK is queued before the click that shows it.
        AnswerNext(DialogResult.OK)
        PW.BtnOK.PerformClick()
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.密码错误或无权操作), Dialogs.Shown.Last())
        Assert.Equal(CMMS.Define.OperatePowers.用户, Level())
        Assert.True(PW.Visible)
        Assert.Equal("", PW.TxtPassword.Text)
        PW.Hide()
    End Sub

    <Fact>
    Public Sub OperateSetChangesTheLevelsOwnPasswordOnceTypedTwiceAlikeAndNotEmpty()
        Dim Dialog As New CMMS.OperateSet
        ' The level is set before Show because the dialog fills in only that level's own password,
        ' which is "1111" for 用户. The other box stays disabled and empty.
        CMMS.Define.OperatePower = CMMS.Define.OperatePowers.用户
        Dialog.Show()
        Assert.Equal("1111", Dialog.TxtPW1.Text)
        Assert.False(Dialog.TxtPW3.Enabled)
        Assert.Equal("", Dialog.TxtPW3.Text)

        Dialog.TxtPW1.Text = "4321"
        Dialog.TxtRe1.Text = "4312"
        AnswerNext(DialogResult.OK)
        Dialog.BtnOK.PerformClick()
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.密码输入不一致), Dialogs.Shown.Last())
        Assert.Equal("1111", CMMS.Define.OperatePW(0, 0))

        ' Empty text in both boxes matches, so this case reaches the not-empty check.
        Dialog.TxtPW1.Text = ""
        Dialog.TxtRe1.Text = ""
        AnswerNext(DialogResult.OK)
        Dialog.BtnOK.PerformClick()
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.密码不能为空), Dialogs.Shown.Last())
        Assert.Equal("1111", CMMS.Define.OperatePW(0, 0))

        Dialog.TxtPW1.Text = "4321"
        Dialog.TxtRe1.Text = "4321"
        Dialog.BtnOK.PerformClick()
        Dialog.Close()
        Assert.Equal("4321", CMMS.Define.OperatePW(0, 0))
        ' Changing the 用户 password leaves the admin password untouched.
        Assert.Equal("8888", CMMS.Define.OperatePW(1, 0))
        ' The level goes back to read-only so that getting 用户 again can only come from the new
        ' "4321".
        CMMS.Define.OperatePower = CMMS.Define.OperatePowers.只读
        EnterNext("4321")
        Assert.Equal(DialogResult.OK, PW.ShowDialog())
        Assert.Equal(CMMS.Define.OperatePowers.用户, Level())
    End Sub
End Class
