''' <summary>
''' Defines one device model for the configuration tool: it builds the list of configuration blocks
''' the model holds, fills the navigation tree, and opens the editing form for the chosen tree node.
''' Both constructors set Name before calling CreateConfigs, because CreateConfigs picks the gateway
''' defaults by that name. LoadTree gives every node a fixed Chinese key and a caption in the
''' current language. TreeViewEvents switches on that key, so selection behaves the same in either
''' language. The form held in the shared fr is closed before another one is shown.
''' </summary>
Public Class CMM366_4G
    Inherits Controller


    Public Sub New()
        MyBase.New()
        Me.Name = Define.ContrNames(6)
        Me.ModuleName = Me.Name
        Me.CreateConfigs()
        Call SetMenuSelect(Me.Name)
    End Sub
    Public Sub New(ByVal strName As String)
        MyBase.New()

        Me.Name = strName
        Me.ModuleName = Me.Name
        Me.CreateConfigs()
        Call SetMenuSelect(Me.Name)
    End Sub
    Public Overrides Sub CreateConfigs()
        ' Clearing first lets CreateConfigs run again without duplicating blocks.
        Me.BigConfigList.Clear()
        ' The names at ContrNames(6) and ContrNames(12) get the same gateway defaults; any other
        ' name gets the CMM366A gateway defaults.
        If Me.Name = Define.ContrNames(6) Then

            Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay, &H44C, 68, "GateWay"))
        ElseIf Me.Name = Define.ContrNames(12) Then

            Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay, &H44C, 68, "GateWay"))
        Else

            Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GateWay_CMM366A, &H44C, 68, "GateWay"))
        End If

        ' The order of Add calls fixes each block's index. Gateway is 0, GPS 1, GSM 2, GSM1 3,
        ' Input 4 and Output 5, so forms that read BigConfigList by index depend on this order.
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GPS, &H4B0, 15, "GPS"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM, &H514, 53, "GSM"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_GSM1, &H1770, 128, "GSM1"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Input, &H5DC, 6, "Input"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Output, &H640, 2, "Output"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleName, &H6A4, 220, "MoudleName"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleConfig, &HBB8, 10, "MoudleConfig"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_MoudleUserDefine, &HC1C, 100, "MoudleUserDefine"))
        Me.BigConfigList.Add(New BigConfig(Initvalue_CMM366_4G.InitValue_Cloud, &H1388, 18, "Cloud"))


    End Sub

    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        MyBase.LoadTree(TV)
        If Define.LanguageSoft = Define.Language.简体中文 Then
            ' The base tree is cleared here, so only the nodes added below are shown.
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")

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
            ' The key stays Chinese while the text is English, so TreeViewEvents still matches
            ' keys like "模块配置".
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
        ' Closing the previous form runs its FormClosed handler. For the output form, that handler
        ' writes its selections back before the new form replaces it.
        If Not fr Is Nothing Then
            fr.Close()
        End If

        Select Case e.Node.Name
            ' Clicking the root "模块配置" node opens the gateway form, just as its gateway child
            ' does.
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM366_4G
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM366_4G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM366_4G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM366_4G
                fr.Text = e.Node.Text
            Case "输入口"
                fr = Frm_Input_CMM366_4G
                fr.Text = e.Node.Text
            Case "输出口"
                fr = Frm_Output_CMM366_4G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM366_4G
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text

        End Select

        ' fr.Text was just set from the node caption, so the main label shows the caption in the
        ' current language.
        FrmMain.Label1.Text = "      " & fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink

        ' The form is shown inside FrmMain as a maximised child without a control box, so the tree
        ' stays the only way to switch pages.
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub

   
End Class
