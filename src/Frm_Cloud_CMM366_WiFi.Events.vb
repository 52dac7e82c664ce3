' Binds one settings page for cloud-server communication to the shared controller configuration
' held in ContrConfig.BigConfigList. On load it fills the combo boxes in the current language,
' sets defaults and then copies the stored words into the controls with ReadValue. Writevalue
' copies the controls back into the same words, and runs when the form closes or becomes visible
' in write mode. Coordinates and altitude are split across pairs of 16-bit entries, and text
' fields go through UnicodeToChar and CharToUnicode with matching offsets. The controller model is
' picked from a context menu whose item Tag carries the numeric code that is stored.
Partial Public Class Frm_Cloud_CMM366_WiFi
    Inherits System.Windows.Forms.Form

#Region "事件"
    Private Sub Frm_Cloud_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' When the flag is 更换型号, closing leaves the configuration lists untouched. In every other
        ' mode the current control values are stored back.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
            Exit Sub
        End If

        Writevalue()
    End Sub
    Private Sub Frm_Cloud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For the controller named by ContrNames(9), both interval editors are hidden and the
        ' group box is shortened.
        If ContrConfig.Name = ContrNames(9) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            ' The height is scaled by the current auto-scale height against a base of 12, so a
            ' height of 12 gives 222 pixels and a height of 15 gives 277.5.
            GroupBox1.Height = 222 * CurrentAutoScaleDimensions.Height / 12
        End If

        Linguister()

        ' The combo boxes are cleared before the language-specific arrays are added, so a repeated
        ' load does not duplicate items. ComboBox1 to ComboBox3 are not cleared here.
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
        cboContrType.Items.Clear()

        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_WiFi.ComPort_C)
            cboBit.Items.AddRange(Para_CMM366_WiFi.Bit_C)
            ComboBox1.Items.AddRange(UTC_C)
            ComboBox2.Items.AddRange(EthernetType_C)
            ComboBox3.Items.AddRange(LinkSet_C)

        Else
            cboComPort.Items.AddRange(Para_CMM366_WiFi.ComPort_E)
            cboBit.Items.AddRange(Para_CMM366_WiFi.Bit_E)
            ComboBox1.Items.AddRange(UTC_E)
            ComboBox2.Items.AddRange(EthernetType_E)
            ComboBox3.Items.AddRange(LinkSet_E)

        End If

        ' These defaults give the combos a valid selection and the type box a code. ReadValue then
        ' overwrites all of them from the stored configuration.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0
        cboContrType.Text = "HGM6110"
        ' The Tag holds the numeric model code that Writevalue stores through Convert.ToUInt16.
        ' The Text is only the name that is shown.
        cboContrType.Tag = 6000

        ReadValue()
    End Sub
#End Region


