''' <summary>
''' Form for editing the time zone and two upload-interval settings, which live in
''' ContrConfig.BigConfigList(3). On load it adjusts the layout for one controller type, sets
''' captions by language, fills ComboBox1 and then restores its selection through ReadValue.
''' WriteValue stores the choice back when the form closes, unless ReadWriteFlag is 更换型号, and also
''' whenever the form becomes visible with the 写配置 flag. The overload ReadValue(Index, NameIndex,
''' ConfigIndex) builds a UCCloud control from consecutive entries of BigConfigList(4), (7) and (8).
''' </summary>
Public Class Frm_Cloud_CMM365_4G


    Private Sub Frm_Cloud_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then Exit Sub
        WriteValue()
    End Sub

    Private Sub Frm_Cloud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' For the controller named ContrNames(14), both interval editors are hidden and the group
        ' box shrinks to 70 so no empty space remains.
        If ContrConfig.Name = ContrNames(14) Then
            EditConfig_1.Visible = False
            EditConfig_2.Visible = False
            GroupBox1.Height = 70
        End If
        Call Linguister()
        ' The items must be added before ReadValue runs, because ReadValue sets SelectedIndex and
        ' that index has to exist in the list.
        If LanguageSoft = Language.简体中文 Then
            ComboBox1.Items.AddRange(UTC_C)
        Else
            ComboBox1.Items.AddRange(UTC_E)
        End If
        Call ReadValue()
    End Sub
    Private UCloudList As New List(Of UCCloud)
    Private Sub ReadValue(ByVal Index As Integer, ByVal NameIndex As Integer, ByVal ConfigIndex As Integer)
        With ContrConfig.BigConfigList(4)
            ' An entry is only created when the first word is above zero, so 0 means no entry, and
            ' the stored port is 1-based, hence the -1 below.
            If .ConfigList(Index).IndataValue > 0 Then
                Dim UCLoud As New UCCloud
                UCloudList.Add(UCLoud)
                UCLoud.cboComPort.SelectedIndex = .ConfigList(Index).IndataValue - 1
                UCLoud.cboBit.SelectedIndex = .ConfigList(Index + 1).IndataValue
                UCLoud.nudMoudleID.Value = .ConfigList(Index + 2).IndataValue
                UCLoud.cboContrType.Text = ConTypeKeyValues(.ConfigList(Index + 3).IndataValue)
                UCLoud.cboContrType.Tag = .ConfigList(Index + 3).IndataValue
                UCLoud.chkGPS.Checked = IIf(.ConfigList(Index + 4).IndataValue = 0, False, True)
                ' The high and low 16-bit words are joined into one 32-bit value and passed
                ' through Cint32, then divided by one million to get degrees. For example, a value
                ' of 120500000 gives 120.5. The result is clamped to the range of -180 to 180
                ' before it is assigned.
                Dim uLog As UInt32 = .ConfigList(Index + 5).IndataValue * 65536.0# + .ConfigList(Index + 6).IndataValue
                Dim dbl As Double = Cint32(uLog) / 1000000.0#
                If dbl < -180 Then dbl = -180
                If dbl > 180 Then dbl = 180
                UCLoud.nudJD.Value = dbl
                ' Latitude uses the same two-word scheme from entries 7 and 8, clamped to the
                ' range of -90 to 90.
                uLog = .ConfigList(Index + 7).IndataValue * 65536.0# + .ConfigList(Index + 8).IndataValue
                dbl = Cint32(uLog) / 1000000.0#
                If dbl < -90 Then dbl = -90
                If dbl > 90 Then dbl = 90
                UCLoud.nudWD.Value = dbl


                UCLoud.TextBox1.Text = UnicodeToChar(ContrConfig.BigConfigList(7).ConfigList, 20, NameIndex)
                UCLoud.ModuleType = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 0).IndataValue
                UCLoud.Speed = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 1).IndataValue
                UCLoud.ACSystem = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 2).IndataValue
                UCLoud.Voltage = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 3).IndataValue
                UCLoud.Frequency = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 4).IndataValue
                UCLoud.Current = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 5).IndataValue
                UCLoud.kW = ContrConfig.BigConfigList(8).ConfigList(ConfigIndex + 6).IndataValue
            End If
        End With
    End Sub
    Private Sub ReadValue()
        With ContrConfig.BigConfigList(3)
            ' Entry 13 holds the saved list index, which WriteValue writes back.
            ComboBox1.SelectedIndex = Cint16(.ConfigList(13).IndataValue)
        End With
    End Sub
    Private Sub WriteValue()
        With ContrConfig.BigConfigList(3)
            Select Case ComboBox1.SelectedIndex
                ' The -2 case stores 0; every other index stores the number parsed from the item
                ' text.
                Case -2
                    .ConfigList(12).IndataValue = 0
                Case Else
                    ' Characters 5 to 7 of the selected text are parsed by Val. For an item such
                    ' as "ABCD123X", this stores 123.
                    .ConfigList(12).IndataValue = Cuint16(Val(Mid(ComboBox1.Text, 5, 3)))
            End Select
            .ConfigList(13).IndataValue = ComboBox1.SelectedIndex
        End With
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting double-buffers the form and its child controls, which reduces
            ' flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000    ' Turn on WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "云服务器"
            EditConfig_1.CName = "历史数据间隔"
            EditConfig_1.CNumRightMove = 13
            Label26.Text = "时    区"
            EditConfig_2.CName = "实时数据上传间隔"
        Else
            GroupBox1.Text = "Cloud Servers"
            EditConfig_1.CName = "Historic upload interval"
            EditConfig_1.CNumRightMove = 60
            Label26.Text = "Time Zone"
            EditConfig_2.CName = "Live Data upload interval"
            EditConfig_2.CNumRightMove = 60
        End If
    End Sub
    Private Sub Frm_Cloud_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The event also fires when the form is hidden, so only a change to visible reads or
        ' writes.
        If Me.Visible = False Then Exit Sub
        Select Case ReadWriteFlag
            Case _ReadWriteFlag.读配置
                Call ReadValue()
            Case _ReadWriteFlag.写配置
                Call WriteValue()
        End Select
    End Sub
End Class
