''' <summary>
''' CMM368 (3G and Ethernet). Its blocks are the Ethernet/IP layout of Enums.vb: one block per
''' Enums.Enum_BigConfig member, in that order, each at its Addr_Config_ address and 总数 long.
''' </summary>
Public Class CMM368_contr
    Inherits Controller

    Public Sub New()
        Name = Define.ContrNames(1)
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
    ''' Pages read blocks by position, so the order must stay that of Enums.Enum_BigConfig: IP is
    ''' block 0 for Frm_IP and the MAC read.
    ''' </summary>
    Public Overrides Sub CreateConfigs()
        BigConfigList.Clear()
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_WiFi.InitValue_IP, Enums.Addr_Config_IP, Enums.Config_IP.总数, "IP"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay, Enums.Addr_Config_GateWay, Enums.Config_GateWay.总数, "GateWay"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GPS, Enums.Addr_Config_GPS, Enums.Config_GPS.总数, "GPS"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM, Enums.Addr_Config_GSM, Enums.Config_GSM.总数, "GSM"))
        BigConfigList.Add(New BigConfig(CloudInitValues(), Enums.Addr_Config_Cloud, Enums.Config_Cloud.总数, "Cloud"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Input, Enums.Addr_Config_Input, Enums.Config_Input.总数, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Output, Enums.Addr_Config_Output, Enums.Config_Output.总数, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleName, Enums.Addr_Config_MoudleName, Enums.Config_MoudleName.总数, "MoudleName"))
        ' Only module 1 has defaults; modules 2 to 8 start at 0.
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleConfig, Enums.Addr_Config_MoudleConfig, Enums.Config_MoudleConfig.总数, "MoudleConfig"))
    End Sub

    ''' <summary>
    ''' The cloud block here holds eight modules of nine registers and three shared fields, not the
    ''' 4G layout, so the 4G defaults are taken field by field: module 1's port, baud rate, ID, type
    ''' and location flag, and the interval and time zone. Everything else starts at 0.
    ''' </summary>
    Private Shared Function CloudInitValues() As UInt16()
        Dim Values(Enums.Config_Cloud.总数 - 1) As UInt16
        Dim Source() As UInt16 = Initvalue_CMM366_4G.InitValue_Cloud
        For Index As Integer = Enums.Config_Cloud.模块1通信端口 To Enums.Config_Cloud.模块1位置信息
            Values(Index) = Source(Index)
        Next
        Values(Enums.Config_Cloud.历史数据间隔) = Source(Enum_CMM366_4G.Config_Cloud.历史数据间隔)
        Values(Enums.Config_Cloud.时区) = Source(Enum_CMM366_4G.Config_Cloud.时区)
        Values(Enums.Config_Cloud.时区序号) = Source(Enum_CMM366_4G.Config_Cloud.时区序号)
        Return Values
    End Function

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
                .Add("GSM", "GSM")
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
                .Add("GSM", "GSM")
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
                fr = Frm_GateWay_CMM368
                fr.Text = e.Node.Text
            Case "IP设置"
                fr = Frm_IP
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM368
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM368
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM368
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM368
                fr.Text = e.Node.Text
            Case "输出口"
                fr = Frm_Output_CMM368
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM368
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
