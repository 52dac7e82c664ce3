''' <summary>
''' CMM366-ET and CMM366A-ET (Ethernet). The IP block (Enums.Config_IP at 1000) comes first, then
''' the blocks of the 4G layout (Enum_CMM366_ET) an Ethernet module has, in the order of the WiFi
''' models: no GSM blocks.
''' </summary>
Public Class CMM366_ET
    Inherits Controller

    Public Sub New()
        Name = Define.ContrNames(2)
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    Public Sub New(ByVal strName As String)
        Name = strName
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    ''' <summary>
    ''' Pages read blocks by position: Frm_IP_CMM366_ET and the MAC read take block 0, the output
    ''' page (Frm_Output_CMM365_2G) block 4, and Frm_Cloud_CMM366_ET takes 5 (module name, 220),
    ''' 6 (module config), 7 (user descriptions, 100, through Frm_CloudConfig_CMM366_ET) and 8
    ''' (cloud, 18). The order must stay fixed.
    ''' </summary>
    Public Overrides Sub CreateConfigs()
        BigConfigList.Clear()
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_IP, Enums.Addr_Config_IP, Enums.Config_IP.总数, "IP"))
        ' CMM366-ET gets the standard gateway defaults, any other name (CMM366A-ET) the A set.
        If Name = Define.ContrNames(2) Then
            BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_GateWay, Enum_CMM366_ET.Addr_Config_GateWay, Enum_CMM366_ET.Config_GateWay.总数, "GateWay"))
        Else
            BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_GateWay_CMM366A, Enum_CMM366_ET.Addr_Config_GateWay, Enum_CMM366_ET.Config_GateWay.总数, "GateWay"))
        End If
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_GPS, Enum_CMM366_ET.Addr_Config_GPS, Enum_CMM366_ET.Config_GPS.总数, "GPS"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_Input, Enum_CMM366_ET.Addr_Config_Input, Enum_CMM366_ET.Config_Input.总数, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_Output, Enum_CMM366_ET.Addr_Config_Output, Enum_CMM366_ET.Config_Output.总数, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_MoudleName, Enum_CMM366_ET.Addr_Config_MoudleName, Enum_CMM366_ET.Config_MoudleName.总数, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_MoudleConfig, Enum_CMM366_ET.Addr_Config_MoudleConfig, Enum_CMM366_ET.Config_MoudleConfig.总数, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_MoudleUserDefine, Enum_CMM366_ET.Addr_Config_MoudleUserDefine, Enum_CMM366_ET.Config_MoudleUserDefine.总数, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_Cloud, Enum_CMM366_ET.Addr_Config_Cloud, Enum_CMM366_ET.Config_Cloud.总数, "Cloud"))
    End Sub

    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        MyBase.LoadTree(TV)
        ' Keys stay Chinese in both languages; TreeViewEvents picks pages by key.
        If LanguageSoft = Language.简体中文 Then
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            With TV.Nodes(0).Nodes
                .Add("网关设置", "网关设置")
                .Add("IP设置", "IP设置")
                .Add("GPS", "GPS")
                .Add("云服务器设置", "云服务器设置")
                .Add("输入口", "输入口")
                .Add("输出口", "输出口")
            End With
            TV.Nodes.Add("模块监控", "模块监控")
            TV.EndUpdate()
        Else
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "Module")
            With TV.Nodes(0).Nodes
                .Add("网关设置", "Gateway")
                .Add("IP设置", "IP")
                .Add("GPS", "GPS")
                .Add("云服务器设置", "Cloud")
                .Add("输入口", "Input")
                .Add("输出口", "Output")
            End With
            TV.Nodes.Add("模块监控", "Module Monitoring")
            TV.EndUpdate()
        End If
        TV.ExpandAll()
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        ' Closing the previous page runs its FormClosed handler, which keeps its values.
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            ' The root node opens the gateway page too.
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM366_ET
                fr.Text = e.Node.Text
            Case "IP设置"
                fr = Frm_IP_CMM366_ET
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM366_ET
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM366_ET
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366_ET
                fr.Text = e.Node.Text
            Case "输出口"
                ' Its Output block is block 4, where this page reads it.
                fr = Frm_Output_CMM365_2G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM366_ET
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select

        FrmMain.Label1.Text = "      " & fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub
End Class
