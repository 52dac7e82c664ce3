' Edits the network settings held in the first entry of Define.ContrConfig.BigConfigList: a mode
' chosen with the two radio buttons, four four-part addresses and a six-part MAC. ReadValue and
' WriteValue copy between that entry's ConfigList and the controls using one fixed index map, so
' the two must change together. On load the form sets its captions and then reads the settings.
' When it becomes visible it reads or writes depending on Define.ReadWriteFlag, and on closing it
' writes unless the flag is 更换型号. Button1 pings the first address.
Imports System.Net.NetworkInformation

Public Class Frm_IP_CMM366_ET

    Private Sub Frm_IP_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any flag value except 更换型号 saves the controls back on close, including 读配置, so edits
        ' made while the form was open are kept.
        If Define.ReadWriteFlag <> Define._ReadWriteFlag.更换型号 Then
            WriteValue()
        End If
    End Sub

    Private Sub Frm_IP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub
    ''' <summary>
    ''' This index map is shared with WriteValue: 0 is the mode, 1-4 IpAddr1, 5-10 MacAddr1, 11-14
    ''' IpAddr2, 15-18 IpAddr3 and 19-22 IpAddr4, so the entry needs at least 23 items.
    ''' </summary>
    Private Sub ReadValue()
        Try
            With Define.ContrConfig.BigConfigList.Item(0)
                ' Only a stored 1 selects RadioButton1. A 0 or any other value, say 2, selects
                ' RadioButton2, which also unchecks RadioButton1 and so updates Panel2 through
                ' RadioButton1_CheckedChanged.
                If (.ConfigList.Item(0).IndataValue = 1) Then
                    RadioButton1.Checked = True
                Else
                    RadioButton2.Checked = True
                End If
                IpAddr1.Addr1 = .ConfigList.Item(1).IndataValue
                IpAddr1.Addr2 = .ConfigList.Item(2).IndataValue
                IpAddr1.Addr3 = .ConfigList.Item(3).IndataValue
                IpAddr1.Addr4 = .ConfigList.Item(4).IndataValue

                IpAddr2.Addr1 = .ConfigList.Item(11).IndataValue
                IpAddr2.Addr2 = .ConfigList.Item(12).IndataValue
                IpAddr2.Addr3 = .ConfigList.Item(13).IndataValue
                IpAddr2.Addr4 = .ConfigList.Item(14).IndataValue

                IpAddr3.Addr1 = .ConfigList.Item(15).IndataValue
                IpAddr3.Addr2 = .ConfigList.Item(16).IndataValue
                IpAddr3.Addr3 = .ConfigList.Item(17).IndataValue
                IpAddr3.Addr4 = .ConfigList.Item(18).IndataValue

                IpAddr4.Addr1 = .ConfigList.Item(19).IndataValue
                IpAddr4.Addr2 = .ConfigList.Item(20).IndataValue
                IpAddr4.Addr3 = .ConfigList.Item(21).IndataValue
                IpAddr4.Addr4 = .ConfigList.Item(22).IndataValue

                MacAddr1.MAC1 = .ConfigList.Item(5).IndataValue
                MacAddr1.MAC2 = .ConfigList.Item(6).IndataValue
                MacAddr1.MAC3 = .ConfigList.Item(7).IndataValue
                MacAddr1.MAC4 = .ConfigList.Item(8).IndataValue
                MacAddr1.MAC5 = .ConfigList.Item(9).IndataValue
                MacAddr1.MAC6 = .ConfigList.Item(10).IndataValue

            End With

        Catch ex As Exception
            ' An exception stops the copy partway. Controls set before it keep their new values,
            ' and the message names this form and method.
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            With Define.ContrConfig.BigConfigList.Item(0)

                ' IIf returns Object, hence the UInt16 cast. The mode is always written as 1 or 0,
                ' so a stored 2, shown as RadioButton2, comes back as 0.
                .ConfigList.Item(0).IndataValue = CType(IIf(RadioButton1.Checked = True, 1, 0), UInt16)
                .ConfigList.Item(1).IndataValue = IpAddr1.Addr1
                .ConfigList.Item(2).IndataValue = IpAddr1.Addr2
                .ConfigList.Item(3).IndataValue = IpAddr1.Addr3
                .ConfigList.Item(4).IndataValue = IpAddr1.Addr4

                .ConfigList.Item(11).IndataValue = IpAddr2.Addr1
                .ConfigList.Item(12).IndataValue = IpAddr2.Addr2
                .ConfigList.Item(13).IndataValue = IpAddr2.Addr3
                .ConfigList.Item(14).IndataValue = IpAddr2.Addr4

                .ConfigList.Item(15).IndataValue = IpAddr3.Addr1
                .ConfigList.Item(16).IndataValue = IpAddr3.Addr2
                .ConfigList.Item(17).IndataValue = IpAddr3.Addr3
                .ConfigList.Item(18).IndataValue = IpAddr3.Addr4

                .ConfigList.Item(19).IndataValue = IpAddr4.Addr1
                .ConfigList.Item(20).IndataValue = IpAddr4.Addr2
                .ConfigList.Item(21).IndataValue = IpAddr4.Addr3
                .ConfigList.Item(22).IndataValue = IpAddr4.Addr4

                .ConfigList.Item(5).IndataValue = MacAddr1.MAC1
                .ConfigList.Item(6).IndataValue = MacAddr1.MAC2
                .ConfigList.Item(7).IndataValue = MacAddr1.MAC3
                .ConfigList.Item(8).IndataValue = MacAddr1.MAC4
                .ConfigList.Item(9).IndataValue = MacAddr1.MAC5
                .ConfigList.Item(10).IndataValue = MacAddr1.MAC6

            End With

        Catch ex As Exception
            ' As in ReadValue, items written before an exception stay changed in the shared
            ' configuration.
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Linguister()
        ' Any language other than 简体中文 gets the English captions.
        If Define.LanguageSoft = Define.Language.简体中文 Then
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
        ' This acts only when the form becomes visible. Flag values other than 读配置 and 写配置 leave
        ' both the controls and the configuration untouched.
        If Me.Visible = True Then
            Select Case Define.ReadWriteFlag
                Case Define._ReadWriteFlag.读配置
                    ReadValue()
                Case Define._ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using ipsender As New Ping
            Dim ipresult As PingReply
            Try
                ' Send waits up to 5000 ms. An exception, such as one from an address it cannot
                ' use, is reported as a plain connection failure and ends the handler, while Using
                ' still disposes the Ping.
                ipresult = ipsender.Send(IpAddr1.IpAddress, 5000)
            Catch ex As Exception
                MsgBox(Common.Info(Parameter.info_Text.连接失败), MsgBoxStyle.Exclamation, Common.Info(Parameter.info_Text.提示))
                Exit Sub
            End Try
            If (ipresult.Status = IPStatus.Success) Then
                MsgBox(Common.Info(Parameter.info_Text.连接成功), MsgBoxStyle.Information, Common.Info(Parameter.info_Text.提示))
            ElseIf ipresult.Status = IPStatus.DestinationNetworkUnreachable Then
                MsgBox(Common.Info(Parameter.info_Text.连接失败请检查网络), MsgBoxStyle.Exclamation, Common.Info(Parameter.info_Text.提示))
            Else
                MsgBox(Common.Info(Parameter.info_Text.连接失败), MsgBoxStyle.Exclamation, Common.Info(Parameter.info_Text.提示))
            End If
        End Using
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Panel2 is disabled in automatic mode, but WriteValue still copies every address field
        ' whatever this state is.
        Panel2.Enabled = Not RadioButton1.Checked
    End Sub
End Class
