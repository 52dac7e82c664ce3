' Runs the polling timer and the configuration commands of the main window. TmrWork_Tick stops the
' timer, calls Main_Cycle, and then redraws the status bar from ComData_Err, Com_Err, RealTimeData
' and the selected and detected model names, before restarting the timer. The read and write
' handlers do not move data themselves: they set ComCmd.RConfig or ComCmd.WConfig (read also sets
' WorkNum to 2). Read first swaps ContrConfig to match the detected ModuleName, while write
' refuses when the two differ. Save, permission, help, print and language handlers complete the
' menus.
Imports System.IO
Imports System.Threading


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "定时工作"
    Public Sub TmrWork_Tick(sender As Object, e As EventArgs) Handles TmrWork.Tick
        ' The timer is stopped first so no second tick can start while Main_Cycle or the modal
        ' prompt further down is running. It is started again at the end on both the error path
        ' and the connected path.
        TmrWork.Stop()
        Main_Cycle()
        If ComData_Err Or Com_Err Then
            Frm_UpdateControllor.RestartFlag = True
            ' While the link is down, each retry tick waits 500 ms instead of the 100 ms used when
            ' connected.
            TmrWork.Interval = 500
            ' XHnum counts consecutive failed ticks and is capped at 15. Only a successful tick
            ' for ContrNames(14) resets it to 0, so for that model the restart hint appears after
            ' 15 failed ticks, about 7.5 s at 500 ms each plus Main_Cycle time.
            Cmd.XHnum += 1
            If Cmd.XHnum > 15 Then
                Cmd.XHnum = 15
            End If
            If (ContrConfig.Name = ContrNames(14) And Cmd.XHnum = 15) Then
                If LanguageSoft = Language.简体中文 Then
                    PicConnToolStripStatusLabel.Text = Info(info_Text.未连接) & "(若无法连接，可尝试断电重启云猫)"
                Else
                    PicConnToolStripStatusLabel.Text = Info(info_Text.未连接) & "(Please Restart Module)"
                End If
            Else
                PicConnToolStripStatusLabel.Text = Info(info_Text.未连接)
            End If

            ' Tag toggles between 0 and 1 on every failed tick, so the icon alternates between the
            ' two images and blinks at the 500 ms retry rate. Any Tag value other than 1 shows the
            ' fault image first.
            If PicConnToolStripStatusLabel.Tag = 1 Then
                PicConnToolStripStatusLabel.Image = My.Resources.通讯连接
                PicConnToolStripStatusLabel.Tag = 0
            Else
                PicConnToolStripStatusLabel.Image = My.Resources.通讯故障
                PicConnToolStripStatusLabel.Tag = 1
            End If

            ' Read and write stay disabled while disconnected. The connected path turns them back
            ' on.
            ReadToolStripButton.Enabled = False
            ReadToolStripMenuItem.Enabled = False
            WriteToolStripButton.Enabled = False
            WriteToolStripMenuItem.Enabled = False
            Warn1.Visible = False

            ' All port LEDs are reset to the unlit image, because no live bits are available
            ' without a connection.
            TLSRS485.Image = My.Resources.Green_Ulight
            ' The signal label depends on the model. ContrNames(4) and (9) show WiFi,
            ' ContrNames(2) and (7) hide it, and every other model shows GSM at zero bars.
            If ContrConfig.Name = ContrNames(4) Or ContrConfig.Name = ContrNames(9) Then
                TslGSM.Visible = True
                TslGSM.Text = " |  WiFi:"
                TslGSM.Image = My.Resources._0
            ElseIf ContrConfig.Name = ContrNames(2) Or ContrConfig.Name = ContrNames(7) Then
                TslGSM.Visible = False
            Else
                TslGSM.Visible = True
                TslGSM.Text = " |  GSM:"
                TslGSM.Image = My.Resources.GSM0
            End If
            ' ContrNames(14) and (16) have no Link or RS485 indicator. GSM is then the first item
            ' on the bar, so its text loses the leading separator.
            If ContrConfig.Name = ContrNames(14) Or ContrConfig.Name = ContrNames(16) Then
                TLSLink.Text = ""
                TLSLink.Image = Nothing
                TLSRS485.Visible = False
                TslGSM.Text = " GSM:"
            Else
                TLSLink.Text = "Link"
                TLSLink.Image = My.Resources.Green_Ulight
                TLSRS485.Visible = True
                ' This leaves the WiFi text set above unchanged for ContrNames(4) and (9).
                If Not (ContrConfig.Name = ContrNames(4) Or ContrConfig.Name = ContrNames(9)) Then TslGSM.Text = "  |  GSM:"
            End If

            ' The first three names are compared with ContrConfig.Name and the last two with
            ' ModuleName. RS232 is hidden when any of these comparisons matches.
            If ContrConfig.Name = ContrNames(5) Or ContrConfig.Name = ContrNames(11) Or ContrConfig.Name = ContrNames(1) Or ContrConfig.Name = ContrNames(14) Or ContrConfig.ModuleName = ContrNames(15) Or ContrConfig.ModuleName = ContrNames(16) Then
                TLSRS232.Visible = False
            Else
                TLSRS232.Visible = True
                TLSRS232.Image = My.Resources.Green_Ulight
            End If

            If ContrConfig.ModuleName = ContrNames(16) Then
                TLSLink.Visible = False
            Else
                TLSLink.Visible = True
                TLSLink.Image = My.Resources.Green_Ulight
            End If
        Else
            ' Once connected, the timer polls every 100 ms.
            TmrWork.Interval = 100 '通讯间隔
            ' The status suffix is chosen from the detected ModuleName, not from the model
            ' selected in the tree.
            Select Case ContrConfig.ModuleName
                Case ContrNames(1)
                    PicConnToolStripStatusLabel.Text = Info(info_Text.已连接) & "- 3G+ETHERNET"
                Case ContrNames(2), ContrNames(7)
                    PicConnToolStripStatusLabel.Text = Info(info_Text.已连接) & " - ETHERNET"
                Case ContrNames(15), ContrNames(3), ContrNames(8), ContrNames(4), ContrNames(9), ContrNames(5), ContrNames(11), ContrNames(6), ContrNames(10), ContrNames(12), ContrNames(0), ContrNames(16), ContrNames(13)
                    PicConnToolStripStatusLabel.Text = Info(info_Text.已连接) & " - " & ContrConfig.ModuleName
                Case ContrNames(14)
                    ' This is the only place XHnum is reset, which re-arms the 15-tick restart
                    ' hint for this model.
                    Cmd.XHnum = 0
                    PicConnToolStripStatusLabel.Text = Info(info_Text.已连接) & " - " & ContrConfig.ModuleName
                Case Else
                    PicConnToolStripStatusLabel.Text = Info(info_Text.已连接)
            End Select
            PicConnToolStripStatusLabel.Image = My.Resources.通讯正常
            ReadToolStripButton.Enabled = True
            ReadToolStripMenuItem.Enabled = True
            WriteToolStripButton.Enabled = True
            WriteToolStripMenuItem.Enabled = True

            If ContrConfig.ModuleName = ContrNames(16) Then
                TLSLink.Visible = False
            Else
                ' RealTimeData(0) is a bit field. Bit 4 lights Link, bit 3 lights RS485 and bit 5
                ' lights RS232, each using LED亮 when set and Green_Ulight when clear.
                If BitState(RealTimeData(0), 4) Then
                    If ContrConfig.Name = ContrNames(14) Then
                        TLSLink.Text = ""
                        TLSLink.Image = Nothing
                    Else
                        TLSLink.Text = "Link"
                        TLSLink.Image = My.Resources.LED亮
                    End If
                Else
                    If ContrConfig.Name = ContrNames(14) Then
                        TLSLink.Text = ""
                        TLSLink.Image = Nothing
                    Else
                        TLSLink.Text = "Link"
                        TLSLink.Image = My.Resources.Green_Ulight
                    End If
                End If

            End If

            If ContrConfig.Name = ContrNames(14) Or ContrConfig.Name = ContrNames(16) Then
                TLSRS485.Visible = False
            Else
                TLSRS485.Visible = True
                If BitState(RealTimeData(0), 3) Then
                    TLSRS485.Image = My.Resources.LED亮
                Else
                    TLSRS485.Image = My.Resources.Green_Ulight
                End If
            End If

            If ContrConfig.ModuleName = ContrNames(5) Or ContrConfig.ModuleName = ContrNames(11) Or ContrConfig.ModuleName = ContrNames(1) Or ContrConfig.ModuleName = ContrNames(14) Or ContrConfig.ModuleName = ContrNames(15) Or ContrConfig.ModuleName = ContrNames(16) Then
                TLSRS232.Visible = False
            Else
                TLSRS232.Visible = True
                If BitState(RealTimeData(0), 5) Then
                    TLSRS232.Image = My.Resources.LED亮
                Else
                    TLSRS232.Image = My.Resources.Green_Ulight
                End If
            End If

            If ContrConfig.ModuleName = ContrNames(4) Or ContrConfig.ModuleName = ContrNames(9) Then
                TslGSM.Text = " |  WiFi:"
                ' RealTimeData(40) is mapped to bars in bands: 75 or more gives 4 bars, 50 to 74
                ' gives 3, 25 to 49 gives 2, 1 to 24 gives 1, and anything lower gives 0. For
                ' example, 60 shows _3.
                If RealTimeData(40) >= 75 Then
                    TslGSM.Image = My.Resources._4
                ElseIf RealTimeData(40) >= 50 Then
                    TslGSM.Image = My.Resources._3
                ElseIf RealTimeData(40) >= 25 Then
                    TslGSM.Image = My.Resources._2
                ElseIf RealTimeData(40) >= 1 Then
                    TslGSM.Image = My.Resources._1
                Else
                    TslGSM.Image = My.Resources._0
                End If
            Else
                If (ContrConfig.Name = ContrNames(14) Or ContrConfig.Name = ContrNames(16)) Then
                    TslGSM.Text = " GSM:"
                Else
                    TslGSM.Text = "  |  GSM:"
                End If
                ' RealTimeData(8) equal to 0 or above 32 shows no signal. Values 25 to 32 give
                ' GSM3, 9 to 24 give GSM2, and lower values give GSM1. For example, 20 shows GSM2.
                If RealTimeData(8) = 0 Or RealTimeData(8) > 32 Then
                    TslGSM.Image = My.Resources.GSM0
                ElseIf RealTimeData(8) > 24 Then
                    TslGSM.Image = My.Resources.GSM3
                ElseIf RealTimeData(8) > 8 Then
                    TslGSM.Image = My.Resources.GSM2
                Else
                    TslGSM.Image = My.Resources.GSM1
                End If
            End If

            '注意：检查连接后会询问是否读取配置
            If FirstConnect = False Then
                ' The prompt is asked only once while FirstConnect is False, and FirstConnect
                ' becomes True whichever button is pressed. The timer is still stopped here, so
                ' polling pauses until the dialog closes. OK runs the read handler directly.
                If MsgBox(Info(info_Text.通讯已连接是否读取配置), MsgBoxStyle.Information + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ReadToolStripButton_Click(sender, e)
                End If
                FirstConnect = True
            End If

        End If
        ' The timer restarts with whichever interval this tick set.
        TmrWork.Start()
    End Sub
#End Region


#Region "控制器菜单"
    Private Sub ReadToolStripButton_Click(sender As Object, e As EventArgs) Handles ReadToolStripButton.Click, ReadToolStripMenuItem.Click
        ' The loaded file name is cleared, because the tree is about to hold data read from the
        ' module rather than from a file.
        ConfigToolStripTextBox.Text = ""
        ConfigToolStripTextBox.Visible = False
        ConfigToolStripLabel.Visible = False

        ' When the detected model differs from the selected one, ContrConfig is replaced with the
        ' matching class and the tree is rebuilt. Several names share a class and are told apart
        ' by the name passed in; for example, CMM366_4G serves ContrNames(6), (10) and (12). An
        ' unknown model warns the user and exits without requesting a read.
        If ContrConfig.ModuleName <> ContrConfig.Name Then
            Select Case ContrConfig.ModuleName
                Case ContrNames(1)
                    ContrConfig = New CMM368_contr
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(2)
                    ContrConfig = New CMM366_ET
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(3)
                    ContrConfig = New CMM366_3G
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(4)
                    ContrConfig = New CMM366_WiFi
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(5)
                    ContrConfig = New CMM365_2G
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(6)
                    ContrConfig = New CMM366_4G
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(7)
                    ContrConfig = New CMM366_ET(ContrNames(7))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(8)
                    ContrConfig = New CMM366_3G(ContrNames(8))
                    ContrConfig.LoadTree(TreeView1)

                Case ContrNames(9)
                    ContrConfig = New CMM366_WiFi(ContrNames(9))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(10)
                    ContrConfig = New CMM366_4G(ContrNames(10))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(12)
                    ContrConfig = New CMM366_4G(ContrNames(12))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(11)
                    ContrConfig = New CMM365_2G(ContrNames(11))
                    ContrConfig.LoadTree(TreeView1)

                Case ContrNames(0)
                    ContrConfig = New CMM366B_4G(ContrNames(0))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(16)
                    ContrConfig = New CMM376_4G(ContrNames(16))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(13)
                    ContrConfig = New CMM366B_4G_DORMENIA(ContrNames(13))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(15)
                    ContrConfig = New CMM366B_4G_DORMENIA_RF(ContrNames(15))
                    ContrConfig.LoadTree(TreeView1)
                Case ContrNames(14)
                    ContrConfig = New CMM365_4G(ContrNames(14))
                    ContrConfig.LoadTree(TreeView1)

                Case Else
                    MsgBox(Info(info_Text.请选择正确的模块型号), MsgBoxStyle.Exclamation, Info(info_Text.警告))
                    Exit Sub
            End Select
            ' The root node is selected while ReadWriteFlag is 更换型号, and the flag returns to 无动作
            ' right afterward. Code that checks the flag sees the model swap only during that
            ' selection.
            ReadWriteFlag = _ReadWriteFlag.更换型号
            TreeView1.SelectedNode = TreeView1.Nodes(0)
            ReadWriteFlag = _ReadWriteFlag.无动作
        End If

        ' The window title is rebuilt after any swap, so it shows the model now in ContrConfig.
        Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        ' This only raises the read request; the actual transfer is driven elsewhere through
        ' ComCmd.RConfig and WorkNum.
        ComCmd.RConfig = True
        If WorkNum <> 2 Then
            WorkNum = 2
        End If
    End Sub
#End Region

#Region "读配置"
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' This only sets CancelFlag; any running read stops only where that flag is checked.
        CancelFlag = True
    End Sub
#End Region

#Region "写配置"
    Private Sub WriteToolStripButton_Click(sender As Object, e As EventArgs) Handles WriteToolStripButton.Click, WriteToolStripMenuItem.Click
        ' Unlike read, write never swaps the model automatically. The user must select the model
        ' that was detected.
        If (ContrConfig.Name <> ContrConfig.ModuleName) Then
            MsgBox(Info(info_Text.请选择正确的模块型号), MsgBoxStyle.Exclamation, Info(info_Text.警告))
            Exit Sub
        End If

        If (MsgBox(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Info(info_Text.警告)) = MsgBoxResult.Ok) Then
            ' UI_Set_fr_From runs while ReadWriteFlag is 写配置. The flag is reset before WConfig is
            ' raised, so the write request starts only after the form values have been collected.
            ReadWriteFlag = _ReadWriteFlag.写配置
            UI_Set_fr_From()
            ReadWriteFlag = _ReadWriteFlag.无动作
            ComCmd.WConfig = True
        End If
    End Sub
#End Region

#Region "保存菜单"
    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        ' This saves to the path shown in the toolbar box. If SaveFile reports False, the user is
        ' sent to Save As.
        If Not SaveFile(ConfigToolStripTextBox.Text) Then
            SaveAsToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim FileName As String
        ' Only .hgm configuration files are offered.
        Dim fs As New SaveFileDialog()
        fs.FileName = ""
        fs.Filter = "Config Files (*.hgm)|*.hgm"

        Try
            If fs.ShowDialog(Me) = DialogResult.OK Then
                FileName = fs.FileName
                ' The path is shown before saving and is cleared again if saving fails or throws.
                ' The box therefore keeps only a path that was saved successfully. An exception is
                ' swallowed without any message.
                ConfigToolStripTextBox.Text = FileName
                ConfigToolStripLabel.Visible = True
                ConfigToolStripTextBox.Visible = True
                If SaveFile(ConfigToolStripTextBox.Text) Then
                    MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Information, Info(info_Text.保存))
                Else
                    ConfigToolStripTextBox.Text = ""
                    ConfigToolStripLabel.Visible = False
                    ConfigToolStripTextBox.Visible = False
                    MsgBox(Info(info_Text.文件保存失败), MsgBoxStyle.Exclamation, Info(info_Text.警告))
                End If
            End If
        Catch
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripLabel.Visible = False
            ConfigToolStripTextBox.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button share the same save logic.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        SaveToolStripButton_Click(sender, e)
    End Sub
