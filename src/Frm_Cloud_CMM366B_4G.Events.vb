' Lets the user edit the cloud-server settings held in ContrConfig: ReadValue copies block 9 and
' four text fields of block 6 into the controls, and Writevalue copies them back the same way.
' Load fills the lists in the active language and then reads. VisibleChanged reads or writes by
' ReadWriteFlag when the page is shown, and FormClosed writes unless the model is being changed.
' The controller-type box takes its text and stored code only from the context menu, whose
' handlers also set module 1's type in block 7. ReadValue and Writevalue must keep the same entry
' numbers and word order, or values move between fields.
Partial Public Class Frm_Cloud_CMM366B_4G
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Cloud_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' With 更换型号 the control values are not stored, so closing leaves ContrConfig as it was.
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then Exit Sub
        Writevalue()
    End Sub

    Private Sub Frm_Cloud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CMM366B-4G and CMM366-4G-DORMENIA keep the historic interval from 0 s and no live-data
        ' interval; the group box ends below the historic interval, so the controller row under it
        ' is out of view.
        If ContrConfig.Name = ContrNames(0) Or ContrConfig.Name = ContrNames(13) Then
            EditConfig_1.Visible = True
            EditConfig_2.Visible = False
            GroupBox1.Height = 260
            ' For these two models the interval's slider and number box both start at 0 and the
            ' shown range reads 0-3600 s; other models keep the designer's limits and show both
            ' intervals.
            EditConfig_1.CTrackMin = 0
            EditConfig_1.CNumMin = 0
            EditConfig_1.CRange = "(0-3600)s"
        End If

        ' The lists are filled in the active language before ReadValue selects anything in them.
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
        ' Index 0 is the starting choice; ReadValue then sets cboBit from the stored entry, while
        ' cboComPort keeps this selection.
        cboComPort.SelectedIndex = 0
        cboBit.SelectedIndex = 0
        ' HGM6110 with code 6000 is shown until ReadValue replaces both from entry 3.
        cboContrType.Text = "HGM6110"
        cboContrType.Tag = 6000

        ReadValue()
    End Sub

    ''' <summary>
    ''' Block 9 is the cloud block (entries as Enum_CMM366_4G.Config_Cloud); block 6 keeps the text
    ''' fields, 20 words each at offsets 0, 160, 180 and 200. Coordinates and altitude are two words,
    ''' low word first, as Writevalue stores them.
    ''' </summary>
    Private Sub ReadValue()
        Dim inttmp As UInteger
        Dim dbltmp As Double
        With ContrConfig.BigConfigList(9)
            EditConfig_1.CValue = .ConfigList(11).IndataValue
            ' Entry 13 holds the list index of the time zone, not the zone itself, which
            ' Writevalue keeps in entry 12.
            ComboBox1.SelectedIndex = Cint16(.ConfigList(13).IndataValue)
            ' Any nonzero value checks the box; Writevalue stores 1 or 0.
            CheckBox1.Checked = IIf(.ConfigList(14).IndataValue = 0, False, True)
            ' Entry 1 is likewise an index into the baud list.
            cboBit.SelectedIndex = .ConfigList(1).IndataValue
            ' ConTypeKeyValues turns the stored type code into the shown text; the Tag keeps the
            ' code for Writevalue.
            cboContrType.Text = ConTypeKeyValues(.ConfigList(3).IndataValue)
            cboContrType.Tag = .ConfigList(3).IndataValue
            chkGPS.Checked = IIf(.ConfigList(4).IndataValue = 0, False, True)

            ' Indexes past the lists are capped, and the capped value replaces the stored one.
            If .ConfigList(15).IndataValue >= Parameter.EthernetType_C.Length Then
                ' For example, with a list of 3 entries a stored 5 becomes 2, the last entry; the
                ' Chinese list's length caps both languages.
                .ConfigList(15).IndataValue = Parameter.EthernetType_C.Length - 1
            End If
            If .ConfigList(16).IndataValue > 20 Then
                .ConfigList(16).IndataValue = 20
            End If
            ComboBox2.SelectedIndex = .ConfigList(15).IndataValue
            EditConfig_2.CValue = .ConfigList(16).IndataValue
            ' The LINK setting takes only index 0 or 1, so any larger value becomes 1.
            If .ConfigList(17).IndataValue > 1 Then
                .ConfigList(17).IndataValue = 1
            End If
            ComboBox3.SelectedIndex = .ConfigList(17).IndataValue

            ' Altitude in tenths; longitude and latitude in millionths of a degree.
            inttmp = .ConfigList(10).IndataValue * 65536.0 + .ConfigList(9).IndataValue
            dbltmp = Cint32(inttmp) / 10
            nudHB.Value = dbltmp

            ' For example, high word 1 and low word 34464 give 65536 + 34464 = 100000, which is
            ' 0.1 degrees; the result is clamped to ±180 before it reaches nudJD.
            inttmp = .ConfigList(6).IndataValue * 65536.0 + .ConfigList(5).IndataValue
            dbltmp = Cint32(inttmp) / 1000000
            If dbltmp < -180 Then dbltmp = -180
            If dbltmp > 180 Then dbltmp = 180
            nudJD.Value = dbltmp

            ' Latitude uses the same scale and word order, clamped to ±90.
            inttmp = .ConfigList(8).IndataValue * 65536.0 + .ConfigList(7).IndataValue
            dbltmp = Cint32(inttmp) / 1000000
            If dbltmp < -90 Then dbltmp = -90
            If dbltmp > 90 Then dbltmp = 90
            nudWD.Value = dbltmp
        End With

        ' Each text field spans 20 entries of block 6, read from its starting offset.
        TextBox4.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 0)
        TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 160) '调试人员
        TextBox2.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 180) '联系电话
        TextBox3.Text = UnicodeToChar(ContrConfig.BigConfigList(6).ConfigList, 20, 200) '安装时间
    End Sub

    Private Sub Writevalue()
        Dim tt As Integer
        Dim inttmp As UInteger
        With ContrConfig.BigConfigList(9)
            ' Entry 11 takes the historic interval and entry 16 the live-data interval, the same
            ' entries ReadValue shows.
            .ConfigList(11).IndataValue = EditConfig_1.CValue
            .ConfigList(16).IndataValue = EditConfig_2.CValue
            ' The time-zone value is the number at characters 5-7 of the selected text; entry 13
            ' keeps the index so ReadValue can restore the selection.
            .ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
            .ConfigList(13).IndataValue = ComboBox1.SelectedIndex
            .ConfigList(14).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            ' The baud entry stores the selected index, as ReadValue expects.
            .ConfigList(1).IndataValue = cboBit.SelectedIndex
            ' The Tag carries the controller-type code that is stored; the Text is what is shown.
            .ConfigList(3).IndataValue = cboContrType.Tag
            .ConfigList(4).IndataValue = IIf(chkGPS.Checked, 1, 0)
            .ConfigList(15).IndataValue = ComboBox2.SelectedIndex
            .ConfigList(17).IndataValue = ComboBox3.SelectedIndex

            ' The value is scaled back and split into two words, high into entry 10 and low into
            ' entry 9: an altitude of 123.4 gives 1234, so 0 and 1234.
            tt = nudHB.Value * 10
            inttmp = CUint32(tt)
            .ConfigList(10).IndataValue = inttmp >> 16
            .ConfigList(9).IndataValue = inttmp And &HFFFF

            ' Longitude 113.5 gives 113500000, which splits into high word 1731 and low word
            ' 57184, the reverse of ReadValue's sum.
            tt = nudJD.Value * 1000000.0
            inttmp = CUint32(tt)
            .ConfigList(6).IndataValue = inttmp >> 16
            .ConfigList(5).IndataValue = inttmp And &HFFFF

            ' Latitude is stored the same way in entries 8 and 7.
            tt = nudWD.Value * 1000000.0
            inttmp = CUint32(tt)
            .ConfigList(8).IndataValue = inttmp >> 16
            .ConfigList(7).IndataValue = inttmp And &HFFFF
        End With

        ' Each text is written back into the same 20 entries of block 6 that ReadValue read it
        ' from.
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 0, TextBox4.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 160, TextBox1.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 180, TextBox2.Text)
        CharToUnicode(ContrConfig.BigConfigList(6).ConfigList, 20, 200, TextBox3.Text)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which double-buffers the form and cuts flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "云服务器"
            EditConfig_1.CName = "历史数据间隔"
            ' The number-box shift differs by language; EditConfig_2 has it set only in the
            ' English branch, so in Chinese it keeps its designer value.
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
            ' The maker menu names are set per language; their drop-down items carry the type
            ' codes as Tags, which the click handlers store.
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

    ''' <summary>
    ''' 读配置 reloads the controls from the configuration and 写配置 stores them; hiding does nothing.
    ''' </summary>
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Select Case ReadWriteFlag
            Case _ReadWriteFlag.读配置
                ReadValue()
            Case _ReadWriteFlag.写配置
                Writevalue()
        End Select
    End Sub

    Private Sub cboContrType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboContrType.KeyPress
        ' Typing is blocked so the type comes only from the menu, which sets Text and Tag together.
        e.Handled = True
    End Sub

    Private Sub cboContrType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContrType.Click
        ' The menu opens at the cursor; its items set the text and code of the box together.
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 其他ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the module-config dialog modally, so this page waits until the user leaves it.
        Frm_CloudConfig_CMM366B_4G.ShowDialog()
        Frm_CloudConfig_CMM366B_4G.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' With the port found automatically, port, baud rate and module ID are not edited by hand.
        cboComPort.Enabled = Not CheckBox1.Checked
        cboBit.Enabled = Not CheckBox1.Checked
        nudMoudleID.Enabled = Not CheckBox1.Checked
    End Sub

    Private Sub chkGPS_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGPS.CheckedChanged
        ' When GPS gives the location, longitude, latitude and altitude are locked.
        nudJD.Enabled = Not chkGPS.Checked
        nudWD.Enabled = Not chkGPS.Checked
        nudHB.Enabled = Not chkGPS.Checked
    End Sub

    ''' <summary>
    ''' The clicked item's Tag becomes the stored type code, and the module-1 type entry in block 7
    ''' is set to match.
    ''' </summary>
    Private Sub ToolStripMenuHGM7XXX_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripMenuHGM6XXX.DropDownItemClicked, ToolStripMenuHGM7XXX.DropDownItemClicked, ToolStripMenuHGM4XX.DropDownItemClicked, HGM91XXToolStripMenuItem.DropDownItemClicked, HGM92XXToolStripMenuItem.DropDownItemClicked, HGM93XXToolStripMenuItem.DropDownItemClicked, HGM94XXToolStripMenuItem.DropDownItemClicked, HGM95XXToolStripMenuItem.DropDownItemClicked, HGM96XXToolStripMenuItem.DropDownItemClicked, HGM4XXXNToolStripMenuItem.DropDownItemClicked, TCToolStripMenuItem.DropDownItemClicked, 其他ToolStripMenuItem.DropDownItemClicked, DeepSeaToolStripMenu.DropDownItemClicked, ComApToolStripMenu.DropDownItemClicked, 凯讯ToolStripMenuItem.DropDownItemClicked
        ' One handler serves every maker's drop-down, so any clicked type item sets Text and Tag
        ' alike.
        cboContrType.Text = e.ClickedItem.Text
        cboContrType.Tag = e.ClickedItem.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub

    ''' <summary>The types listed straight under the first maker, with no menu of their own.</summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ALC708ToolStripMenuItem1.Click, HGM1790NToolStripMenuItem.Click
        ' sender is Object, so Text and Tag are read by late binding from the clicked menu item.
        cboContrType.Text = sender.Text
        cboContrType.Tag = sender.Tag
        SetModuleType(cboContrType.Text, ContrConfig.BigConfigList(7).ConfigList(Enum_CMM366_4G.Config_MoudleConfig.模块1模块类型))
    End Sub
End Class
