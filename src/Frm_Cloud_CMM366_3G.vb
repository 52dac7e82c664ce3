' Declares the designer-maintained half of a Windows Forms window: a field that starts as an empty
' list, a constructor, a disposal override, and a long set of WithEvents control fields for
' panels, menu items, numeric inputs, combo boxes, labels, check boxes and two EditConfig_
' instances. The constructor runs InitializeComponent, which in the standard designer pattern
' creates the controls and assigns these fields. Until a field is assigned it holds Nothing.
' Because the fields are Friend, any code in the same assembly can read or replace them. Dispose
' releases the components container before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cloud_CMM366_3G
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own list, and it is empty after construction because nothing
    ''' shown adds to it. VB runs this initializer after the implicit base constructor call and
    ''' before the body of New.
    ''' </summary>
    Dim UCloudList As New List(Of UCCloud)

    ''' <summary>
    ''' InitializeComponent has to come first in the constructor. Any later statement or event
    ''' handler that touches a control field would otherwise meet Nothing and throw
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' window handle and base resources are still released.
        Try
            ' When disposing is False the call comes from finalization, and managed objects such
            ' as the container must not be touched. The Nothing check covers forms whose designer
            ' code never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields rewire themselves on assignment: handlers declared with a Handles clause
    ''' detach from the old object and attach to the new one. Reassigning a field moves its event
    ''' handling rather than duplicating it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HGM7X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The menu item fields that follow are typed separately from this context menu. Which item
    ''' hangs under which parent is decided where the items are built, not by these declarations.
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
    ''' Identifiers with non-ASCII letters, like this one, are legal in VB and must be referenced
    ''' exactly as spelled.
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
    ''' NumericUpDown values are Decimal and limited by Minimum and Maximum. Setting Value outside
    ''' that range throws ArgumentOutOfRangeException, so code that fills nudWD, nudJD or
    ''' nudMoudleID from stored data should clamp first.
    ''' </summary>
    Friend WithEvents nudWD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMoudleID As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' For these combo boxes, SelectedIndex is -1 and SelectedItem is Nothing while no entry is
    ''' chosen. Readers of the selection need to handle that case.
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
    ''' EditConfig_1 and EditConfig_2 are separate instances of the same CMMS.EditConfig_ type. Each
    ''' keeps its own state, so changing one does not affect the other.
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
    ''' <summary>
    ''' nudHB follows the same Decimal range rule as the other NumericUpDown fields. Converting its
    ''' Value to an integer type rounds or throws depending on the conversion used.
    ''' </summary>
    Friend WithEvents nudHB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 凯讯ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU620AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox1 and chkGPS are independent. Checked is a Boolean that reads False until set, and
    ''' CheckedChanged fires only when the value actually changes.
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
    Friend WithEvents EditConfig_2 As CMMS.EditConfig_
    Friend WithEvents GU320AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU320BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ComboBox3, like ComboBox1 and ComboBox2, is a plain ComboBox whose text may differ from its
    ''' selected item when its DropDownStyle allows typing.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents HGM9320ZTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HSC940ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IGNTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TC30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MINTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPTMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MCNTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem1 carries only a default designer name, so its role appears only in how it
    ''' is configured and handled.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6110CANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6120CANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4XXXNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4010NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4020NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM1790NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The trailing 1 is part of the identifier, and code must use HAT700ToolStripMenuItem1
    ''' exactly. No field without the suffix is declared in this class.
    ''' </summary>
    Friend WithEvents HAT700ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
