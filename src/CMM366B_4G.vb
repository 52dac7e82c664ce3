''' <summary>
''' Describes one device model to the host application: it builds a navigation tree, opens the
''' matching settings or monitoring window when a node is picked, and registers the model's
''' configuration blocks. Each constructor fills BigConfigList through CreateConfigs and then calls
''' SetMenuSelect with the controller's name. LoadTree gives each node the same key in both
''' languages and changes only its shown text, so TreeViewEvents can choose a form by key alone. The
''' shared field fr holds the current child form, and each selection closes any previous one before
''' showing the new one inside FrmMain.
''' </summary>
Public Class CMM366B_4G
    Inherits Controller
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        MyBase.LoadTree(TV)
        ' Only the display text depends on the language, so the keys matched in TreeViewEvents
        ' never change.
        If LanguageSoft = Define.Language.简体中文 Then
            TV.Nodes.Clear()
            ' BeginUpdate and EndUpdate stop the tree from redrawing after every added node.
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            With TV.Nodes(0).Nodes
                .Add("网关设置", "网关设置")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "云服务器设置")
                .Add("输入口", "输入口")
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
            End With

            TV.Nodes.Add("模块监控", "Module Monitoring")
            TV.EndUpdate()
        End If

        ' Expanding after both branches means the five child nodes are visible whichever language
        ' was used.
        TV.ExpandAll()
    End Sub

    Public Overrides Sub TreeViewEvents(e As TreeViewEventArgs)

        ' Closing the old form first leaves only one child window open through fr at a time.
        If Not (fr Is Nothing) Then fr.Close()
        Select Case e.Node.Name
            ' Selecting the top node opens the gateway form, just like its first child.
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
                fr = Frm_Cloud_CMM366B_4G
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366B_4G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM366B_4G
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select
        ' The label is set after the Select so it takes the text of the form that was just chosen.
        FrmMain.Label1.Text = "      " + fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        ' MdiParent is set before Show so the form opens inside the main window and not as a
        ' separate window.
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub

    Public Sub New()
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    Public Sub New(strName As String)
        ' Name is set before ModuleName and SetMenuSelect, so both use the name that was passed
        ' in.
        Name = strName
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    Public Overrides Sub CreateConfigs()
        ' Clearing first stops repeated calls from adding the same entries twice.
        BigConfigList.Clear()

        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay_CMM366B, 1100UI, 68, "GateWay"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GPS, 1200UI, 15, "GPS"))

        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM, 1300UI, 53, "GSM"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM1, 6000UI, 128, "GSM1"))

        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Input, 1500UI, 6, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Output, 1600UI, 2, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleName, 1700UI, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleConfig, 3000UI, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleUserDefine, 3100UI, 100, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Cloud, 5000UI, 18, "Cloud"))
    End Sub
End Class