#End Region

#Region "操作权限"
    Private Sub PermissionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PermissionToolStripMenuItem.Click
        ' Cancelling the password dialog ends the action. Otherwise, OperateSet opens only if
        ' OperatePower is above 0 after the dialog closes.
        If (InPW.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        End If
        If (OperatePower > 0) Then
            OperateSet.ShowDialog()
        End If
    End Sub
#End Region

#Region "关于"
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub
#End Region

#Region "帮助"
    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IndexToolStripMenuItem.Click
        Dim Path As String = ""
        ' The same help file next to the executable is opened whatever language is selected.
        Path = Application.StartupPath & "\Help_CN.chm"
        Help.ShowHelp(Me, Path)
    End Sub
#End Region

#Region "打印"
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        PrintConfig.c()
    End Sub
#End Region

#Region "选择语言"
    ''' <summary>
    ''' The order matters: the language is set first, then ChangeLanguage runs, then the tree is
    ''' rebuilt so its node texts use the new language, the root is expanded and selected, and
    ''' InitConTypeKeyValues runs last.
    ''' </summary>
    Private Sub 英文EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 英文EnglishToolStripMenuItem.Click
        LanguageSoft = Language.英文
        ChangeLanguage()
        ContrConfig.LoadTree(TreeView1)
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        InitConTypeKeyValues()
    End Sub

    ''' <summary>
    ''' This mirrors the English handler step for step, with only the language value changed.
    ''' </summary>
    Private Sub 简体中文CHSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 简体中文CHSToolStripMenuItem.Click
        LanguageSoft = Language.简体中文
        ChangeLanguage()
        ContrConfig.LoadTree(TreeView1)
        TreeView1.Nodes(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes(0)
        InitConTypeKeyValues()
    End Sub

#End Region


#Region "设计器代码"

#End Region
End Class
