' Edits the cloud settings of a CMM366-3G module. Load fills the lists for the current language
' and then calls ReadValue, which copies block 9 of ContrConfig and four text fields of block 6
' into the controls. Writevalue copies them back into the same entries. It runs on FormClosed,
' unless ReadWriteFlag is 更换型号, and again whenever the form becomes visible with ReadWriteFlag set
' to 写配置. The controller type is picked only from a menu: its Text is shown, its Tag code is
' saved, and every pick also goes to SetModuleType with the module 1 type entry of block 7.
Partial Public Class Frm_Cloud_CMM366_3G
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Cloud_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' While the model is being changed, the controls are not written into ContrConfig.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        End If
        Writevalue()
    End Sub

    Private Sub Frm_Cloud_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' For ContrNames(8), CMM366A-3G, both interval editors are hidden and the group box is
        ' shortened to fit, as for the other A models.
        If ContrConfig.Name = ContrNames(8) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            GroupBox1.Height = 222
        End If

        Linguister()
        ' The three lists are cleared before AddRange, so a second Load does not add their items
        ' twice.
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
        cboContrType.Items.Clear()

        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_3G.ComPort_C)
            cboBit.Items.AddRange(Para_CMM366_3G.Bit_C)

            ComboBox1.Items.AddRange(UTC_C)
            ComboBox2.Items.AddRange(EthernetType_C)
            ComboBox3.Items.AddRange(LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM366_3G.ComPort_E)
            cboBit.Items.AddRange(Para_CMM366_3G.Bit_E)

            ComboBox1.Items.AddRange(UTC_E)
            ComboBox2.Items.AddRange(EthernetType_E)
            ComboBox3.Items.AddRange(LinkSet_E)
        End If

        ' These defaults need non-empty lists, and ReadValue replaces them with the stored
        ' indices.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0

        ' The type shows a default name with code 6000 in Tag until ReadValue loads the stored
        ' code.
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000

        ' ReadValue must run after the lists are filled, because it sets SelectedIndex on them.
        ReadValue()
    End Sub

    ''' <summary>
    ''' Block 9 is the cloud block (Enum_CMM366_3G.Config_Cloud); block 6 keeps the text fields, 20
    ''' units each at offsets 0, 160, 180 and 200. Coordinates and altitude are two words, the high
    ''' word at the higher index, and Writevalue mirrors it.
    ''' </summary>
    Private Sub ReadValue()
        Dim BigConfig9 As BigConfig = ContrConfig.BigConfigList(9)
        EditConfig_1.CValue = BigConfig9.ConfigList(11).IndataValue
        ComboBox1.SelectedIndex = Cint16(BigConfig9.ConfigList(13).IndataValue)
        CheckBox1.Checked = IIf(BigConfig9.ConfigList(14).IndataValue = 0, False, True)

        ' Entries 0 and 1 are used as list indices without a cap, so they must be smaller than the
        ' item counts.
        cboComPort.SelectedIndex = BigConfig9.ConfigList(0).IndataValue
        cboBit.SelectedIndex = BigConfig9.ConfigList(1).IndataValue
        nudMoudleID.Value = BigConfig9.ConfigList(2).IndataValue

        ' Text comes from the stored code looked up in ConTypeKeyValues. Tag keeps the code itself
        ' for Writevalue.
        cboContrType.Text = ConTypeKeyValues.Item(BigConfig9.ConfigList(3).IndataValue)
        cboContrType.Tag = BigConfig9.ConfigList(3).IndataValue
        chkGPS.Checked = IIf(BigConfig9.ConfigList(4).IndataValue = 0, False, True)

        ' A SelectedIndex past the item count throws, so stored indices are capped first.
        If BigConfig9.ConfigList(15).IndataValue >= EthernetType_C.Length Then
            ' The cap is written into the block entry itself, not only shown. For example, a
            ' stored 9 with a three-item list becomes 2.
            BigConfig9.ConfigList(15).IndataValue = EthernetType_C.Length - 1
        End If
        If BigConfig9.ConfigList(16).IndataValue > 20 Then
            BigConfig9.ConfigList(16).IndataValue = 20
        End If
        ComboBox2.SelectedIndex = BigConfig9.ConfigList(15).IndataValue
        EditConfig_2.CValue = BigConfig9.ConfigList(16).IndataValue
        ' Entry 17 is capped at 1, so ComboBox3 must hold at least two items.
        If BigConfig9.ConfigList(17).IndataValue > 1 Then
            BigConfig9.ConfigList(17).IndataValue = 1
        End If
        ComboBox3.SelectedIndex = BigConfig9.ConfigList(17).IndataValue

        ' Altitude in tenths; longitude and latitude in millionths of a degree.
        Dim ivalue As UInt32 = BigConfig9.ConfigList(10).IndataValue * 65536.0 + BigConfig9.ConfigList(9).IndataValue
        Dim fvalue As Double = Cint32(ivalue) / 10
        nudHB.Value = fvalue

        ivalue = BigConfig9.ConfigList(6).IndataValue * 65536.0 + BigConfig9.ConfigList(5).IndataValue
        ' For example, high 1777 and low 42528 give 1777*65536+42528 = 116500000, which shows as
        ' 116.5 degrees. The clamps keep the value within ±180 before it is assigned to the
        ' control.
        fvalue = Cint32(ivalue) / 1000000
        If fvalue < -180 Then fvalue = -180
        If fvalue > 180 Then fvalue = 180
        nudJD.Value = fvalue

        ivalue = BigConfig9.ConfigList(8).IndataValue * 65536.0 + BigConfig9.ConfigList(7).IndataValue
        fvalue = Cint32(ivalue) / 1000000
        If fvalue < -90 Then fvalue = -90
        If fvalue > 90 Then fvalue = 90
        nudWD.Value = fvalue

        ' Each field spans 20 registers of block 6, and the offsets must match those in
        ' Writevalue.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 0)
        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 200)
    End Sub

    ''' <summary>
    ''' Writevalue puts each control back into the entry ReadValue took it from. Entry 12 is written
    ''' here but is not read by ReadValue, which restores the time zone from the index in entry 13.
    ''' </summary>
    Private Sub Writevalue()
        Dim BigConfig9 As BigConfig = ContrConfig.BigConfigList(9)
        Dim C_int32 As Int32
        Dim C_uint32 As UInt32
        BigConfig9.ConfigList(11).IndataValue = EditConfig_1.CValue
        BigConfig9.ConfigList(16).IndataValue = EditConfig_2.CValue

        ' The stored offset is the number at characters 5-7 of the time zone text; entry 13 keeps
        ' the index so ReadValue can restore the selection.
        BigConfig9.ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
        BigConfig9.ConfigList(13).IndataValue = ComboBox1.SelectedIndex
        BigConfig9.ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)

        BigConfig9.ConfigList(0).IndataValue = cboComPort.SelectedIndex
        BigConfig9.ConfigList(1).IndataValue = cboBit.SelectedIndex
        ' The Decimal from the control is converted implicitly to the entry's value.
        BigConfig9.ConfigList(2).IndataValue = nudMoudleID.Value
        ' Tag holds the numeric controller code that is saved. Text is only for display.
        BigConfig9.ConfigList(3).IndataValue = cboContrType.Tag
        BigConfig9.ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)

        BigConfig9.ConfigList(15).IndataValue = ComboBox2.SelectedIndex
        BigConfig9.ConfigList(17).IndataValue = ComboBox3.SelectedIndex

        ' This reverses ReadValue. For example, 123.4 becomes 1234, which is stored as high 0 and
        ' low 1234.
        C_int32 = nudHB.Value * 10
        ' The 32-bit pattern is split with a shift and a mask, so the high word goes in the higher
        ' index.
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(10).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(9).IndataValue = (C_uint32 And &HFFFF)

        ' For example, 116.5 becomes 116500000, which is stored as high 1777 and low 42528, the
        ' reverse of the ReadValue example.
        C_int32 = nudJD.Value * 1000000.0
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(6).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(5).IndataValue = (C_uint32 And &HFFFF)

        C_int32 = nudWD.Value * 1000000.0
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(8).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(7).IndataValue = (C_uint32 And &HFFFF)

        ' The offsets and the 20-register width match the UnicodeToChar calls in ReadValue.
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 0, TextBox4.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 200, TextBox3.Text)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            ' 0x02000000 is WS_EX_COMPOSITED, which double-buffers painting to reduce flicker.
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get
    End Property

    ''' <summary>
    ''' Sets every caption from LanguageSoft. Load calls it before filling the lists.
    ''' </summary>
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "云服务器"
            EditConfig_1.CName = "历史数据间隔"
            ' CNumRightMove is set per language: 13 for the Chinese captions and 60 for the
            ' English ones.
            EditConfig_1.CNumRightMove = 13
            Label12.Text = "通信端口"
            Label13.Text = "波特率"
            Label14.Text = "模块ID"
            Label15.Text = "模块型号"
            chkGPS.Text = "使用GPS获得位置信息"
            Label17.Text = "经度"
            Label18.Text = "纬度"
            Button1.Text = "配置"
            Label22.Text = "配置"
            Label21.Text = "模块名称"
            Label23.Text = "调试人员名称"
            Label24.Text = "联系电话"
            Label25.Text = "安装时间"
            SmartGenToolStripMenu.Text = "众智"
            DeepSeaToolStripMenu.Text = "深海"
            ComApToolStripMenu.Text = "科迈"
            凯讯ToolStripMenuItem.Text = "凯讯"
            其他ToolStripMenuItem.Text = "其他"
            Label20.Text = "海拔高度"
            Label26.Text = "时    区"
            CheckBox1.Text = "自动获得通信端口"
            Label16.Text = "以太网设置"
            EditConfig_2.CName = "实时数据上传间隔"
            Label29.Text = "LINK设置"
        Else
            GroupBox1.Text = "Cloud Servers"
            EditConfig_1.CName = "Historic upload interval"
            EditConfig_1.CNumRightMove = 60
            Label12.Text = "Port"
            Label13.Text = "Baud"
            Label14.Text = "ID"
            Label15.Text = "Module Type"
            chkGPS.Text = "Get Location from GPS"
            Label17.Text = "Longitude"
            Label18.Text = "Latitude"
            Button1.Text = "Config"
            Label22.Text = "Config"
            Label21.Text = "Module Name"
            Label23.Text = "Debugger Name"
            Label24.Text = "Phone Number"
            Label25.Text = "Installation Date"
            SmartGenToolStripMenu.Text = "NorleNix"
            DeepSeaToolStripMenu.Text = "DEEP SEA"
            ComApToolStripMenu.Text = "ComAp"
            凯讯ToolStripMenuItem.Text = "HARSEN"
            其他ToolStripMenuItem.Text = "Other"
            Label20.Text = "Altitude"
            Label26.Text = "Time Zone"
            CheckBox1.Text = "Obtain Port automatically"
            Label16.Text = "Ethernet Set"
            EditConfig_2.CName = "Live Data upload interval"
            EditConfig_2.CNumRightMove = 60
            Label29.Text = "LINK Set"
        End If
    End Sub

    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' A hidden form does nothing. A shown form reloads from ContrConfig when reading, or
        ' stores its controls into ContrConfig when writing.
        If Not Me.Visible Then Exit Sub
        Select Case ReadWriteFlag
            Case _ReadWriteFlag.读配置
                ReadValue()
            Case _ReadWriteFlag.写配置
                Writevalue()
        End Select
    End Sub

    Private Sub cboContrType_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboContrType.KeyPress
        ' Every key is dropped, so the type can change only through the menu, which keeps Text and
        ' Tag in step.
        e.Handled = True
    End Sub

    Private Sub cboContrType_Click(sender As Object, e As EventArgs) Handles cboContrType.Click
        ' MousePosition is in screen coordinates, so the menu opens at the cursor.
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' ShowDialog blocks until the dialog closes. Close is called on the same default instance
        ' afterwards.
        Frm_CloudConfig_CMM366_4G.ShowDialog()
        Frm_CloudConfig_CMM366_4G.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' With automatic port on, the manual port, baud and ID editors are locked. Writevalue
        ' still saves their values.
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub chkGPS_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkGPS.CheckedChanged
        ' When GPS supplies the location, the manual longitude, latitude and altitude editors are
        ' locked.
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked
        nudHB.Enabled = Not chkGPS.Checked
    End Sub

    ''' <summary>
    ''' One handler serves every type submenu. It copies the clicked item's Text and Tag, then
    ''' passes the name to SetModuleType with the module 1 type entry of block 7.
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, TCToolStripMenuItem.DropDownItemClicked, 其他ToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked, 凯讯ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_3G.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>The types listed straight under the first maker, with no menu of their own.</summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click, HGM1790NToolStripMenuItem.Click, HAT700ToolStripMenuItem1.Click
        ' sender is typed Object, so Text and Tag are read by late binding. These items sit
        ' straight under the menu and have no submenu event.
        cboContrType.Text = sender.Text
        cboContrType.Tag = sender.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_3G.Config_MoudleConfig.模块1模块类型))
    End Sub
End Class
