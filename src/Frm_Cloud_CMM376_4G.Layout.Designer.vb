Partial Class Frm_Cloud_CMM376_4G : Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkGPS = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.nudHB = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.nudWD = New System.Windows.Forms.NumericUpDown()
        Me.nudJD = New System.Windows.Forms.NumericUpDown()
        Me.nudMoudleID = New System.Windows.Forms.NumericUpDown()
        Me.cboBit = New System.Windows.Forms.ComboBox()
        Me.cboContrType = New System.Windows.Forms.ComboBox()
        Me.cboComPort = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.EditConfig_2 = New CMMS.EditConfig_()
        Me.EditConfig_1 = New CMMS.EditConfig_()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.HGM7X00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9X00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM8X00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM6X00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SmartGenToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM6XXX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM6110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM6120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM7XXX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM7X10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM7X20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM4XX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM410 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM420 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHGM9XXX = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM91XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9120ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM92XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9210ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9220ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM93XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9310ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9320ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM94XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9410ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9420ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM95XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9510ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9520ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9530ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9540ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9560ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9580ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM96XXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9610ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9620ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM4XXXNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM4010NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM4020NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM1790NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TC10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TC20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TC30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALC708ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGM9320ZTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HSC940ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeepSeaToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7110MKIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7120MKIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7210ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7220ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7310ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7320ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7410ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7420ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE7450ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE8610ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSE8620ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComApToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRS10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRS16ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AMF25ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IGNTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MINTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPTMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MCNTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.凯讯ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU620AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU621AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU630AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU631AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU620A00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU621A00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU630A00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU631A00ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU320AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GU320BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMoudleID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(1, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(946, 477)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(940, 439)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "云服务器"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.NumericUpDown2)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.chkGPS)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.nudHB)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.nudWD)
        Me.Panel2.Controls.Add(Me.nudJD)
        Me.Panel2.Controls.Add(Me.nudMoudleID)
        Me.Panel2.Controls.Add(Me.cboBit)
        Me.Panel2.Controls.Add(Me.cboContrType)
        Me.Panel2.Controls.Add(Me.cboComPort)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.EditConfig_2)
        Me.Panel2.Controls.Add(Me.EditConfig_1)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.lblTop)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 22)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(934, 414)
        Me.Panel2.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(364, 249)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(28, 15)
        Me.Label32.TabIndex = 177
        Me.Label32.Text = "min"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(300, 245)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDown2.TabIndex = 176
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(275, 249)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(14, 15)
        Me.Label31.TabIndex = 175
        Me.Label31.Text = "h"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(211, 245)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 21)
        Me.NumericUpDown1.TabIndex = 173
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(8, 249)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(105, 14)
        Me.Label30.TabIndex = 172
        Me.Label30.Text = "低功耗唤醒间隔"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(261, 328)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(217, 2)
        Me.Label28.TabIndex = 6
        '
        'chkGPS
        '
        Me.chkGPS.AutoSize = True
        Me.chkGPS.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkGPS.ForeColor = System.Drawing.Color.Black
        Me.chkGPS.Location = New System.Drawing.Point(601, 306)
        Me.chkGPS.Name = "chkGPS"
        Me.chkGPS.Size = New System.Drawing.Size(159, 18)
        Me.chkGPS.TabIndex = 38
        Me.chkGPS.Text = "使用GPS获得位置信息"
        Me.chkGPS.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(594, 328)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(334, 2)
        Me.Label7.TabIndex = 38
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(267, 306)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(138, 18)
        Me.CheckBox1.TabIndex = 37
        Me.CheckBox1.Text = "自动获得通信端口"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(340, 328)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 69)
        Me.Label1.TabIndex = 7
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(211, 124)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(332, 22)
        Me.ComboBox3.TabIndex = 36
        Me.ComboBox3.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(211, 96)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(332, 22)
        Me.ComboBox2.TabIndex = 36
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(211, 153)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(332, 22)
        Me.ComboBox1.TabIndex = 36
        '
        'nudHB
        '
        Me.nudHB.DecimalPlaces = 1
        Me.nudHB.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudHB.Location = New System.Drawing.Point(860, 367)
        Me.nudHB.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.nudHB.Minimum = New Decimal(New Integer() {99999, 0, 0, -2147418112})
        Me.nudHB.Name = "nudHB"
        Me.nudHB.Size = New System.Drawing.Size(64, 23)
        Me.nudHB.TabIndex = 35
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(205, 317)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 23)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "配置"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(203, 368)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 23)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "配置"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(6, 368)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(192, 21)
        Me.TextBox4.TabIndex = 32
        '
        'nudWD
        '
        Me.nudWD.DecimalPlaces = 6
        Me.nudWD.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudWD.Location = New System.Drawing.Point(730, 367)
        Me.nudWD.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.nudWD.Minimum = New Decimal(New Integer() {90, 0, 0, -2147483648})
        Me.nudWD.Name = "nudWD"
        Me.nudWD.Size = New System.Drawing.Size(123, 23)
        Me.nudWD.TabIndex = 30
        '
        'nudJD
        '
        Me.nudJD.DecimalPlaces = 6
        Me.nudJD.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudJD.Location = New System.Drawing.Point(599, 367)
        Me.nudJD.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudJD.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.nudJD.Name = "nudJD"
        Me.nudJD.Size = New System.Drawing.Size(123, 23)
        Me.nudJD.TabIndex = 31
        '
        'nudMoudleID
        '
        Me.nudMoudleID.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudMoudleID.Location = New System.Drawing.Point(423, 367)
        Me.nudMoudleID.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.nudMoudleID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMoudleID.Name = "nudMoudleID"
        Me.nudMoudleID.Size = New System.Drawing.Size(50, 23)
        Me.nudMoudleID.TabIndex = 28
        Me.nudMoudleID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboBit
        '
        Me.cboBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBit.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboBit.FormattingEnabled = True
        Me.cboBit.Location = New System.Drawing.Point(343, 367)
        Me.cboBit.Name = "cboBit"
        Me.cboBit.Size = New System.Drawing.Size(74, 22)
        Me.cboBit.TabIndex = 25
        '
        'cboContrType
        '
        Me.cboContrType.BackColor = System.Drawing.SystemColors.Window
        Me.cboContrType.DropDownHeight = 1
        Me.cboContrType.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboContrType.FormattingEnabled = True
        Me.cboContrType.IntegralHeight = False
        Me.cboContrType.Location = New System.Drawing.Point(481, 367)
        Me.cboContrType.Name = "cboContrType"
        Me.cboContrType.Size = New System.Drawing.Size(109, 22)
        Me.cboContrType.TabIndex = 26
        '
        'cboComPort
        '
        Me.cboComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComPort.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cboComPort.FormattingEnabled = True
        Me.cboComPort.Location = New System.Drawing.Point(263, 367)
        Me.cboComPort.Name = "cboComPort"
        Me.cboComPort.Size = New System.Drawing.Size(76, 22)
        Me.cboComPort.TabIndex = 27
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(8, 127)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 14)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "LINK设置"
        Me.Label29.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(211, 66)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(332, 23)
        Me.TextBox3.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 14)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "以太网设置"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(859, 335)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 14)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "海拔高度"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(8, 156)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(63, 14)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "时    区"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(8, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 14)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "安装时间"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(211, 35)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(332, 23)
        Me.TextBox2.TabIndex = 21
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(8, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 14)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "联系电话"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(211, 4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(332, 23)
        Me.TextBox1.TabIndex = 19
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(8, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 14)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "调试人员名称"
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "实时数据上传间隔"
        Me.EditConfig_2.CNTScale = 1
        Me.EditConfig_2.CNumIncrement = 1.0R
        Me.EditConfig_2.CNumMax = 20.0R
        Me.EditConfig_2.CNumMin = 1.0R
        Me.EditConfig_2.CNumPoint = 0.0R
        Me.EditConfig_2.CNumRightMove = 80
        Me.EditConfig_2.CRange = "(1-20)s"
        Me.EditConfig_2.CRangeRightMove = 0
        Me.EditConfig_2.CTrackMax = 20.0R
        Me.EditConfig_2.CTrackMin = 1.0R
        Me.EditConfig_2.CUnit = "s"
        Me.EditConfig_2.CValue = 1
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = CMMS.EditConfig_.CVType.显示时间
        Me.EditConfig_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_2.Location = New System.Drawing.Point(4, 208)
        Me.EditConfig_2.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_2.Name = "EditConfig_2"
        Me.EditConfig_2.Size = New System.Drawing.Size(783, 29)
        Me.EditConfig_2.TabIndex = 18
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "历史数据间隔"
        Me.EditConfig_1.CNTScale = 1
        Me.EditConfig_1.CNumIncrement = 1.0R
        Me.EditConfig_1.CNumMax = 3600.0R
        Me.EditConfig_1.CNumMin = 0.0R
        Me.EditConfig_1.CNumPoint = 0.0R
        Me.EditConfig_1.CNumRightMove = 80
        Me.EditConfig_1.CRange = "(0-3600)s"
        Me.EditConfig_1.CRangeRightMove = 0
        Me.EditConfig_1.CTrackMax = 3600.0R
        Me.EditConfig_1.CTrackMin = 0.0R
        Me.EditConfig_1.CUnit = "s"
        Me.EditConfig_1.CValue = 1
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = CMMS.EditConfig_.CVType.显示时间
        Me.EditConfig_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_1.Location = New System.Drawing.Point(4, 179)
        Me.EditConfig_1.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_1.Name = "EditConfig_1"
        Me.EditConfig_1.Size = New System.Drawing.Size(783, 29)
        Me.EditConfig_1.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(733, 333)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 23)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "纬度"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(604, 333)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 23)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "经度"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(347, 333)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 23)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "波特率"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(500, 317)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 23)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "模块型号"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(9, 317)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 23)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "模块名称"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(263, 333)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 23)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "通信端口"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(422, 333)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 23)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "模块ID"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(2, 395)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(927, 2)
        Me.Label5.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(2, 360)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(927, 2)
        Me.Label11.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(927, 297)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(2, 100)
        Me.Label27.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(856, 328)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(2, 69)
        Me.Label10.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(725, 328)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(2, 69)
        Me.Label8.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(593, 297)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 100)
        Me.Label6.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(476, 297)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(2, 100)
        Me.Label4.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(418, 328)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 69)
        Me.Label3.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(2, 297)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2, 100)
        Me.Label2.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(259, 297)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(2, 100)
        Me.Label9.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(200, 297)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(2, 100)
        Me.Label19.TabIndex = 6
        '
        'lblTop
        '
        Me.lblTop.BackColor = System.Drawing.Color.Black
        Me.lblTop.Location = New System.Drawing.Point(2, 295)
        Me.lblTop.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(927, 2)
        Me.lblTop.TabIndex = 5
        '
        'HGM7X00ToolStripMenuItem
        '
        Me.HGM7X00ToolStripMenuItem.Name = "HGM7X00ToolStripMenuItem"
        Me.HGM7X00ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.HGM7X00ToolStripMenuItem.Text = "HGM7X00"
        '
        'HGM9X00ToolStripMenuItem
        '
        Me.HGM9X00ToolStripMenuItem.Name = "HGM9X00ToolStripMenuItem"
        Me.HGM9X00ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.HGM9X00ToolStripMenuItem.Text = "HGM9X00"
        '
        'HGM8X00ToolStripMenuItem
        '
        Me.HGM8X00ToolStripMenuItem.Name = "HGM8X00ToolStripMenuItem"
        Me.HGM8X00ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.HGM8X00ToolStripMenuItem.Text = "HGM8X00"
        '
        'HGM6X00ToolStripMenuItem
        '
        Me.HGM6X00ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM7X00ToolStripMenuItem, Me.HGM9X00ToolStripMenuItem, Me.HGM8X00ToolStripMenuItem})
        Me.HGM6X00ToolStripMenuItem.Name = "HGM6X00ToolStripMenuItem"
        Me.HGM6X00ToolStripMenuItem.Size = New System.Drawing.Size(79, 21)
        Me.HGM6X00ToolStripMenuItem.Text = "HGM6X00"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SmartGenToolStripMenu, Me.DeepSeaToolStripMenu, Me.ComApToolStripMenu, Me.凯讯ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(98, 92)
        '
        'SmartGenToolStripMenu
        '
        Me.SmartGenToolStripMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuHGM6XXX, Me.ToolStripMenuHGM7XXX, Me.ToolStripMenuHGM4XX, Me.ToolStripMenuHGM9XXX, Me.HGM4XXXNToolStripMenuItem, Me.HGM1790NToolStripMenuItem, Me.TCToolStripMenuItem, Me.ALC708ToolStripMenuItem1, Me.其他ToolStripMenuItem})
        Me.SmartGenToolStripMenu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SmartGenToolStripMenu.Name = "SmartGenToolStripMenu"
        Me.SmartGenToolStripMenu.Size = New System.Drawing.Size(97, 22)
        Me.SmartGenToolStripMenu.Text = "众智"
        '
        'ToolStripMenuHGM6XXX
        '
        Me.ToolStripMenuHGM6XXX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuHGM6110, Me.ToolStripMenuHGM6120})
        Me.ToolStripMenuHGM6XXX.Name = "ToolStripMenuHGM6XXX"
        Me.ToolStripMenuHGM6XXX.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuHGM6XXX.Text = "HGM6XXX"
        '
        'ToolStripMenuHGM6110
        '
        Me.ToolStripMenuHGM6110.Name = "ToolStripMenuHGM6110"
        Me.ToolStripMenuHGM6110.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuHGM6110.Tag = "6000"
        Me.ToolStripMenuHGM6110.Text = "HGM6110"
        '
        'ToolStripMenuHGM6120
        '
        Me.ToolStripMenuHGM6120.Name = "ToolStripMenuHGM6120"
        Me.ToolStripMenuHGM6120.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuHGM6120.Tag = "6001"
        Me.ToolStripMenuHGM6120.Text = "HGM6120"
        '
        'ToolStripMenuHGM7XXX
        '
        Me.ToolStripMenuHGM7XXX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuHGM7X10, Me.ToolStripMenuHGM7X20})
        Me.ToolStripMenuHGM7XXX.Name = "ToolStripMenuHGM7XXX"
        Me.ToolStripMenuHGM7XXX.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuHGM7XXX.Text = "HGM7XXX"
        '
        'ToolStripMenuHGM7X10
        '
        Me.ToolStripMenuHGM7X10.Name = "ToolStripMenuHGM7X10"
        Me.ToolStripMenuHGM7X10.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuHGM7X10.Tag = "7000"
        Me.ToolStripMenuHGM7X10.Text = "HGM7X10"
        '
        'ToolStripMenuHGM7X20
        '
        Me.ToolStripMenuHGM7X20.Name = "ToolStripMenuHGM7X20"
        Me.ToolStripMenuHGM7X20.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuHGM7X20.Tag = "7001"
        Me.ToolStripMenuHGM7X20.Text = "HGM7X20"
        '
        'ToolStripMenuHGM4XX
        '
        Me.ToolStripMenuHGM4XX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuHGM410, Me.ToolStripMenuHGM420})
        Me.ToolStripMenuHGM4XX.Name = "ToolStripMenuHGM4XX"
        Me.ToolStripMenuHGM4XX.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuHGM4XX.Text = "HGM4XX"
        '
        'ToolStripMenuHGM410
        '
        Me.ToolStripMenuHGM410.Name = "ToolStripMenuHGM410"
        Me.ToolStripMenuHGM410.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuHGM410.Tag = "400"
        Me.ToolStripMenuHGM410.Text = "HGM410"
        '
        'ToolStripMenuHGM420
        '
        Me.ToolStripMenuHGM420.Name = "ToolStripMenuHGM420"
        Me.ToolStripMenuHGM420.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuHGM420.Tag = "401"
        Me.ToolStripMenuHGM420.Text = "HGM420"
        '
        'ToolStripMenuHGM9XXX
        '
        Me.ToolStripMenuHGM9XXX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM91XXToolStripMenuItem, Me.HGM92XXToolStripMenuItem, Me.HGM93XXToolStripMenuItem, Me.HGM94XXToolStripMenuItem, Me.HGM95XXToolStripMenuItem, Me.HGM96XXToolStripMenuItem})
        Me.ToolStripMenuHGM9XXX.Name = "ToolStripMenuHGM9XXX"
        Me.ToolStripMenuHGM9XXX.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuHGM9XXX.Text = "HGM9XXX"
        '
        'HGM91XXToolStripMenuItem
        '
        Me.HGM91XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9120ToolStripMenuItem})
        Me.HGM91XXToolStripMenuItem.Name = "HGM91XXToolStripMenuItem"
        Me.HGM91XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM91XXToolStripMenuItem.Text = "HGM91XX"
        '
        'HGM9120ToolStripMenuItem
        '
        Me.HGM9120ToolStripMenuItem.Name = "HGM9120ToolStripMenuItem"
        Me.HGM9120ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9120ToolStripMenuItem.Tag = "9000"
        Me.HGM9120ToolStripMenuItem.Text = "HGM9120"
        '
        'HGM92XXToolStripMenuItem
        '
        Me.HGM92XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9210ToolStripMenuItem, Me.HGM9220ToolStripMenuItem})
        Me.HGM92XXToolStripMenuItem.Name = "HGM92XXToolStripMenuItem"
        Me.HGM92XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM92XXToolStripMenuItem.Text = "HGM92XX"
        '
        'HGM9210ToolStripMenuItem
        '
        Me.HGM9210ToolStripMenuItem.Name = "HGM9210ToolStripMenuItem"
        Me.HGM9210ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9210ToolStripMenuItem.Tag = "9001"
        Me.HGM9210ToolStripMenuItem.Text = "HGM9210"
        '
        'HGM9220ToolStripMenuItem
        '
        Me.HGM9220ToolStripMenuItem.Name = "HGM9220ToolStripMenuItem"
        Me.HGM9220ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9220ToolStripMenuItem.Tag = "9002"
        Me.HGM9220ToolStripMenuItem.Text = "HGM9220"
        '
        'HGM93XXToolStripMenuItem
        '
        Me.HGM93XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9310ToolStripMenuItem, Me.HGM9320ToolStripMenuItem})
        Me.HGM93XXToolStripMenuItem.Name = "HGM93XXToolStripMenuItem"
        Me.HGM93XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM93XXToolStripMenuItem.Text = "HGM93XX"
        '
        'HGM9310ToolStripMenuItem
        '
        Me.HGM9310ToolStripMenuItem.Name = "HGM9310ToolStripMenuItem"
        Me.HGM9310ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9310ToolStripMenuItem.Tag = "9003"
        Me.HGM9310ToolStripMenuItem.Text = "HGM9310"
        '
        'HGM9320ToolStripMenuItem
        '
        Me.HGM9320ToolStripMenuItem.Name = "HGM9320ToolStripMenuItem"
        Me.HGM9320ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9320ToolStripMenuItem.Tag = "9004"
        Me.HGM9320ToolStripMenuItem.Text = "HGM9320"
        '
        'HGM94XXToolStripMenuItem
        '
        Me.HGM94XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9410ToolStripMenuItem, Me.HGM9420ToolStripMenuItem})
        Me.HGM94XXToolStripMenuItem.Name = "HGM94XXToolStripMenuItem"
        Me.HGM94XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM94XXToolStripMenuItem.Text = "HGM94XX"
        '
        'HGM9410ToolStripMenuItem
        '
        Me.HGM9410ToolStripMenuItem.Name = "HGM9410ToolStripMenuItem"
        Me.HGM9410ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9410ToolStripMenuItem.Tag = "9005"
        Me.HGM9410ToolStripMenuItem.Text = "HGM9410"
        '
        'HGM9420ToolStripMenuItem
        '
        Me.HGM9420ToolStripMenuItem.Name = "HGM9420ToolStripMenuItem"
        Me.HGM9420ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9420ToolStripMenuItem.Tag = "9006"
        Me.HGM9420ToolStripMenuItem.Text = "HGM9420"
        '
        'HGM95XXToolStripMenuItem
        '
        Me.HGM95XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9510ToolStripMenuItem, Me.HGM9520ToolStripMenuItem, Me.HGM9530ToolStripMenuItem, Me.HGM9540ToolStripMenuItem, Me.HGM9560ToolStripMenuItem, Me.HGM9580ToolStripMenuItem})
        Me.HGM95XXToolStripMenuItem.Name = "HGM95XXToolStripMenuItem"
        Me.HGM95XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM95XXToolStripMenuItem.Text = "HGM95XX"
        '
        'HGM9510ToolStripMenuItem
        '
        Me.HGM9510ToolStripMenuItem.Name = "HGM9510ToolStripMenuItem"
        Me.HGM9510ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9510ToolStripMenuItem.Tag = "9007"
        Me.HGM9510ToolStripMenuItem.Text = "HGM9510"
        '
        'HGM9520ToolStripMenuItem
        '
        Me.HGM9520ToolStripMenuItem.Name = "HGM9520ToolStripMenuItem"
        Me.HGM9520ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9520ToolStripMenuItem.Tag = "9008"
        Me.HGM9520ToolStripMenuItem.Text = "HGM9520"
        '
        'HGM9530ToolStripMenuItem
        '
        Me.HGM9530ToolStripMenuItem.Name = "HGM9530ToolStripMenuItem"
        Me.HGM9530ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9530ToolStripMenuItem.Tag = "9009"
        Me.HGM9530ToolStripMenuItem.Text = "HGM9530"
        '
        'HGM9540ToolStripMenuItem
        '
        Me.HGM9540ToolStripMenuItem.Name = "HGM9540ToolStripMenuItem"
        Me.HGM9540ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9540ToolStripMenuItem.Tag = "9010"
        Me.HGM9540ToolStripMenuItem.Text = "HGM9540"
        '
        'HGM9560ToolStripMenuItem
        '
        Me.HGM9560ToolStripMenuItem.Name = "HGM9560ToolStripMenuItem"
        Me.HGM9560ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9560ToolStripMenuItem.Tag = "9011"
        Me.HGM9560ToolStripMenuItem.Text = "HGM9560"
        '
        'HGM9580ToolStripMenuItem
        '
        Me.HGM9580ToolStripMenuItem.Name = "HGM9580ToolStripMenuItem"
        Me.HGM9580ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9580ToolStripMenuItem.Tag = "9012"
        Me.HGM9580ToolStripMenuItem.Text = "HGM9580"
        '
        'HGM96XXToolStripMenuItem
        '
        Me.HGM96XXToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9610ToolStripMenuItem, Me.HGM9620ToolStripMenuItem})
        Me.HGM96XXToolStripMenuItem.Name = "HGM96XXToolStripMenuItem"
        Me.HGM96XXToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM96XXToolStripMenuItem.Text = "HGM96XX"
        '
        'HGM9610ToolStripMenuItem
        '
        Me.HGM9610ToolStripMenuItem.Name = "HGM9610ToolStripMenuItem"
        Me.HGM9610ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9610ToolStripMenuItem.Tag = "9013"
        Me.HGM9610ToolStripMenuItem.Text = "HGM9610"
        '
        'HGM9620ToolStripMenuItem
        '
        Me.HGM9620ToolStripMenuItem.Name = "HGM9620ToolStripMenuItem"
        Me.HGM9620ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.HGM9620ToolStripMenuItem.Tag = "9014"
        Me.HGM9620ToolStripMenuItem.Text = "HGM9620"
        '
        'HGM4XXXNToolStripMenuItem
        '
        Me.HGM4XXXNToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM4010NToolStripMenuItem, Me.HGM4020NToolStripMenuItem})
        Me.HGM4XXXNToolStripMenuItem.Name = "HGM4XXXNToolStripMenuItem"
        Me.HGM4XXXNToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HGM4XXXNToolStripMenuItem.Text = "HGM4XXXN"
        '
        'HGM4010NToolStripMenuItem
        '
        Me.HGM4010NToolStripMenuItem.Name = "HGM4010NToolStripMenuItem"
        Me.HGM4010NToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HGM4010NToolStripMenuItem.Tag = "4000"
        Me.HGM4010NToolStripMenuItem.Text = "HGM4010N"
        '
        'HGM4020NToolStripMenuItem
        '
        Me.HGM4020NToolStripMenuItem.Name = "HGM4020NToolStripMenuItem"
        Me.HGM4020NToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HGM4020NToolStripMenuItem.Tag = "4001"
        Me.HGM4020NToolStripMenuItem.Text = "HGM4020N"
        '
        'HGM1790NToolStripMenuItem
        '
        Me.HGM1790NToolStripMenuItem.Name = "HGM1790NToolStripMenuItem"
        Me.HGM1790NToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HGM1790NToolStripMenuItem.Tag = "1700"
        Me.HGM1790NToolStripMenuItem.Text = "HGM1790N"
        '
        'TCToolStripMenuItem
        '
        Me.TCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TC10ToolStripMenuItem, Me.TC20ToolStripMenuItem, Me.TC30ToolStripMenuItem})
        Me.TCToolStripMenuItem.Name = "TCToolStripMenuItem"
        Me.TCToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.TCToolStripMenuItem.Text = "TC"
        '
        'TC10ToolStripMenuItem
        '
        Me.TC10ToolStripMenuItem.Name = "TC10ToolStripMenuItem"
        Me.TC10ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.TC10ToolStripMenuItem.Tag = "402"
        Me.TC10ToolStripMenuItem.Text = "TC1.0"
        '
        'TC20ToolStripMenuItem
        '
        Me.TC20ToolStripMenuItem.Name = "TC20ToolStripMenuItem"
        Me.TC20ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.TC20ToolStripMenuItem.Tag = "9016"
        Me.TC20ToolStripMenuItem.Text = "TC2.0"
        '
        'TC30ToolStripMenuItem
        '
        Me.TC30ToolStripMenuItem.Name = "TC30ToolStripMenuItem"
        Me.TC30ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.TC30ToolStripMenuItem.Tag = "9017"
        Me.TC30ToolStripMenuItem.Text = "TC3.0"
        '
        'ALC708ToolStripMenuItem1
        '
        Me.ALC708ToolStripMenuItem1.Name = "ALC708ToolStripMenuItem1"
        Me.ALC708ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.ALC708ToolStripMenuItem1.Tag = "700"
        Me.ALC708ToolStripMenuItem1.Text = "ALC708"
        '
        '其他ToolStripMenuItem
        '
        Me.其他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9320ZTEToolStripMenuItem, Me.HSC940ToolStripMenuItem})
        Me.其他ToolStripMenuItem.Name = "其他ToolStripMenuItem"
        Me.其他ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.其他ToolStripMenuItem.Tag = "0"
        Me.其他ToolStripMenuItem.Text = "其他"
        '
        'HGM9320ZTEToolStripMenuItem
        '
        Me.HGM9320ZTEToolStripMenuItem.Name = "HGM9320ZTEToolStripMenuItem"
        Me.HGM9320ZTEToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.HGM9320ZTEToolStripMenuItem.Tag = "9015"
        Me.HGM9320ZTEToolStripMenuItem.Text = "ZX9320"
        '
        'HSC940ToolStripMenuItem
        '
        Me.HSC940ToolStripMenuItem.Name = "HSC940ToolStripMenuItem"
        Me.HSC940ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.HSC940ToolStripMenuItem.Tag = "900"
        Me.HSC940ToolStripMenuItem.Text = "HSC940"
        '
        'DeepSeaToolStripMenu
        '
        Me.DeepSeaToolStripMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DSE7110MKIIToolStripMenuItem, Me.DSE7120MKIIToolStripMenuItem, Me.DSE7210ToolStripMenuItem, Me.DSE7220ToolStripMenuItem, Me.DSE7310ToolStripMenuItem, Me.DSE7320ToolStripMenuItem, Me.DSE7410ToolStripMenuItem, Me.DSE7420ToolStripMenuItem, Me.DSE7450ToolStripMenuItem, Me.DSE8610ToolStripMenuItem, Me.DSE8620ToolStripMenuItem})
        Me.DeepSeaToolStripMenu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DeepSeaToolStripMenu.Name = "DeepSeaToolStripMenu"
        Me.DeepSeaToolStripMenu.Size = New System.Drawing.Size(97, 22)
        Me.DeepSeaToolStripMenu.Text = "深海"
        '
        'DSE7110MKIIToolStripMenuItem
        '
        Me.DSE7110MKIIToolStripMenuItem.Name = "DSE7110MKIIToolStripMenuItem"
        Me.DSE7110MKIIToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7110MKIIToolStripMenuItem.Tag = "17000"
        Me.DSE7110MKIIToolStripMenuItem.Text = "DSE7110MKII"
        '
        'DSE7120MKIIToolStripMenuItem
        '
        Me.DSE7120MKIIToolStripMenuItem.Name = "DSE7120MKIIToolStripMenuItem"
        Me.DSE7120MKIIToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7120MKIIToolStripMenuItem.Tag = "17001"
        Me.DSE7120MKIIToolStripMenuItem.Text = "DSE7120MKII"
        '
        'DSE7210ToolStripMenuItem
        '
        Me.DSE7210ToolStripMenuItem.Name = "DSE7210ToolStripMenuItem"
        Me.DSE7210ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7210ToolStripMenuItem.Tag = "17002"
        Me.DSE7210ToolStripMenuItem.Text = "DSE7210"
        '
        'DSE7220ToolStripMenuItem
        '
        Me.DSE7220ToolStripMenuItem.Name = "DSE7220ToolStripMenuItem"
        Me.DSE7220ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7220ToolStripMenuItem.Tag = "17003"
        Me.DSE7220ToolStripMenuItem.Text = "DSE7220"
        '
        'DSE7310ToolStripMenuItem
        '
        Me.DSE7310ToolStripMenuItem.Name = "DSE7310ToolStripMenuItem"
        Me.DSE7310ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7310ToolStripMenuItem.Tag = "17004"
        Me.DSE7310ToolStripMenuItem.Text = "DSE7310"
        '
        'DSE7320ToolStripMenuItem
        '
        Me.DSE7320ToolStripMenuItem.Name = "DSE7320ToolStripMenuItem"
        Me.DSE7320ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7320ToolStripMenuItem.Tag = "17005"
        Me.DSE7320ToolStripMenuItem.Text = "DSE7320"
        '
        'DSE7410ToolStripMenuItem
        '
        Me.DSE7410ToolStripMenuItem.Name = "DSE7410ToolStripMenuItem"
        Me.DSE7410ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7410ToolStripMenuItem.Tag = "17006"
        Me.DSE7410ToolStripMenuItem.Text = "DSE7410"
        '
        'DSE7420ToolStripMenuItem
        '
        Me.DSE7420ToolStripMenuItem.Name = "DSE7420ToolStripMenuItem"
        Me.DSE7420ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7420ToolStripMenuItem.Tag = "17007"
        Me.DSE7420ToolStripMenuItem.Text = "DSE7420"
        '
        'DSE7450ToolStripMenuItem
        '
        Me.DSE7450ToolStripMenuItem.Name = "DSE7450ToolStripMenuItem"
        Me.DSE7450ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE7450ToolStripMenuItem.Tag = "17008"
        Me.DSE7450ToolStripMenuItem.Text = "DSE7450"
        '
        'DSE8610ToolStripMenuItem
        '
        Me.DSE8610ToolStripMenuItem.Name = "DSE8610ToolStripMenuItem"
        Me.DSE8610ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE8610ToolStripMenuItem.Tag = "18000"
        Me.DSE8610ToolStripMenuItem.Text = "DSE8610"
        '
        'DSE8620ToolStripMenuItem
        '
        Me.DSE8620ToolStripMenuItem.Name = "DSE8620ToolStripMenuItem"
        Me.DSE8620ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DSE8620ToolStripMenuItem.Tag = "18001"
        Me.DSE8620ToolStripMenuItem.Text = "DSE8620"
        '
        'ComApToolStripMenu
        '
        Me.ComApToolStripMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MRS10ToolStripMenuItem, Me.MRS16ToolStripMenuItem, Me.AMF25ToolStripMenuItem, Me.IGNTToolStripMenuItem, Me.MINTToolStripMenuItem, Me.SPTMToolStripMenuItem, Me.MCNTToolStripMenuItem})
        Me.ComApToolStripMenu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComApToolStripMenu.Name = "ComApToolStripMenu"
        Me.ComApToolStripMenu.Size = New System.Drawing.Size(97, 22)
        Me.ComApToolStripMenu.Text = "科迈"
        '
        'MRS10ToolStripMenuItem
        '
        Me.MRS10ToolStripMenuItem.Name = "MRS10ToolStripMenuItem"
        Me.MRS10ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.MRS10ToolStripMenuItem.Tag = "20000"
        Me.MRS10ToolStripMenuItem.Text = "MRS10 Ⅱ"
        '
        'MRS16ToolStripMenuItem
        '
        Me.MRS16ToolStripMenuItem.Name = "MRS16ToolStripMenuItem"
        Me.MRS16ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.MRS16ToolStripMenuItem.Tag = "20001"
        Me.MRS16ToolStripMenuItem.Text = "MRS16 Ⅱ"
        '
        'AMF25ToolStripMenuItem
        '
        Me.AMF25ToolStripMenuItem.Name = "AMF25ToolStripMenuItem"
        Me.AMF25ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.AMF25ToolStripMenuItem.Tag = "20002"
        Me.AMF25ToolStripMenuItem.Text = "AMF25 Ⅱ"
        '
        'IGNTToolStripMenuItem
        '
        Me.IGNTToolStripMenuItem.Name = "IGNTToolStripMenuItem"
        Me.IGNTToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.IGNTToolStripMenuItem.Tag = "20003"
        Me.IGNTToolStripMenuItem.Text = "IGNT"
        '
        'MINTToolStripMenuItem
        '
        Me.MINTToolStripMenuItem.Name = "MINTToolStripMenuItem"
        Me.MINTToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.MINTToolStripMenuItem.Tag = "20004"
        Me.MINTToolStripMenuItem.Text = "MINT"
        '
        'SPTMToolStripMenuItem
        '
        Me.SPTMToolStripMenuItem.Name = "SPTMToolStripMenuItem"
        Me.SPTMToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.SPTMToolStripMenuItem.Tag = "20005"
        Me.SPTMToolStripMenuItem.Text = "SPTM"
        '
        'MCNTToolStripMenuItem
        '
        Me.MCNTToolStripMenuItem.Name = "MCNTToolStripMenuItem"
        Me.MCNTToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.MCNTToolStripMenuItem.Tag = "20006"
        Me.MCNTToolStripMenuItem.Text = "MC-NT"
        '
        '凯讯ToolStripMenuItem
        '
        Me.凯讯ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GU620AToolStripMenuItem, Me.GU621AToolStripMenuItem, Me.GU630AToolStripMenuItem, Me.GU631AToolStripMenuItem, Me.GU620A00ToolStripMenuItem, Me.GU621A00ToolStripMenuItem, Me.GU630A00ToolStripMenuItem, Me.GU631A00ToolStripMenuItem, Me.GU320AToolStripMenuItem, Me.GU320BToolStripMenuItem})
        Me.凯讯ToolStripMenuItem.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.凯讯ToolStripMenuItem.Name = "凯讯ToolStripMenuItem"
        Me.凯讯ToolStripMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.凯讯ToolStripMenuItem.Text = "凯讯"
        '
        'GU620AToolStripMenuItem
        '
        Me.GU620AToolStripMenuItem.Name = "GU620AToolStripMenuItem"
        Me.GU620AToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU620AToolStripMenuItem.Tag = "30000"
        Me.GU620AToolStripMenuItem.Text = "GU620A"
        '
        'GU621AToolStripMenuItem
        '
        Me.GU621AToolStripMenuItem.Name = "GU621AToolStripMenuItem"
        Me.GU621AToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU621AToolStripMenuItem.Tag = "30001"
        Me.GU621AToolStripMenuItem.Text = "GU621A"
        '
        'GU630AToolStripMenuItem
        '
        Me.GU630AToolStripMenuItem.Name = "GU630AToolStripMenuItem"
        Me.GU630AToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU630AToolStripMenuItem.Tag = "30002"
        Me.GU630AToolStripMenuItem.Text = "GU630A"
        '
        'GU631AToolStripMenuItem
        '
        Me.GU631AToolStripMenuItem.Name = "GU631AToolStripMenuItem"
        Me.GU631AToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU631AToolStripMenuItem.Tag = "30003"
        Me.GU631AToolStripMenuItem.Text = "GU631A"
        '
        'GU620A00ToolStripMenuItem
        '
        Me.GU620A00ToolStripMenuItem.Name = "GU620A00ToolStripMenuItem"
        Me.GU620A00ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU620A00ToolStripMenuItem.Tag = "30004"
        Me.GU620A00ToolStripMenuItem.Text = "GU620A-00"
        '
        'GU621A00ToolStripMenuItem
        '
        Me.GU621A00ToolStripMenuItem.Name = "GU621A00ToolStripMenuItem"
        Me.GU621A00ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU621A00ToolStripMenuItem.Tag = "30005"
        Me.GU621A00ToolStripMenuItem.Text = "GU621A-00"
        '
        'GU630A00ToolStripMenuItem
        '
        Me.GU630A00ToolStripMenuItem.Name = "GU630A00ToolStripMenuItem"
        Me.GU630A00ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU630A00ToolStripMenuItem.Tag = "30006"
        Me.GU630A00ToolStripMenuItem.Text = "GU630A-00"
        '
        'GU631A00ToolStripMenuItem
        '
        Me.GU631A00ToolStripMenuItem.Name = "GU631A00ToolStripMenuItem"
        Me.GU631A00ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU631A00ToolStripMenuItem.Tag = "30007"
        Me.GU631A00ToolStripMenuItem.Text = "GU631A-00"
        '
        'GU320AToolStripMenuItem
        '
        Me.GU320AToolStripMenuItem.Name = "GU320AToolStripMenuItem"
        Me.GU320AToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU320AToolStripMenuItem.Tag = "30008"
        Me.GU320AToolStripMenuItem.Text = "GU320A"
        '
        'GU320BToolStripMenuItem
        '
        Me.GU320BToolStripMenuItem.Name = "GU320BToolStripMenuItem"
        Me.GU320BToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.GU320BToolStripMenuItem.Tag = "30009"
        Me.GU320BToolStripMenuItem.Text = "GU320B"
        '
        'Frm_Cloud_CMM376_4G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(949, 495)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_Cloud_CMM376_4G"
        Me.Text = "Frm_Cloud"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMoudleID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
