' Drives communication with a connected controller as a step machine. Each call to Main_Cycle
' advances the shared WorkNum counter and performs one step: resetting command flags, reading
' device and optional WiFi data, reading or writing configuration, reading or writing
' production-test registers, and updating firmware. Most steps do nothing unless other code has
' set the matching ComCmd flag, and they clear that flag once they act on it. A failed transfer
' sets WorkNum to 0 so that the next call restarts at the reset step. Results reach the user
' through module events and the UI helpers below, some of which marshal control updates onto the
' owning thread.
Imports System.Runtime.InteropServices


Module Main_Work

#Region "---------------主循环-----------------"
    ''' <summary>
    ''' Runs one step per call, and WorkNum is incremented first, so 0 leads to step 1. After step 7
    ''' the next call reaches Case Else (8), which only sets WorkNum to 1, and the call after that
    ''' is step 2. In normal running the cycle therefore repeats steps 2 to 7, and step 1 follows
    ''' only a failure or the first call. An exception is shown and WorkNum keeps its incremented
    ''' value, so the next call moves on.
    ''' </summary>
    Public Sub Main_Cycle()
        Dim i As Integer
        Dim ST_time As DateTime
        Dim timeStr As String
        Dim flag As Boolean

        Try
            WorkNum += 1

            Select Case WorkNum
                ' Clears the configuration, update and SD-card commands and the error state before
                ' a fresh cycle, and hides the progress bar and exit button.
                Case 1
                    ComCmd.RConfig = False  '读设置标志
                    ComCmd.WConfig = False  '写设置标志
                    ComCmd.UpdateControllor = False
                    ComCmd.ReadSDCard_Data = False  '读SD卡历史数据
                    Com_Err = False
                    ifReadRealTimeDataOK = False
                    RaiseEvent Ev_ProgressBarShow(-1)
                    UI_Set_Exitbutton(False)

                Case 2  '读设备信息
                    If ContrConfig.ReadMoudleInfo = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    ' Reads 43 + 3 = 46 registers starting at 0 into InData, which is copied into
                    ' Define.RealTimeData; the index 25 check below reads from this buffer.
                    If ReadWriteData(Define.ModAddr, 3, 0, 43 + 3, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    InData.CopyTo(Define.RealTimeData, 0)
                    ' The read through BigConfigList(0) happens only for the module names at
                    ' entries 2, 4, 7 and 9 of contrNames.
                    If ifReadMAC Then
                        If ContrConfig.ModuleName = contrNames(2) Or ContrConfig.ModuleName = contrNames(4) _
                            Or ContrConfig.ModuleName = contrNames(7) Or ContrConfig.ModuleName = contrNames(9) _
                            Then
                            If ContrConfig.BigConfigList(0).ReadModValue() = False Then
                                WorkNum = 0
                                Exit Sub
                            End If
                        End If
                    End If

                    ifReadRealTimeDataOK = True
                    ' The WiFi block is 17 * 8 = 136 registers starting at 200, read only for the
                    ' names at entries 4 and 9.
                    If ifReadWiFiInfo And ((ContrConfig.ModuleName = contrNames(4) _
                        Or ContrConfig.ModuleName = contrNames(9))) Then
                        If ReadWriteData(Define.ModAddr, 3, 200, 17 * 8, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        InData.CopyTo(Define.RealTimeWiFiData, 0)
                    End If
                    ' This flag was cleared in step 1, so it is seen here only if it was set
                    ' between the two calls; the SD-card read then takes the rest of this pass.
                    If ComCmd.ReadSDCard_Data = True Then    '读SD卡历史数据
                        If Define.RealTimeData(25) < 20 Then
                            MsgBox(Common.Info(Info_Text.不支持该功能))
                            Frm_EventLog.ReadSDCard_Flag(False)
                            ' Clears ReadSDCard_Data and leaves WorkNum as it is, so this check
                            ' does not run again on the next pass through step 2.
                            ComCmd.ReadSDCard_Data = False
                            Exit Sub
                        End If
                        ' On failure the cycle restarts at step 1; on success WorkNum stays 2, so
                        ' the next call continues with step 3. Both paths hide the progress bar.
                        If Common.ReadSDCard_Data(SDCard_StartID, SDCard_EndID) = False Then
                            ComCmd.ReadSDCard_Data = False
                            WorkNum = 0
                            Frm_EventLog.ReadSDCard_Flag(False)
                            MsgBox(Common.Info(Info_Text.读历史记录失败))
                            UI_ProgressBarShow(-1)
                        Else
                            Frm_EventLog.ReadSDCard_Flag(True)
                            ComCmd.ReadSDCard_Data = False
                            MsgBox(Common.Info(Info_Text.读历史记录成功))
                            UI_ProgressBarShow(-1)
                        End If
                        Exit Sub
                    End If

                Case 3  '读设置
                    ' With no read requested the step is skipped and WorkNum stays 3, so the next
                    ' call goes on to step 4; steps 4 to 7 follow the same pattern.
                    If Not ComCmd.RConfig Then Exit Sub
                    ComCmd.RConfig = False

                    If ContrConfig.ReadConfigs() Then
                        ' ReadWriteFlag holds 读配置 only while the Ev_Set_fr_From handlers run, so
                        ' they can tell that the refresh comes from a configuration read.
                        ReadWriteFlag = _ReadWriteFlag.读配置
                        RaiseEvent Ev_Set_fr_From()
                        ReadWriteFlag = _ReadWriteFlag.无动作
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.读取配置完成))
                    Else
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.读取数据失败))
                        WorkNum = 0
                        Exit Sub
                    End If
                Case 4  '写设置
                    If Not ComCmd.WConfig Then Exit Sub
                    ComCmd.WConfig = False
                    CancelFlag = False
                    ' OperatePower is checked again after the dialog, so writing happens only if
                    ' the level is one of the four allowed ones at that point; any other level
                    ' ends the step silently.
                    If OperatePower = OperatePowers.只读 Or OperatePower = OperatePowers.自检 Then
                        InPW.TopMost = True
                        If InPW.ShowDialog(FrmMain) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    End If

                    If (OperatePower = OperatePowers.监视 Or OperatePower = OperatePowers.用户 Or OperatePower = OperatePowers.厂家 Or OperatePower = OperatePowers.测试) Then
                        UI_Set_Exitbutton(True)
                        If ContrConfig.WriteConfigs() Then
                            RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.模块配置写入完成))
                        Else
                            RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.写入数据失败))
                            WorkNum = 0
                        End If
                    Else

                    End If
                Case 5  '读产测参数
                    If ComCmd.ReadJZData = False Then Exit Sub
                    ' For the names at entries 13 and 15, 34 * 2 = 68 registers from 9000 fill
                    ' JZCSData(0) to (67); other modules read 9 registers into (0) to (8).
                    If ContrConfig.Name = contrNames(13) Or ContrConfig.Name = contrNames(15) Then
                        If ReadWriteData(Define.ModAddr, 3, 9000, 34 * 2, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        For i = 0 To 67
                            JZCSData(i) = InData(i)
                        Next
                    Else
                        If ReadWriteData(Define.ModAddr, 3, 9000, 9, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        For i = 0 To 8
                            JZCSData(i) = InData(i)
                        Next
                    End If
                    JZCSFlag = True
                Case 6  '写产测参数
                    ' WriteJZData packs the target address in its upper 16 bits and the first
                    ' register in its lower 16 bits; zero means nothing to write.
                    If ComCmd.WriteJZData = 0 Then Exit Sub
                    ' The dialog result is not checked here; the allowed-level test below decides.
                    If (OperatePower = OperatePowers.只读 Or OperatePower = OperatePowers.用户) Then
                        InPW.TopMost = True
                        InPW.ShowDialog(FrmMain)
                    End If

                    If (OperatePower = OperatePowers.监视 Or OperatePower = OperatePowers.自检 Or OperatePower = OperatePowers.厂家 Or OperatePower = OperatePowers.测试) Then
                        For i = 0 To UBound(JZDataBuf)
                            ' Entries equal to 65535 are skipped. Each other entry i goes to
                            ' register base + i; for example, (5 << 16) + 1000 sends JZDataBuf(3)
                            ' to address 5, register 1003. The first failed write clears the
                            ' command and restarts the cycle.
                            If JZDataBuf(i) <> 65535& Then
                                If ReadWriteData(CByte(ComCmd.WriteJZData >> 16), 6, CUShort((ComCmd.WriteJZData And 65535) + i), JZDataBuf(i), 0) = False Then
                                    WorkNum = 0
                                    ComCmd.WriteJZData = 0
                                    Exit Sub
                                End If
                            End If
                        Next
                    Else
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.密码错误或无权操作))
                        ComCmd.WriteJZData = 0
                    End If

                    ' The completion message appears only when the block started at register 1000
                    ' + 23 = 1023 on ModAddr; after a denial WriteJZData is already 0 and cannot
                    ' match.
                    If ComCmd.WriteJZData = ((CUInt(ModAddr) << 16) + 1000UI + 23) Then
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.模块配置写入完成))
                    End If
                    ComCmd.WriteJZData = 0
                Case 7  '刷新
                    If Not ComCmd.UpdateControllor Then Exit Sub
                    ' Elapsed whole seconds from before the update call feed the success message.
                    ' Both outcomes clear the command and reset the bar, so a failed update is not
                    ' retried automatically.
                    ST_time = Now

                    flag = Mod_WriteBinFile.UpdateControllor()

                    If flag = True Then
                        ComCmd.UpdateControllor = False
                        Mod_WriteBinFile.Raise_Ev_SetBarValue(-1)
                        Mod_WriteBinFile.Raise_Ev_UpdateOK()

                        timeStr = Common.DisplayTime_sec(CInt(DateDiff(DateInterval.Second, ST_time, Now)))
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.升级成功) + "(" + timeStr + ")")
                    Else
                        ComCmd.UpdateControllor = False
                        Mod_WriteBinFile.Raise_Ev_SetBarValue(-1)
                        RaiseEvent Ev_MsgboxShow(Common.Info(Info_Text.升级失败))
                    End If

                Case Else
                    WorkNum = 1

            End Select


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    Public Sub Works()




    End Sub

#End Region


#Region "写入升级文件到Flash"

#Region "--------界面通知--------"
    Public Event Ev_MsgboxShow(ByVal str As String)
    Delegate Sub De_MsgboxShow(ByVal str As String)
    ''' <summary>
    ''' Shows str as an information box with only an OK button and the localized prompt title.
    ''' </summary>
    Public Sub UI_MsgboxShow(ByVal str As String)
        MsgBox(str, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Common.Info(Info_Text.提示))
    End Sub

    Public Event Ev_ProgressBarShow(ByVal value As Integer)
    Delegate Sub De_ProgressBarShow(ByVal value As Integer)
    Public ProBarCurrentValue As Integer
    ''' <summary>
    ''' A negative value zeroes and hides the bar; any other value shows it and is assigned
    ''' directly, so it must lie within the bar's Minimum and Maximum. ProBarCurrentValue records
    ''' the value given, negatives included.
    ''' </summary>
    Public Sub UI_ProgressBarShow(ByVal value As Integer)
        If value < 0 Then
            FrmMain.StateToolStripProgressBar.Value = 0
            FrmMain.StateToolStripProgressBar.Visible = False
        Else
            FrmMain.StateToolStripProgressBar.Visible = True
            FrmMain.StateToolStripProgressBar.Value = value
        End If
        ProBarCurrentValue = value
    End Sub

    ''' <summary>
    ''' Raises Ev_ProgressBarShow instead of touching the bar, leaving the handlers to apply the
    ''' update.
    ''' </summary>
    Public Sub SetProgressBarValue(ByVal value As Integer)
        RaiseEvent Ev_ProgressBarShow(value)
    End Sub

    Public Event Ev_Set_fr_From()
    Delegate Sub De_Set_fr_From()
    ''' <summary>
    ''' Hiding and then showing fr makes it become visible again, so whatever reacts to that runs
    ''' once more.
    ''' </summary>
    Public Sub UI_Set_fr_From()
        fr.Visible = False
        fr.Visible = True
    End Sub
#End Region

    Delegate Sub De_Set_Button(ByVal isShow As Boolean)
    ''' <summary>
    ''' _Button must be assigned before Main_Cycle runs, since step 1 calls UI_Set_Exitbutton, which
    ''' uses it.
    ''' </summary>
    Public _Button As Button
    Public _Label2 As Label
    Public Sub Set_Button(ByVal isShow As Boolean)
        If isShow = True Then
            _Button.Visible = True
        Else
            _Button.Visible = False
        End If
    End Sub

    Public Sub UI_Set_Exitbutton(ByVal isShow As Boolean)
        ' From a thread other than the button's owner, Invoke runs Set_Button on the owning thread
        ' and waits for it to finish.
        If _Button.InvokeRequired Then
            _Button.Invoke(New De_Set_Button(AddressOf Set_Button), isShow)
        Else
            Set_Button(isShow)
        End If
    End Sub

    Delegate Sub De_SetLabelText(ByVal Lb As Label, ByVal str As String)
    Public Sub UI_SetLabelText(ByVal Lb As Label, ByVal str As String)
        ' Invoke re-enters this method on the label's thread, where InvokeRequired is False and
        ' the text is set directly.
        If Lb.InvokeRequired Then
            Lb.Invoke(New De_SetLabelText(AddressOf UI_SetLabelText), Lb, str)
        Else
            Lb.Text = str
        End If
    End Sub

#End Region

#Region "-------配置界面相关--------"
    Public Function ReadModConfig(ByRef Data1() As UInt16, Optional ByVal WriteConfigNow As Boolean = False) As Boolean

    End Function

    ''' <summary>
    ''' Returns True without reading or changing Data1; the first assignment is overwritten at once.
    ''' </summary>
    Public Function ReadMonitorConfig(ByRef Data1() As UInt16) As Boolean
        ReadMonitorConfig = False
        ReadMonitorConfig = True
        Exit Function
    End Function

    Public Function WriteConfig() As Boolean
    End Function
#End Region

End Module
