''' <summary>
''' Registers the module's configuration blocks, builds a two-group navigation tree, and opens the
''' matching child form inside the main window when a tree node is selected. Each constructor fills
''' BigConfigList before calling SetMenuSelect. Each entry pairs an initial-value table with two
''' numbers and a name. Node keys stay Chinese in both languages and only the display text changes,
''' so TreeViewEvents can match on the key whatever language is shown.
''' </summary>
Public Class CMM366B_4G_DORMENIA_RF
    Inherits Controller
    Public Sub New()
        ModuleName = Name
        CreateConfigs()
        Common.SetMenuSelect(Name)
    End Sub

    Public Sub New(ByVal strName As String)
        ' Name is assigned first so that ModuleName and the menu selection both use the passed
        ' name.
        Name = strName
        ModuleName = Name
        CreateConfigs()
        Common.SetMenuSelect(Name)
    End Sub

    Public Overrides Sub CreateConfigs()
        ' Clearing first means a repeated call replaces the list instead of appending duplicate
        ' entries.
        BigConfigList.Clear()
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_GateWay_CMM366B, &H44C, 68, "GateWay"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_GPS, &H4B0, 15, "GPS"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_GSM, &H514, 53, "GSM"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_GSM1, &H1770, 128, "GSM1"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_Input, &H5DC, 6, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_Output, &H640, 2, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_MoudleName, &H6A4, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_MoudleConfig, &HBB8, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_MoudleUserDefine, &HC1C, 100, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_DORMENIA_RF.InitValue_Cloud, &H1388, &H29, "Cloud"))
    End Sub

    Public Overloads Overrides Sub LoadTree(ByRef TV As TreeView)
        ' The base tree is built first, then cleared below, so only the nodes added here remain.
        MyBase.LoadTree(TV)
        If LanguageSoft = Language.简体中文 Then
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            ' Index 0 is the root just added, because the collection was emptied above.
            With TV.Nodes(0).Nodes
                .Add("网关设置", "网关设置")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "云服务器设置")
                .Add("输入口", "输入口")
            End With
            TV.Nodes.Add("模块监控", "模块监控")
            With TV.Nodes(1).Nodes
                .Add("监控数据", "监控数据")
                .Add("SD卡记录", "SD卡记录")
            End With
            TV.EndUpdate()
        Else
            TV.Nodes.Clear()
            TV.BeginUpdate()
            ' The first argument is the key that TreeViewEvents matches; for example, the node
            ' showing "Gateway" still has the key "网关设置".
            TV.Nodes.Add("模块配置", "Module")
            With TV.Nodes(0).Nodes
                .Add("网关设置", "Gateway")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "Cloud")
                .Add("输入口", "Input")
            End With

            TV.Nodes.Add("模块监控", "Module Monitoring")
            With TV.Nodes(1).Nodes
                .Add("监控数据", "Monitoring Data")
                .Add("SD卡记录", "SD Log")
            End With

            TV.EndUpdate()
        End If
        TV.ExpandAll()
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' The previous form is closed before the next one is chosen, so only one child form is
        ' open at a time.
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            ' A root node opens the same form as its first child: "模块配置" opens the gateway form
            ' and "模块监控" opens the monitor form.
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM366B_4G
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM366B_4G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM366B_4G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM366_DORMENIA_RF
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366B_4G
                fr.Text = e.Node.Text
            Case "模块监控", "监控数据"
                fr = Frm_Monitor_CMM366B_4G
                fr.Text = e.Node.Text
            Case "SD卡记录"
                fr = Frm_EventLog
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select
        ' The leading spaces indent the selected form's caption in the main window's label.
        FrmMain.Label1.Text = "      " & fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' Assigning the MDI parent before Show makes the form open inside FrmMain, maximized and
        ' without a control box.
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub
End Class
