' Switches the main window between the supported controller models and between Chinese and English
' labels, and passes work from other threads onto the form's thread. Each model menu pair asks for
' confirmation first. It then clears the config-file display, closes the open page held in fr, and
' replaces the shared ContrConfig with a new model object. That object is initialised, builds
' TreeView1, and names the window title. The upgrade command reuses fr to host an update form as a
' maximized MDI page. A hidden Ctrl+J, Ctrl+Z sequence adds or removes the adjustnode calibration
' entry in the same tree.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO

Imports CMMS.define
Imports System.Reflection
Imports System.Threading.Thread

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relabels every menu, toolbar item and status label for the language held in
    ''' Define.LanguageSoft. It only assigns text, so it can run again after the language changes,
    ''' and the last call wins.
    ''' </summary>
    Private Sub ChangeLanguage()
        ' Only the simplified Chinese value takes this branch; any other language value gets the
        ' English labels. An ampersand marks the following letter as the Alt-key mnemonic, and the
        ' Chinese labels put it in parentheses after the text.
        If Define.LanguageSoft = Define.Language.简体中文 Then
            FileMenu.Text = "文件(&F)"
            NewToolStripMenuItem.Text = "新建配置(&N)"
            OpenToolStripMenuItem.Text = "打开配置(&O)"
            SaveToolStripMenuItem.Text = "保存配置(&S)"
            SaveAsToolStripMenuItem.Text = "配置另存为(&A)"
            PrintToolStripMenuItem.Text = "打印配置(&P)"
            ExitToolStripMenuItem.Text = "退出(&X)"

            ' ConnectMenu
            ConnectMenu.Text = "连接(&E)"
            PortToolStripMenuItem.Text = "端口(&U)"
            ReadToolStripMenuItem.Text = "读取配置(&R)"
            WriteToolStripMenuItem.Text = "写入配置(&W)"
            OptionToolStripMenuItem.Text = "选项(&O)"
            ModToolStripMenuItem.Text = "模块(&M)"
            PermissionToolStripMenuItem.Text = "操作权限"
            控制器升级ToolStripMenuItem.Text = "升级控制器"
            ' The download toolbar button raises the same handler as the upgrade menu item, so its
            ' tooltip uses the same wording.
            TSBDownLoad.ToolTipText = "升级控制器"
            HelpMenu.Text = "帮助(&H)"
            IndexToolStripMenuItem.Text = "目录"
            AboutToolStripMenuItem.Text = "关于(&A) ..."
            NewToolStripButton.ToolTipText = "新建配置"
            OpenToolStripButton.ToolTipText = "打开配置"
            SaveToolStripButton.ToolTipText = "保存配置"
            ReadToolStripButton.ToolTipText = "读取配置"
            WriteToolStripButton.ToolTipText = "写入配置"
            ' The refresh button shows its label both as text and as tooltip, so both are set in
            ' each language.
            RefreshToolStripButton.Text = "刷新端口"
            RefreshToolStripButton.ToolTipText = "刷新端口"
            ModAddrToolStripLabel.Text = "模块地址:"
            PortToolStripLabel.Text = "端口:"

            ConfigToolStripLabel.Text = "配置文件"
            StateToolStripStatusLabel.Text = "通讯状态"
            BtnCancel.Text = "取消"
            MapToolStripButton.ToolTipText = "获取经纬度"
        Else
            FileMenu.Text = "&File"
            NewToolStripMenuItem.Text = "&New"
            OpenToolStripMenuItem.Text = "&Open"
            SaveToolStripMenuItem.Text = "&Save"
            SaveAsToolStripMenuItem.Text = "Save As(&A)"
            PrintToolStripMenuItem.Text = "&Print"
            ExitToolStripMenuItem.Text = "&Exit"
            ' ConnectMenu
            ConnectMenu.Text = "&Connection"
            PortToolStripMenuItem.Text = "&COM"
            ReadToolStripMenuItem.Text = "&Read Config"
            WriteToolStripMenuItem.Text = "&Write Config"
            OptionToolStripMenuItem.Text = "&Option"
            ModToolStripMenuItem.Text = "&Module"
            PermissionToolStripMenuItem.Text = "&Operate Password"
            控制器升级ToolStripMenuItem.Text = "&Upgrade Controller"
            TSBDownLoad.ToolTipText = "Upgrade Controller"

            HelpMenu.Text = "&Help"
            IndexToolStripMenuItem.Text = "&Content"
            AboutToolStripMenuItem.Text = "&About ..."
            NewToolStripButton.ToolTipText = "New"
            OpenToolStripButton.ToolTipText = "Open"
            SaveToolStripButton.ToolTipText = "Save"
            ReadToolStripButton.ToolTipText = "Read Config"
            WriteToolStripButton.ToolTipText = "Write Config"
            RefreshToolStripButton.Text = "Refurbish COM"
            RefreshToolStripButton.ToolTipText = "Refurbish COM"
            ModAddrToolStripLabel.Text = "Module Addr:"
            PortToolStripLabel.Text = "COM:"

            ConfigToolStripLabel.Text = "Config File:"
            StateToolStripStatusLabel.Text = "COM State "
            BtnCancel.Text = "Cancel"
            MapToolStripButton.ToolTipText = "Obtain longitude and latitude"
        End If
    End Sub

    ''' <summary>
    ''' Holds the control-key sequence typed so far, as the letters J and Z. FrmMain_KeyPress
    ''' appends to it, compares it and clears it, and nothing else in this class reads it.
    ''' </summary>
    Dim keyname As String = ""

    ''' <summary>
    ''' Watches for Ctrl+J followed by Ctrl+Z and, on a match, toggles the calibration node at the
    ''' end of the tree's root list. Any other key empties the buffer, so the two presses must come
    ''' one after the other.
    ''' </summary>
    Private Sub FrmMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' ContrNames(14) is the same name that CMM365_4GTSM1_Click passes to the CMM365_4G
        ' constructor. When the current config carries that name, the shortcut does nothing and
        ' keyname is left as it was.
        If Define.ContrConfig.Name = Define.ContrNames(14) Then Exit Sub
        ' In KeyPress, a letter typed with Ctrl arrives as its control character: Ctrl+J as
        ' character 10 and Ctrl+Z as character 26.
        If e.KeyChar = Chr(10) Then
            keyname = keyname & "J"
        ElseIf e.KeyChar = Chr(26) Then
            keyname = keyname & "Z"
        Else
            ' Any plain key resets the buffer, which is the only way a buffer like "JJ" or "ZJ" is
            ' ever emptied besides a match.
            keyname = ""
        End If
        ' Only the exact two-step buffer matches. Ctrl+J, Ctrl+J, Ctrl+Z leaves "JJZ", which never
        ' equals "JZ" and keeps growing with further J/Z presses until any other key clears it.
        If keyname = "JZ" Then
            ' Contains looks only at the root collection, which is where this handler adds the
            ' node, so the check and the Add below stay consistent.
            If TreeView1.Nodes.Contains(adjustnode) Then
                adjustnode.Remove()
            Else
                If Define.LanguageSoft = Define.Language.简体中文 Then
                    ' The caption is set on each insertion, so a node shown after a language
                    ' switch uses the current language.
                    adjustnode.Text = "数据校准"
                Else
                    adjustnode.Text = "Module Adjust"
                End If
                ' Add appends after the nodes LoadTree built, and selecting the node makes its
                ' page the active one straight away.
                TreeView1.Nodes.Add(adjustnode)
                TreeView1.SelectedNode = adjustnode
            End If
            ' Clearing after a toggle means a second Ctrl+J, Ctrl+Z is needed to undo it, rather
            ' than one extra Ctrl+Z.
            keyname = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows a message through Main_Work.UI_MsgboxShow on the form's own thread. A worker thread
    ''' goes through Invoke, and the UI thread calls the method directly.
    ''' </summary>
    Private Sub _MsgboxShow(ByVal str As String)
        If Me.InvokeRequired Then
            ' Invoke blocks the calling thread until the delegate has run on the UI thread, so a
            ' worker resumes only after the message box has been handled.
            Dim de As New Main_Work.De_MsgboxShow(AddressOf Main_Work.UI_MsgboxShow)
            Me.Invoke(de, str)
        Else
            Main_Work.UI_MsgboxShow(str)
        End If
    End Sub

    ''' <summary>
    ''' Same marshalling pattern as _MsgboxShow, for Main_Work.UI_Set_fr_From, which takes no
    ''' argument.
    ''' </summary>
    Private Sub _Set_fr_Form()
        If Me.InvokeRequired Then
            Dim de As New Main_Work.De_Set_fr_From(AddressOf Main_Work.UI_Set_fr_From)
            Me.Invoke(de)
        Else
            Main_Work.UI_Set_fr_From()
        End If
    End Sub

    ''' <summary>
    ''' Same marshalling pattern, passing the progress value through unchanged to
    ''' Main_Work.UI_ProgressBarShow. Because Invoke waits, the worker cannot move ahead of the
    ''' displayed progress.
    ''' </summary>
    Private Sub _ProgressBarShow(ByVal value As Integer)
        If Me.InvokeRequired Then
            Dim de As New Main_Work.De_ProgressBarShow(AddressOf Main_Work.UI_ProgressBarShow)
            Me.Invoke(de, value)
        Else
            Main_Work.UI_ProgressBarShow(value)
        End If
    End Sub

    ''' <summary>
    ''' Each model handler answers two menu items, for example the one under File and the one under
    ''' Connection, so both entries build the same model. The handlers that follow repeat these
    ''' steps and differ only in the object assigned to ContrConfig.
    ''' </summary>
    Private Sub SG368ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SG368ToolStripMenuItem.Click, SG368ToolStripMenuItem1.Click
        ' Critical (16) plus Question (32) adds to 48, the value of MsgBoxStyle.Exclamation, and
        ' OkCancel adds 1. Only OK continues; Cancel or closing the box leaves the current config,
        ' tree and page untouched.
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ' A new config has no file behind it yet, so the file-name box and its label are
            ' emptied and hidden until a file is opened or saved.
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            ' Hides the warnings left by the previously connected module so they do not appear to
            ' belong to the new model.
            SetCOMVisible(False)

            ' The open page belongs to the old model, so it is closed before ContrConfig is
            ' replaced; otherwise it would keep showing and editing the discarded object.
            If fr IsNot Nothing Then fr.Close()
            ' ContrConfig is the shared current model. Every later read, write, save and tree
            ' selection works on whatever object is assigned here.
            ContrConfig = New CMM368_contr
            ContrConfig.InitConfigs()

            ' InitConfigs must run first so the tree is built from the model's initialised
            ' settings and not an empty object.
            ContrConfig.LoadTree(TreeView1)

            ' Nodes(0) throws ArgumentOutOfRangeException if LoadTree added no root node, so each
            ' model's LoadTree must produce at least one. Selecting it opens the first page at
            ' once.
            TreeView1.SelectedNode = TreeView1.Nodes(0)
            ' The title joins the product name, a hyphen, the model's Name, " V" and the running
            ' version, so it names whichever model is loaded.
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SG368ToolStripMenuItem_Click, with CMM366_3G built through its parameterless
    ''' constructor.
    ''' </summary>
    Private Sub CMM3663GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3663GToolStripMenuItem.Click, CMM3663GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ContrConfig = New CMM366_3G
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366ETToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366ETToolStripMenuItem.Click, CMM366ETToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ContrConfig = New CMM366_ET
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    ''' <summary>
    ''' Frm_Map names one form object, so repeated clicks show that same window again instead of
    ''' opening new ones. A minimized window is restored first, then raised above the others.
    ''' </summary>
    Private Sub MapToolStripButton_Click(sender As Object, e As EventArgs) Handles MapToolStripButton.Click
        Frm_Map.Show()
        If Frm_Map.WindowState = FormWindowState.Minimized Then Frm_Map.WindowState = FormWindowState.Normal
        Frm_Map.BringToFront()
    End Sub

    Private Sub CMM366WiFiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366WiFiToolStripMenuItem.Click, CMM366WiFiToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ContrConfig = New CMM366_WiFi
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM3652GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3652GToolStripMenuItem.Click, CMM3652GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ContrConfig = New CMM365_2G
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM3664GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3664GToolStripMenuItem.Click, CMM3664GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ContrConfig = New CMM366_4G
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366A3GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366A3GToolStripMenuItem.Click, CMM366A3GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ' The same CMM366_3G class as the plain 3G handler, given ContrNames(8) so that this
            ' menu entry produces a config carrying a different name.
            ContrConfig = New CMM366_3G(ContrNames(8))
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366A4GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366A4GToolStripMenuItem.Click, CMM366A4GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ' CMM366_4G with ContrNames(10); the plain 4G handler uses the default constructor,
            ' and GWPToolStripMenuItem_Click uses ContrNames(12).
            ContrConfig = New CMM366_4G(ContrNames(10))
            ContrConfig.InitConfigs()

            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366AETToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366AETToolStripMenuItem.Click, CMM366AETToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()
            ' CMM366_ET with ContrNames(7), in contrast to the parameterless CMM366_ET in
            ' CMM366ETToolStripMenuItem_Click.
            ContrConfig = New CMM366_ET(ContrNames(7))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub
    Private Sub CMM366AWiFiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366AWiFiToolStripMenuItem.Click, CMM366AWiFiToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' CMM366_WiFi with ContrNames(9), next to the parameterless CMM366_WiFi in
            ' CMM366WiFiToolStripMenuItem_Click.
            ContrConfig = New CMM366_WiFi(ContrNames(9))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If

    End Sub

    ''' <summary>
    ''' Opens the controller update form as the maximized page inside the main window, raised from
    ''' the menu item or the download toolbar button. Unlike the model handlers it asks no
    ''' confirmation and leaves ContrConfig and the tree as they are.
    ''' </summary>
    Private Sub 控制器升级ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 控制器升级ToolStripMenuItem.Click, TSBDownLoad.Click
        If fr IsNot Nothing Then fr.Close()

        ' fr now refers to the update form, so the next model switch or upgrade click closes it
        ' through the same If fr IsNot Nothing check.
        fr = Frm_UpdateControllor

        If Define.LanguageSoft = Define.Language.简体中文 Then
            fr.Text = "升级控制器"
        Else
            fr.Text = "Update Controller"
        End If
        ' Label1 shows the page title with leading spaces as indentation, matching the localized
        ' caption just chosen.
        Label1.Text = "      " + fr.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' Setting MdiParent adds the form to the MDI client's controls. Where
        ' MdiClient_ControlAdded is attached to that client, it clears the AutoSize set just above
        ' at this moment.
        fr.MdiParent = Me
        ' With no control box the page has no minimize, restore or close buttons, so it stays
        ' maximized until code closes it.
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.BackColor = Color.White
        fr.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CMM365A2GToolStripMenuItem1.Click, CMM365A2GToolStripMenuItem2.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' CMM365_2G with ContrNames(11), next to the parameterless CMM365_2G in
            ' CMM3652GToolStripMenuItem_Click.
            ContrConfig = New CMM365_2G(ContrNames(11))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366B4GToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CMM366B4GToolStripMenuItem1.Click, CMM366B4GToolStripMenuItem.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' CMM366B_4G is the only model here built with ContrNames(0).
            ContrConfig = New CMM366B_4G(ContrNames(0))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If

    End Sub

    Private Sub GWPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3664GWPToolStripMenuItem.Click, CMM3664GWPToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' A third CMM366_4G variant, distinguished from the others only by the name
            ' ContrNames(12).
            ContrConfig = New CMM366_4G(ContrNames(12))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM366B4GSCGCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM366B4GSCGCToolStripMenuItem.Click, CMM366B4GSCGCToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' ContrNames(13) is passed to the DORMENIA class.
            ContrConfig = New CMM366B_4G_DORMENIA(ContrNames(13))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM365_4GTSM1_Click(sender As Object, e As EventArgs) Handles CMM365_4GTSM1.Click, CMM365_4GTSM2.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' With this name in ContrConfig, FrmMain_KeyPress compares against ContrNames(14) and
            ' ignores the calibration shortcut.
            ContrConfig = New CMM365_4G(ContrNames(14))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM3664GSCGCRFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3664GSCGCRFToolStripMenuItem.Click, CMM3664GSCGCRFToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' CMM366B_4G_DORMENIA_RF receives ContrNames(15), the index after the one given to
            ' CMM366B_4G_DORMENIA.
            ContrConfig = New CMM366B_4G_DORMENIA_RF(ContrNames(15))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    Private Sub CMM3764GToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMM3764GToolStripMenuItem.Click, CMM3764GToolStripMenuItem1.Click
        If MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) = MsgBoxResult.Ok Then
            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            SetCOMVisible(False)

            If fr IsNot Nothing Then fr.Close()

            ' CMM376_4G receives ContrNames(16), the highest index used by these handlers.
            ContrConfig = New CMM376_4G(ContrNames(16))

            ContrConfig.InitConfigs()
            ContrConfig.LoadTree(TreeView1)

            TreeView1.SelectedNode = TreeView1.Nodes(0)
            Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the status strip's warnings, which belong to the module last connected.
    ''' </summary>
    Private Sub SetCOMVisible(_Visible As Boolean)
        ' Both warning labels always take the same visibility. The model handlers pass False so a
        ' newly created config starts with none shown.
        Warn1.Visible = _Visible
        Warn2.Visible = _Visible
    End Sub

    ''' <summary>
    ''' Under Mono a maximized MDI child that also sizes itself to its content never finishes its
    ''' layout, and the whole window stays unpainted. A maximized page takes the page area's size
    ''' anyway, so each page drops AutoSize as it joins the page area.
    ''' </summary>
    Private Sub MdiClient_ControlAdded(sender As Object, e As ControlEventArgs)
        ' The event fires for every control added to the page area, so any control placed there,
        ' not only forms, has AutoSize turned off.
        e.Control.AutoSize = False
    End Sub

End Class
