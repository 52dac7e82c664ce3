' This is the main MDI window of a device-configuration tool, wiring menu and toolbar commands to
' loading a configuration file, resetting the form, choosing a port and device address, and
' confirming exit. Opening a file runs LoadConfigs. It then steps the shared ReadWriteFlag through
' 更换型号 while the first tree node is selected, 读配置 while Main_Work.UI_Set_fr_From refreshes the
' form, and 无动作 afterward. A port choice in the combo box, or in the Port menu, which forwards to
' it, sets ComPort and USB_Com and reopens the connection through OpenCom.
Imports System.Runtime.InteropServices

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents CMM366B4GSCGCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM365_4GTSM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM365_4GTSM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GSCGCRFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3664GSCGCRFToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3764GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMM3764GToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Created with the form; FrmMain_Load gives it its Name before ChangeLanguage runs.
    ''' </summary>
    Dim AdjustNode As New TreeNode

    ''' <summary>
    ''' Only an OK answer clears the shown config path, refreshes the form and resets the tree;
    ''' Cancel changes nothing.
    ''' </summary>
    Private Sub NewContr()
        If MsgBox(Common.Info(Info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, Common.Info(Info_Text.警告)) = MsgBoxResult.Ok Then

            ConfigToolStripTextBox.Text = ""
            ConfigToolStripTextBox.Visible = False
            ConfigToolStripLabel.Visible = False
            Main_Work.UI_Set_fr_From()
            ' Collapsing and re-expanding node 0 leaves the first root open and the next two
            ' closed, which needs at least three root nodes or Nodes(2) throws.
            TreeView1.Nodes(0).Collapse()
            TreeView1.Nodes(0).Expand()
            TreeView1.Nodes(1).Collapse()
            TreeView1.Nodes(2).Collapse()
            TreeView1.SelectedNode = TreeView1.Nodes(0)
        End If
    End Sub

    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click, OpenToolStripMenuItem.Click
        Dim FName As String
        Dim OpenFileDialog1 As New OpenFileDialog
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Config Files (*.hgm)|*.hgm"
            If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                FName = OpenFileDialog1.FileName
                ' The path is shown only after LoadConfigs reports success; a failed load hides
                ' the path fields and clears the text.
                If LoadConfigs(FName) = True Then
                    ConfigToolStripTextBox.Text = FName
                    ConfigToolStripLabel.Visible = True
                    ConfigToolStripTextBox.Visible = True
                    ReadWriteFlag = _ReadWriteFlag.更换型号
                    Me.TreeView1.Nodes(0).Expand()
                    Me.TreeView1.SelectedNode = TreeView1.Nodes(0)
                    ReadWriteFlag = _ReadWriteFlag.读配置
                    Main_Work.UI_Set_fr_From()
                    ReadWriteFlag = _ReadWriteFlag.无动作
                Else
                    ConfigToolStripLabel.Visible = False
                    ConfigToolStripTextBox.Visible = False
                    ConfigToolStripTextBox.Text = ""
                End If
            End If
        Catch ex As Exception
            ' Any exception thrown while loading or refreshing the form ends here with the generic
            ' open-file message.
            MsgBox(Common.Info(Info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Common.Info(Info_Text.提示))
        End Try
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        For Each ChildForm As Form In MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub FrmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' SaveConfig runs before the prompt, so settings are saved even when the user then cancels
        ' closing.
        SaveConfig()
        Dim Result As MsgBoxResult = MsgBox(Common.Info(Info_Text.退出) & "?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Common.Info(Info_Text.提示))
        If Result = MsgBoxResult.Ok Then
            e.Cancel = False
        ElseIf Result = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If

    End Sub
    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            IndexToolStripMenuItem_Click(sender, e)
        End If
    End Sub


    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' First() throws unless the form hosts an MdiClient, so the form must be an MDI container.
        AddHandler Controls.OfType(Of MdiClient).First().ControlAdded, AddressOf MdiClient_ControlAdded
        SysInit()
        Dim Index As Integer = 0
        ' Addresses 1 to 254 match the range enforced in ModAddrToolStripComboBox_TextChanged.
        For Index = 1 To 254
            ModAddrToolStripComboBox.BeginUpdate()
            ModAddrToolStripComboBox.Items.Add(Index)
            ModAddrToolStripComboBox.EndUpdate()
        Next Index
        ModAddrToolStripComboBox.Text = ModAddr
        ' Fills the port list and opens the connection before the title and timer are set up.
        ComCheck()

        Me.Text = My.Application.Info.ProductName & "-" & ContrConfig.Name & " V" & Application.ProductVersion

        ' TmrWork ticks every 100 ms from here on.
        TmrWork.Interval = 100
        TmrWork.Enabled = True

        AddHandler Main_Work.Ev_ProgressBarShow, AddressOf _ProgressBarShow
        AddHandler Main_Work.Ev_MsgboxShow, AddressOf _MsgboxShow
        AddHandler Main_Work.Ev_Set_fr_From, AddressOf _Set_fr_Form
        ' Main_Work receives BtnCancel directly instead of raising an event for it.
        Main_Work._Button = BtnCancel

        AdjustNode.Name = "数据校准"
        ChangeLanguage()

        TreeView1.Nodes.Item(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
        ReadPrintConfig()

    End Sub


    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ContrConfig.TreeViewEvents(e)
    End Sub


    Private Sub ModAddrToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.SelectedIndexChanged
        ' Val yields 0 for non-numeric text, so this handler does not check the range.
        ModAddr = Val(Me.ModAddrToolStripComboBox.Text)
    End Sub

    Private Sub ModAddrToolStripComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModAddrToolStripComboBox.TextChanged
        ' Out-of-range or non-numeric text falls back to 1. For example, typing 300 gives Val 300
        ' > 254, so ModAddr becomes 1 and the box is rewritten to Str(1), " 1". That re-fires this
        ' handler, and Val(" 1") = 1 now matches ModAddr, so it stops.
        ModAddr = IIf(Val(Me.ModAddrToolStripComboBox.Text) > 254 Or Val(Me.ModAddrToolStripComboBox.Text) < 1, 1, Val(Me.ModAddrToolStripComboBox.Text))
        If Val(Me.ModAddrToolStripComboBox.Text) <> ModAddr Then
            Me.ModAddrToolStripComboBox.Text = Str(ModAddr)
        End If
    End Sub

    Public Sub ComCheck()
        On Error Resume Next

        ' Both lists are rebuilt from scratch with USB always first, followed by the serial port
        ' names currently present.
        PortToolStripMenuItem.DropDownItems.Clear()
        PortToolStripComboBox.Items.Clear()
        PortToolStripComboBox.Items.Add("USB")
        PortToolStripComboBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames)
        ' Connection ▸ Port offers the same ports; SelectedIndexChanged ticks the chosen one.
        For Each Port As String In PortToolStripComboBox.Items : PortToolStripMenuItem.DropDownItems.Add(Port) : Next
        ' An empty ComPort, or a saved port that is no longer listed, falls back to index 0, which
        ' is USB.
        If ComPort = "" Then
            PortToolStripComboBox.SelectedIndex = 0
        Else
            PortToolStripComboBox.SelectedItem = ComPort
            If PortToolStripComboBox.SelectedItem = Nothing Then
                PortToolStripComboBox.SelectedIndex = 0
            End If
        End If
        OpenCom()
    End Sub

    Private Sub RefreshToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripButton.Click
        ' Com_Err is cleared before the rescan so a previous communication error does not carry
        ' over.
        Com_Err = False
        ComCheck()
    End Sub

    Private Sub PortToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortToolStripComboBox.SelectedIndexChanged
        ComPort = PortToolStripComboBox.Text
        For Each Item As ToolStripMenuItem In PortToolStripMenuItem.DropDownItems : Item.Checked = (Item.Text = ComPort) : Next
        ' The address selector is shown only for serial ports; USB hides it.
        If ComPort = "USB" Then
            USB_Com = True
            ModAddrToolStripLabel.Visible = False
            ModAddrToolStripComboBox.Visible = False
        Else
            USB_Com = False
            ModAddrToolStripLabel.Visible = True
            ModAddrToolStripComboBox.Visible = True
        End If
        OpenCom()
    End Sub

    ''' <summary>
    ''' Menu clicks are handed to the combo box, whose SelectedIndexChanged sets ComPort and calls
    ''' OpenCom.
    ''' </summary>
    Private Sub PortToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PortToolStripMenuItem.DropDownItemClicked
        For Each ben As ToolStripMenuItem In PortToolStripMenuItem.DropDownItems : ben.Checked = False : Next
        DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True
        PortToolStripComboBox.SelectedItem = e.ClickedItem.Text
    End Sub

End Class
