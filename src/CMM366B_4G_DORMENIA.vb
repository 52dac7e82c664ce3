' Defines a device controller that builds its list of configuration blocks and its navigation
' tree, then opens the matching child form when a tree node is selected. The constructors fill the
' configuration list before calling SetMenuSelect. LoadTree gives every node a Chinese key in both
' languages, and only the visible text changes. TreeViewEvents matches on those keys, so the two
' methods must stay in step. The field fr holds the open form, which is closed before the next one
' is shown.
Imports System.Windows.Forms
Public Class CMM366B_4G_DORMENIA
    Inherits Controller

    Public Sub New()
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub


    ''' <summary>
    ''' Name is assigned first so that ModuleName and SetMenuSelect use the given name rather than
    ''' the default one.
    ''' </summary>
    Public Sub New(strName As String)
        Name = strName
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub


    Public Overrides Sub CreateConfigs()

        ' Clearing first keeps repeated calls from adding the same blocks twice.
        BigConfigList.Clear()

        ' Each entry pairs an initial-value set from Initvalue_CMM366_4G with two numbers and a
        ' label, all passed unchanged to BigConfig.
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay_CMM366B, 1100, 68, "GateWay"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GPS, 1200, 15, "GPS"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM, 1300, 53, "GSM"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM1, 6000, 128, "GSM1"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Input, 1500, 6, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Output, 1600, 2, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleName, 1700, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleConfig, 3000, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleUserDefine, 3100, 100, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Cloud, 5000, 18, "Cloud"))

    End Sub


    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        ' The base tree load runs first, and its nodes are then cleared and replaced below.
        MyBase.LoadTree(TV)
        If (LanguageSoft = Language.简体中文) Then
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            With TV.Nodes.Item(0).Nodes
                .Add("网关设置", "网关设置")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "云服务器设置")
                .Add("输入口", "输入口")
            End With
            TV.Nodes.Add("模块监控", "模块监控")
            With TV.Nodes.Item(1).Nodes
                .Add("监控数据", "监控数据")
            End With
            TV.EndUpdate()
        Else
            TV.Nodes.Clear()
            TV.BeginUpdate()
            ' Keys stay Chinese in the English branch so that TreeViewEvents matches them in
            ' either language.
            TV.Nodes.Add("模块配置", "Module")
            With TV.Nodes.Item(0).Nodes
                .Add("网关设置", "Gateway")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "Cloud")
                .Add("输入口", "Input")
            End With
            TV.Nodes.Add("模块监控", "Module Monitoring")
            With TV.Nodes.Item(1).Nodes
                .Add("监控数据", "Monitoring Data")
            End With
            TV.EndUpdate()
        End If
        TV.ExpandAll()
    End Sub


    Public Overrides Sub TreeViewEvents(e As TreeViewEventArgs)
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            ' A parent node opens the same form as one of its children, so clicking a header also
            ' shows a page.
            Case "网关设置", "模块配置"
                fr = My.Forms.Frm_GateWay_CMM366B_4G
                fr.Text = e.Node.Text
            Case "GPS"
                fr = My.Forms.Frm_GPS_CMM366B_4G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = My.Forms.Frm_GSM_CMM366B_4G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = My.Forms.Frm_Cloud_CMM366B_4G
                fr.Text = e.Node.Text
            Case "输入口"
                fr = My.Forms.Frm_Input_CMM366B_4G
                fr.Text = e.Node.Text
            Case "模块监控", "监控数据"
                fr = My.Forms.Frm_Monitor_CMM366B_4G
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = My.Forms.Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select

        ' The main form's label shows the selected node's text, indented by leading spaces.
        My.Forms.FrmMain.Label1.Text = "      " + fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' The form is hosted as a maximized MDI child of FrmMain with no control box, so it fills
        ' the main window.
        fr.MdiParent = My.Forms.FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub


    End Class
