' Defines the controller for this WiFi module: it fills BigConfigList with one block per settings
' area, builds the navigation tree, and opens the settings form that matches the chosen tree node.
' Constructors set Name before calling CreateConfigs, because the gateway block's initial values
' depend on that name. Tree node keys are the same Chinese strings in both languages, and
' TreeViewEvents switches on those keys, so only the visible text changes with LanguageSoft.
Imports CMMS.Initvalue_CMM366_WiFi
Public Class CMM366_WiFi
    Inherits Controller
    Sub New()
        Name = ContrNames(4)
        ModuleName = Name
        ' Must follow the Name assignment, because CreateConfigs reads Name to pick the gateway
        ' defaults.
        CreateConfigs()
        Common.SetMenuSelect(Name)
    End Sub
    Sub New(ByVal strName As String)
        Name = strName
        ModuleName = Name
        CreateConfigs()
        Common.SetMenuSelect(Name)
    End Sub
    Public Overrides Sub CreateConfigs()
        ' Clearing first keeps repeated calls from adding each block twice.
        BigConfigList.Clear()
        BigConfigList.Add(New BigConfig(InitValue_IP, 1000, 71, "IP"))
        ' The parameterless constructor always takes this branch; any other name passed in gets
        ' the alternate gateway initial values.
        If Name = ContrNames(4) Then
            BigConfigList.Add(New BigConfig(InitValue_GateWay, 1100, 68, "GateWay"))
        Else
            BigConfigList.Add(New BigConfig(InitValue_GateWay_CMM366A, 1100, 68, "GateWay"))
        End If

        BigConfigList.Add(New BigConfig(InitValue_GPS, 1200, 15, "GPS"))
        BigConfigList.Add(New BigConfig(InitValue_Input, 1500, 6, "Input"))
        BigConfigList.Add(New BigConfig(InitValue_Output, 1600, 2, "Output"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleName, 1700, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleConfig, 3000, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleUserDefine, 3100, 100, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(InitValue_Cloud, 5000, 18, "Cloud"))

    End Sub
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        MyBase.LoadTree(TV)
        If LanguageSoft = Language.简体中文 Then
            With TV
                ' Nodes added by the base call above are removed here, so the tree holds only the
                ' entries below.
                .Nodes.Clear()
                .BeginUpdate()
                .Nodes.Add("模块配置", "模块配置")
                With .Nodes(0).Nodes
                    .Add("网关设置", "网关设置")
                    .Add("WiFi", "WiFi")
                    .Add("GPS", "GPS")
                    .Add("云服务器设置", "云服务器设置")
                    .Add("输入口", "输入口")
                    .Add("输出口", "输出口")
                End With
                .Nodes.Add("模块监控", "模块监控")
                .EndUpdate()
            End With
        Else
            With TV
                .Nodes.Clear()
                .BeginUpdate()
                ' Keys stay in Chinese in both branches and only the display text is translated,
                ' which lets the key-based switch in TreeViewEvents work in either language.
                .Nodes.Add("模块配置", "Module")
                With .Nodes(0).Nodes
                    .Add("网关设置", "Gateway")
                    .Add("WiFi", "WiFi")
                    .Add("GPS", "GPS")
                    .Add("云服务器设置", "Cloud")
                    .Add("输入口", "Input")
                    .Add("输出口", "Output")
                End With
                .Nodes.Add("模块监控", "Module Monitoring")
                .EndUpdate()
            End With
        End If

        TV.ExpandAll()
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Only one settings form is open at a time: the previous one is closed before another is
        ' assigned.
        If Not fr Is Nothing Then
            fr.Close()
        End If

        Select Case e.Node.Name
            ' Selecting the top-level configuration node also opens the gateway form.
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "WiFi"
                fr = Frm_WiFi_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "输出口"
                fr = Frm_Output_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM366_WiFi
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select

        FrmMain.Label1.Text = "      " & fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        ' Each form is shown maximized inside FrmMain without a control box, and the main label
        ' shows the selected node's display text.
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()

    End Sub
End Class
