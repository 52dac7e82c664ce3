' Binds the first entry of ContrConfig.BigConfigList to a network settings form holding an
' address-mode choice, four dotted addresses and a six-part MAC address. ReadValue copies fixed
' ConfigList slots into the controls, and WriteValue copies them back using the same slot layout,
' so the two must change together. Loading sets the captions and then reads the values. Becoming
' visible reads or writes according to the shared ReadWriteFlag, and closing writes unless that
' flag is 更换型号. A button pings the first address to test whether it can be reached.
Imports System.Net.NetworkInformation
Imports System.Net
Imports System.Windows.Forms
Public Class Frm_IP

    ''' <summary>
    ''' Panel2 is usable only while RadioButton2 is checked. ReadValue's assignments to RadioButton2
    ''' also raise this event, so loaded settings set the panel state too.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Panel2.Enabled = RadioButton2.Checked
    End Sub


    Private Sub Frm_IP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing skips the write-back only when ReadWriteFlag is 更换型号; in every other state the
        ' controls overwrite the config entry.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then Exit Sub
        WriteValue()

    End Sub

    Private Sub Frm_IP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Linguister()
        ReadValue()

    End Sub

    Private Sub ReadValue()
        Try
            With ContrConfig.BigConfigList.Item(0)
                ' Only a stored 1 selects RadioButton1; any other value, such as 0 or 2, falls
                ' through to RadioButton2.
                RadioButton1.Checked = IIf(.ConfigList(0).IndataValue = 1, True, False)
                If Not RadioButton1.Checked Then
                    RadioButton2.Checked = True
                Else
                    RadioButton2.Checked = False
                End If
                ' Slots 1-4 feed IpAddr1, 11-14 feed IpAddr2, 15-18 feed IpAddr3 and 19-22 feed
                ' IpAddr4, while 5-10 hold the MAC parts between the first and second address. The
                ' list therefore needs at least 23 entries.
                IpAddr1.Addr1 = .ConfigList(1).IndataValue
                IpAddr1.Addr2 = .ConfigList(2).IndataValue
                IpAddr1.Addr3 = .ConfigList(3).IndataValue
                IpAddr1.Addr4 = .ConfigList(4).IndataValue

                IpAddr2.Addr1 = .ConfigList(11).IndataValue
                IpAddr2.Addr2 = .ConfigList(12).IndataValue
                IpAddr2.Addr3 = .ConfigList(13).IndataValue
                IpAddr2.Addr4 = .ConfigList(14).IndataValue

                IpAddr3.Addr1 = .ConfigList(15).IndataValue
                IpAddr3.Addr2 = .ConfigList(16).IndataValue
                IpAddr3.Addr3 = .ConfigList(17).IndataValue
                IpAddr3.Addr4 = .ConfigList(18).IndataValue

                IpAddr4.Addr1 = .ConfigList(19).IndataValue
                IpAddr4.Addr2 = .ConfigList(20).IndataValue
                IpAddr4.Addr3 = .ConfigList(21).IndataValue
                IpAddr4.Addr4 = .ConfigList(22).IndataValue

                MacAddr1.MAC1 = .ConfigList(5).IndataValue
                MacAddr1.MAC2 = .ConfigList(6).IndataValue
                MacAddr1.MAC3 = .ConfigList(7).IndataValue
                MacAddr1.MAC4 = .ConfigList(8).IndataValue
                MacAddr1.MAC5 = .ConfigList(9).IndataValue
                MacAddr1.MAC6 = .ConfigList(10).IndataValue

            End With
        Catch ex As Exception
            ' An exception, such as one from a ConfigList with fewer than 23 entries, stops the
            ' copy at that slot. Controls set before it keep their new values and the later ones
            ' keep their old values.
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            With ContrConfig.BigConfigList.Item(0)

                ' Stores 1 or 0, the distinction ReadValue tests, so reading after a write
                ' restores the same radio choice.
                .ConfigList(0).IndataValue = IIf(RadioButton1.Checked, 1, 0)

                .ConfigList(1).IndataValue = IpAddr1.Addr1
                .ConfigList(2).IndataValue = IpAddr1.Addr2
                .ConfigList(3).IndataValue = IpAddr1.Addr3
                .ConfigList(4).IndataValue = IpAddr1.Addr4

                .ConfigList(11).IndataValue = IpAddr2.Addr1
                .ConfigList(12).IndataValue = IpAddr2.Addr2
                .ConfigList(13).IndataValue = IpAddr2.Addr3
                .ConfigList(14).IndataValue = IpAddr2.Addr4

                .ConfigList(15).IndataValue = IpAddr3.Addr1
                .ConfigList(16).IndataValue = IpAddr3.Addr2
                .ConfigList(17).IndataValue = IpAddr3.Addr3
                .ConfigList(18).IndataValue = IpAddr3.Addr4

                .ConfigList(19).IndataValue = IpAddr4.Addr1
                .ConfigList(20).IndataValue = IpAddr4.Addr2
                .ConfigList(21).IndataValue = IpAddr4.Addr3
                .ConfigList(22).IndataValue = IpAddr4.Addr4

                .ConfigList(5).IndataValue = MacAddr1.MAC1
                .ConfigList(6).IndataValue = MacAddr1.MAC2
                .ConfigList(7).IndataValue = MacAddr1.MAC3
                .ConfigList(8).IndataValue = MacAddr1.MAC4
                .ConfigList(9).IndataValue = MacAddr1.MAC5
                .ConfigList(10).IndataValue = MacAddr1.MAC6

            End With
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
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
        Else
            RadioButton1.Text = "Obtain an IP address automatically"
            RadioButton2.Text = "Use the following IP address"
            Label1.Text = "IP Address"
            Label2.Text = "Subnet Mask"
            Label3.Text = "Default Gateway"
            Label4.Text = "DNS Address"
            Label5.Text = "MAC Address"
        End If
    End Sub

    Private Sub Frm_IP_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Flag values other than 读配置 and 写配置 leave both the config and the controls untouched
            ' when the form is shown.
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pingSender As Ping
        Dim reply As PingReply
        pingSender = New Ping()
        Try
            ' Sends one echo to IpAddr1's address and waits up to 5000 ms. If the send throws, for
            ' example on an invalid address, the button reports failure and exits, and Finally
            ' still disposes the Ping before leaving.
            reply = pingSender.Send(IpAddr1.IpAddress, 5000)
        Catch ex As Exception
            MsgBox(Info(info_Text.连接失败), MsgBoxStyle.Exclamation, Info(info_Text.提示))
            Exit Sub
        Finally
            pingSender.Dispose()
        End Try
        ' Only DestinationNetworkUnreachable gets the check-network message; timeouts and every
        ' other non-success status share the generic failure text.
        If reply.Status = IPStatus.Success Then
            MsgBox(Info(info_Text.连接成功), MsgBoxStyle.Information, Info(info_Text.提示))
        ElseIf reply.Status = IPStatus.DestinationNetworkUnreachable Then
            MsgBox(Info(info_Text.连接失败请检查网络), MsgBoxStyle.Exclamation, Info(info_Text.提示))
        Else
            MsgBox(Info(info_Text.连接失败), MsgBoxStyle.Exclamation, Info(info_Text.提示))
        End If
    End Sub
End Class
