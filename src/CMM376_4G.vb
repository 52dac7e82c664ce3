' Defines a device controller that registers its configuration blocks, builds a two-level
' navigation tree in Chinese or English, and opens the matching form when a tree node is selected.
' In the tree, node keys are always the Chinese strings and only the display text changes with the
' language. This lets TreeViewEvents match on the node key in either language. The selected form
' is then shown as a maximized child of FrmMain.
Imports CMMS.Initvalue_CMM376_4G
Public Class CMM376_4G
    Inherits Controller

    Public Sub New()
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    ''' <summary>
    ''' Name is assigned before ModuleName so that ModuleName, the configs and the menu selection
    ''' all use the passed-in name.
    ''' </summary>
    Public Sub New(ByVal strName As String)
        Name = strName
        ModuleName = Name
        CreateConfigs()
        SetMenuSelect(Name)
    End Sub

    ''' <summary>
    ''' Clearing first means a repeated call rebuilds the list instead of appending duplicate
    ''' entries.
    ''' </summary>
    Public Overrides Sub CreateConfigs()
        BigConfigList.Clear()
        BigConfigList.Add(New BigConfig(InitValue_GateWay_CMM366B, 1100UI, 68, "GateWay"))
        BigConfigList.Add(New BigConfig(InitValue_GPS, 1200UI, 15, "GPS"))
        BigConfigList.Add(New BigConfig(InitValue_GSM, 1300UI, 53, "GSM"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleName, 1700UI, 220, "MoudleName"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleConfig, 3000UI, 10, "MoudleConfig"))
        BigConfigList.Add(New BigConfig(InitValue_MoudleUserDefine, 3100UI, 100, "MoudleUserDefine"))
        BigConfigList.Add(New BigConfig(InitValue_Cloud, 5000UI, 41, "Cloud"))
    End Sub

    ''' <summary>
    ''' The base tree is loaded first, then cleared and replaced. The first Add argument is the key,
    ''' which is identical in both branches.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        MyBase.LoadTree(TV)
        If LanguageSoft = Language.简体中文 Then
            TV.Nodes.Clear()
            TV.BeginUpdate()
            TV.Nodes.Add("模块配置", "模块配置")
            ' Index 0 is the configuration root just added, because Clear emptied the collection.
            With TV.Nodes(0).Nodes
                .Add("网关设置", "网关设置")
                .Add("GPS", "GPS")
                .Add("GSM", "GSM")
                .Add("云服务器设置", "云服务器设置")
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
            End With
            TV.Nodes.Add("模块监控", "Module Monitoring")
            TV.EndUpdate()
        End If


        TV.ExpandAll()
    End Sub

    ''' <summary>
    ''' The previously opened form is closed before another is chosen. The configuration root node
    ''' opens the gateway form.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        If fr IsNot Nothing Then
            fr.Close()
        End If
        Dim str As String = e.Node.Name
        Select Case str
            Case "网关设置", "模块配置"
                fr = Frm_GateWay_CMM376_4G
                fr.Text = e.Node.Text
            Case "GPS"
                fr = Frm_GPS_CMM376_4G
                fr.Text = e.Node.Text
            Case "GSM"
                fr = Frm_GSM_CMM376_4G
                fr.Text = e.Node.Text
            Case "云服务器设置"
                fr = Frm_Cloud_CMM376_4G
                fr.Text = e.Node.Text
            Case "模块监控"
                fr = Frm_Monitor_CMM376_4G
                fr.Text = e.Node.Text
            Case "数据校准"
                fr = Frm_Calibrate_DateTime
                fr.Text = e.Node.Text
        End Select
        ' The header label shows the chosen form's title, padded with leading spaces.
        FrmMain.Label1.Text = "      " + fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = FrmMain
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = System.Drawing.Color.White
        fr.Show()
    End Sub
End Class
