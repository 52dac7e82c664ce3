<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>Disposes the components too, so that TmrWork stops polling with the window gone.</summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Places every control of the main window: menus, tool strip, tree and page area, status
    ''' strip. Captions are set by ChangeLanguage when the form loads.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.PortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM501ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PermissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.控制器升级ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.简体中文CHSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.英文EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366B4GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SG368ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366ETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3663GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366WiFiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3652GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366AETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366A3GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366AWiFiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366A4GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM365A2GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GWPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366B4GSCGCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM365_4GTSM1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GSCGCRFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3764GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366B4GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SG368ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366ETToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3663GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366WiFiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3652GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366AETToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366A3GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366AWiFiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366A4GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM365A2GToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GWPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM366B4GSCGCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM365_4GTSM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3664GSCGCRFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CMM3764GToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ReadToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.WriteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.RefreshToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MapToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TSBDownLoad = New System.Windows.Forms.ToolStripButton
        Me.PortToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ModAddrToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ConfigToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.PortToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ModAddrToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ConfigToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.StateToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.PicConnToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TslGSM = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TLSLink = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TLSRS485 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TLSRS232 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Warn1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Warn2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StateToolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.TmrWork = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip: File, Connection, Option, Language, Help
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ConnectMenu, Me.OptionToolStripMenuItem, Me.LanguageMenu, Me.HelpMenu})
        Me.MenuStrip.MdiWindowListItem = Nothing
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.ToolStripSeparator3, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintSetupToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMM366B4GToolStripMenuItem, Me.SG368ToolStripMenuItem, Me.CMM366ETToolStripMenuItem, Me.CMM3663GToolStripMenuItem, Me.CMM366WiFiToolStripMenuItem, Me.CMM3652GToolStripMenuItem, Me.CMM3664GToolStripMenuItem, Me.CMM366AETToolStripMenuItem, Me.CMM366A3GToolStripMenuItem, Me.CMM366AWiFiToolStripMenuItem, Me.CMM366A4GToolStripMenuItem, Me.CMM365A2GToolStripMenuItem1, Me.CMM3664GWPToolStripMenuItem, Me.ToolStripSeparator13, Me.CMM366B4GSCGCToolStripMenuItem, Me.CMM365_4GTSM1, Me.CMM3664GSCGCRFToolStripMenuItem, Me.CMM3764GToolStripMenuItem})
        Me.NewToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMM366B4GToolStripMenuItem1, Me.SG368ToolStripMenuItem1, Me.CMM366ETToolStripMenuItem1, Me.CMM3663GToolStripMenuItem1, Me.CMM366WiFiToolStripMenuItem1, Me.CMM3652GToolStripMenuItem1, Me.CMM3664GToolStripMenuItem1, Me.CMM366AETToolStripMenuItem1, Me.CMM366A3GToolStripMenuItem1, Me.CMM366AWiFiToolStripMenuItem1, Me.CMM366A4GToolStripMenuItem1, Me.CMM365A2GToolStripMenuItem2, Me.CMM3664GWPToolStripMenuItem1, Me.ToolStripSeparator14, Me.CMM366B4GSCGCToolStripMenuItem1, Me.CMM365_4GTSM2, Me.CMM3664GSCGCRFToolStripMenuItem1, Me.CMM3764GToolStripMenuItem1})
        Me.CMM366B4GToolStripMenuItem.Text = "CMM366B-4G"
        Me.CMM366B4GToolStripMenuItem1.Text = "CMM366B-4G"
        Me.SG368ToolStripMenuItem.Text = "CMM368"
        Me.SG368ToolStripMenuItem1.Text = "CMM368"
        Me.CMM366ETToolStripMenuItem.Text = "CMM366-ET"
        Me.CMM366ETToolStripMenuItem1.Text = "CMM366-ET"
        Me.CMM3663GToolStripMenuItem.Text = "CMM366-3G"
        Me.CMM3663GToolStripMenuItem1.Text = "CMM366-3G"
        Me.CMM366WiFiToolStripMenuItem.Text = "CMM366-WIFI"
        Me.CMM366WiFiToolStripMenuItem1.Text = "CMM366-WIFI"
        Me.CMM3652GToolStripMenuItem.Text = "CMM365-2G"
        Me.CMM3652GToolStripMenuItem1.Text = "CMM365-2G"
        Me.CMM3664GToolStripMenuItem.Text = "CMM366-4G"
        Me.CMM3664GToolStripMenuItem1.Text = "CMM366-4G"
        Me.CMM366AETToolStripMenuItem.Text = "CMM366A-ET"
        Me.CMM366AETToolStripMenuItem1.Text = "CMM366A-ET"
        Me.CMM366A3GToolStripMenuItem.Text = "CMM366A-3G"
        Me.CMM366A3GToolStripMenuItem1.Text = "CMM366A-3G"
        Me.CMM366AWiFiToolStripMenuItem.Text = "CMM366A-WIFI"
        Me.CMM366AWiFiToolStripMenuItem1.Text = "CMM366A-WIFI"
        Me.CMM366A4GToolStripMenuItem.Text = "CMM366A-4G"
        Me.CMM366A4GToolStripMenuItem1.Text = "CMM366A-4G"
        Me.CMM365A2GToolStripMenuItem1.Text = "CMM365A-2G"
        Me.CMM365A2GToolStripMenuItem2.Text = "CMM365A-2G"
        Me.CMM3664GWPToolStripMenuItem.Text = "CMM366-4G-WP"
        Me.CMM3664GWPToolStripMenuItem1.Text = "CMM366-4G-WP"
        Me.CMM366B4GSCGCToolStripMenuItem.Text = "CMM366-4G-DORMENIA"
        Me.CMM366B4GSCGCToolStripMenuItem1.Text = "CMM366-4G-DORMENIA"
        Me.CMM365_4GTSM1.Text = "CMM365-4G"
        Me.CMM365_4GTSM2.Text = "CMM365-4G"
        Me.CMM3664GSCGCRFToolStripMenuItem.Text = "CMM366-4G-DORMENIA-RF"
        Me.CMM3664GSCGCRFToolStripMenuItem1.Text = "CMM366-4G-DORMENIA-RF"
        Me.CMM3764GToolStripMenuItem.Text = "CMM376-4G"
        Me.CMM3764GToolStripMenuItem1.Text = "CMM376-4G"
        Me.PrintPreviewToolStripMenuItem.Visible = False
        Me.PrintSetupToolStripMenuItem.Visible = False
        Me.ConnectMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortToolStripMenuItem, Me.ToolStripSeparator6, Me.ReadToolStripMenuItem, Me.WriteToolStripMenuItem})
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModToolStripMenuItem, Me.PermissionToolStripMenuItem, Me.ToolStripSeparator11, Me.控制器升级ToolStripMenuItem})
        Me.ModToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM501ToolStripMenuItem})
        Me.HGM501ToolStripMenuItem.Text = "HGM501"
        Me.HGM501ToolStripMenuItem.Visible = False
        Me.LanguageMenu.Text = "Language"
        Me.简体中文CHSToolStripMenuItem.Text = "简体中文"
        Me.英文EnglishToolStripMenuItem.Text = "English"
        Me.LanguageMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文CHSToolStripMenuItem, Me.英文EnglishToolStripMenuItem})
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.IndexToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        '
        'ToolStrip: New, Open, Save, Read, Write, port, module address, Refresh, config file, Map, Upgrade
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ReadToolStripButton, Me.WriteToolStripButton, Me.ToolStripSeparator2, Me.PortToolStripLabel, Me.PortToolStripComboBox, Me.ModAddrToolStripLabel, Me.ModAddrToolStripComboBox, Me.RefreshToolStripButton, Me.ToolStripSeparator7, Me.ConfigToolStripLabel, Me.ConfigToolStripTextBox, Me.ToolStripSeparator9, Me.MapToolStripButton, Me.ToolStripSeparator10, Me.TSBDownLoad, Me.ToolStripSeparator12})
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NewToolStripButton.Text = "New"
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenToolStripButton.Text = "Open"
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SaveToolStripButton.Text = "Save"
        Me.ReadToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ReadToolStripButton.Text = "Read"
        Me.WriteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WriteToolStripButton.Text = "Write"
        Me.MapToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MapToolStripButton.Text = "Map"
        Me.TSBDownLoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSBDownLoad.Text = "Upgrade"
        Me.PortToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PortToolStripComboBox.Size = New System.Drawing.Size(90, 25)
        Me.ModAddrToolStripComboBox.Size = New System.Drawing.Size(60, 25)
        Me.ConfigToolStripTextBox.ReadOnly = True
        Me.ConfigToolStripTextBox.Size = New System.Drawing.Size(250, 25)
        Me.ConfigToolStripTextBox.Visible = False
        Me.ConfigToolStripLabel.Visible = False
        '
        'StatusStrip: connection state and its icon, GSM/WiFi, Link, RS485, RS232, progress, warnings
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StateToolStripStatusLabel, Me.PicConnToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.TslGSM, Me.ToolStripStatusLabel2, Me.TLSLink, Me.ToolStripStatusLabel3, Me.TLSRS485, Me.ToolStripStatusLabel4, Me.TLSRS232, Me.StateToolStripProgressBar, Me.Warn1, Me.Warn2})
        Me.TLSRS485.Text = "RS485"
        Me.TLSRS232.Text = "RS232"
        Me.Warn1.ForeColor = System.Drawing.Color.Red
        Me.Warn2.ForeColor = System.Drawing.Color.Red
        Me.StateToolStripProgressBar.Visible = False
        '
        'Panel3 holds the tree, BtnCancel under it; Splitter1 beside it; Label1 titles the page area
        '
        Me.Panel3.Controls.Add(Me.TreeView1)
        Me.Panel3.Controls.Add(Me.BtnCancel)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Width = 200
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.HideSelection = False
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnCancel.Visible = False
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Height = 24
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        '
        'FrmMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FrmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StateToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ConnectMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LanguageMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WriteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ModAddrToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PortToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents PortToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents RefreshToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConfigToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ConfigToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents OptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PermissionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StateToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Warn1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ModAddrToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TmrWork As System.Windows.Forms.Timer
    Friend WithEvents HGM501ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简体中文CHSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 英文EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Warn2 As System.Windows.Forms.ToolStripStatusLabel

End Class
