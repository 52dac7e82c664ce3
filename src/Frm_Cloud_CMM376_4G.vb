' Edits a communication module's cloud-server settings by moving values between the form's
' controls and the shared ContrConfig tables. ReadValue copies table words into controls and
' Writevalue copies them back. Longitude, latitude, altitude and the wake-up interval are each
' split into a high and a low 16-bit word. The per-module overloads do the same for one UCCloud
' panel held in UCloudList. The shared ReadWriteFlag picks the direction: showing the form reads
' or writes according to it, and closing writes back unless the flag is 更换型号. Load fills the combo
' boxes before the first ReadValue, because ReadValue selects items by index.
Partial Public Class Frm_Cloud_CMM376_4G
    Inherits System.Windows.Forms.Form

    '----------------------------  Form1_Frm_Cloud_CMM376_4G  
    '------------------------------------------------------------
    Private Sub Frm_Cloud_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Under 更换型号 the controls are not copied back on close, so the tables keep whatever the
        ' flag's path put there; every other flag writes the form's state into ContrConfig.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
        Else
            Writevalue()
        End If
    End Sub
    '-----------------------------------------------------------
    Private Sub Frm_Cloud_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only for the controller at ContrNames(16): EditConfig_1 is shown, EditConfig_2 is hidden
        ' and the group box is shortened.
        If ContrConfig.Name = ContrNames(16) Then
            EditConfig_1.Visible = True
            EditConfig_2.Visible = False
            ' Scales a 310-unit design height by the form's current auto-scale height against a
            ' base of 12. For example, a height of 18 gives 310 * 18 / 12 = 465.
            Me.GroupBox1.Height = 310 * CurrentAutoScaleDimensions.Height / 12

            EditConfig_1.CTrackMin = 0
            EditConfig_1.CNumMin = 0
            ' Display text only; it states the 0–3600 s range for this controller's history
            ' interval.
            EditConfig_1.CRange = "(0-3600)s"
        End If
        ' Captions are set before the lists are filled, and nothing here depends on the order.
        Linguister()
        
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
      
        cboContrType.Items.Clear()
        If LanguageSoft = Language.简体中文 Then
            ' Each list must hold at least one item, because index 0 is selected right after; with
            ' an empty array the SelectedIndex assignment throws.
            cboComPort.Items.AddRange(Para_CMM376_4G.ComPort_C)
            cboBit.Items.AddRange(Para_CMM376_4G.Bit_C)
            ComboBox1.Items.AddRange(Parameter.UTC_C)
            ComboBox2.Items.AddRange(Parameter.EthernetType1_C)
            ComboBox3.Items.AddRange(Parameter.LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM376_4G.ComPort_E)
            cboBit.Items.AddRange(Para_CMM376_4G.Bit_E)
            ComboBox1.Items.AddRange(Parameter.UTC_E)
            ComboBox2.Items.AddRange(Parameter.EthernetType1_E)
            ComboBox3.Items.AddRange(Parameter.LinkSet_E)
        End If
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0

        ' Placeholder controller type; ReadValue below replaces both Text and Tag from the stored
        ' configuration.
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000
        ReadValue()
    End Sub
    '----------------------------------------------------------
    Private Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim up As UCCloud

        With ContrConfig.BigConfigList(4)
            ' A port word of 0 marks the slot as unused, so no panel is created; a used slot
            ' stores the port as a 1-based number.
            If .ConfigList(Index).IndataValue > 0 Then
                up = New UCCloud
                UCloudList.Add(up)
                ' Converts the stored 1-based port back to a 0-based list index. For example, a
                ' stored 3 selects item 2.
                up.cboComPort.SelectedIndex = .ConfigList(Index).IndataValue - 1
                up.cboBit.SelectedIndex = .ConfigList(Index + 1).IndataValue
                up.nudMoudleID.Value = .ConfigList(Index + 2).IndataValue
                up.cboContrType.Text = ConTypeKeyValues(.ConfigList(Index + 3).IndataValue)
                ' Tag keeps the raw type code so Writevalue can store it unchanged; the Text is
                ' only its display name.
                up.cboContrType.Tag = .ConfigList(Index + 3).IndataValue

                up.chkGPS.Checked = IIf(.ConfigList(Index + 4).IndataValue = 0, False, True)
                ' In this block the high word comes first (Index+5) and the low word second
                ' (Index+6). Longitude 113.5° is stored as 113500000 micro-degrees, i.e. high 1731
                ' and low 57184, and rebuilds as 1731 * 65536 + 57184.
                Dim cc As UInt32 = .ConfigList(Index + 5).IndataValue * 65536.0 + .ConfigList(Index + 6).IndataValue
                Dim ds As Double = Cint32(cc) / 1000000
                ' Clamped to ±180 so the NumericUpDown does not reject an out-of-range value read
                ' from the device.
                If ds < -180 Then ds = -180
                If ds > 180 Then ds = 180
                up.nudJD.Value = ds

                cc = .ConfigList(Index + 7).IndataValue * 65536.0 + .ConfigList(Index + 8).IndataValue
                ds = Cint32(cc) / 1000000
                ' Latitude uses the same word layout and scale as longitude, clamped to ±90.
                If ds < -90 Then ds = -90
                If ds > 90 Then ds = 90
                up.nudWD.Value = ds
                ' Reads the module name from table 7, starting at NameIndex, with 20 as the length
                ' argument used for every name field here.
                up.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex)

                ' Seven consecutive words of table 8, starting at ConfigIndex, hold this module's
                ' electrical settings; Writevalue stores them back in the same order.
                up.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
                up.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
                up.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
                up.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
                up.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
                up.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
                up.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue

            End If
        End With

    End Sub
    '------------------------------------------------------------
    Private Sub ReadValue()
        With ContrConfig.BigConfigList(6)

            Dim dd As Double
            EditConfig_1.CValue = .ConfigList(11).IndataValue

            ' Restores the time-zone choice from its stored list index (word 13). Word 12 holds
            ' the parsed offset that Writevalue derives from the text and is not read back.
            ComboBox1.SelectedIndex = Cint16(.ConfigList(13).IndataValue)

            Me.CheckBox1.Checked = IIf(.ConfigList(14).IndataValue = 0, False, True)
            cboContrType.Text = ConTypeKeyValues(.ConfigList(3).IndataValue)
            cboContrType.Tag = .ConfigList(3).IndataValue


            chkGPS.Checked = IIf(.ConfigList(4).IndataValue = 0, False, True)
            ' Out-of-range stored values are clamped, and the clamp is written into the table
            ' itself before the index is selected, so a bad word cannot make SelectedIndex throw.
            If .ConfigList(15).IndataValue >= Parameter.EthernetType1_C.Length Then .ConfigList(15).IndataValue = Parameter.EthernetType1_C.Length - 1
            ' The live-data interval is limited to 20; this clamp is also written back into the
            ' table.
            If .ConfigList(16).IndataValue > 20 Then .ConfigList(16).IndataValue = 20
            ComboBox2.SelectedIndex = .ConfigList(15).IndataValue
            EditConfig_2.CValue = .ConfigList(16).IndataValue

            ' In this block the low word sits at the lower index (39) and the high word at the
            ' higher (40). The value is a count of seconds.
            dd = .ConfigList(40).IndataValue * 65536.0 + .ConfigList(39).IndataValue
            ' Splits the seconds into whole hours and leftover minutes. For example, 5400 s gives
            ' 1 h and 30 min; leftover seconds under a minute are dropped.
            NumericUpDown1.Value = dd \ 3600

            NumericUpDown2.Value = (dd Mod 3600) \ 60


            ' Word 17 is limited to 0 or 1 in the table; no control shows it.
            If .ConfigList(17).IndataValue > 1 Then .ConfigList(17).IndataValue = 1

            Dim cc As UInt32 = .ConfigList(10).IndataValue * 65536.0 + .ConfigList(9).IndataValue
            ' Altitude is stored in tenths, so a rebuilt 1234 shows as 123.4.
            dd = Cint32(cc) / 10
            nudHB.Value = dd

            cc = .ConfigList(6).IndataValue * 65536.0 + .ConfigList(5).IndataValue
            dd = Cint32(cc) / 1000000
            If dd < -180 Then dd = -180
            If dd > 180 Then dd = 180
            nudJD.Value = dd

            cc = .ConfigList(8).IndataValue * 65536.0 + .ConfigList(7).IndataValue
            dd = Cint32(cc) / 1000000
            If dd < -90 Then dd = -90
            If dd > 90 Then dd = 90
            nudWD.Value = dd
        End With

        ' Four 20-length text fields in table 3, at offsets 0, 160, 180 and 200; Writevalue uses
        ' the same offsets.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(3).ConfigList, 20, 0)

        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(3).ConfigList, 20, 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(3).ConfigList, 20, 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(3).ConfigList, 20, 200)


    End Sub
    '-----------------------------------------------
    Private Sub Writevalue(ByVal Index As Integer, ByVal Id As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        With ContrConfig.BigConfigList(4)
            ' Id is 1-based, so panel Id exists only when the list holds at least Id entries;
            ' otherwise the slot is reset below.
            If UCloudList.Count >= Id Then
                .ConfigList(Index).IndataValue = UCloudList(Id - 1).cboComPort.SelectedIndex + 1
                .ConfigList(Index + 1).IndataValue = UCloudList(Id - 1).cboBit.SelectedIndex
                .ConfigList(Index + 2).IndataValue = UCloudList(Id - 1).nudMoudleID.Value
                .ConfigList(Index + 3).IndataValue = UCloudList(Id - 1).cboContrType.Tag

                .ConfigList(Index + 4).IndataValue = IIf(UCloudList(Id - 1).chkGPS.Checked, 1, 0)
                Dim dd As Double '经度
                dd = UCloudList(Id - 1).nudJD.Value
                ' Converts degrees to micro-degrees; assigning the Double to an Integer rounds to
                ' the nearest value. For example, -0.5° becomes -500000.
                Dim ss As Integer = dd * 1000000
                Dim ss1 As UInt32 = CUint32(ss)
                ' The high word goes to Index+5 and the low word to Index+6, the same order
                ' ReadValue reassembles.
                .ConfigList(Index + 5).IndataValue = ss1 >> 16
                .ConfigList(Index + 6).IndataValue = ss1 And 65535

                dd = UCloudList(Id - 1).nudWD.Value
                ss = dd * 1000000
                ss1 = CUint32(ss)
                .ConfigList(Index + 7).IndataValue = ss1 >> 16
                .ConfigList(Index + 8).IndataValue = ss1 And 65535

                CharToUnicode(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)

                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList(Id - 1).ModuleType
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList(Id - 1).Speed
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList(Id - 1).ACSystem
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList(Id - 1).Voltage
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList(Id - 1).Frequency
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList(Id - 1).Current
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList(Id - 1).kW
            Else
                ' Writing 0 to the port word marks the slot as unused, which is the test ReadValue
                ' makes. The remaining words return to their initial values.
                .ConfigList(Index).IndataValue = 0
                .ConfigList(Index + 1).IndataValue = .ConfigList(Index + 1).InitValue
                .ConfigList(Index + 2).IndataValue = .ConfigList(Index + 2).InitValue
                .ConfigList(Index + 3).IndataValue = .ConfigList(Index + 3).InitValue
                .ConfigList(Index + 4).IndataValue = .ConfigList(Index + 4).InitValue
                .ConfigList(Index + 5).IndataValue = .ConfigList(Index + 5).InitValue
                .ConfigList(Index + 6).IndataValue = .ConfigList(Index + 6).InitValue
                .ConfigList(Index + 7).IndataValue = .ConfigList(Index + 7).InitValue
                .ConfigList(Index + 8).IndataValue = .ConfigList(Index + 8).InitValue
            End If
        End With

    End Sub
    '-----------------------------------------------
    Private Sub Writevalue()
        With ContrConfig.BigConfigList(6)

            Dim ss As Integer
            Dim ss1 As UInt32
            .ConfigList(11).IndataValue = EditConfig_1.CValue

            .ConfigList(16).IndataValue = EditConfig_2.CValue

            ' Case -2 is handled separately; every other index parses a number from the selected
            ' text.
            Select Case ComboBox1.SelectedIndex
                Case -2
                    .ConfigList(12).IndataValue = 0
                Case Else
                    ' Val parses the leading number from up to three characters starting at
                    ' position 5 of the time-zone text, and the result goes to word 12.
                    .ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
            End Select
            ' The list index is stored as well, because ReadValue restores the selection from word
            ' 13, not from the parsed offset.
            .ConfigList(13).IndataValue = ComboBox1.SelectedIndex

            .ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            .ConfigList(3).IndataValue = cboContrType.Tag
            .ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)
            .ConfigList(15).IndataValue = ComboBox2.SelectedIndex

            ' Altitude is stored in tenths, the inverse of ReadValue's division by 10.
            ss = nudHB.Value * 10
            ss1 = CUint32(ss)
            .ConfigList(10).IndataValue = ss1 >> 16
            .ConfigList(9).IndataValue = ss1 And 65535


            ss = nudJD.Value * 1000000.0
            ss1 = CUint32(ss)
            .ConfigList(6).IndataValue = ss1 >> 16
            .ConfigList(5).IndataValue = ss1 And 65535

            ss = nudWD.Value * 1000000.0
            ss1 = CUint32(ss)
            .ConfigList(8).IndataValue = ss1 >> 16
            .ConfigList(7).IndataValue = ss1 And 65535

            ' Hours and minutes are turned back into seconds. For example, 24 h 0 min gives 86400,
            ' stored as high word 1 and low word 20864.
            ss1 = NumericUpDown1.Value * 3600 + NumericUpDown2.Value * 60
            .ConfigList(40).IndataValue = ss1 >> 16
            .ConfigList(39).IndataValue = ss1 And 65535


        End With
        ' Must use the same offsets and length as ReadValue, or text fields would overlap one
        ' another.
        CharToUnicode(ContrConfig.BigConfigList(3).ConfigList, 20, 0, TextBox4.Text)

        CharToUnicode(ContrConfig.BigConfigList(3).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(3).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(3).ConfigList, 20, 200, TextBox3.Text)


    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style: the window and its children
            ' are painted together off-screen, which reduces flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get

    End Property

    '-------------------------------------------------------- 
    Private Sub Linguister()
        ' Only captions change here; no stored values are touched.
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "云服务器"
            EditConfig_1.CName = "历史数据间隔"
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

            SmartGenToolStripMenu.Text = "garletec"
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

            Label30.Text = "低功耗唤醒间隔"
        Else
            GroupBox1.Text = "Cloud Servers"
            EditConfig_1.CName = "Historic upload interval"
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
            ' This offset is set only in the English branch, moving the EditConfig_2 number field
            ' right to fit the longer caption.
            EditConfig_2.CNumRightMove = 60
            Label29.Text = "LINK Set"

            Label30.Text = "Low Power Wake-up Interval"

        End If

    End Sub
    '-------------------------------------------------------- 
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding the form does nothing; each time it is shown again, the tables and the controls
        ' are brought back in line according to ReadWriteFlag.
        If Me.Visible = False Then
            Return
        End If
        Select Case ReadWriteFlag

            Case _ReadWriteFlag.读配置
                ReadValue()

            Case _ReadWriteFlag.写配置
                Writevalue()
        End Select
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        ' Swallows typed keys, so the controller type can only be chosen from the context menu.
        ' The displayed name and Tag code therefore stay a matching pair.
        e.Handled = True
    End Sub


    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click
        ' Opens the type menu at the mouse position in screen coordinates.
        ContextMenuStrip1.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Uses the VB default instance of the configuration form, which runs modally before Close
        ' is called on it.
        Frm_CloudConfig_CMM366B_4G.ShowDialog()
        Frm_CloudConfig_CMM366B_4G.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' With automatic port selection on, the manual port, baud and module ID controls are
        ' disabled; their values are still saved.
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub chkGPS_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        ' GPS supplies the position, so manual longitude, latitude and altitude entry is disabled
        ' while it is checked.
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked
        nudHB.Enabled = Not chkGPS.Checked

    End Sub

    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles HGM4XXXNToolStripMenuItem.DropDownItemClicked, ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, TCToolStripMenuItem.DropDownItemClicked, 其他ToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked, 凯讯ToolStripMenuItem.DropDownItemClicked


        ' The clicked item's Tag is the numeric type code that Writevalue stores in word 3; its
        ' Text is only the displayed name.
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        ' Passes the new type name and the first module's type entry in table 4 to SetModuleType.
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(4).ConfigList(Enum_CMM376_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC708ToolStripMenuItem1.Click
        cboContrType.Text = ALC708ToolStripMenuItem1.Text
        cboContrType.Tag = ALC708ToolStripMenuItem1.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(4).ConfigList(Enum_CMM376_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub HGM1790NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM1790NToolStripMenuItem.Click
        cboContrType.Text = HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = HGM1790NToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(4).ConfigList(Enum_CMM376_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' At 24 hours the minutes are forced to 0 and capped there, so the interval cannot exceed
        ' 24:00; below 24 the minutes range is 0–59 again.
        If Me.NumericUpDown1.Value = 24 Then
            Me.NumericUpDown2.Value = 0
            Me.NumericUpDown2.Maximum = 0
        Else
            Me.NumericUpDown2.Maximum = 59
        End If
    End Sub
End Class
