' Moves the cloud-server settings between the shared ContrConfig tables and this form's controls.
' Load fills the lists in Chinese or English according to LanguageSoft and sets the captions
' through Linguister. It then calls ReadValue, which copies configuration group 9 and the strings
' of group 6 into the controls. Writevalue copies them back, both on FormClosed and whenever the
' form becomes visible under the 写配置 flag. Longitude, latitude and altitude are kept as 32-bit
' integers split over two 16-bit entries and scaled by 1000000 or 10, while the controller type
' travels as the Tag of cboContrType, set from the menu.
Partial Public Class Frm_Cloud_CMM366_DORMENIA_RF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving is skipped only under 更换型号, so closing the form during a model change leaves the
    ''' configuration as it was; every other flag stores the current control values.
    ''' </summary>
    Private Sub Frm_Cloud_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '将界面上的内容保存到配置中
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then
        Else
            Writevalue()
        End If
    End Sub


    Private Sub Frm_Cloud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first and fourteenth names in ContrNames allow a historic interval starting at 0,
        ' and the sixteenth raises both minimums to 10 and uses a taller group box; any other name
        ' keeps the EditConfig_1 settings it already has.
        If ContrConfig.Name = ContrNames(0) Or ContrConfig.Name = ContrNames(13) Then
            EditConfig_1.Visible = True
            EditConfig_2.Visible = False
            GroupBox1.Height = 260
            EditConfig_1.CTrackMin = 0
            EditConfig_1.CNumMin = 0
            EditConfig_1.CRange = "(0-3600)s"
        ElseIf ContrConfig.Name = ContrNames(15) Then
            EditConfig_1.Visible = True
            EditConfig_2.Visible = False
            GroupBox1.Height = 298
            EditConfig_1.CTrackMin = 10
            EditConfig_1.CNumMin = 10
            EditConfig_1.CRange = "(10-3600)s"
        End If


        Linguister()
        cboComPort.Items.Clear()
        cboBit.Items.Clear()
        cboContrType.Items.Clear()

        If LanguageSoft = Language.简体中文 Then
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_C)
            cboBit.Items.AddRange(Para_CMM366_4G.Bit_C)
            ComboBox1.Items.AddRange(Parameter.UTC_C)
            ComboBox2.Items.AddRange(Parameter.EthernetType_C)
            ComboBox3.Items.AddRange(Parameter.LinkSet_C)
        Else
            cboComPort.Items.AddRange(Para_CMM366_4G.ComPort_E)
            cboBit.Items.AddRange(Para_CMM366_4G.Bit_E)
            ComboBox1.Items.AddRange(Parameter.UTC_E)
            ComboBox2.Items.AddRange(Parameter.EthernetType_E)
            ComboBox3.Items.AddRange(Parameter.LinkSet_E)
        End If

        ' Index 0 gives both boxes a valid selection before ReadValue runs; ReadValue overwrites
        ' cboBit but never sets cboComPort, so the first port stays selected.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0
        ' Text and Tag are set together as a default pair; ReadValue replaces both from the stored
        ' type key.
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000

        ReadValue()
    End Sub

    ''' <summary>
    ''' Reads one module slot: nine consecutive entries of group 4 from Index (port, baud index, ID,
    ''' type key, GPS flag, then longitude and latitude as high/low word pairs), a name from group 7
    ''' at NameIndex and seven entries from group 8 at ConfigIndex into a new UCCloud added to
    ''' UCloudList.
    ''' </summary>
    Private Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim inttmp As UInteger
        Dim dbltmp As Double

        With ContrConfig.BigConfigList(4)
            ' A stored port of 0 marks the slot as empty, so no UCCloud is created and nothing is
            ' added to UCloudList.
            If .ConfigList(Index).IndataValue > 0 Then
                Dim u As New UCCloud
                UCloudList.Add(u)
                ' The stored port is one-based because 0 means empty: a stored 3 selects index 2.
                u.cboComPort.SelectedIndex = .ConfigList(Index).IndataValue - 1
                u.cboBit.SelectedIndex = .ConfigList(Index + 1).IndataValue
                u.nudMoudleID.Value = .ConfigList(Index + 2).IndataValue
                ' The stored key is looked up in ConTypeKeyValues for the visible text and also
                ' kept as the Tag, which is what Writevalue stores back.
                u.cboContrType.Text = ConTypeKeyValues(.ConfigList(Index + 3).IndataValue)
                u.cboContrType.Tag = .ConfigList(Index + 3).IndataValue
                u.chkGPS.Checked = IIf(.ConfigList(Index + 4).IndataValue = 0, False, True)


                ' The high word is at Index+5 and the low word at Index+6, so high 1 and low 0
                ' rebuild 65536; after Cint32 the value is divided by 1000000 to give degrees.
                inttmp = .ConfigList(Index + 5).IndataValue * 65536.0 + .ConfigList(Index + 6).IndataValue
                dbltmp = Cint32(inttmp) / 1000000
                ' Limits the result to the longitude range before it is given to the
                ' NumericUpDown.
                If dbltmp < -180 Then
                    dbltmp = -180
                End If
                If dbltmp > 180 Then
                    dbltmp = 180
                End If
                u.nudJD.Value = dbltmp


                inttmp = .ConfigList(Index + 7).IndataValue * 65536.0 + .ConfigList(Index + 8).IndataValue
                dbltmp = Cint32(inttmp) / 1000000
                ' Same limit for latitude, at plus or minus 90 degrees.
                If dbltmp < -90 Then
                    dbltmp = -90
                End If
                If dbltmp > 90 Then
                    dbltmp = 90
                End If
                u.nudWD.Value = dbltmp
                ' 40 \ 2 is 20 entries, the same length Writevalue uses when it stores this name.
                u.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 40 \ 2, NameIndex)
                u.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
                u.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
                u.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
                u.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
                u.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
                u.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
                u.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue
            End If

        End With

    End Sub

    ''' <summary>
    ''' Loads the form's own settings from group 9: entry 11 interval, 13 time-zone index, 14
    ''' automatic port, 1 baud index, 3 controller type key, 4 GPS, 15 Ethernet type, 16 live
    ''' interval, 17 LINK, 5 to 10 position, 40 encryption.
    ''' </summary>
    Private Sub ReadValue()
        Dim inttmp As UInteger
        Dim dbltmp As Double
        With ContrConfig.BigConfigList(9)

            EditConfig_1.CValue = .ConfigList(11).IndataValue
            ComboBox1.SelectedIndex = Cint16(.ConfigList(13).IndataValue)
            CheckBox1.Checked = IIf(.ConfigList(14).IndataValue = 0, False, True)
            cboBit.SelectedIndex = .ConfigList(1).IndataValue
            cboContrType.Text = ConTypeKeyValues(.ConfigList(3).IndataValue)
            cboContrType.Tag = .ConfigList(3).IndataValue

            chkGPS.Checked = IIf(.ConfigList(4).IndataValue = 0, False, True)


            ' An out-of-range stored index is lowered to the last index of the Chinese list and
            ' written back into the configuration, so SelectedIndex gets a position the list can
            ' hold; a stored 9 with a list of 3 becomes 2.
            If .ConfigList(15).IndataValue >= Parameter.EthernetType_C.Length Then
                .ConfigList(15).IndataValue = Parameter.EthernetType_C.Length - 1
            End If

            ' The live upload interval is capped at 20, and the capped value also replaces the
            ' stored one.
            If .ConfigList(16).IndataValue > 20 Then
                .ConfigList(16).IndataValue = 20
            End If

            ComboBox2.SelectedIndex = .ConfigList(15).IndataValue
            EditConfig_2.CValue = .ConfigList(16).IndataValue

            ' The LINK entry is treated as 0 or 1; anything higher becomes 1 before it selects the
            ' item.
            If .ConfigList(17).IndataValue > 1 Then
                .ConfigList(17).IndataValue = 1
            End If
            ComboBox3.SelectedIndex = .ConfigList(17).IndataValue

            ' In this group the high word sits at the higher index: entry 10 high and 9 low. High
            ' 0 and low 1235 give 1235, and dividing by 10 gives an altitude of 123.5; altitude is
            ' not limited like the coordinates.
            inttmp = .ConfigList(10).IndataValue * 65536.0 + .ConfigList(9).IndataValue
            dbltmp = Cint32(inttmp) / 10
            nudHB.Value = dbltmp


            ' Longitude uses entry 6 as high word and 5 as low, then the same 1000000 scale and
            ' 180 degree limit as the module slots.
            inttmp = .ConfigList(6).IndataValue * 65536.0 + .ConfigList(5).IndataValue
            dbltmp = Cint32(inttmp) / 1000000
            If dbltmp < -180 Then
                dbltmp = -180
            End If
            If dbltmp > 180 Then
                dbltmp = 180
            End If
            nudJD.Value = dbltmp


            inttmp = .ConfigList(8).IndataValue * 65536.0 + .ConfigList(7).IndataValue
            dbltmp = Cint32(inttmp) / 1000000
            If dbltmp < -90 Then
                dbltmp = -90
            End If
            If dbltmp > 90 Then
                dbltmp = 90
            End If
            nudWD.Value = dbltmp
            ' TextBox4 takes the 20 entries at offset 0 of group 6.
            TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 0)
            CheckBox2.Checked = IIf(.ConfigList(40).IndataValue = 0, False, True) '是否加密

        End With


        ' Group 6 also holds three 20-entry strings at offsets 160, 180 and 200, read outside the
        ' With block because they belong to group 6, not group 9.
        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 160) '模块名称
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 180) '调试人员
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 200)  '联系电话
    End Sub

    ''' <summary>
    ''' Stores module slot Id, counted from 1, from UCloudList(Id - 1) into the same layout the
    ''' indexed ReadValue reads; when the list has fewer than Id modules, the slot is cleared
    ''' instead.
    ''' </summary>
    Private Sub Writevalue(ByVal Index As Integer, ByVal Id As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        Dim tt As Integer
        Dim inttmp As UInteger
        With ContrConfig.BigConfigList(4)
            If UCloudList.Count >= Id Then
                ' The port is stored one higher than the index so that 0 stays free to mark an
                ' empty slot.
                .ConfigList(Index).IndataValue = UCloudList(Id - 1).cboComPort.SelectedIndex + 1


                .ConfigList(Index + 1).IndataValue = UCloudList(Id - 1).cboBit.SelectedIndex
                .ConfigList(Index + 2).IndataValue = UCloudList(Id - 1).nudMoudleID.Value
                .ConfigList(Index + 3).IndataValue = UCloudList(Id - 1).cboContrType.Tag
                .ConfigList(Index + 4).IndataValue = IIf(UCloudList(Id - 1).chkGPS.Checked, 1, 0)


                ' Degrees times 1000000 are rounded to Integer on assignment, so -33.5 becomes
                ' -33500000; CUint32 then gives the unsigned 32 bits that are split by >> 16 into
                ' the high word and by And &HFFFF into the low word.
                tt = UCloudList(Id - 1).nudJD.Value * 1000000.0
                inttmp = CUint32(tt)
                .ConfigList(Index + 5).IndataValue = inttmp >> 16
                .ConfigList(Index + 6).IndataValue = inttmp And &HFFFF
                tt = UCloudList(Id - 1).nudWD.Value * 1000000.0
                inttmp = CUint32(tt)
                .ConfigList(Index + 7).IndataValue = inttmp >> 16
                .ConfigList(Index + 8).IndataValue = inttmp And &HFFFF

                ' Writes the name as 20 entries at NameIndex in group 7, matching the 40 \ 2 read.
                CharToUnicode(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex, UCloudList(Id - 1).TextBox1.Text)

                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue = UCloudList(Id - 1).ModuleType
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue = UCloudList(Id - 1).Speed
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue = UCloudList(Id - 1).ACSystem
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue = UCloudList(Id - 1).Voltage
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue = UCloudList(Id - 1).Frequency
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue = UCloudList(Id - 1).Current
                ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue = UCloudList(Id - 1).kW
            Else
                ' Port 0 is what makes the indexed ReadValue skip this slot next time; the other
                ' eight entries go back to their InitValue, while the name in group 7 and the
                ' seven entries in group 8 are left unchanged.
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
    ''' Copies the form's controls back into group 9 and the four strings of group 6, using the same
    ''' entries, scales and word order that ReadValue reads.
    ''' </summary>
    Private Sub Writevalue()
        Dim tt As Integer
        Dim inttmp As UInteger

        With ContrConfig.BigConfigList(9)

            .ConfigList(11).IndataValue = EditConfig_1.CValue
            .ConfigList(16).IndataValue = EditConfig_2.CValue

            Select Case ComboBox1.SelectedIndex
                Case -2
                    .ConfigList(12).IndataValue = 0
                Case Else

                    ' Entry 12 receives the number Val reads from three characters starting at the
                    ' fifth character of the time-zone text; Val stops at the first non-numeric
                    ' character and gives 0 when there is none.
                    .ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))

            End Select
            ' The selected index is stored as well, in entry 13, because that is what ReadValue
            ' uses to restore the selection, while entry 12 holds the parsed number.
            .ConfigList(13).IndataValue = ComboBox1.SelectedIndex
            .ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)

            .ConfigList(1).IndataValue = cboBit.SelectedIndex
            ' The Tag holds the controller type key set by ReadValue or by the menu handlers
            ' below; the text is not stored.
            .ConfigList(3).IndataValue = cboContrType.Tag
            .ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)

            .ConfigList(15).IndataValue = ComboBox2.SelectedIndex
            .ConfigList(17).IndataValue = ComboBox3.SelectedIndex
            .ConfigList(40).IndataValue = IIf(CheckBox2.Checked, 1, 0)

            ' Altitude times 10 is rounded to Integer, and Visual Basic rounds halves to even:
            ' 123.45 gives 1234.5, which becomes 1234. The result is stored as entry 10 high and
            ' entry 9 low.
            tt = nudHB.Value * 10
            inttmp = CUint32(tt)
            .ConfigList(10).IndataValue = inttmp >> 16
            .ConfigList(9).IndataValue = inttmp And &HFFFF


            ' Coordinates are saved with the same 1000000 scale and high/low split as the module
            ' slots, but with the high word at the higher index (6 and 8).
            tt = nudJD.Value * 1000000.0
            inttmp = CUint32(tt)
            .ConfigList(6).IndataValue = inttmp >> 16
            .ConfigList(5).IndataValue = inttmp And &HFFFF

            tt = nudWD.Value * 1000000.0
            inttmp = CUint32(tt)
            .ConfigList(8).IndataValue = inttmp >> 16
            .ConfigList(7).IndataValue = inttmp And &HFFFF

            CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 0, TextBox4.Text)

        End With


        ' These three strings are written at offsets 160, 180 and 200, each 20 entries long, the
        ' places ReadValue reads them from.
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 200, TextBox3.Text)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get

            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams

            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style, which paints the window and
            ' its child controls with double buffering to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Sets every caption for the current LanguageSoft; it also sets EditConfig_1.CNumRightMove,
    ''' which differs between the two languages (13 and 60).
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
            CheckBox2.Text = "加  密"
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
            CheckBox2.Text = "Encryption"
        End If
    End Sub


    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Runs only when the form is shown, not when it is hidden.
        If Me.Visible Then

            ' 读配置 reloads the controls from the configuration, 写配置 stores them, and 更换型号 leaves both
            ' untouched.
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.更换型号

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
    ''' Marking every key press as handled blocks typing, so cboContrType changes only through the
    ''' menu, which keeps its Text and Tag in step.
    ''' </summary>
    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click

        ' Clicking the box opens ContextMenuStrip1 at the cursor's screen position instead of a
        ' drop-down list.
        ContextMenuStrip1.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)

    End Sub

    Private Sub 其他ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the configuration dialog is dismissed; Close is then called on the
    ''' same default instance.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Frm_CloudConfig_CMM366B_4G.ShowDialog()
        Frm_CloudConfig_CMM366B_4G.Close()
    End Sub

    ''' <summary>
    ''' With automatic port detection on, the port, baud and module ID inputs are disabled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' With GPS on, longitude, latitude and altitude are disabled.
    ''' </summary>
    Private Sub chkGPS_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked

        nudHB.Enabled = Not chkGPS.Checked

    End Sub

    ''' <summary>
    ''' One handler serves every manufacturer and series drop-down: the clicked item's Text and Tag
    ''' become the controller type, and SetModuleType receives that text together with the module-1
    ''' type entry of group 7.
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles HGM4XXXNToolStripMenuItem.DropDownItemClicked, ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, TCToolStripMenuItem.DropDownItemClicked, 其他ToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked, 凯讯ToolStripMenuItem.DropDownItemClicked
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag

        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub
    ''' <summary>
    ''' ALC708 is a single menu item rather than a drop-down, so its click takes the same three
    ''' steps directly.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC708ToolStripMenuItem1.Click
        cboContrType.Text = ALC708ToolStripMenuItem1.Text
        cboContrType.Tag = ALC708ToolStripMenuItem1.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>
    ''' The same three steps for the single HGM1790N menu item.
    ''' </summary>
    Private Sub HGM1790NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM1790NToolStripMenuItem.Click
        cboContrType.Text = HGM1790NToolStripMenuItem.Text
        cboContrType.Tag = HGM1790NToolStripMenuItem.Tag

        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

End Class
