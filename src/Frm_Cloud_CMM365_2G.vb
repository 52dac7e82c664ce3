' Declares the designer half of a partial Windows Forms window. It holds every control as a
' WithEvents field, so handlers elsewhere in the class can bind to them with Handles clauses. It
' also owns a components container, which Dispose releases before the base form cleans up. The
' constructor calls InitializeComponent first; control fields declared without New stay Nothing
' until something assigns them, so no code may touch them before that call returns. Many of the
' fields are context-menu items grouped under parent items. The rest are input controls such as
' numeric up-downs, combo boxes, text boxes and check boxes, plus their labels and a private list
' of UCCloud.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cloud_CMM365_2G
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with New at field initialisation, so the list exists and is empty as soon as the
    ''' form is constructed, even before InitializeComponent runs. Nothing in this file adds to or
    ''' reads it, so its contents depend entirely on the rest of the class.
    ''' </summary>
    Private UCloudList As New List(Of UCCloud)

    ''' <summary>
    ''' InitializeComponent must stay the first statement here. Any line added before it that reads
    ''' a control field would find Nothing and throw a NullReferenceException. Extra set-up belongs
    ''' after the call or in the form's Load handling.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base Dispose still runs if disposing the container
        ' throws, so the window handle and child controls are not leaked by a failure in a
        ' component.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already be finalized, so the container is left alone. The Nothing test covers a
            ' form where no designer component was ever placed in the container.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container releases non-visual components registered in it.
                ' Controls placed on the form are released separately through the base class.
                components.Dispose()
            End If
        Finally
            ' Called with the same disposing flag so the base form follows the same
            ' managed-versus-finalizer rule. Leaving this call out would keep the window handle
            ' alive.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a different control to this field detaches Handles-bound
    ''' event handlers from the old instance and attaches them to the new one. Setting it to Nothing
    ''' silently stops those handlers from firing.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The order in which these fields are declared has no effect on the order shown in a menu.
    ''' Display order comes from the order in which items are added to their parent's item
    ''' collection.
    ''' </summary>
    Friend WithEvents HGM7X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Menu items only appear when this strip is shown. It must be assigned to a control's
    ''' ContextMenuStrip property, or opened from code, for any of the menu-item handlers to be
    ''' reachable.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SmartGenToolStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeepSeaToolStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7110MKIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7120MKIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComApToolStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRS10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRS16ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM6XXX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM6110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM6120 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM7XXX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM7X10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM7X20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM4XX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM410 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM420 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHGM9XXX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM91XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9120ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM92XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9210ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9220ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM93XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9310ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9320ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM94XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9410ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9420ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM95XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9510ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9520ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9530ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9540ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9560ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9580ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM96XXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9610ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9620ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Visual Basic accepts non-ASCII identifiers, so this name is valid as it stands. Any Handles
    ''' clause or code reference must spell it exactly, including the non-Latin characters.
    ''' </summary>
    Friend WithEvents 其他ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7210ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7220ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7310ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7320ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7410ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7420ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE7450ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE8610ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE8620ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AMF25ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each NumericUpDown returns a Decimal from Value, clamped by the control to its Minimum and
    ''' Maximum. Callers that need an Integer or Double must convert, and rounding happens at that
    ''' conversion.
    ''' </summary>
    Friend WithEvents nudWD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMoudleID As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A ComboBox returns Nothing from SelectedItem and -1 from SelectedIndex while no entry is
    ''' chosen. Code reading these selectors must allow for that empty state.
    ''' </summary>
    Friend WithEvents cboBit As System.Windows.Forms.ComboBox
    Friend WithEvents cboContrType As System.Windows.Forms.ComboBox
    Friend WithEvents cboComPort As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as the project's own EditConfig_ control rather than a framework control. Its
    ''' behaviour therefore comes from that class, not from anything declared here.
    ''' </summary>
    Friend WithEvents EditConfig_1 As CMMS.EditConfig_
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents nudHB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other parent entries, this item can carry a DropDownItems collection of child
    ''' items. A Click handler on a parent with children still fires when the parent itself is
    ''' clicked.
    ''' </summary>
    Friend WithEvents 凯讯ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU620AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Checked property of each CheckBox is read when needed. CheckedChanged fires both for
    ''' user clicks and for assignments from code, so handlers may run during set-up.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGPS As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GU620A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A second, independent instance of the same EditConfig_ type. Changes to one do not affect
    ''' the other unless code copies values between them.
    ''' </summary>
    Friend WithEvents EditConfig_2 As CMMS.EditConfig_
    Friend WithEvents GU320AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU320BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents HGM9320ZTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HSC940ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IGNTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6110CANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6120CANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4XXXNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4010NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4020NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The last control field. A new control added in the designer gets its field declared
    ''' alongside these and is created in InitializeComponent, so the two must stay in step.
    ''' </summary>
    Friend WithEvents HGM1790NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
