''' <summary>
''' CMM366-3G and CMM366A-3G. One block per Enum_CMM366_3G.Enum_BigConfig member, in that order,
''' each at its Addr_ address and 总数 long.
''' </summary>
Public Class CMM366_3G
    Inherits Controller

    ''' <summary>
    ''' Leaves Name at ContrNames(3), so CreateConfigs picks the standard gateway defaults. Name is
    ''' set before CreateConfigs because that method branches on it, and ModuleName starts equal to
    ''' it until a module reports its own model.
    ''' </summary>
    Public Sub New()
        Name = Define.ContrNames(3)
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    ''' <summary>
    ''' Any name other than ContrNames(3) takes the A gateway defaults in CreateConfigs; the steps
    ''' must run in the same order as in the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal strName As String)
        Name = strName
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    ''' <summary>
    ''' Pages read blocks by position, so the order must stay that of Enum_BigConfig: the output
    ''' page (Frm_Output_CMM366_4G) takes block 5, and the cloud pages of this layout take module
    ''' names at 6, module config at 7, descriptions at 8 and cloud at 9.
    ''' </summary>
    Public Overrides Sub CreateConfigs()
        ' Clearing first lets the blocks be rebuilt without ten more blocks being appended after
        ' the old ten.
        BigConfigList.Clear()
        ' CMM366-3G gets the standard gateway defaults, any other name (CMM366A-3G) the A set.
        If Name = Define.ContrNames(3) Then
            BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay, Enum_CMM366_3G.Addr_Config_GateWay, Enum_CMM366_3G.Config_GateWay.总数, "GateWay"))
        Else
            BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay_CMM366A, Enum_CMM366_3G.Addr_Config_GateWay, Enum_CMM366_3G.Config_GateWay.总数, "GateWay"))
        End If
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GPS, Enum_CMM366_3G.Addr_Config_GPS, Enum_CMM366_3G.Config_GPS.总数, "GPS"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM, Enum_CMM366_3G.Addr_Config_GSM, Enum_CMM366_3G.Config_GSM.总数, "GSM"))
        ' GSM1 is block 3; the tree has no node of its own for it.
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM1, Enum_CMM366_3G.Addr_Cofig_GSM1, Enum_CMM366_3G.Config_GSM1.总数, "GSM1"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Input, Enum_CMM366_3G.Addr_Config_Input, Enum_CMM366_3G.Config_Input.总数, "Input"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Output, Enum_CMM366_3G.Addr_Config_Output, Enum_CMM366_3G.Config_Output.总数, "Output"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleName, Enum_CMM366_3G.Addr_Config_MoudleName, Enum_CMM366_3G.Config_MoudleName.总数, "MoudleName"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleConfig, Enum_CMM366_3G.Addr_Config_MoudleConfig, Enum_CMM366_3G.Config_MoudleConfig.总数, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleUserDefine, Enum_CMM366_3G.Addr_Config_MoudleUserDefine, Enum_CMM366_3G.Config_MoudleUserDefine.总数, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Cloud, Enum_CMM366_3G.Addr_Config_Cloud, Enum_CMM366_3G.Config_Cloud.总数, "Cloud"))
    End Sub

    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        ' Controller's LoadTree is empty, and the tree is cleared below in either language anyway.
        MyBase.LoadTree(TV)
        ' Keys stay Chinese in both languages; TreeViewEvents picks pages by key.
        If LanguageSoft = Language.简体中文 Then
            TV.Nodes.Clear()
            ' BeginUpdate holds repainting until EndUpdate, so the tree redraws once after all
            ' eight nodes are in.
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            ' Nodes(0) is the 模块配置 node just added, since Clear left the tree empty.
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
        ' Expanding every node keeps the six pages under 模块配置 visible without a click.
        TV.ExpandAll()
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        ' Closing the previous page runs its FormClosed handler, which keeps its values.
        If fr IsNot Nothing Then fr.Close()
        ' The parent 模块配置 node opens the gateway page, as 网关设置 does.
        Select Case e.Node.Name
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM366_3G
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM366_3G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM366_3G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM366_3G
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366_3G
                fr.Text = e.Node.Text
            Case "输出口"
                ' The output page here is Frm_Output_CMM366_4G, which reads block 5, where this
                ' model keeps Output.
                fr = Frm_Output_CMM366_4G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM366_3G
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select

        ' The page title goes into the main window's label, indented by spaces.
        FrmMain.Label1.Text = "      " & fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' As an MDI child with no control box and maximized, the page fills FrmMain's client area
        ' and is left only through the tree, which closes it on the next selection.
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub
End Class
