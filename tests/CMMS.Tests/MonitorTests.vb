Imports System.Reflection

''' <summary>The monitoring page, the map, data calibration and the SD-card records.</summary>
Public Class MonitorTests
    ''' <summary>
    ''' Shares the default FrmMain with the other test classes.
    ''' </summary>
    Private ReadOnly Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain

    ''' <summary>Chooses the model by File ▸ New and port USB, and waits for the module to answer.</summary>
    Private Sub Connect(Model As String)
        ' Set first: the module is already there, and its prompt must not open inside File ▸ New's.
        CMMS.Define.FirstConnect = True
        Main.Show()
        AnswerNext(DialogResult.OK)
        ' Chooses the model's item in File ▸ New by its visible text, which must equal the model
        ' name.
        Main.NewToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).First(Function(Item) Item.Text = Model).PerformClick()
        Main.PortToolStripComboBox.SelectedItem = "USB"
        ' Waits until the connected module's name matches and Read is enabled, which shows the
        ' first exchange is done.
        StandIn.RunUntil(Function() CMMS.Define.ContrConfig.ModuleName = Model AndAlso Main.ReadToolStripButton.Enabled)
    End Sub

    ''' <summary>Ctrl+J then Ctrl+Z on the main window, which adds or removes the 数据校准 node.</summary>
    Private Sub PressCtrlJZ()
        ' OnKeyPress is protected, so it is reached by reflection; Chr(10) and Chr(26) are the
        ' characters Ctrl+J and Ctrl+Z produce.
        Dim OnKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        OnKeyPress.Invoke(Main, {New KeyPressEventArgs(Chr(10))})
        OnKeyPress.Invoke(Main, {New KeyPressEventArgs(Chr(26))})
    End Sub

    Private Shared Function Shown(Page As CMMS.Frm_Monitor, Name As String) As String
        ' Single throws if no row, or more than one row, has this name.
        Return Page.Rows.Single(Function(Row) Row.Name = Name).Value.Text
    End Function

    <Fact>
    Public Sub MonitorPageShowsTheLiveDataWhileTheModuleAnswers()
        Dim Page As CMMS.Frm_Monitor
        ' Register 0 holds the status bits, register 7 the voltage in tenths, and registers 10 and
        ' 11 the longitude.
        Using Module_ As New StandIn("CMM366-4G", "--set 0=5", "--set 7=125", "--set 10=57184", "--set 11=1731")
            Connect("CMM366-4G")
            Main.TreeView1.SelectedNode = Main.TreeView1.Nodes("模块监控")
            Page = Assert.IsType(Of CMMS.Frm_Monitor_CMM366_4G)(CMMS.Define.fr)
            ' 125 in register 7 is shown as 12.5.
            StandIn.RunUntil(Function() Shown(Page, "模块电压") = "12.5")
            ' 5 is binary 101, which shows as 1, 0 and 1 for these three lights.
            Assert.Equal({"1", "0", "1"}, {"电源指示灯", "以太网通信状态", "USB通信状态"}.Select(Function(Name) Shown(Page, Name)))
            ' Longitude: 1731 × 65536 + 57184 = 113500000 millionths, which is 113.5 degrees,
            ' shown with six decimals.
            Assert.Equal("113.500000", Shown(Page, "经度"))
            ' The controller time is expected to show the current year.
            Assert.Equal(CStr(Now.Year), Shown(Page, "控制器时间年"))
        End Using
        StandIn.RunUntil(Function() Shown(Page, "模块电压") = "---")
    End Sub

    <Fact>
    Public Sub MapShowsThePositionTheModuleReportsAndWhenNoneIsConnected()
        Dim Map As CMMS.Frm_Map
        ' Registers 12 and 13 hold the latitude, low word first, the same way the longitude does.
        Using Module_ As New StandIn("CMM366-4G", "--set 10=57184", "--set 11=1731", "--set 12=32240", "--set 13=65196")
            Connect("CMM366-4G")
            Main.MapToolStripButton.PerformClick()
            Map = CMMS.My.MyProject.Forms.Frm_Map
            Assert.True(Map.Visible)
            ' Latitude: 65196 as a signed word is −340, and −340 × 65536 + 32240 = −22250000
            ' millionths, which is −22.25 degrees.
            StandIn.RunUntil(Function() Map.LblLatitude.Text.EndsWith(" -22.250000°"))
            Assert.EndsWith(" 113.500000°", Map.LblLongitude.Text)
        End Using
        ' With no module connected, the longitude label shows the not-connected text.
        StandIn.RunUntil(Function() Map.LblLongitude.Text = CMMS.Common.Info(CMMS.info_Text.未连接))
        Map.Close()
    End Sub

    <Fact>
    Public Sub CalibrationPageReadsTheRegistersAndWritesOnlyTheChangedOne()
        ' Register 9000 + i backs calibration box i, so 9001 and 9002 are boxes 1 and 2.
        Using Module_ As New StandIn("CMM366-4G", "--set 9001=1000", "--set 9002=1001")
            Connect("CMM366-4G")
            CMMS.Define.OperatePower = CMMS.Define.OperatePowers.厂家
            ' The first press adds the calibration node and opens its page; the press at the end
            ' removes the node again.
            PressCtrlJZ()
            Dim Page = Assert.IsType(Of CMMS.Frm_Calibrate_DateTime)(CMMS.Define.fr)
            StandIn.RunUntil(Function() Page.Boxes(CMMS.Enum_CMM366_4G.CompanyJZ.UAB1系数).Value = 1000)
            Assert.Equal(1001D, Page.Boxes(CMMS.Enum_CMM366_4G.CompanyJZ.UBC1系数).Value)
            Page.Boxes(CMMS.Enum_CMM366_4G.CompanyJZ.UBC1系数).Value = 1234
            Page.BtnWrite.PerformClick()
            ' Read back from the module once written.
            StandIn.RunUntil(Function() CMMS.Define.JZCSData(2) = 1234 AndAlso Not CMMS.Define.ComCmd.ReadJZData)
            ' Only the changed box is written; box 1 still holds 1000, so nothing is sent for it.
            Assert.Equal({"fun 6 start 9002 count 1 value 1234"}, Module_.Lines.Where(Function(Line) Line.StartsWith("fun 6")))
            Assert.Equal(1000D, Page.Boxes(CMMS.Enum_CMM366_4G.CompanyJZ.UAB1系数).Value)
            PressCtrlJZ()
        End Using
    End Sub

    <Fact>
    Public Sub SDCardPageListsTheRecordsAskedForNewestFirst()
        Using Module_ As New StandIn("CMM366-4G-DORMENIA-RF", "--records 5")
            Connect("CMM366-4G-DORMENIA-RF")
            Main.TreeView1.SelectedNode = Main.TreeView1.Nodes.Find("SD卡记录", True).Single()
            Dim Page = Assert.IsType(Of CMMS.Frm_EventLog)(CMMS.Define.fr)
            Page.NudFirst.Value = 2
            ' The request asks for records 2 to 4, counted from the newest.
            Page.NudLast.Value = 4
            Dim Answered As Integer = Dialogs.Shown.Count
            AnswerNext(DialogResult.OK)
            Page.BtnRead.PerformClick()
            ' The records are listed, then Main_Work says 读历史记录成功 in a box that is answered.
            StandIn.RunUntil(Function() Dialogs.Shown.Count > Answered)
            ' Of records 1 to 5, 5 the newest: the second to the fourth newest are 4, 3 and 2.
            Dim Rows = Page.LstRecords.Items.Cast(Of ListViewItem)
            Assert.Equal({"2", "3", "4"}, Rows.Select(Function(Row) Row.Text))
            ' Each row's run-time column matches its record, with the newest record first.
            Assert.Equal({"4h4min", "3h3min", "2h2min"}, Rows.Select(Function(Row) Row.SubItems(CMMS.Mod_Event.SDCardList_Index.油机运行累计运行时间).Text))
            Assert.Equal("08:40:00", Rows(0).SubItems(CMMS.Mod_Event.SDCardList_Index.时间).Text)
            ' Read is enabled again once the records have been read.
            Assert.True(Page.BtnRead.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StatusBitsAndScaledWordsAreShownAsTheEnumsSay()
        ' These are the monitor words in an array of 47, filled by hand so no module is needed.
        Dim Data(46) As UInt16
        ' Only the USB bit is set, so USB reads 1 and the power light reads 0.
        Data(CMMS.Enum_CMM366_4G.JianKong.JianKong0) = 1 << CMMS.Enum_CMM366_4G.JianKong0.USB通信状态
        Data(CMMS.Enum_CMM366_4G.JianKong.模块电压) = 125
        Using Page As New CMMS.Frm_Monitor_CMM366_4G
            ' Row.Text formats a row directly from the given words.
            Dim Text = Function(Name As String) Page.Rows.Single(Function(Row) Row.Name = Name).Text(Data)
            Assert.Equal("1", Text("USB通信状态"))
            Assert.Equal("0", Text("电源指示灯"))
            Assert.Equal("12.5", Text("模块电压"))
        End Using
    End Sub

    <Fact>
    Public Sub LongitudeAndLatitudeAreSignedMillionthsLowWordFirst()
        ' (1731 << 16) + 57184 = 113500000 millionths, which is 113.5.
        Assert.Equal(113.5, CMMS.Frm_Map.Degrees(57184, 1731))
        ' The high word 65196 is taken as signed (−340), so the result is negative: −22250000
        ' millionths, which is −22.25.
        Assert.Equal(-22.25, CMMS.Frm_Map.Degrees(32240, 65196))
    End Sub

    <Fact>
    Public Sub CalibrationWriteGoesToTheModuleAddressFromRegister9000()
        ' The module address is saved and restored at the end, because later tests rely on it.
        Dim Address As Byte = CMMS.Define.ModAddr
        CMMS.Define.ContrConfig = New CMMS.CMM366_4G
        Using Page As New CMMS.Frm_Calibrate_DateTime
            Page.Show()
            CMMS.Define.JZCSData(2) = 1001
            ' Setting JZCSFlag makes the page take in JZCSData, as it would after a read from the
            ' module.
            CMMS.Define.JZCSFlag = True
            StandIn.RunUntil(Function() Page.Boxes(2).Value = 1001)
            Page.Boxes(2).Value = 7
            CMMS.Define.ModAddr = 3
            Page.BtnWrite.PerformClick()
            ' The queued target is taken and cleared at once, so the poll loop never sends it.
            Dim Target As UInteger = CMMS.Define.ComCmd.WriteJZData
            CMMS.Define.ComCmd.WriteJZData = 0
            CMMS.Define.ModAddr = Address
            ' The target packs the module address into the high 16 bits and register 9000 into the
            ' low 16 bits: 3 × 65536 + 9000 = 205608.
            Assert.Equal(3UI * 65536UI + 9000UI, Target)
            ' 65535 fills every box that was not changed, so only box 2 (value 7) gets written.
            Assert.Equal(New UShort() {65535, 65535, 7, 65535, 65535, 65535, 65535, 65535, 65535}, CMMS.Define.JZDataBuf)
        End Using
    End Sub

    <Fact>
    Public Sub SDCardRowsKeepTheOrderReadNumberedFromTheFirstAskedFor()
        CMMS.Mod_Event.SDCardRecord = {New CMMS.Mod_Event._SDCardRecord With {.Date1 = "2024-01-03"},
            New CMMS.Mod_Event._SDCardRecord With {.Date1 = "2024-01-02"}, New CMMS.Mod_Event._SDCardRecord With {.Date1 = "2024-01-01"}}
        ' The rows are numbered from SDCard_StartID upward.
        CMMS.Define.SDCard_StartID = 7
        Using Page As New CMMS.Frm_EventLog
            Page.ReadSDCard_Flag(True)
            Dim Rows = Page.LstRecords.Items.Cast(Of ListViewItem)
            ' The three records become rows 7, 8 and 9.
            Assert.Equal({"7", "8", "9"}, Rows.Select(Function(Row) Row.Text))
            ' The dates stay in the order they were read in, so the rows are not re-sorted.
            Assert.Equal({"2024-01-03", "2024-01-02", "2024-01-01"}, Rows.Select(Function(Row) Row.SubItems(1).Text))
        End Using
    End Sub
End Class
