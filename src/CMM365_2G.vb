''' <summary>
''' Defines the controller model behind a settings tree. Construction stores the name and builds the
''' list of configuration blocks, choosing one of two gateway defaults by that name. LoadTree builds
''' a localized two-level tree. TreeViewEvents maps a clicked node's key to one settings form and
''' opens it maximized inside FrmMain. The entry order in BigConfigList is load-bearing, because
''' forms read blocks by index; the output form, for example, reads index 4.
''' </summary>
Public Class CMM365_2G
    Inherits Controller

    Public Sub New()
        Name = Define.ContrNames(5)
        ModuleName = Name
        ' Name must be assigned before this call, because CreateConfigs branches on Name to pick
        ' the gateway defaults.
        Me.CreateConfigs()
        Common.SetMenuSelect(Name)

    End Sub
    Public Sub New(ByVal strName As String)
        Name = strName
        ModuleName = Name
        Me.CreateConfigs()
        Common.SetMenuSelect(Name)

    End Sub
    Public Overrides Sub CreateConfigs()
        ' Clearing first lets CreateConfigs be called again without piling up duplicate blocks.
        BigConfigList.Clear()
        ' The parameterless constructor always takes this branch; a custom name takes the CMM365A
        ' gateway defaults instead.
        If Name = Define.ContrNames(5) Then
            BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_GateWay, 1100, 68, "GateWay"))
        Else
            BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_GateWay_CMM365A, 1100, 68, "GateWay"))
        End If

        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_GSM, 1300, 53, "GSM"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_GSM1, 6000, 128, "GSM1"))
        ' Entries go in at fixed positions (GateWay 0, GSM 1, GSM1 2, Input 3, Output 4), and
        ' forms index into this list, so reordering or inserting here changes what they read.
        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_Input, 1500, 6, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_Output, 1600, 2, "Output"))

        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_MoudleName, 1700, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_MoudleConfig, 3000, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_MoudleUserDefine, 3100, 100, "MoudleUserDefine"))

        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_Cloud, 5000, 18, "Cloud"))

        BigConfigList.Add(New BigConfig(Initvalue_CMM365_2G.InitValue_GPS, 1200, 15, "GPS"))

    End Sub

    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        MyBase.LoadTree(TV)
        If Define.LanguageSoft = Define.Language.简体中文 Then
            ' The tree is cleared and rebuilt after the base call, so none of the base class's
            ' nodes stay.
            TV.Nodes.Clear()
            TV.BeginUpdate()
            ' Node keys stay in Chinese in both branches and only the display text changes, so
            ' TreeViewEvents can match on Name whatever the language.
            TV.Nodes.Add("模块配置", "模块配置")


            ' The configuration root is added first, so it is index 0 here.
            With TV.Nodes(0).Nodes
                .Add("网关设置", "网关设置")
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
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' The previously shown form is closed before another is chosen, so only one settings form
        ' is open at a time.
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            ' Clicking the configuration root opens the gateway form, the same as its first child.
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM365_2G
                ' Each form takes the clicked node's localized text as its caption.
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM365A_2G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM365_2G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM365_2G
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM365_2G
                fr.Text = e.Node.Text
            Case "输出口"
                fr = Frm_Output_CMM365_2G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM365_2G
                fr.Text = e.Node.Text

            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select

        FrmMain.Label1.Text = "      " & Define.fr.Text
        ' These settings apply to whichever form was chosen and make it a borderless, maximized
        ' MDI child of FrmMain.
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub
End Class
