''' <summary>
''' The settings pages as the tree opens them: a value in the configuration shows on the page, and
''' an edit on the page reaches the configuration when another node is chosen.
''' </summary>
Public Class PageTests
    Private ReadOnly Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain

    Private Sub ChooseModel(Item As ToolStripMenuItem)
        Main.Show()
        AnswerNext(DialogResult.OK)
        Item.PerformClick()
    End Sub

    Private Function Block(Name As String) As CMMS.BigConfig
        Return CMMS.Define.ContrConfig.BigConfigList.First(Function(Item) Item.Name = Name)
    End Function

    ''' <summary>Selects the node with this key, which opens its page.</summary>
    Private Function Open(Of T As Form)(Key As String) As T
        Main.TreeView1.SelectedNode = Main.TreeView1.Nodes.Find(Key, True).First()
        Return Assert.IsAssignableFrom(Of T)(CMMS.Define.fr)
    End Function

    ''' <summary>Moves to the first node, which closes the page and so stores its values.</summary>
    Private Sub Leave()
        Main.TreeView1.SelectedNode = Main.TreeView1.Nodes(0)
    End Sub

    <Fact>
    Public Sub TheSharedPageShowsItsBlockAndKeepsAnEdit()
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        Block("GPS").ConfigList(2).IndataValue = 1234
        Dim Page = Open(Of CMMS.Frm_GPS_CMM366_4G)("GPS")
        ' The page's rows sit in a panel in its group box.
        Dim Box = Page.Controls(0).Controls(0).Controls.OfType(Of NumericUpDown).First(Function(Item) Item.Value = 1234)
        Box.Value = 4321
        Leave()
        Assert.Equal(4321US, Block("GPS").ConfigList(2).IndataValue)
    End Sub

    <Fact>
    Public Sub ACloudPageShowsItsControllerRowAndKeepsTheChosenType()
        ChooseModel(Main.CMM3663GToolStripMenuItem)
        Block("Cloud").ConfigList(2).IndataValue = 7
        Dim Page = Open(Of CMMS.Frm_Cloud_CMM366_3G)("云服务器设置")
        Assert.Equal(7D, Page.nudMoudleID.Value)
        Page.DSE8610ToolStripMenuItem.PerformClick()
        Assert.Equal("DSE8610", Page.cboContrType.Text)
        Page.TextBox1.Text = "张工"
        Leave()
        Assert.Equal(18000US, Block("Cloud").ConfigList(3).IndataValue)
        Assert.Equal(2US, Block("MoudleConfig").ConfigList(0).IndataValue)
        Assert.Equal("张工", CMMS.Common.UnicodeToChar(Block("MoudleName").ConfigList, 20, 160).TrimEnd(ChrW(0)))
    End Sub

    <Fact>
    Public Sub AnIpPageShowsTheAddressAndKeepsAnEdit()
        ChooseModel(Main.CMM366ETToolStripMenuItem)
        Dim IP = Block("IP")
        IP.ConfigList(0).IndataValue = 0
        For Index As Integer = 1 To 4
            IP.ConfigList(Index).IndataValue = {192US, 168US, 1US, 20US}(Index - 1)
        Next
        Dim Page = Open(Of CMMS.Frm_IP_CMM366_ET)("IP设置")
        Assert.Equal("192.168.1.20", Page.IpAddr1.IpAddress)
        ' Ping with the address 0.0.0.0, which Ping refuses to send to: the page says it failed.
        Page.IpAddr1.IpAddress = "0.0.0.0"
        AnswerNext(DialogResult.OK)
        Page.Button1.PerformClick()
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.连接失败), Dialogs.Shown.Last())
        Page.IpAddr1.IpAddress = "10.0.0.9"
        Page.MacAddr1.MAC6 = &HAB
        Leave()
        Assert.Equal({10US, 0US, 0US, 9US}, IP.ConfigList.Skip(1).Take(4).Select(Function(Item) Item.IndataValue))
        Assert.Equal(&HABUS, IP.ConfigList(10).IndataValue)
    End Sub

    <Fact>
    Public Sub AnOutputPageShowsItsChoicesAndKeepsAnEdit()
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        Block("Output").ConfigList(1).IndataValue = 3
        Dim Page = Open(Of CMMS.Frm_Output_CMM366_4G)("输出口")
        Assert.Equal(3, Page.ComboBox1.SelectedIndex)
        Page.ComboBox2.SelectedIndex = 1
        Leave()
        Assert.Equal(1US, Block("Output").ConfigList(0).IndataValue)
    End Sub

    ''' <summary>After Language ▸ English the shared page then open and the monitoring page label their rows in English.</summary>
    <Fact>
    Public Sub TheSharedAndMonitoringPagesLabelTheirRowsInEnglish()
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        Main.英文EnglishToolStripMenuItem.PerformClick()
        Dim Labels = Function(Page As Form) Page.Controls(0).Controls(0).Controls.OfType(Of Label).Select(Function(Item) Item.Text)
        Assert.Contains("Site Name", Labels(Assert.IsType(Of CMMS.Frm_GateWay_CMM366_4G)(CMMS.Define.fr)))
        Assert.Contains("Module Voltage", Labels(Open(Of CMMS.Frm_Monitor)("模块监控")))
        Main.简体中文CHSToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' The cloud pages of CMM366B-4G and of CMM366-4G-DORMENIA-RF open with no error and keep their
    ''' time zone; an error in a page's Load comes to Application.ThreadException.
    ''' </summary>
    <Fact>
    Public Sub TheBAndRfCloudPagesOpenAndKeepAnEdit()
        Dim Errors As New List(Of Exception)
        Dim Handler As Threading.ThreadExceptionEventHandler = Sub(sender, e) Errors.Add(e.Exception)
        AddHandler Application.ThreadException, Handler
        Try
            For Each Item As ToolStripMenuItem In {Main.CMM366B4GToolStripMenuItem, Main.CMM3664GSCGCRFToolStripMenuItem}
                ChooseModel(Item)
                Block("Cloud").ConfigList(13).IndataValue = 3
                Dim Page = Open(Of Form)("云服务器设置")
                Dim TimeZone = CType(Page.Controls.Find("ComboBox1", True).Single(), ComboBox)
                Assert.Equal(3, TimeZone.SelectedIndex)
                TimeZone.SelectedIndex = 5
                Leave()
                Assert.Equal(5US, Block("Cloud").ConfigList(13).IndataValue)
            Next
        Finally
            RemoveHandler Application.ThreadException, Handler
        End Try
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub TheCmm3764GCloudPageKeepsAStaticIp()
        ChooseModel(Main.CMM3764GToolStripMenuItem)
        Block("Cloud").ConfigList(15).IndataValue = 2
        Dim Page = Open(Of CMMS.Frm_Cloud_CMM376_4G)("云服务器设置")
        Assert.Equal(2, Page.ComboBox2.SelectedIndex)
        Leave()
        Assert.Equal(2US, Block("Cloud").ConfigList(15).IndataValue)
    End Sub

    ''' <summary>A new configuration's time zone is UTC+08:00, offset 8; a zone west of UTC is stored negative.</summary>
    <Fact>
    Public Sub ANewConfigurationKeepsUtcPlus8AndAWestZoneNegative()
        ChooseModel(Main.CMM3664GToolStripMenuItem)
        Dim Page = Open(Of CMMS.Frm_Cloud_CMM366_4G)("云服务器设置")
        Assert.Equal("(UTC+08:00)", Page.ComboBox1.Text)
        Leave()
        Assert.Equal(8US, Block("Cloud").ConfigList(12).IndataValue)
        Page = Open(Of CMMS.Frm_Cloud_CMM366_4G)("云服务器设置")
        Page.ComboBox1.SelectedItem = "(UTC-05:00)"
        Leave()
        Assert.Equal(-5S, CMMS.Common.Cint16(Block("Cloud").ConfigList(12).IndataValue))
    End Sub

    ''' <summary>Each maker's menu on a cloud page puts the chosen type, and its code, in the type box.</summary>
    <Fact>
    Public Sub EveryMakersMenuSetsTheControllerType()
        For Each Item As ToolStripMenuItem In {Main.CMM3664GToolStripMenuItem, Main.CMM3652GToolStripMenuItem, Main.CMM366ETToolStripMenuItem, Main.CMM366WiFiToolStripMenuItem}
            ChooseModel(Item)
            Dim Page = Open(Of Form)("云服务器设置")
            Dim Combo = Page.Controls.Find("cboContrType", True).Single()
            Dim Menu = CType(Page.GetType().GetProperty("ContextMenuStrip1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Page, Nothing), ContextMenuStrip)
            For Each Maker As ToolStripMenuItem In Menu.Items
                Dim Choice As ToolStripMenuItem = Maker
                Do While Choice.DropDownItems.Count > 0
                    Choice = Choice.DropDownItems.OfType(Of ToolStripMenuItem).Last()
                Loop
                Choice.PerformClick()
                Assert.Equal(Choice.Text, Combo.Text)
                Assert.Equal(CStr(Choice.Tag), CStr(Combo.Tag))
            Next
        Next
    End Sub
End Class
