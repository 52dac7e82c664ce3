' The form loads cloud-server and module settings from the controller's configuration tables into
' its controls and writes them back. On Load it sets captions for the current language, fills the
' combo boxes and calls ReadValue to decode BigConfigList(9) and the text fields in
' BigConfigList(6). Closing the form calls Writevalue unless ReadWriteFlag is 更换型号, and becoming
' visible reads or writes according to the same flag. The indexed ReadValue and Writevalue
' overloads map one UCCloud entry in UCloudList onto a nine-slot block of BigConfigList(4), a name
' in BigConfigList(7) and seven module values in BigConfigList(8). The module type is picked from
' a context menu whose handlers set cboContrType Text for display and Tag for the stored code.
Partial Public Class Frm_Cloud_CMM366_4G
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When ReadWriteFlag is 更换型号, the edits in the form are dropped instead of being copied into
    ''' ContrConfig.
    ''' </summary>
    Private Sub Frm_Cloud_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        End If
        Writevalue()
    End Sub

    Private Sub Frm_Cloud_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' For the controller named ContrNames(10), both interval rows are hidden and the group box
        ' shrinks. The height scales by font height over 12: at 12 it stays 222, and at 15 it
        ' becomes 277.5, which is stored as 278.
        If ContrConfig.Name = ContrNames(10) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            GroupBox1.Height = 222 * CurrentAutoScaleDimensions.Height / 12
        End If

        If ContrConfig.Name = ContrNames(12) Then
            昆仑通态ToolStripMenuItem.Visible = True
        End If

        Linguister()
        ' The lists are cleared before AddRange so that a repeated Load does not duplicate items.
        ' cboContrType is cleared but never refilled, because its choices come from
        ' ContextMenuStrip1.
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
        cboContrType.Items.Clear()

        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_C)
            cboBit.Items.AddRange(Para_CMM366_4G.Bit_C)

            ComboBox1.Items.AddRange(UTC_C)
            ComboBox2.Items.AddRange(EthernetType_C)
            ComboBox3.Items.AddRange(LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_E)
            cboBit.Items.AddRange(Para_CMM366_4G.Bit_E)

            ComboBox1.Items.AddRange(UTC_E)
            ComboBox2.Items.AddRange(EthernetType_E)
            ComboBox3.Items.AddRange(LinkSet_E)
        End If

        ' These defaults and the HGM6110/6000 type below are overwritten straight away by
        ' ReadValue from the stored configuration.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0

        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000

        ReadValue()
    End Sub

    ''' <summary>
    ''' Reads the block of BigConfigList(4) that starts at Index: port (1-based, 0 means no module),
    ''' baud index, module ID, type code, GPS flag, longitude high and low words, and latitude high
    ''' and low words. A UCCloud is created and added to UCloudList only when the port slot is above
    ''' zero.
    ''' </summary>
    Private Sub ReadValue(Index As Integer, NameIndex As Integer, ConfigIndex As Integer)

        Dim BigConfig1 As BigConfig = ContrConfig.BigConfigList(4)


        If BigConfig1.ConfigList(Index).IndataValue > 0 Then
            Dim UCCloud As New UCCloud

            UCloudList.Add(UCCloud)

            ' The stored port is one more than the combo index, because 0 is reserved for an
            ' absent module.
            UCCloud.cboComPort.SelectedIndex = BigConfig1.ConfigList(Index).IndataValue - 1
            UCCloud.cboBit.SelectedIndex = BigConfig1.ConfigList(Index + 1).IndataValue
            UCCloud.nudMoudleID.Value = BigConfig1.ConfigList(Index + 2).IndataValue
            UCCloud.cboContrType.Text = ConTypeKeyValues.Item(BigConfig1.ConfigList(Index + 3).IndataValue)
            UCCloud.cboContrType.Tag = BigConfig1.ConfigList(Index + 3).IndataValue
            UCCloud.chkGPS.Checked = IIf(BigConfig1.ConfigList(Index + 4).IndataValue = 0, False, True)
            Dim ivalue As UInt32
            Dim fvalue As Double
            ' The high word times 65536 plus the low word rebuilds the 32-bit value, which is then
            ' scaled by 1e-6 to degrees. For example, high 1776 and low 5064 give 116397000, which
            ' is 116.397 degrees. The result is clamped to ±180.
            ivalue = BigConfig1.ConfigList(Index + 5).IndataValue * 65536.0 + BigConfig1.ConfigList(Index + 6).IndataValue
            fvalue = Cint32(ivalue) / 1000000
            If fvalue < -180 Then
                fvalue = -180
            End If
            If fvalue > 180 Then
                fvalue = 180
            End If
            UCCloud.nudJD.Value = fvalue

            ivalue = BigConfig1.ConfigList(Index + 7).IndataValue * 65536.0 + BigConfig1.ConfigList(Index + 8).IndataValue
            fvalue = Cint32(ivalue) / 1000000
            If fvalue < -90 Then
                fvalue = -90
            End If
            If fvalue > 90 Then
                fvalue = 90
            End If
            UCCloud.nudWD.Value = fvalue

            ' The module name is 20 units long and read from BigConfigList(7) at NameIndex. The
            ' seven parameters below come from BigConfigList(8) starting at ConfigIndex and are
            ' kept on the UCCloud for Writevalue.
            UCCloud.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex)

            UCCloud.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
            UCCloud.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
            UCCloud.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
            UCCloud.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
            UCCloud.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
            UCCloud.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
            UCCloud.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue
        End If

    End Sub

    ''' <summary>
    ''' Slot layout of BigConfigList(9): 0 port index (0-based here, unlike the module blocks), 1
    ''' baud, 2 ID, 3 type code, 4 GPS, 5/6 longitude low/high, 7/8 latitude low/high, 9/10 altitude
    ''' low/high, 11 history interval, 13 time-zone index, 14 auto port, 15 Ethernet type, 16 live
    ''' interval, 17 LINK. Slot 12 is written but not read back.
    ''' </summary>
    Private Sub ReadValue()
        Dim BigConfig9 As BigConfig = ContrConfig.BigConfigList(9)
        EditConfig_1.CValue = BigConfig9.ConfigList(11).IndataValue
        ComboBox1.SelectedIndex = Cint16(BigConfig9.ConfigList(13).IndataValue)
        CheckBox1.Checked = IIf(BigConfig9.ConfigList(14).IndataValue = 0, False, True)

        cboComPort.SelectedIndex = BigConfig9.ConfigList(0).IndataValue
        cboBit.SelectedIndex = BigConfig9.ConfigList(1).IndataValue
        nudMoudleID.Value = BigConfig9.ConfigList(2).IndataValue

        ' ConTypeKeyValues turns the stored code into the display name. Tag keeps the raw code so
        ' that Writevalue stores the number and not the text.
        cboContrType.Text = ConTypeKeyValues.Item(BigConfig9.ConfigList(3).IndataValue)
        cboContrType.Tag = BigConfig9.ConfigList(3).IndataValue
        chkGPS.Checked = IIf(BigConfig9.ConfigList(4).IndataValue = 0, False, True)

        ' Out-of-range stored values are lowered to the largest allowed index (last Ethernet type,
        ' interval 20, LINK 1) before being shown. The corrected value is also written back into
        ' the configuration. Only the upper bound is checked.
        If BigConfig9.ConfigList(15).IndataValue >= EthernetType_C.Length Then
            BigConfig9.ConfigList(15).IndataValue = EthernetType_C.Length - 1
        End If
        If BigConfig9.ConfigList(16).IndataValue > 20 Then
            BigConfig9.ConfigList(16).IndataValue = 20
        End If
        ComboBox2.SelectedIndex = BigConfig9.ConfigList(15).IndataValue
        EditConfig_2.CValue = BigConfig9.ConfigList(16).IndataValue

        If BigConfig9.ConfigList(17).IndataValue > 1 Then
            BigConfig9.ConfigList(17).IndataValue = 1
        End If
        ComboBox3.SelectedIndex = BigConfig9.ConfigList(17).IndataValue

        ' Altitude is stored in tenths, so high word 0 and low word 1234 show as 123.4. Unlike
        ' longitude and latitude, it is not clamped.
        Dim ivalue As UInt32 = BigConfig9.ConfigList(10).IndataValue * 65536.0 + BigConfig9.ConfigList(9).IndataValue
        Dim fvalue As Double = Cint32(ivalue) / 10
        nudHB.Value = fvalue

        ivalue = BigConfig9.ConfigList(6).IndataValue * 65536.0 + BigConfig9.ConfigList(5).IndataValue
        fvalue = Cint32(ivalue) / 1000000
        If fvalue < -180 Then
            fvalue = -180
        End If
        If fvalue > 180 Then
            fvalue = 180
        End If
        nudJD.Value = fvalue

        ivalue = BigConfig9.ConfigList(8).IndataValue * 65536.0 + BigConfig9.ConfigList(7).IndataValue
        fvalue = Cint32(ivalue) / 1000000
        If fvalue < -90 Then
            fvalue = -90
        End If
        If fvalue > 90 Then
            fvalue = 90
        End If
        nudWD.Value = fvalue

        ' Four 20-unit text fields of BigConfigList(6) start at offsets 0, 160, 180 and 200.
        ' Writevalue uses the same offsets.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 0)

        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 200)
    End Sub

    ''' <summary>
    ''' Id is the 1-based position in UCloudList. When the list holds fewer than Id entries, the
    ''' block at Index is reset: the port slot gets 0 to mark the module absent and the other eight
    ''' slots get their InitValue. In that case the name and module slots in BigConfigList(7) and
    ''' (8) are left as they were.
    ''' </summary>
    Private Sub Writevalue(Index As Integer, Id As Integer, NameIndex As Integer, ConfigIndex As Integer)
        Dim BigConfig1 As BigConfig = ContrConfig.BigConfigList(4)
        If UCloudList.Count >= Id Then

            ' Adding 1 keeps port 0 free as the marker for "no module", which ReadValue(Index)
            ' checks.
            BigConfig1.ConfigList(Index).IndataValue = UCloudList.Item(Id - 1).cboComPort.SelectedIndex + 1
            BigConfig1.ConfigList(Index + 1).IndataValue = UCloudList.Item(Id - 1).cboBit.SelectedIndex
            BigConfig1.ConfigList(Index + 2).IndataValue = UCloudList.Item(Id - 1).nudMoudleID.Value
            BigConfig1.ConfigList(Index + 3).IndataValue = UCloudList.Item(Id - 1).cboContrType.Tag
            BigConfig1.ConfigList(Index + 4).IndataValue = IIf(UCloudList.Item(Id - 1).chkGPS.Checked, 1, 0)
            ' Degrees times 1e6 are converted to an integer, then split into the high word (>>16)
            ' at Index+5 and the low word (And &HFFFF) at Index+6. For example, 116.397 becomes
            ' 116397000, stored as 1776 and 5064.
            Dim C_int32 As Integer = UCloudList.Item(Id - 1).nudJD.Value * 1000000.0
            Dim C_uint32 As UInt32 = Common.CUint32(C_int32)
            BigConfig1.ConfigList(Index + 5).IndataValue = (C_uint32 >> 16)
            BigConfig1.ConfigList(Index + 6).IndataValue = (C_uint32 And &HFFFF)
            C_int32 = UCloudList.Item(Id - 1).nudWD.Value * 1000000.0
            C_uint32 = Common.CUint32(C_int32)
            BigConfig1.ConfigList(Index + 7).IndataValue = (C_uint32 >> 16)
            BigConfig1.ConfigList(Index + 8).IndataValue = (C_uint32 And &HFFFF)


            CharToUnicode(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)

            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList.Item(Id - 1).ModuleType
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList.Item(Id - 1).Speed
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList.Item(Id - 1).ACSystem
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList.Item(Id - 1).Voltage
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList.Item(Id - 1).Frequency
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList.Item(Id - 1).Current
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList.Item(Id - 1).kW


        Else
            BigConfig1.ConfigList(Index).IndataValue = 0
            BigConfig1.ConfigList(Index + 1).IndataValue = BigConfig1.ConfigList(Index + 1).InitValue
            BigConfig1.ConfigList(Index + 2).IndataValue = BigConfig1.ConfigList(Index + 2).InitValue
            BigConfig1.ConfigList(Index + 3).IndataValue = BigConfig1.ConfigList(Index + 3).InitValue
            BigConfig1.ConfigList(Index + 4).IndataValue = BigConfig1.ConfigList(Index + 4).InitValue
            BigConfig1.ConfigList(Index + 5).IndataValue = BigConfig1.ConfigList(Index + 5).InitValue
            BigConfig1.ConfigList(Index + 6).IndataValue = BigConfig1.ConfigList(Index + 6).InitValue
            BigConfig1.ConfigList(Index + 7).IndataValue = BigConfig1.ConfigList(Index + 7).InitValue
            BigConfig1.ConfigList(Index + 8).IndataValue = BigConfig1.ConfigList(Index + 8).InitValue
        End If


    End Sub



    ''' <summary>
    ''' Mirrors ReadValue() slot by slot. In addition it writes slot 12, the time-zone offset parsed
    ''' from the combo text.
    ''' </summary>
    Private Sub Writevalue()
        Dim BigConfig9 As BigConfig = ContrConfig.BigConfigList(9)
        Dim C_int32 As Int32
        Dim C_uint32 As UInt32
        BigConfig9.ConfigList(11).IndataValue = EditConfig_1.CValue
        BigConfig9.ConfigList(16).IndataValue = EditConfig_2.CValue


        Select Case ComboBox1.SelectedIndex
            Case -2
                BigConfig9.ConfigList(12).IndataValue = 0
            Case Else
                ' Mid takes characters 5 to 7 of the selected time-zone label, and Val parses
                ' their leading number. For example, characters "08:" give 8.
                BigConfig9.ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
        End Select

        ' The index in slot 13, not the parsed offset, is what ReadValue uses to restore the
        ' selection.
        BigConfig9.ConfigList(13).IndataValue = ComboBox1.SelectedIndex
        BigConfig9.ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)


        BigConfig9.ConfigList(0).IndataValue = cboComPort.SelectedIndex
        BigConfig9.ConfigList(1).IndataValue = cboBit.SelectedIndex
        BigConfig9.ConfigList(2).IndataValue = nudMoudleID.Value
        BigConfig9.ConfigList(3).IndataValue = cboContrType.Tag
        BigConfig9.ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)

        BigConfig9.ConfigList(15).IndataValue = ComboBox2.SelectedIndex
        BigConfig9.ConfigList(17).IndataValue = ComboBox3.SelectedIndex

        ' Altitude is multiplied by 10, so 123.4 becomes 1234 and is stored as high 0 in slot 10
        ' and low 1234 in slot 9.
        C_int32 = nudHB.Value * 10
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(10).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(9).IndataValue = (C_uint32 And &HFFFF)

        ' In this table the low word goes in the lower slot (5) and the high word in slot 6. The
        ' module blocks of BigConfigList(4) use the opposite order.
        C_int32 = nudJD.Value * 1000000.0
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(6).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(5).IndataValue = (C_uint32 And &HFFFF)


        C_int32 = nudWD.Value * 1000000.0
        C_uint32 = Common.CUint32(C_int32)
        BigConfig9.ConfigList(8).IndataValue = (C_uint32 >> 16)
        BigConfig9.ConfigList(7).IndataValue = (C_uint32 And &HFFFF)


        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 0, TextBox4.Text)

        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 200, TextBox3.Text)

    End Sub

    ''' <summary>
    ''' Setting extended style &amp;H2000000 (WS_EX_COMPOSITED) makes Windows paint the form and its
    ''' child controls double-buffered, which reduces flicker.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim p As CreateParams = MyBase.CreateParams
            p.ExStyle = p.ExStyle Or &H2000000
            Return p
        End Get
    End Property

    ''' <summary>
    ''' Sets every caption for the current language. EditConfig_2.CNumRightMove is set only in the
    ''' English branch, so in Chinese it keeps its earlier value. EditConfig_1 uses 13 in Chinese
    ''' and 60 in English.
    ''' </summary>
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "云服务器"
            EditConfig_1.CName = "历史数据间隔"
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
            昆仑通态ToolStripMenuItem.Text = "昆仑通态"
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
            昆仑通态ToolStripMenuItem.Text = "KunLunTongTai"
            Label20.Text = "Altitude"
            Label26.Text = "Time Zone"

            CheckBox1.Text = "Obtain Port automatically"

            Label16.Text = "Ethernet Set"
            EditConfig_2.CName = "Live Data upload interval"
            EditConfig_2.CNumRightMove = 60

            Label29.Text = "LINK Set"
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the form becomes visible. 读配置 reloads the controls from ContrConfig and 写配置
    ''' copies the controls into it. Any other flag, and hiding the form, do nothing.
    ''' </summary>
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Select Case ReadWriteFlag
            Case _ReadWriteFlag.读配置
                ReadValue()
            Case _ReadWriteFlag.写配置
                Writevalue()
        End Select
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Discards every keystroke, so the type can only be set through the menu, which keeps Text and
    ''' Tag consistent.
    ''' </summary>
    Private Sub cboContrType_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboContrType.KeyPress
        e.Handled = True
    End Sub


    ''' <summary>
    ''' MousePosition is in screen coordinates, which is what this Show overload expects.
    ''' </summary>
    Private Sub cboContrType_Click(sender As Object, e As EventArgs) Handles cboContrType.Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the configuration dialog is closed, and only then does Close run on
    ''' the same default instance.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Frm_CloudConfig_CMM366_4G.ShowDialog()
        Frm_CloudConfig_CMM366_4G.Close()
    End Sub

    ''' <summary>
    ''' While the port is detected automatically, the manual port, baud and ID fields are disabled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' While GPS supplies the location, manual longitude, latitude and altitude entry is disabled.
    ''' </summary>
    Private Sub chkGPS_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkGPS.CheckedChanged
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked
        nudHB.Enabled = Not chkGPS.Checked
    End Sub

    ''' <summary>
    ''' Shared by all type submenus. The clicked item's Text is shown, and its Tag becomes the code
    ''' saved to slot 3. SetModuleType receives the name and the module-1 type entry of
    ''' BigConfigList(7).
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, TCToolStripMenuItem.DropDownItemClicked, 其他ToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked, 凯讯ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' Menu items that have no submenu raise Click rather than a parent's DropDownItemClicked. Each
    ''' one repeats the same Text, Tag and SetModuleType steps.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ALC708ToolStripMenuItem1.Click
        cboContrType.Text = ALC708ToolStripMenuItem1.Text
        cboContrType.Tag = ALC708ToolStripMenuItem1.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub HGM1790NToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HGM1790NToolStripMenuItem.Click
        cboContrType.Text = HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = HGM1790NToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub TPC1061TiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TPC1061TiToolStripMenuItem.Click
        cboContrType.Text = TPC1061TiToolStripMenuItem.Text
        cboContrType.Tag = TPC1061TiToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' Same three steps as the handlers above, applied to the APC715 item.
    ''' </summary>
    Private Sub APC715ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles APC715ToolStripMenuItem.Click
        cboContrType.Text = APC715ToolStripMenuItem.Text
        cboContrType.Tag = APC715ToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

End Class
