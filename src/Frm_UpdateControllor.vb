''' <summary>The controller upgrade page.</summary>
Public Class Frm_UpdateControllor

    ''' <summary>
    ''' Set by FrmMain while the link is down, as it is while the module restarts after an upgrade;
    ''' the page tells the user so and clears it once the link is back.
    ''' </summary>
    Public Shared RestartFlag As Boolean
    ''' <summary>From the Upgrade click until Main_Work ends the upgrade with Ev_SetBarValue(-1).</summary>
    Private Busy As Boolean

    Private Sub Frm_UpdateControllor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        AddHandler Mod_WriteBinFile.Ev_SetBarValue, AddressOf Bin_SetBarValue
        AddHandler Mod_WriteBinFile.Ev_UpdateOK, AddressOf Bin_UpdateOK
        TmrState_Tick(sender, e)
        TmrState.Start()
    End Sub

    ''' <summary>FrmMain opens a new page each time, so a closed one lets go of the events.</summary>
    Private Sub Frm_UpdateControllor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TmrState.Stop()
        RemoveHandler Mod_WriteBinFile.Ev_SetBarValue, AddressOf Bin_SetBarValue
        RemoveHandler Mod_WriteBinFile.Ev_UpdateOK, AddressOf Bin_UpdateOK
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Bin Files (*.bin)|*.bin|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then TxtFile.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Loads the file into BinFileBytesArr and hands the upgrade to Main_Work, which runs it over USB
    ''' only and shows the result; on a COM port it fails.
    ''' </summary>
    Private Sub BtnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpgrade.Click
        Try
            BinFileBytesArr = IO.File.ReadAllBytes(TxtFile.Text)
        Catch ex As Exception
            MsgBox(Info(info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            Exit Sub
        End Try
        If BinFileBytesArr.Length = 0 Then
            MsgBox(Info(info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            Exit Sub
        End If
        ' One step for each frame ReadWriteBin reports: the announce, the CRC, every chunk, the finish.
        ProgressBar1.Maximum = 3 + (BinFileBytesArr.Length + MAXWriteDataSize - 1) \ MAXWriteDataSize
        ProgressBar1.Value = 0
        LblState.Text = IIf(LanguageSoft = Language.简体中文, "正在升级...", "Upgrading...")
        Busy = True
        BtnUpgrade.Enabled = False
        BtnBrowse.Enabled = False
        ComCmd.UpdateControllor = True
    End Sub

    Private Sub Bin_SetBarValue(ByVal value As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf Bin_SetBarValue), value)
            Exit Sub
        End If
        If value < 0 Then
            ' -1 ends the upgrade either way; Ev_UpdateOK follows only a success.
            Busy = False
            LblState.Text = Info(info_Text.升级失败)
        ElseIf ProgressBar1.Value < ProgressBar1.Maximum Then
            ' ReadWriteBin reports each frame the module echoed, with a value it does not keep up, so
            ' the page counts the reports.
            ProgressBar1.Value += 1
        End If
    End Sub

    Private Sub Bin_UpdateOK()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Bin_UpdateOK))
            Exit Sub
        End If
        LblState.Text = Info(info_Text.升级成功)
    End Sub

    Private Sub TmrState_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrState.Tick
        If RestartFlag And Not (Com_Err Or ComData_Err) Then RestartFlag = False
        ' Main_Work drops the request when the link fails before the upgrade begins.
        If Busy And Not ComCmd.UpdateControllor Then Bin_SetBarValue(-1)
        LblLink.Visible = RestartFlag
        BtnUpgrade.Enabled = Not Busy And Not RestartFlag
        BtnBrowse.Enabled = Not Busy
    End Sub

    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "控制器升级"
            Label1.Text = "固件文件"
            BtnBrowse.Text = "浏览..."
            BtnUpgrade.Text = "升级"
            LblLink.Text = "模块未连接（升级后模块会重启），请等待或重新连接。"
        Else
            GroupBox1.Text = "Controller Upgrade"
            Label1.Text = "Firmware"
            BtnBrowse.Text = "Browse..."
            BtnUpgrade.Text = "Upgrade"
            LblLink.Text = "Module not connected; it restarts after an upgrade. Wait or reconnect."
        End If
    End Sub
End Class