#Region "函数"
    ''' <summary>
    ''' Builds one UCCloud entry from a nine-word slot in group 4 that starts at Index, and appends
    ''' it to UCloudList. It also takes a name from group 7 at NameIndex and seven module parameters
    ''' from group 8 at ConfigIndex.
    ''' </summary>
    Private Overloads Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)

        With ContrConfig.BigConfigList.Item(4)

            ' The port is stored 1-based, so 0 marks an empty slot and no UCCloud is created for
            ' it.
            If .ConfigList(Index).IndataValue > 0 Then
                Dim UCloud As New UCCloud
                UCloudList.Add(UCloud)

                UCloud.cboComPort.SelectedIndex = .ConfigList(Index).IndataValue - 1
                UCloud.cboBit.SelectedIndex = .ConfigList(Index + 1).IndataValue

                UCloud.nudMoudleID.Value = .ConfigList(Index + 2).IndataValue

                UCloud.cboContrType.Text = ConTypeKeyValues(.ConfigList(Index + 3).IndataValue)
                UCloud.cboContrType.Tag = .ConfigList(Index + 3).IndataValue

                UCloud.chkGPS.Checked = IIf(.ConfigList(Index + 4).IndataValue = 0, False, True)

                ' In this slot the high word comes first. For 120.5 degrees, the words 1838 and
                ' 44832 give 1838 × 65536 + 44832 = 120500000, which Cint32 turns signed and the
                ' division by 1000000 turns back into 120.5.
                Dim NowValue As UInt32 = .ConfigList(Index + 5).IndataValue * 65536.0 + .ConfigList(Index + 6).IndataValue
                Dim CtlSign As Double = Common.Cint32(NowValue)
                CtlSign = CtlSign / 1000000
                ' The value is clamped to the longitude range before it is assigned, so a corrupt
                ' word pair cannot push the value outside ±180.
                If CtlSign < -180 Then CtlSign = -180
                If CtlSign > 180 Then CtlSign = 180
                UCloud.nudJD.Value = CtlSign

                NowValue = .ConfigList(Index + 7).IndataValue * 65536.0 + .ConfigList(Index + 8).IndataValue
                CtlSign = Common.Cint32(NowValue)
                CtlSign = CtlSign / 1000000
                If CtlSign < -90 Then CtlSign = -90
                If CtlSign > 90 Then CtlSign = 90
                UCloud.nudWD.Value = CtlSign

                ' The same arguments (20, NameIndex) are passed to CharToUnicode when writing, so
                ' the name round-trips through the same region of group 7.
                UCloud.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, CInt(20), NameIndex)

                ' These seven consecutive entries have no control on this form. They ride on
                ' UCCloud properties and are written back in the same order by the matching
                ' Writevalue overload.
                UCloud.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
                UCloud.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
                UCloud.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
                UCloud.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
                UCloud.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
                UCloud.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
                UCloud.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue

            End If

        End With
    End Sub
    ''' <summary>
    ''' Loads the form's own controls from group 8 and the four text fields from group 5.
    ''' </summary>
    Private Overloads Sub ReadValue()
        With ContrConfig.BigConfigList.Item(8)

            EditConfig_1.CValue = .ConfigList(11).IndataValue
            ' Cint16 turns the stored word back into a signed index before it is used as
            ' SelectedIndex.
            ComboBox1.SelectedIndex = Cint16(.ConfigList(13).IndataValue)

            CheckBox1.Checked = IIf(.ConfigList(14).IndataValue = 0, False, True)
            cboComPort.SelectedIndex = .ConfigList(0).IndataValue
            cboBit.SelectedIndex = .ConfigList(1).IndataValue
            nudMoudleID.Value = .ConfigList(2).IndataValue
            cboContrType.Text = ConTypeKeyValues(.ConfigList(3).IndataValue)
            cboContrType.Tag = .ConfigList(3).IndataValue
            chkGPS.Checked = IIf(.ConfigList(4).IndataValue = 0, False, True)

            ' Out-of-range stored values are clamped, and written back into the list, before they
            ' are used as SelectedIndex, which would otherwise be beyond the item count. The
            ' Ethernet index is capped at the last index of the Chinese array, and the entry at 16
            ' is capped at 20.
            If .ConfigList(15).IndataValue >= EthernetType_C.Length Then .ConfigList(15).IndataValue = EthernetType_C.Length - 1
            If .ConfigList(16).IndataValue > 20 Then .ConfigList(16).IndataValue = 20
            ComboBox2.SelectedIndex = .ConfigList(15).IndataValue
            EditConfig_2.CValue = .ConfigList(16).IndataValue
            If .ConfigList(17).IndataValue > 1 Then .ConfigList(17).IndataValue = 1
            ComboBox3.SelectedIndex = .ConfigList(17).IndataValue

            ' In group 8 the low word sits at the lower position, which is the reverse of the
            ' per-module slots. Altitude is kept in tenths, so a word pair of 0 and 523 reads as
            ' 52.3.
            Dim NowValue As UInt32 = .ConfigList(10).IndataValue * 65536.0 + .ConfigList(9).IndataValue
            Dim CtlSign As Double = Cint32(NowValue)
            CtlSign = CtlSign / 10
            nudHB.Value = CtlSign


            NowValue = .ConfigList(6).IndataValue * 65536.0 + .ConfigList(5).IndataValue
            CtlSign = Cint32(NowValue)
            CtlSign = CtlSign / 1000000
            If CtlSign < -180 Then CtlSign = -180
            If CtlSign > 180 Then CtlSign = 180
            nudJD.Value = CtlSign

            NowValue = .ConfigList(8).IndataValue * 65536.0 + .ConfigList(7).IndataValue
            CtlSign = Cint32(NowValue)
            CtlSign = CtlSign / 1000000
            If CtlSign < -90 Then CtlSign = -90
            If CtlSign > 90 Then CtlSign = 90
            nudWD.Value = CtlSign

            ' Offsets 0, 160, 180 and 200 in group 5 each take 20 units, the same count passed
            ' each time. The three fields at 160, 180 and 200 therefore sit back to back.
            TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, CInt(20), 0)
        End With

        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, CInt(20), 160)
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, CInt(20), 180)
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(5).ConfigList, CInt(20), 200)
    End Sub
    ''' <summary>
    ''' Stores UCloudList entry Id, which is 1-based, into the slot at Index. If there is no such
    ''' entry, the slot is marked empty with port 0 and its other eight words are reset to their
    ''' InitValue.
    ''' </summary>
    Private Overloads Sub Writevalue(ByVal Index As Integer, ByVal Id As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        With ContrConfig.BigConfigList.Item(4)
            If UCloudList.Count >= Id Then
                ' The port is saved 1-based so that 0 stays free as the empty-slot marker tested
                ' by ReadValue.
                .ConfigList(Index).IndataValue = UCloudList(Id - 1).cboComPort.SelectedIndex + 1
                .ConfigList(Index + 1).IndataValue = UCloudList(Id - 1).cboBit.SelectedIndex
                .ConfigList(Index + 2).IndataValue = UCloudList(Id - 1).nudMoudleID.Value

                .ConfigList(Index + 3).IndataValue = Convert.ToUInt16(UCloudList(Id - 1).cboContrType.Tag)
                .ConfigList(Index + 4).IndataValue = IIf(UCloudList(Id - 1).chkGPS.Checked = True, 1, 0)

                ' The value in degrees is scaled by 1000000 into a signed integer, and the
                ' assignment to Int32 rounds any remaining fraction. The bits are then split with
                ' the high half at Index+5 and the low 16 bits at Index+6.
                Dim nowvalue As Int32 = UCloudList(Id - 1).nudJD.Value * 1000000.0
                Dim CtlSign As UInt32 = Common.CUint32(nowvalue)
                .ConfigList(Index + 5).IndataValue = CtlSign >> 16
                .ConfigList(Index + 6).IndataValue = CtlSign And 65535

                nowvalue = UCloudList(Id - 1).nudWD.Value * 1000000.0
                CtlSign = Common.CUint32(nowvalue)
                .ConfigList(Index + 7).IndataValue = CtlSign >> 16
                .ConfigList(Index + 8).IndataValue = CtlSign And 65535


                CharToUnicode(ContrConfig.BigConfigList.Item(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)

                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList(Id - 1).ModuleType
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList(Id - 1).Speed
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList(Id - 1).ACSystem
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList(Id - 1).Voltage
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList(Id - 1).Frequency
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList(Id - 1).Current
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList(Id - 1).kW

            Else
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
    ''' <summary>
    ''' Mirror of the parameterless ReadValue. It uses the same entries, the same word order and the
    ''' same scale factors, so a read followed by a write leaves unchanged values unchanged.
    ''' </summary>
    Private Overloads Sub Writevalue()
        With ContrConfig.BigConfigList.Item(8)

            .ConfigList(11).IndataValue = EditConfig_1.CValue
            .ConfigList(16).IndataValue = EditConfig_2.CValue

            Select Case ComboBox1.SelectedIndex
                Case Is = -2
                    .ConfigList(12).IndataValue = 0
                Case Else
                    ' Val parses the leading number in the three characters that start at position
                    ' 5 of the time-zone text. The result goes to entry 12, and the index of the
                    ' selection goes to entry 13.
                    .ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
            End Select
            .ConfigList(13).IndataValue = ComboBox1.SelectedIndex
            .ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            .ConfigList(0).IndataValue = cboComPort.SelectedIndex
            .ConfigList(1).IndataValue = cboBit.SelectedIndex
            .ConfigList(2).IndataValue = nudMoudleID.Value
            .ConfigList(3).IndataValue = Convert.ToUInt16(cboContrType.Tag)
            .ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)
            .ConfigList(15).IndataValue = ComboBox2.SelectedIndex
            .ConfigList(17).IndataValue = ComboBox3.SelectedIndex

            ' Altitude is stored in tenths, so 52.3 becomes 523. It is split with the high word at
            ' 10 and the low word at 9.
            Dim nowvalue As Int32 = nudHB.Value * 10
            Dim CtlSign As UInt32 = Common.CUint32(nowvalue)
            .ConfigList(10).IndataValue = CtlSign >> 16
            .ConfigList(9).IndataValue = CtlSign And 65535

            nowvalue = nudJD.Value * 1000000.0
            CtlSign = Common.CUint32(nowvalue)
            .ConfigList(6).IndataValue = CtlSign >> 16
            .ConfigList(5).IndataValue = CtlSign And 65535


            nowvalue = nudWD.Value * 1000000.0
            CtlSign = Common.CUint32(nowvalue)
            .ConfigList(8).IndataValue = CtlSign >> 16
            .ConfigList(7).IndataValue = CtlSign And 65535

            ' Text fields are written with the same offsets and count of 20 that ReadValue uses,
            ' so each field keeps its position in group 5.
            CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 0, TextBox4.Text)
        End With
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(5).ConfigList, 20, 200, TextBox3.Text)

    End Sub
#End Region


    ' 窗体抖动 2015-03-28
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            'Return the base CreateParams with the 
            'WS_EX_COMPOSITED style added.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' The composited extended style paints the window and its child controls together with
            ' double buffering, which cuts flicker when many controls redraw at once.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
#Region "语言"
    ''' <summary>
    ''' Sets every caption for the active language. CNumRightMove changes with the caption length,
    ''' 13 in Chinese and 60 in English. EditConfig_2's value is set only in the English branch.
    ''' </summary>
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            Me.GroupBox1.Text = "云服务器"
            Me.EditConfig_1.CName = "历史数据间隔"
            Me.EditConfig_1.CNumRightMove = 13
            Me.Label12.Text = "通信端口"
            Me.Label13.Text = "波特率"
            Me.Label14.Text = "模块ID"
            Me.Label15.Text = "模块型号"
            Me.chkGPS.Text = "位置信息"
            Me.Label17.Text = "经度"
            Me.Label18.Text = "纬度"
            Me.Button1.Text = "配置"
            Me.Label22.Text = "配置"
            Me.Label21.Text = "模块名称"
            Me.Label23.Text = "调试人员名称"
            Me.Label24.Text = "联系电话"
            Me.Label25.Text = "安装时间"

            Me.EditConfig_2.CName = "实时数据上传间隔"

            'TC模块型号
            Me.SmartGenToolStripMenu.Text = "星辰"
            Me.DeepSeaToolStripMenu.Text = "深海"
            Me.ComApToolStripMenu.Text = "科迈"
            Me.凯讯ToolStripMenuItem.Text = "凯讯"
            Me.其他ToolStripMenuItem.Text = "其他"
            Me.Label20.Text = "海拔高度"
            Me.Label26.Text = "时    区"
            Me.CheckBox1.Text = "自动获得通信端口"
            Me.Label16.Text = "以太网设置"
            Me.Label29.Text = "LINK设置"
        Else
            Me.GroupBox1.Text = "Cloud Servers"
            Me.EditConfig_1.CName = "Historic upload interval"
            Me.EditConfig_1.CNumRightMove = 60
            Me.Label12.Text = "Port"
            Me.Label13.Text = "Baud"
            Me.Label14.Text = "ID"
            Me.Label15.Text = "Module Type"
            Me.chkGPS.Text = "Location Info"
            Me.Label17.Text = "Longitude"
            Me.Label18.Text = "Latitude"
            Me.Button1.Text = "Config"
            Me.Label22.Text = "Config"
            Me.Label21.Text = "Module Name"
            Me.Label23.Text = "Debugger Name"
            Me.Label24.Text = "Phone Number"
            Me.Label25.Text = "Installation Date"
            'TC模块型号
            Me.SmartGenToolStripMenu.Text = "NorleNix"
            Me.DeepSeaToolStripMenu.Text = "DEEP SEA"
            Me.ComApToolStripMenu.Text = "ComAp"
            Me.凯讯ToolStripMenuItem.Text = "HARSEN"
            Me.其他ToolStripMenuItem.Text = "Other"
            Me.Label20.Text = "Altitude"

            Me.Label26.Text = "Time Zone"

            Me.CheckBox1.Text = "Obtain Port automatically"
            Me.Label16.Text = "Ethernet Set"
            Me.EditConfig_2.CName = "Live Data upload interval"
            Me.EditConfig_2.CNumRightMove = 60
            Me.Label29.Text = "LINK Set"

        End If
    End Sub

#End Region

    Private Sub lblID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each time the form is shown, the flag decides whether the controls are refreshed from the
    ''' configuration or stored into it. The 更换型号 flag does neither.
    ''' </summary>
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    Writevalue()
                Case _ReadWriteFlag.更换型号

            End Select
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkGPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        ' Longitude, latitude and altitude can be edited only while location info is enabled.
        nudJD.Enabled = chkGPS.Checked
        nudWD.Enabled = chkGPS.Checked
        nudHB.Enabled = chkGPS.Checked

    End Sub

    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        ' Marking every key as handled stops typing in the box, so a model can be chosen only
        ' through the context menu, which keeps the Text and Tag consistent.
        e.Handled = True
    End Sub
    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click
        ' The menu opens at the cursor's screen position.
        Me.ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    ''' <summary>
    ''' This handler is shared by many submenus. The clicked item's Text becomes the visible name
    ''' and its Tag becomes the stored code, and SetModuleType then receives the name together with
    ''' the module-type entry of group 6.
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked

        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, Define.ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_WiFi.Config_MoudleConfig.模块1模块类型))

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog is modal, so this call blocks until the user dismisses the cloud
        ' configuration window.
        Frm_CloudConfig_CMM366_WiFi.ShowDialog()
        Frm_CloudConfig_CMM366_WiFi.Close()

    End Sub


    Private Sub 凯讯ToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 凯讯ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, Define.ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_WiFi.Config_MoudleConfig.模块1模块类型))

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' When the port is obtained automatically, port, baud rate and module ID are locked
        ' against manual editing. Their values are still written by Writevalue.
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub 其他ToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles 其他ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_WiFi.Config_MoudleConfig.模块1模块类型))
    End Sub
    Private Sub TCToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TCToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_WiFi.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' A single menu item rather than a submenu, so Text and Tag are read from the item itself
    ''' instead of from the event arguments.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        cboContrType.Text = Me.ToolStripMenuItem1.Text
        cboContrType.Tag = Me.ToolStripMenuItem1.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM366_WiFi.Config_MoudleConfig.模块1模块类型))
    End Sub


    Private Sub HGM1790NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM1790NToolStripMenuItem.Click
        cboContrType.Text = Me.HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = Me.HGM1790NToolStripMenuItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(6).ConfigList(Enum_CMM365_2G.Config_MoudleConfig.模块1模块类型))

    End Sub
End Class
