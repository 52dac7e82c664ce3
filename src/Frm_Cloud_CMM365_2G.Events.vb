' Edits the cloud-server communication settings of a controller configuration by copying values
' between WinForms controls and the word slots of ContrConfig.BigConfigList. On load it fills the
' combo boxes in the current language, then ReadValue copies the slots into the controls.
' Writevalue copies them back when the form closes, unless ReadWriteFlag is 更换型号. When the form
' becomes visible, the 读配置 flag rereads the slots and the 写配置 flag writes them. Altitude,
' longitude and latitude are scaled to integers and split across two 16-bit slots, text fields
' pass through UnicodeToChar/CharToUnicode in 20-unit blocks, and the four-argument overloads do
' the same for one UCCloud entry of UCloudList.
Partial Public Class Frm_Cloud_CMM365_2G
    Inherits System.Windows.Forms.Form

    Friend WithEvents NorleNixToolStripMenu As System.Windows.Forms.ToolStripMenuItem

    Private Sub Frm_Cloud_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Under the 更换型号 flag nothing is saved, so control values are discarded. Every other flag
        ' writes the controls back into ContrConfig on close.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        End If


        Writevalue()
    End Sub

    Private Sub Frm_Cloud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' For the controller whose name equals ContrNames(11), both EditConfig fields are hidden
        ' and the group box is shrunk. The 190 is scaled by the current font height over 12, so at
        ' a height of 24 it becomes 380.
        If ContrConfig.Name = ContrNames(11) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            GroupBox1.Height = 190 * CurrentAutoScaleDimensions.Height / 12
        End If

        Linguister()
        '波特率，校验位
        cboComPort.Items.Clear()
        ' The lists are cleared before AddRange so that a repeated Load does not append a second
        ' copy of every item. cboContrType is left empty because its value comes only from the
        ' context menus.
        cboBit.Items.Clear()
        cboContrType.Items.Clear()

        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM365_2G.ComPort_C)
            cboBit.Items.AddRange(Para_CMM365_2G.Bit_C)

            ComboBox1.Items.AddRange(Parameter.UTC_C)
            ComboBox2.Items.AddRange(Parameter.EthernetType_C)
            ComboBox3.Items.AddRange(Parameter.LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM365_2G.ComPort_E)
            cboBit.Items.AddRange(Para_CMM365_2G.Bit_E)

            ComboBox1.Items.AddRange(Parameter.UTC_E)
            ComboBox2.Items.AddRange(Parameter.EthernetType_E)
            ComboBox3.Items.AddRange(Parameter.LinkSet_E)
        End If

        ' These defaults give the combo boxes a valid selection, but ReadValue below overwrites
        ' them from the stored configuration.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000


        ReadValue()
    End Sub


    '读取参数
    Private Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        ' Reads one UCCloud entry whose nine slots start at Index in BigConfigList(4), whose name
        ' starts at NameIndex in BigConfigList(7), and whose seven formula slots start at
        ' ConfigIndex in BigConfigList(8).
        Dim temp As Double
        Dim BConfig As BigConfig = ContrConfig.BigConfigList(4)

        ' A port slot of 0 marks an empty entry, because Writevalue stores SelectedIndex + 1 for a
        ' real entry and 0 otherwise. Only non-empty slots create a control, which is appended to
        ' UCloudList.
        If BConfig.ConfigList.Item(Index).IndataValue > 0 Then
            Dim uca As New UCCloud
            UCloudList.Add(uca)

            uca.cboComPort.SelectedIndex = BConfig.ConfigList.Item(Index).IndataValue - 1
            uca.cboBit.SelectedIndex = BConfig.ConfigList.Item(Index + 1).IndataValue

            uca.nudMoudleID.Value = CInt(BConfig.ConfigList.Item(Index + 2).IndataValue)
            uca.cboContrType.Text = ConTypeKeyValues(BConfig.ConfigList.Item(Index + 3).IndataValue)
            uca.cboContrType.Tag = BConfig.ConfigList.Item(Index + 3).IndataValue
            uca.chkGPS.Checked = IIf(BConfig.ConfigList.Item(Index + 4).IndataValue = 0, False, True)

            ' The high word comes first here (Index+5, then Index+6), which is the reverse of the
            ' main ReadValue. For example, 1731 and 57184 give 1731*65536+57184 = 113500000, which
            ' is 113.5 degrees.
            Dim item6 As UInt32 = BConfig.ConfigList(Index + 5).IndataValue * 65536.0 + BConfig.ConfigList(Index + 6).IndataValue
            temp = (Cint32(item6) / 1000000)
            ' Clamping keeps the value inside ±180, because assigning a NumericUpDown value
            ' outside its Minimum/Maximum throws.
            If temp < -180.0 Then temp = -180.0
            If temp > 180.0 Then temp = 180
            uca.nudJD.Value = temp

            Dim item8 As UInt32 = BConfig.ConfigList(Index + 7).IndataValue * 65536.0 + BConfig.ConfigList(Index + 8).IndataValue
            temp = (Cint32(item8) / 1000000)
            If temp < -90.0 Then temp = -90.0
            If temp > 90.0 Then temp = 90
            uca.nudWD.Value = temp

            uca.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex)

            '公式参数设置
            uca.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
            uca.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
            uca.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
            uca.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
            uca.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
            uca.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
            uca.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue
        End If


        BConfig = Nothing
    End Sub

    '读取参数

    Private Sub ReadValue()
        ' Reads the form's own settings from BigConfigList(8), text from BigConfigList(5), and
        ' ComboBox1's index from slot 13. Slot 12, which Writevalue fills from ComboBox1's text,
        ' is not read back.
        Dim temp As Double
        Dim BConfig As BigConfig = ContrConfig.BigConfigList(8)


        EditConfig_1.CValue = BConfig.ConfigList.Item(11).IndataValue


        ComboBox1.SelectedIndex = Cint16(BConfig.ConfigList.Item(13).IndataValue)
        CheckBox1.Checked = IIf(BConfig.ConfigList.Item(14).IndataValue = 0, False, True)
        cboComPort.SelectedIndex = BConfig.ConfigList.Item(0).IndataValue
        cboBit.SelectedIndex = BConfig.ConfigList.Item(1).IndataValue

        nudMoudleID.Value = CInt(BConfig.ConfigList.Item(2).IndataValue)
        cboContrType.Text = ConTypeKeyValues(BConfig.ConfigList.Item(3).IndataValue)
        cboContrType.Tag = BConfig.ConfigList.Item(3).IndataValue
        chkGPS.Checked = IIf(BConfig.ConfigList.Item(4).IndataValue = 0, False, True)

        ' Out-of-range stored values are clamped and written back into the configuration before
        ' being used as SelectedIndex, so a bad slot cannot throw. Slot 15 is limited by the
        ' length of the Chinese Ethernet list in both languages, slot 16 is capped at 20, and slot
        ' 17 is capped at 1.
        If BConfig.ConfigList.Item(15).IndataValue >= Parameter.EthernetType_C.Length Then BConfig.ConfigList.Item(15).IndataValue = Parameter.EthernetType_C.Length - 1
        If BConfig.ConfigList.Item(16).IndataValue > 20 Then BConfig.ConfigList.Item(16).IndataValue = 20
        ComboBox2.SelectedIndex = BConfig.ConfigList.Item(15).IndataValue
        EditConfig_2.CValue = BConfig.ConfigList.Item(16).IndataValue


        If (BConfig.ConfigList.Item(17).IndataValue > 1) Then BConfig.ConfigList.Item(17).IndataValue = 1
        ComboBox3.SelectedIndex = BConfig.ConfigList.Item(17).IndataValue

        ' Altitude is stored in tenths, with slot 10 as the high word and slot 9 as the low word.
        ' For example, 0 and 1234 read back as 123.4.
        Dim item As UInt32 = BConfig.ConfigList.Item(10).IndataValue * 65536.0 + BConfig.ConfigList.Item(9).IndataValue
        temp = (Cint32(item) / 10)
        nudHB.Value = temp


        ' The word order here is low in slot 5 and high in slot 6, and slot 7 and slot 8 hold
        ' latitude the same way. The result is divided by 1,000,000 and clamped to the control's
        ' legal range.
        Dim item6 As UInt32 = BConfig.ConfigList(6).IndataValue * 65536.0 + BConfig.ConfigList(5).IndataValue
        temp = (Cint32(item6) / 1000000)
        If temp < -180.0 Then temp = -180.0
        If temp > 180.0 Then temp = 180
        nudJD.Value = temp
        Dim item8 As UInt32 = BConfig.ConfigList(8).IndataValue * 65536.0 + BConfig.ConfigList(7).IndataValue
        temp = (Cint32(item8) / 1000000)
        If temp < -90.0 Then temp = -90.0
        If temp > 90.0 Then temp = 90
        nudWD.Value = temp

        ' Text blocks are 20 units long at offsets 0, 160, 180 and 200 of BigConfigList(5). Each
        ' offset must match the one that Writevalue uses in CharToUnicode.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 0)
        BConfig = Nothing

        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, 20, 200)
    End Sub




    ''' <summary>
    ''' Id is 1-based into UCloudList. When fewer than Id controls exist, the slot is written as
    ''' empty: the port becomes 0 and the next eight slots return to their InitValue, while the name
    ''' and formula slots stay untouched.
    ''' </summary>
    Private Sub Writevalue(ByVal Index As Integer, ByVal Id As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim BConfig As BigConfig = ContrConfig.BigConfigList(4)
        Dim ValueChanged As Int32

        If UCloudList.Count >= Id Then

            ' The +1 reserves 0 to mean an empty slot, which the four-argument ReadValue tests
            ' with IndataValue > 0.
            BConfig.ConfigList(Index).IndataValue = UCloudList.Item(Id - 1).cboComPort.SelectedIndex + 1
            BConfig.ConfigList(Index + 1).IndataValue = UCloudList.Item(Id - 1).cboBit.SelectedIndex
            BConfig.ConfigList(Index + 2).IndataValue = UCloudList.Item(Id - 1).nudMoudleID.Value
            BConfig.ConfigList(Index + 3).IndataValue = Convert.ToUInt16(UCloudList.Item(Id - 1).cboContrType.Tag)
            BConfig.ConfigList(Index + 4).IndataValue = IIf(UCloudList.Item(Id - 1).chkGPS.Checked = True, 1, 0)

            ' The degrees are scaled by 1,000,000 into an Int32 and then split into a high word at
            ' Index+5 and a low word at Index+6. For example, 113.5 becomes 113500000, which
            ' splits into 1731 and 57184.
            ValueChanged = UCloudList.Item(Id - 1).nudJD.Value * 1000000.0

            Dim uValue As UInt32 = CUint32(ValueChanged)
            BConfig.ConfigList(Index + 5).IndataValue = uValue >> 16
            ' Masking with UInt16.MaxValue keeps only the low 16 bits.
            BConfig.ConfigList(Index + 6).IndataValue = uValue And (UInt16.MaxValue)

            ValueChanged = UCloudList.Item(Id - 1).nudWD.Value * 1000000.0

            uValue = CUint32(ValueChanged)
            BConfig.ConfigList(Index + 7).IndataValue = uValue >> 16
            BConfig.ConfigList(Index + 8).IndataValue = uValue And (UInt16.MaxValue)


            CharToUnicode(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)


            '公式参数设置
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList(Id - 1).ModuleType
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList(Id - 1).Speed
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList(Id - 1).ACSystem
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList(Id - 1).Voltage
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList(Id - 1).Frequency
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList(Id - 1).Current
            ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList(Id - 1).kW
        Else

            BConfig.ConfigList(Index).IndataValue = 0
            BConfig.ConfigList(Index + 1).IndataValue = BConfig.ConfigList(Index + 1).InitValue
            BConfig.ConfigList(Index + 2).IndataValue = BConfig.ConfigList(Index + 2).InitValue
            BConfig.ConfigList(Index + 3).IndataValue = BConfig.ConfigList(Index + 3).InitValue

            BConfig.ConfigList(Index + 4).IndataValue = BConfig.ConfigList(Index + 4).InitValue
            BConfig.ConfigList(Index + 5).IndataValue = BConfig.ConfigList(Index + 5).InitValue

            BConfig.ConfigList(Index + 6).IndataValue = BConfig.ConfigList(Index + 6).InitValue

            BConfig.ConfigList(Index + 7).IndataValue = BConfig.ConfigList(Index + 7).InitValue
            BConfig.ConfigList(Index + 8).IndataValue = BConfig.ConfigList(Index + 8).InitValue

        End If


        BConfig = Nothing
    End Sub

    '更改参数
    Private Sub Writevalue()

        Dim BConfig As BigConfig = ContrConfig.BigConfigList(8)
        ' Writes every control back into BigConfigList(8) with the same slot layout that ReadValue
        ' reads. Slot 12 is written here but not read back.
        BConfig.ConfigList(11).IndataValue = EditConfig_1.CValue
        BConfig.ConfigList(16).IndataValue = EditConfig_2.CValue

        Select Case ComboBox1.SelectedIndex
            Case -2 '不设
                BConfig.ConfigList(12).IndataValue = 0
            Case Else
                ' Val parses the three characters starting at position 5 of the selected time-zone
                ' text and stops at the first character that is not numeric. The result is stored
                ' as a 16-bit value, and slot 13 keeps the list index separately.
                BConfig.ConfigList(12).IndataValue = CUint16(Val(Mid(ComboBox1.Text, 5, 3)))
        End Select

        BConfig.ConfigList(13).IndataValue = ComboBox1.SelectedIndex

        BConfig.ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)
        BConfig.ConfigList(0).IndataValue = cboComPort.SelectedIndex
        BConfig.ConfigList(1).IndataValue = cboBit.SelectedIndex
        BConfig.ConfigList(2).IndataValue = nudMoudleID.Value
        ' Convert.ToUInt16 requires the Tag set by a menu click, or the default 6000 set in Load,
        ' to be convertible to a number, or this line throws.
        BConfig.ConfigList(3).IndataValue = Convert.ToUInt16(cboContrType.Tag)
        BConfig.ConfigList(4).IndataValue = IIf(chkGPS.Checked = True, 1, 0)

        BConfig.ConfigList(15).IndataValue = ComboBox2.SelectedIndex
        BConfig.ConfigList(17).IndataValue = ComboBox3.SelectedIndex

        Dim ValueChanged As Int32

        ' Altitude is stored in tenths. For example, 123.4 becomes 1234, which gives a high word
        ' of 0 in slot 10 and a low word of 1234 in slot 9.
        ValueChanged = nudHB.Value * 10

        Dim uValue As UInt32 = CUint32(ValueChanged)
        BConfig.ConfigList(10).IndataValue = uValue >> 16
        BConfig.ConfigList(9).IndataValue = uValue And (UInt16.MaxValue)


        ' Longitude goes low word first, into slot 5, then high word into slot 6. That mirrors
        ' ReadValue, which rebuilds slot 6 * 65536 + slot 5.
        ValueChanged = nudJD.Value * 1000000.0   '1.234567*1000000= 1234567.0

        uValue = CUint32(ValueChanged)
        BConfig.ConfigList(6).IndataValue = uValue >> 16
        BConfig.ConfigList(5).IndataValue = uValue And (UInt16.MaxValue)


        ValueChanged = nudWD.Value * 1000000.0   '1.234567*1000000= 1234567.0

        uValue = CUint32(ValueChanged)
        BConfig.ConfigList(8).IndataValue = uValue >> 16
        BConfig.ConfigList(7).IndataValue = uValue And (UInt16.MaxValue)
        ' The four text writes use the same offsets (0, 160, 180, 200) and block length 20 that
        ' ReadValue decodes.
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 0, TextBox4.Text)


        BConfig = Nothing

        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 200, TextBox3.Text)

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const WS_EX_COMPOSITED As Integer = 33554432
            Dim cp As CreateParams = _
            MyBase.CreateParams
            ' The composited flag is ORed in, so all styles from the base class are kept.
            cp.ExStyle = cp.ExStyle Or WS_EX_COMPOSITED
            Return cp
        End Get
    End Property  '用双缓冲重画,因控件较多,不然界面变化时有闪烁现象


    '多语言
    Private Sub Linguister()
        ' Sets every caption for the current language. Only the English branch sets
        ' EditConfig_2.CNumRightMove, so in Chinese that control keeps its existing value.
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

    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Reacts only when the form is shown, not when it is hidden. Any flag other than 读配置 or
        ' 写配置 leaves the controls and the configuration as they are.
        If Me.Visible = True Then
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    Writevalue()
            End Select
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        ' Marking every key as handled blocks typing, so the module type can be changed only
        ' through the context menu. That menu also sets the Tag that Writevalue needs.
        e.Handled = True
    End Sub

    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click
        ' Control.MousePosition is in screen coordinates, so the menu opens at the cursor.
        ContextMenuStrip1.Show(System.Windows.Forms.Control.MousePosition.X, _
            System.Windows.Forms.Control.MousePosition.Y)

    End Sub



    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked
        ' All the vendor and series submenus share this handler. The clicked item's Text is shown,
        ' its Tag is stored in slot 3 by Writevalue, and SetModuleType receives the new text and
        ' the module-1 type entry of BigConfigList(6).
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ShowDialog blocks until the dialog closes. The Close call then acts on the same default
        ' form instance.
        Frm_CloudConfig_CMM365_2G.ShowDialog()
        Frm_CloudConfig_CMM365_2G.Close()
    End Sub

    Private Sub 凯讯ToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 凯讯ToolStripMenuItem.DropDownItemClicked
        ' The same steps as the shared menu handler, applied to this submenu.
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' When the port is obtained automatically, the manual port, baud rate and module ID are
        ' disabled, though their values are still saved.
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub chkGPS_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        ' The altitude, longitude and latitude inputs are editable only while location info is
        ' checked. Their values are saved in either case.
        nudJD.Enabled = chkGPS.Checked
        nudWD.Enabled = chkGPS.Checked
        nudHB.Enabled = chkGPS.Checked
    End Sub

    Private Sub 其他ToolStripMenuItem_DropDownItemClicked(ByVal seder As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 其他ToolStripMenuItem.DropDownItemClicked
        ' The same steps as the shared menu handler, applied to this submenu.
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub TCToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TCToolStripMenuItem.DropDownItemClicked
        ' The same steps as the shared menu handler, applied to this submenu.
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub

    Private Sub HGM1790NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM1790NToolStripMenuItem.Click
        ' HGM1790N is a single item rather than a submenu, so its own Text and Tag are copied
        ' directly.
        cboContrType.Text = HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = HGM1790NToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))
    End Sub


End Class
