''' <summary>The module link: connecting, reading and writing a configuration over USB.</summary>
Public Class LinkTests
    Private ReadOnly Main As CMMS.FrmMain = CMMS.My.MyProject.Forms.FrmMain

    Private Function Connected(Module_ As StandIn, Model As String) As Func(Of Boolean)
        Return Function() Module_.Lines.Any(Function(Line) Line.StartsWith("fun 3 start 0 ")) AndAlso
            Main.PicConnToolStripStatusLabel.Text.EndsWith(" - " & Model) AndAlso Main.ReadToolStripButton.Enabled
    End Function

    <Fact>
    Public Sub ConnectShowsTheModulesModelAndItsLights()
        StandIn.ChooseModelOnUsb(Main.CMM3664GToolStripMenuItem)
        CMMS.Define.LanguageSoft = CMMS.Define.Language.英文
        Using Module_ As New StandIn("CMM366-4G", "--set 0=24", "--set 8=30")
            StandIn.RunUntil(Connected(Module_, "CMM366-4G"))
            Assert.Equal("COM OK - CMM366-4G", Main.PicConnToolStripStatusLabel.Text)
            ' Register 0 is taken into RealTimeData(0) by the poll.
            Assert.Equal(24, CMMS.Define.RealTimeData(0))
            Assert.True(Main.WriteToolStripButton.Enabled)
        End Using
        StandIn.RunUntil(Function() Not Main.ReadToolStripButton.Enabled)
        Assert.Equal("COM Err", Main.PicConnToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub ReadSwitchesToTheModulesModelAndShowsItsValues()
        ' WiFi is chosen on purpose while the module reports 4G, so the read has to switch the
        ' model.
        StandIn.ChooseModelOnUsb(Main.CMM366WiFiToolStripMenuItem)
        ' Register 1200 backs the first GPS setting; 16961 in register 1100 is the same value the
        ' WiFi test below sees written for the text AB.
        Using Module_ As New StandIn("CMM366-4G", "--set 1200=7", "--set 1100=16961")
            StandIn.RunUntil(Connected(Module_, "CMM366-4G"))
            ReadConfiguration()
            Assert.Equal("CMM366-4G", CMMS.Define.ContrConfig.Name)
            Dim GPS = CMMS.Define.ContrConfig.BigConfigList.First(Function(Block) Block.Name = "GPS")
            Assert.Equal(7US, GPS.ConfigList(0).IndataValue)
            Assert.Equal(7, GPS.ConfigList(0).ModValue)
            ' Searches the page's whole control tree, because the text box can be nested inside
            ' containers.
            Assert.Contains(AllControls(CMMS.Define.fr), Function(Box) Box.Text = "AB")
        End Using
    End Sub

    <Fact>
    Public Sub WriteStoresTheEditedValuesInTheModule()
        StandIn.ChooseModelOnUsb(Main.CMM3664GToolStripMenuItem)
        Using Module_ As New StandIn("CMM366-4G")
            StandIn.RunUntil(Connected(Module_, "CMM366-4G"))
            ReadConfiguration()
            ' User rights are enough to write the configuration; the WiFi test below shows that
            ' read-only rights are refused.
            CMMS.Define.OperatePower = CMMS.Define.OperatePowers.用户
            Dim GPS = CMMS.Define.ContrConfig.BigConfigList.First(Function(Block) Block.Name = "GPS")
            GPS.ConfigList(2).IndataValue = 1234
            ' One answer is queued before the click and one after: the first for the box the click
            ' brings up, the second for the completion box awaited below.
            AnswerNext(DialogResult.OK)
            Main.WriteToolStripButton.PerformClick()
            AnswerNext(DialogResult.OK)
            StandIn.RunUntil(Function() Dialogs.Shown.Last().Contains(CMMS.Common.Info(CMMS.info_Text.模块配置写入完成)))
            ' GPS ConfigList(2) is written at register 1202, that is, 1200 plus its index.
            Assert.Contains("fun 6 start 1202", String.Join(vbLf, Module_.Lines))
            ' Reads 1202 back through the program's own framing; the word lands in InData(0).
            Assert.True(CMMS.Common.ReadWriteData(1, 3, 1202, 1))
            Assert.Equal(1234US, CMMS.Define.InData(0))
        End Using
    End Sub

    <Fact>
    Public Sub WriteIsRefusedWhenTheModuleIsAnotherModel()
        StandIn.ChooseModelOnUsb(Main.CMM366WiFiToolStripMenuItem)
        ' The module is made to look like a 4G while WiFi is the chosen model, so the write is
        ' refused before any frame goes out.
        CMMS.Define.ContrConfig.ModuleName = "CMM366-4G"
        AnswerNext(DialogResult.OK)
        Main.WriteToolStripButton.PerformClick()
        Assert.Contains(CMMS.Common.Info(CMMS.info_Text.请选择正确的模块型号), Dialogs.Shown.Last())
        ' WConfig stays False, so no write was queued for the poll loop.
        Assert.False(CMMS.Define.ComCmd.WConfig)
    End Sub

    ''' <summary>The WiFi page writes the network name from register 1023 and asks for a scan at 39.</summary>
    <Fact>
    Public Sub TheWiFiPageWritesFromRegister1023AndScansAt39()
        StandIn.ChooseModelOnUsb(Main.CMM366WiFiToolStripMenuItem)
        Using Module_ As New StandIn("CMM366-WIFI")
            StandIn.RunUntil(Connected(Module_, "CMM366-WIFI"))
            Main.TreeView1.SelectedNode = Main.TreeView1.Nodes.Find("WiFi", True).Single()
            Dim Page = Assert.IsType(Of CMMS.Frm_WiFi_CMM366_WiFi)(CMMS.Define.fr)
            ' Button4 only becomes enabled once the page has its data from the module.
            StandIn.RunUntil(Function() Page.Button4.Enabled)
            Page.TextBox1.Text = "AB"
            ' Refused: the password box is cancelled, and the refusal is the last thing said. The
            ' third answer is left for the completion box of the write below.
            CMMS.Define.OperatePower = CMMS.Define.OperatePowers.只读
            AnswerNext(DialogResult.Cancel)
            AnswerNext(DialogResult.OK)
            AnswerNext(DialogResult.OK)
            Page.Button4.PerformClick()
            ' WriteJZData returns to 0 once the refused request has been dealt with.
            StandIn.RunUntil(Function() CMMS.Define.ComCmd.WriteJZData = 0)
            Assert.Contains(CMMS.Common.Info(CMMS.info_Text.密码错误或无权操作), Dialogs.Shown.Last())
            CMMS.Define.OperatePower = CMMS.Define.OperatePowers.厂家
            ' The count taken before the click tells when the next box has been answered.
            Dim Answered As Integer = Dialogs.Shown.Count
            Page.Button4.PerformClick()
            StandIn.RunUntil(Function() Dialogs.Shown.Count > Answered)
            Assert.Contains(CMMS.Common.Info(CMMS.info_Text.模块配置写入完成), Dialogs.Shown.Last())
            ' This is the first function 6 line, so the refused attempt sent no write at all.
            Assert.Equal("fun 6 start 1023 count 1 value 16961", Module_.Lines.First(Function(Line) Line.StartsWith("fun 6")))
            Page.Button2.PerformClick()
            ' Button2 asks for the scan by writing 1 to register 39.
            StandIn.RunUntil(Function() Module_.Lines.Contains("fun 6 start 39 count 1 value 1"))
        End Using
    End Sub

    Private Sub ReadConfiguration()
        ' The OK answers the box that reports the read is done, and the wait below ends on it.
        AnswerNext(DialogResult.OK)
        Main.ReadToolStripButton.PerformClick()
        StandIn.RunUntil(Function() Dialogs.Shown.Last().Contains(CMMS.Common.Info(CMMS.info_Text.读取配置完成)))
    End Sub

    Private Shared Function AllControls(Parent As Control) As IEnumerable(Of Control)
        ' Flattens the tree depth first: each child is followed by all of its own descendants.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(Child) {Child}.Concat(AllControls(Child)))
    End Function
End Class
