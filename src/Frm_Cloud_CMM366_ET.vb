' Edits the cloud-server section of the controller configuration held in ContrConfig. On load the
' form fills its combo boxes in the current language, then ReadValue copies words from
' BigConfigList(8) and text slots from BigConfigList(5) into the controls. Writevalue does the
' reverse, splitting scaled 32-bit coordinates into two 16-bit words. The shared ReadWriteFlag
' sets the direction: becoming visible reads or writes, and closing writes unless the flag is
' 更换型号. Module-type menu items set both the Text and the Tag of cboContrType, and the Tag is the
' value that gets stored.
Partial Public Class Frm_Cloud_CMM366_ET
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Cloud_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Under 更换型号 closing leaves the configuration untouched; under every other flag the
        ' current control values are written back.
        Select Case ReadWriteFlag
            Case _ReadWriteFlag.更换型号

            Case Else
                Writevalue()
        End Select
    End Sub
    Private Sub Frm_Cloud_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For the controller named ContrNames(7), both interval editors are hidden and the group
        ' box is set to 222 pixels high.
        If ContrConfig.Name = ContrNames(7) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            GroupBox1.Height = 222
        End If
        Linguister()
        ' cboContrType is cleared but never filled; its value is picked from the context menu
        ' instead.
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
        cboContrType.Items.Clear()
        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_ET.ComPort_C)
            cboBit.Items.AddRange(Para_CMM366_ET.Bit_C)

            ComboBox1.Items.AddRange(Parameter.UTC_C)

            ComboBox2.Items.AddRange(Parameter.EthernetType_C)
            ComboBox3.Items.AddRange(Parameter.LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM366_ET.ComPort_E)
            cboBit.Items.AddRange(Para_CMM366_ET.Bit_E)

            ComboBox1.Items.AddRange(Parameter.UTC_E)

            ComboBox2.Items.AddRange(Parameter.EthernetType_E)
            ComboBox3.Items.AddRange(Parameter.LinkSet_E)
        End If
        ' These assignments need at least one item in each array, or SelectedIndex throws.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0


        ' ReadValue below replaces this text and Tag with the stored type.
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000

        ' This runs last because its SelectedIndex assignments need the lists already filled.
        ReadValue()
    End Sub
    ''' <summary>
    ''' Reads one module entry: nine consecutive words of BigConfigList(4) from Index (port, baud,
    ''' ID, type key, GPS flag, longitude high/low, latitude high/low), a 20-character name at
    ''' NameIndex in BigConfigList(7), and seven words at ConfigIndex in BigConfigList(8). A port
    ''' word of zero marks an empty entry, so no UCCloud is created. A stored port is one-based,
    ''' hence the -1.
    ''' </summary>
    Private Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim bt32 As BigConfig = ContrConfig.BigConfigList(4)
        Dim temp32 As UInt32
        Dim dTemp As Double
        If bt32.ConfigList(Index).IndataValue > 0 Then
            Dim uc As New UCCloud
            UCloudList.Add(uc)
            uc.cboComPort.SelectedIndex = bt32.ConfigList(Index).IndataValue - 1
            uc.cboBit.SelectedIndex = bt32.ConfigList(Index + 1).IndataValue
            uc.nudMoudleID.Value = bt32.ConfigList(Index + 2).IndataValue
            uc.cboContrType.Text = ConTypeKeyValues(bt32.ConfigList(Index + 3).IndataValue)
            uc.cboContrType.Tag = bt32.ConfigList(Index + 3).IndataValue
            uc.chkGPS.Checked = IIf(bt32.ConfigList(Index + 4).IndataValue = 0, False, True)
            ' The high word is multiplied by 65536 and added to the low word, then passed through
            ' Cint32 and divided by a million. For example, words 1731 and 57184 give 113,500,000,
            ' which shows as 113.5 degrees.
            temp32 = bt32.ConfigList(Index + 5).IndataValue * 65536.0 + bt32.ConfigList(Index + 6).IndataValue
            dTemp = Cint32(temp32) / 1000000.0
            ' Clamping keeps the shown value inside the longitude range of ±180.
            If dTemp < -180 Then dTemp = -180
            If dTemp > 180 Then dTemp = 180
            uc.nudJD.Value = dTemp
            temp32 = bt32.ConfigList(Index + 7).IndataValue * 65536.0 + bt32.ConfigList(Index + 8).IndataValue
            dTemp = Cint32(temp32) / 1000000.0
            If dTemp < -90 Then dTemp = -90
            If dTemp > 90 Then dTemp = 90
            uc.nudWD.Value = dTemp
            ' The module name occupies 20 characters starting at NameIndex.
            uc.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex)
            uc.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
            uc.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
            uc.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
            uc.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
            uc.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
            uc.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
            uc.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue
        End If
        bt32 = Nothing
    End Sub
    ''' <summary>
    ''' Fills the form from BigConfigList(8). Words 0–4 hold port, baud, ID, type key and GPS flag.
    ''' Words 5/6, 7/8 and 9/10 hold longitude, latitude and altitude, each as a low/high pair; this
    ''' order is the reverse of the per-module entries. Word 11 is the history interval, 13 the time
    ''' zone index, 14 the auto-port flag, 15 the Ethernet type, 16 the live interval and 17 the
    ''' link setting. Here the port word is used zero-based.
    ''' </summary>
    Private Sub ReadValue()
        Dim bt32 As BigConfig = ContrConfig.BigConfigList(8)
        Dim temp32 As UInt32
        Dim dTemp As Double
        EditConfig_1.CValue = bt32.ConfigList(11).IndataValue
        ' Word 13 holds the list index of the time zone, which Writevalue stores alongside the
        ' parsed offset.
        ComboBox1.SelectedIndex = Cint16(bt32.ConfigList(13).IndataValue)
        CheckBox1.Checked = IIf(bt32.ConfigList(14).IndataValue = 0, False, True)

        cboComPort.SelectedIndex = bt32.ConfigList(0).IndataValue
        cboBit.SelectedIndex = bt32.ConfigList(1).IndataValue
        nudMoudleID.Value = bt32.ConfigList(2).IndataValue
        cboContrType.Text = ConTypeKeyValues(bt32.ConfigList(3).IndataValue)
        cboContrType.Tag = bt32.ConfigList(3).IndataValue
        chkGPS.Checked = IIf(bt32.ConfigList(4).IndataValue = 0, False, True)

        ''以太网设置
        If bt32.ConfigList(15).IndataValue >= Parameter.EthernetType_C.Length Then
            ' Out-of-range values are clamped in the stored configuration itself, not just in the
            ' display, so a later write keeps the corrected value.
            bt32.ConfigList(15).IndataValue = Parameter.EthernetType_C.Length - 1
        End If
        ' The live-data interval is capped at 20 before it reaches the editor.
        If bt32.ConfigList(16).IndataValue > 20 Then
            bt32.ConfigList(16).IndataValue = 20
        End If
        ComboBox2.SelectedIndex = bt32.ConfigList(15).IndataValue
        EditConfig_2.CValue = bt32.ConfigList(16).IndataValue
        ' Only indexes 0 and 1 are accepted for the link setting.
        If bt32.ConfigList(17).IndataValue > 1 Then
            bt32.ConfigList(17).IndataValue = 1
        End If
        ComboBox3.SelectedIndex = bt32.ConfigList(17).IndataValue

        ' Altitude is stored in tenths, so the combined value 1234 shows as 123.4. Unlike the
        ' coordinates, it is not clamped.
        temp32 = bt32.ConfigList(10).IndataValue * 65536.0 + bt32.ConfigList(9).IndataValue
        dTemp = Cint32(temp32) / 10.0
        nudHB.Value = dTemp
        temp32 = bt32.ConfigList(6).IndataValue * 65536.0 + bt32.ConfigList(5).IndataValue
        dTemp = Cint32(temp32) / 1000000.0
        If dTemp < -180 Then dTemp = -180
        If dTemp > 180 Then dTemp = 180
        nudJD.Value = dTemp
        temp32 = bt32.ConfigList(8).IndataValue * 65536.0 + bt32.ConfigList(7).IndataValue
        dTemp = Cint32(temp32) / 1000000.0
        If dTemp < -90 Then dTemp = -90
        If dTemp > 90 Then dTemp = 90
        nudWD.Value = dTemp

        ' BigConfigList(5) holds four 20-character text fields, at offsets 0, 160, 180 and 200.
        ' Writevalue writes back to the same offsets.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 0)

        bt32 = Nothing
        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 200)

    End Sub
    ''' <summary>
    ''' Writes one module entry from the one-based Id into UCloudList. If no such UCCloud exists,
    ''' the port word is set to 0, which ReadValue treats as an empty entry, and the other eight
    ''' words are reset to their InitValue. The name and the BigConfigList(8) words are left as they
    ''' were in that case.
    ''' </summary>
    Private Sub Writevalue(ByVal Index As Integer, ByVal Id As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim bt32 As BigConfig = ContrConfig.BigConfigList(4)
        Dim temp32 As UInt32
        Dim temp As Integer
        If UCloudList.Count >= Id Then
            ' The port is stored one-based, matching the -1 in the per-module ReadValue.
            bt32.ConfigList(Index).IndataValue = UCloudList(Id - 1).cboComPort.SelectedIndex + 1
            bt32.ConfigList(Index + 1).IndataValue = UCloudList(Id - 1).cboBit.SelectedIndex
            bt32.ConfigList(Index + 2).IndataValue = UCloudList(Id - 1).nudMoudleID.Value
            bt32.ConfigList(Index + 3).IndataValue = Convert.ToUInt16(UCloudList(Id - 1).cboContrType.Tag)
            bt32.ConfigList(Index + 4).IndataValue = IIf(UCloudList(Id - 1).chkGPS.Checked, 1, 0)
            ' Decimal times Double yields a Double, which is rounded into the Integer. For
            ' example, 113.5 becomes 113,500,000, which is stored as high word 1731 and low word
            ' 57184.
            temp = UCloudList(Id - 1).nudJD.Value * 1000000.0
            temp32 = Cuint32(temp)
            bt32.ConfigList(Index + 5).IndataValue = temp32 >> 16
            bt32.ConfigList(Index + 6).IndataValue = temp32 And &HFFFFL
            temp = UCloudList(Id - 1).nudWD.Value * 1000000.0
            temp32 = Cuint32(temp)
            bt32.ConfigList(Index + 7).IndataValue = temp32 >> 16
            bt32.ConfigList(Index + 8).IndataValue = temp32 And &HFFFFL
            CharToUnicode(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList(Id - 1).ModuleType
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList(Id - 1).Speed
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList(Id - 1).ACSystem
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList(Id - 1).Voltage
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList(Id - 1).Frequency
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList(Id - 1).Current
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList(Id - 1).kW
        Else
            bt32.ConfigList(Index).IndataValue = 0
            bt32.ConfigList(Index + 1).IndataValue = bt32.ConfigList(Index + 1).InitValue
            bt32.ConfigList(Index + 2).IndataValue = bt32.ConfigList(Index + 2).InitValue
            bt32.ConfigList(Index + 3).IndataValue = bt32.ConfigList(Index + 3).InitValue
            bt32.ConfigList(Index + 4).IndataValue = bt32.ConfigList(Index + 4).InitValue
            bt32.ConfigList(Index + 5).IndataValue = bt32.ConfigList(Index + 5).InitValue
            bt32.ConfigList(Index + 6).IndataValue = bt32.ConfigList(Index + 6).InitValue
            bt32.ConfigList(Index + 7).IndataValue = bt32.ConfigList(Index + 7).InitValue
            bt32.ConfigList(Index + 8).IndataValue = bt32.ConfigList(Index + 8).InitValue
        End If
        bt32 = Nothing
    End Sub
    ''' <summary>
    ''' Mirrors ReadValue() word for word, storing the form's controls into BigConfigList(8) and the
    ''' BigConfigList(5) text slots.
    ''' </summary>
    Private Sub Writevalue()
        Dim bt32 As BigConfig = ContrConfig.BigConfigList(8)
        Dim temp32 As UInt32
        Dim temp As Integer
        bt32.ConfigList(11).IndataValue = EditConfig_1.CValue
        bt32.ConfigList(16).IndataValue = EditConfig_2.CValue
        ' Word 12 receives the numeric UTC offset parsed from the selected text, while word 13
        ' keeps the list index so ReadValue can restore the selection.
        Select Case ComboBox1.SelectedIndex
            Case -2
                bt32.ConfigList(12).IndataValue = 0
            Case Else
                ' The numeric offset is taken from characters 5 to 7 of the time zone text. For
                ' example, "(UTC-05:00)" gives "-05", which Val reads as -5.
                bt32.ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
        End Select
        bt32.ConfigList(13).IndataValue = ComboBox1.SelectedIndex
        bt32.ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)

        ' Unlike per-module entries, this port word is stored zero-based.
        bt32.ConfigList(0).IndataValue = cboComPort.SelectedIndex
        bt32.ConfigList(1).IndataValue = cboBit.SelectedIndex
        bt32.ConfigList(2).IndataValue = nudMoudleID.Value
        bt32.ConfigList(3).IndataValue = Convert.ToUInt16(cboContrType.Tag)
        bt32.ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)
        bt32.ConfigList(15).IndataValue = ComboBox2.SelectedIndex
        bt32.ConfigList(17).IndataValue = ComboBox3.SelectedIndex
        ' Altitude is scaled to tenths and split, with the high word in 10 and the low word in 9.
        ' For example, 123.4 becomes 1234, stored as words 0 and 1234.
        temp = nudHB.Value * 10
        temp32 = CUint32(temp)
        bt32.ConfigList(10).IndataValue = temp32 >> 16
        bt32.ConfigList(9).IndataValue = temp32 And &HFFFFL
        ' Longitude is scaled to millionths and split so that word 6 gets the upper 16 bits and
        ' word 5 the lower 16.
        temp = nudJD.Value * 1000000.0
        temp32 = Cuint32(temp)
        bt32.ConfigList(6).IndataValue = temp32 >> 16
        bt32.ConfigList(5).IndataValue = temp32 And &HFFFFL
        ' Latitude is split the same way into words 8 (high) and 7 (low).
        temp = nudWD.Value * 1000000.0
        temp32 = Cuint32(temp)
        bt32.ConfigList(8).IndataValue = temp32 >> 16
        bt32.ConfigList(7).IndataValue = temp32 And &HFFFFL
        ' Each text goes back into the slot ReadValue read it from, at most 20 characters.
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 0, TextBox4.Text)
        bt32 = Nothing
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 200, TextBox3.Text)
    End Sub
    ''' <summary>
    ''' The extended style &amp;H2000000 is WS_EX_COMPOSITED, which makes Windows paint the form and
    ''' its child controls double-buffered to reduce flicker.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Sets captions for the current language. EditConfig_1 gets CNumRightMove 13 in Chinese and 60
    ''' in English. EditConfig_2's CNumRightMove is assigned only in the English branch; otherwise
    ''' it keeps its existing value.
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
            chkGPS.Text = "位置信息"
            Label17.Text = "经度"
            Label18.Text = "纬度"
            Button1.Text = "配置"

            Label22.Text = "配置"
            Label21.Text = "模块名称"
            Label23.Text = "调试人员名称"
            Label24.Text = "联系电话"
            Label25.Text = "安装时间"
            EditConfig_2.CName = "实时数据上传间隔"
            SmartGenToolStripMenu.Text = "garletec"
            DeepSeaToolStripMenu.Text = "深海"
            ComApToolStripMenu.Text = "科迈"
            凯讯ToolStripMenuItem.Text = "凯讯"
            其他ToolStripMenuItem.Text = "其他"
            Label20.Text = "海拔高度"
            Label26.Text = "时    区"
            CheckBox1.Text = "自动获得通信端口"
            Label16.Text = "以太网设置"
            Label29.Text = "LINK设置"
        Else
            GroupBox1.Text = "Cloud Servers"
            EditConfig_1.CName = "Historic upload interval"
            EditConfig_1.CNumRightMove = 60
            Label12.Text = "Port"
            Label13.Text = "Baud"
            Label14.Text = "ID"
            Label15.Text = "Module Type"
            chkGPS.Text = "Location Info"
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
    Private Sub lblID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' The form is reused while the shared flag changes. Each time it becomes visible, 读配置 reloads
    ''' the controls from the configuration and 写配置 pushes them into it, and any other flag does
    ''' nothing.
    ''' </summary>
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    Writevalue()
            End Select
        End If
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Coordinates and altitude can be edited only with location info checked. Writevalue stores
    ''' them either way.
    ''' </summary>
    Private Sub chkGPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        nudJD.Enabled = chkGPS.Checked
        nudWD.Enabled = chkGPS.Checked
        nudHB.Enabled = chkGPS.Checked
    End Sub


    ''' <summary>
    ''' Swallowing keystrokes stops the Text from changing without its Tag, since Writevalue stores
    ''' the Tag as the type key.
    ''' </summary>
    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The module type is chosen from this menu, which opens at the cursor.
    ''' </summary>
    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub


    ''' <summary>
    ''' Shared by the menu groups: the clicked item's Text and Tag become the selected type, and the
    ''' Tag must convert to UInt16 for Writevalue. SetModuleType receives the type text and the
    ''' 模块1模块类型 entry of BigConfigList(6).
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_ET.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' The settings dialog is shown modally on its default instance, then closed after it returns.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Frm_CloudConfig_CMM366_ET.ShowDialog()
        Frm_CloudConfig_CMM366_ET.Close()
    End Sub

    ''' <summary>
    ''' Same selection logic as the shared handler above, applied to this menu's items.
    ''' </summary>
    Private Sub 凯讯ToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 凯讯ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_ET.Config_MoudleConfig.模块1模块类型))
    End Sub


    ''' <summary>
    ''' With automatic port detection on, port, baud and module ID cannot be edited.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Same selection logic as the shared handler, applied to this menu's items.
    ''' </summary>
    Private Sub 其他ToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 其他ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_ET.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' Same selection logic as the shared handler, applied to this menu's items.
    ''' </summary>
    Private Sub TCToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TCToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_ET.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' A leaf item without a submenu, so the type is taken from the item itself.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        cboContrType.Text = ToolStripMenuItem1.Text
        cboContrType.Tag = ToolStripMenuItem1.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_ET.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' A leaf item like the one above; its SetModuleType call indexes through Enum_CMM365_2G.
    ''' </summary>
    Private Sub HGM1790NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM1790NToolStripMenuItem.Click
        cboContrType.Text = HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = HGM1790NToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub
End Class
