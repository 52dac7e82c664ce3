' Edits the WiFi and network settings of the first BigConfig entry in ContrConfig and lists nearby
' WiFi networks. ReadValue copies ConfigList values into the radio buttons, IP boxes, MAC box and
' text boxes, and WriteValue copies them back in the same index layout. The form runs ReadValue on
' load and WriteValue on close, and runs one of them when it becomes visible, depending on
' ReadWriteFlag. While the form is open, Timer1 decodes RealTimeWiFiData into clickable WiFiInfo
' entries, and the buttons queue device commands through ComCmd and JZDataBuf.
Imports System.Net.NetworkInformation
Imports System.Windows.Forms
Public Class Frm_WiFi_CMM366_WiFi
    ''' <summary>
    ''' Holds the last decoded scan text so that Timer1_Tick rebuilds the network list only when
    ''' that text changes.
    ''' </summary>
    Dim WiFiStr As String = ""
    ''' <summary>
    ''' Tracks whether the password in TextBox2 is shown as plain text; PictureBox2_Click flips it.
    ''' </summary>
    Dim isOpen As Boolean
    Private Sub Frm_IP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When ReadWriteFlag is 更换型号, the form closes without writing its controls back and leaves
        ' ifReadWiFiInfo and Timer1 as they are.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        End If
        WriteValue()
        ifReadWiFiInfo = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_IP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sets the labels before ReadValue fills the values, then starts the scan polling.
        Linguister()
        ReadValue()
        ifReadWiFiInfo = True
        Timer1.Enabled = True
    End Sub

    Private Sub ReadValue()
        ' ConfigList layout: 0 is the mode flag, 1-4 IpAddr1, 5-10 the MAC bytes, 11-14 IpAddr2,
        ' 15-18 IpAddr3 and 19-22 IpAddr4.
        Dim pZeroUnit As BigConfig = ContrConfig.BigConfigList(0)
        ' Only the value 1 selects automatic addressing. Any other value selects the manual
        ' option.
        If pZeroUnit.ConfigList(0).IndataValue = 1 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If
        IpAddr1.Addr1 = pZeroUnit.ConfigList(1).IndataValue
        IpAddr1.Addr2 = pZeroUnit.ConfigList(2).IndataValue
        IpAddr1.Addr3 = pZeroUnit.ConfigList(3).IndataValue
        IpAddr1.Addr4 = pZeroUnit.ConfigList(4).IndataValue
        IpAddr2.Addr1 = pZeroUnit.ConfigList(11).IndataValue
        IpAddr2.Addr2 = pZeroUnit.ConfigList(12).IndataValue
        IpAddr2.Addr3 = pZeroUnit.ConfigList(13).IndataValue
        IpAddr2.Addr4 = pZeroUnit.ConfigList(14).IndataValue
        IpAddr3.Addr1 = pZeroUnit.ConfigList(15).IndataValue
        IpAddr3.Addr2 = pZeroUnit.ConfigList(16).IndataValue
        IpAddr3.Addr3 = pZeroUnit.ConfigList(17).IndataValue
        IpAddr3.Addr4 = pZeroUnit.ConfigList(18).IndataValue
        IpAddr4.Addr1 = pZeroUnit.ConfigList(19).IndataValue
        IpAddr4.Addr2 = pZeroUnit.ConfigList(20).IndataValue
        IpAddr4.Addr3 = pZeroUnit.ConfigList(21).IndataValue
        IpAddr4.Addr4 = pZeroUnit.ConfigList(22).IndataValue

        MacAddr1.MAC1 = pZeroUnit.ConfigList(5).IndataValue
        MacAddr1.MAC2 = pZeroUnit.ConfigList(6).IndataValue
        MacAddr1.MAC3 = pZeroUnit.ConfigList(7).IndataValue
        MacAddr1.MAC4 = pZeroUnit.ConfigList(8).IndataValue
        MacAddr1.MAC5 = pZeroUnit.ConfigList(9).IndataValue
        MacAddr1.MAC6 = pZeroUnit.ConfigList(10).IndataValue

        ' The network name and password are decoded from word ranges 16-23 and 32-39 of the same
        ' list.
        TextBox1.Text = UTF8ToChar(pZeroUnit.ConfigList, 16, 23)
        TextBox2.Text = AsciiToChar(pZeroUnit.ConfigList, 32, 39)
        pZeroUnit = Nothing
    End Sub

    Private Sub WriteValue()
        Dim pZeroUnit As BigConfig = ContrConfig.BigConfigList(0)
        ' Stores 1 for automatic addressing and 0 for manual, matching the test in ReadValue.
        pZeroUnit.ConfigList(0).IndataValue = IIf(RadioButton1.Checked, 1, 0)
        pZeroUnit.ConfigList(1).IndataValue = IpAddr1.Addr1
        pZeroUnit.ConfigList(2).IndataValue = IpAddr1.Addr2
        pZeroUnit.ConfigList(3).IndataValue = IpAddr1.Addr3
        pZeroUnit.ConfigList(4).IndataValue = IpAddr1.Addr4
        pZeroUnit.ConfigList(11).IndataValue = IpAddr2.Addr1
        pZeroUnit.ConfigList(12).IndataValue = IpAddr2.Addr2
        pZeroUnit.ConfigList(13).IndataValue = IpAddr2.Addr3
        pZeroUnit.ConfigList(14).IndataValue = IpAddr2.Addr4
        pZeroUnit.ConfigList(15).IndataValue = IpAddr3.Addr1
        pZeroUnit.ConfigList(16).IndataValue = IpAddr3.Addr2
        pZeroUnit.ConfigList(17).IndataValue = IpAddr3.Addr3
        pZeroUnit.ConfigList(18).IndataValue = IpAddr3.Addr4
        pZeroUnit.ConfigList(19).IndataValue = IpAddr4.Addr1
        pZeroUnit.ConfigList(20).IndataValue = IpAddr4.Addr2
        pZeroUnit.ConfigList(21).IndataValue = IpAddr4.Addr3
        pZeroUnit.ConfigList(22).IndataValue = IpAddr4.Addr4

        pZeroUnit.ConfigList(5).IndataValue = MacAddr1.MAC1
        pZeroUnit.ConfigList(6).IndataValue = MacAddr1.MAC2
        pZeroUnit.ConfigList(7).IndataValue = MacAddr1.MAC3
        pZeroUnit.ConfigList(8).IndataValue = MacAddr1.MAC4
        pZeroUnit.ConfigList(9).IndataValue = MacAddr1.MAC5
        pZeroUnit.ConfigList(10).IndataValue = MacAddr1.MAC6
        ' The name and password are encoded into the same ranges that ReadValue decodes, so a read
        ' after a write gives the same text back.
        CharToUTF8(pZeroUnit.ConfigList, 16, 23, TextBox1.Text)
        CharToAscii(pZeroUnit.ConfigList, 32, 39, TextBox2.Text, 0)
        pZeroUnit = Nothing
    End Sub

    Private Sub Linguister()
        ' Any language other than 简体中文 gets the English captions.
        If LanguageSoft = Language.简体中文 Then
            RadioButton1.Text = "自动获得IP地址"
            RadioButton2.Text = "使用下面的IP地址"
            Label1.Text = "IP地址"
            Label2.Text = "子网掩码"
            Label3.Text = "默认网关"
            Label4.Text = "DNS地址"
            Label5.Text = "MAC地址"
            Label7.Text = "密码"
            Button2.Text = "刷新"
            Button3.Text = "读取"
            Button4.Text = "写入"
        Else
            RadioButton1.Text = "Obtain an IP address automatically"
            RadioButton2.Text = "Use the following IP address"
            Label1.Text = "IP Address"
            Label2.Text = "Subnet Mask"
            Label3.Text = "Default Gateway"
            Label4.Text = "DNS Address"
            Label5.Text = "MAC Address"
            Label7.Text = "Password"
            Button2.Text = "Refresh"
            Button3.Text = "Read"
            Button4.Text = "Write"
        End If
    End Sub

    Private Sub Frm_IP_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Flag values other than 读配置 and 写配置 leave the controls and the configuration
            ' untouched.
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using ping As New Ping
            Dim pingreply As PingReply
            Try
                ' Pings the address in IpAddr1 and waits up to 5000 ms. If Send throws, the
                ' failure message is shown and the method returns before pingreply is read.
                pingreply = ping.Send(IpAddr1.IpAddress, 5000)
            Catch ex As Exception
                MsgBox(Common.Info(Parameter.info_Text.连接失败), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Common.Info(Parameter.info_Text.提示))
                Exit Sub
            End Try
            If pingreply.Status = IPStatus.Success Then
                MsgBox(Common.Info(Parameter.info_Text.连接成功), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Common.Info(Parameter.info_Text.提示))
            ElseIf pingreply.Status = IPStatus.DestinationNetworkUnreachable Then
                MsgBox(Common.Info(Parameter.info_Text.连接失败请检查网络), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Common.Info(Parameter.info_Text.提示))
            Else
                MsgBox(Common.Info(Parameter.info_Text.连接失败), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Common.Info(Parameter.info_Text.提示))
            End If
        End Using
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The manual address panel is enabled only when automatic addressing is off.
        Panel2.Enabled = Not RadioButton1.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Queues a one-word payload with the value 1. The command packs ModAddr into the upper 16
        ' bits and adds 39, so ModAddr 3 gives 3*65536+39 = 196647.
        JZDataBuf = New UShort(0) {}
        JZDataBuf(0) = 1
        ComCmd.WriteJZData = (CUInt(ModAddr) << 16) + 39
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a communication error the buffer is zeroed and WiFiStr is emptied, so the list is
        ' rebuilt on the first good tick after the error.
        If (ComData_Err Or Com_Err) Then
            Array.Clear(RealTimeWiFiData, 0, RealTimeWiFiData.Length)
            WiFiStr = ""
            DisposeWiFiEntries()
            Exit Sub
        End If
        Button3.Enabled = True
        Button4.Enabled = True
        Dim tStr As String = ""
        ' Each UShort becomes two bytes, low byte first. For example &H4241 becomes &H41 then
        ' &H42, and that byte array is decoded as UTF-8.
        Dim ByteBuf(RealTimeWiFiData.Length * 2 - 1) As Byte
        Dim i As Integer = 0
        For Each v As UShort In RealTimeWiFiData
            ByteBuf(i) = v And &HFF
            i += 1
            ByteBuf(i) = v >> 8
            i += 1
        Next
        tStr = System.Text.Encoding.UTF8.GetString(ByteBuf).Trim
        ' If the text is unchanged, the method returns here, which keeps the existing entries and
        ' their handlers instead of recreating them each tick.
        If tStr = WiFiStr Then
            Exit Sub
        Else
            WiFiStr = tStr
        End If

        If tStr <> "" Then
            ' The scan text is one network per CRLF-separated line, with the name and signal
            ' strength separated by a comma.
            Dim lines As String() = Split(Trim(tStr), vbCrLf)
            DisposeWiFiEntries()
            ' Drops the last element of the split, so with a single line the array becomes empty
            ' and no entries are added.
            ReDim Preserve lines(lines.Length - 2)
            For Each line As String In lines
                Dim fields As String() = Split(line, ",")
                ' Skips lines with no comma and lines whose first field contains "+EVENT". Lines
                ' with an empty first field are skipped on the next line.
                If fields.Length > 1 And Not fields(0).Contains("+EVENT") Then
                    If fields(0) = "" Then Continue For
                    '加载
                    Dim wi As New WiFiInfo
                    wi.WiFiName = Trim(fields(0))
                    ' Val reads only the leading number of the field, so a non-numeric field gives
                    ' 0.
                    wi.WiFiSignalStrength = Val(fields(1))
                    AddHandler wi.MyClick, AddressOf WiFiInfo_MyClick
                    FlowLayoutPanel1.Controls.Add(wi)
                End If
            Next
        End If
    End Sub

    ''' <summary>Disposing an entry also takes it out of the list.</summary>
    Private Sub DisposeWiFiEntries()
        ' Loops over a copied array because each Dispose removes the control from the collection
        ' being looped over.
        For Each c As Control In FlowLayoutPanel1.Controls.Cast(Of Control).ToArray()
            c.Dispose()
        Next
    End Sub

    Private Sub WiFiInfo_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim wi As WiFiInfo = CType(sender, WiFiInfo)
        ' Clicking an entry copies its name into the network name box. The password still has to
        ' be entered.
        TextBox1.Text = wi.WiFiName
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If isOpen Then
            PictureBox2.Image = My.Resources.Resources.闭眼
            TextBox2.PasswordChar = "*"
            isOpen = False
        Else
            PictureBox2.Image = My.Resources.Resources.睁眼
            ' Setting PasswordChar to an empty string gives a null character, which turns the
            ' masking off.
            TextBox2.PasswordChar = ""
            isOpen = True
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Requests a configuration read and sets WorkNum to 2. The text boxes are then refilled
        ' straight away from whatever ContrConfig holds at the moment of the click.
        ComCmd.RConfig = True
        If WorkNum <> 2 Then WorkNum = 2
        TextBox1.Text = UTF8ToChar(ContrConfig.BigConfigList(0).ConfigList, 16, 23)
        TextBox2.Text = AsciiToChar(ContrConfig.BigConfigList(0).ConfigList, 32, 39)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Builds a 48-word buffer (indices 0-47) so that ranges 16-23 and 32-39 fit. The command
        ' adds 1023 to ModAddr<<16, so ModAddr 1 gives 65536+1023 = 66559.
        JZDataBuf = New UShort(47) {}
        CharToUTF8(JZDataBuf, 16, 23, TextBox1.Text)
        CharToAscii(JZDataBuf, 32, 39, TextBox2.Text, 0)
        ComCmd.WriteJZData = (CUInt(ModAddr) << 16) + 1000UI + 23
        WorkNum = 5
    End Sub
End Class
