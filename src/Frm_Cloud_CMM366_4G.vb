Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.Form
Imports System.Security.Cryptography
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks.QRCode.Codec.Util
Imports System.Net.NetworkInformation
Imports System.Net.Sockets


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cloud_CMM366_4G
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are Friend WithEvents, so any Handles clause in this partial class is wired to
    ''' whatever instance the field holds. Assigning a new control to a field detaches those
    ''' handlers from the old instance and attaches them to the new one. Setting a field to Nothing
    ''' silently stops its Handles methods from firing.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' GroupBox1 is a container control. Controls placed in its Controls collection are hidden,
    ''' disabled and disposed together with it, so moving a control into or out of it changes that
    ''' control's visibility and lifetime.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The ToolStripMenuItem fields from here down are separate objects, even where two names
    ''' differ only by a suffix. A Handles clause that lists one item does not cover a similarly
    ''' named item; each needs its own entry.
    ''' </summary>
    Friend WithEvents HGM7X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ContextMenuStrip1 appears only after it is assigned to a control's ContextMenuStrip property
    ''' or opened with Show. Declaring the field puts nothing on screen.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripMenuItem that has child items in DropDownItems still raises its own Click when
    ''' the user selects it, and it also opens its submenu. Clicking a child raises only the child's
    ''' Click, so a handler on a parent item does not run for its children.
    ''' </summary>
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
    ''' Identifiers written with Chinese characters, like this one and two other menu fields below,
    ''' are legal Visual Basic names. Handles clauses and code must use the exact same spelling.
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
    ''' <summary>
    ''' TextChanged fires on every edit, including when code assigns Text. A handler that writes
    ''' back to Text re-enters itself unless it first checks whether the value has changed.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum. Code that assigns an
    ''' out-of-range value gets ArgumentOutOfRangeException, while user input is clamped on
    ''' validation. For example, with Minimum 0 and Maximum 100, typing 101 ends as 100, but
    ''' assigning 101 from code throws, so clamp before setting.
    ''' </summary>
    Friend WithEvents nudWD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJD As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' ValueChanged fires for values set by code as well as by the user. Loading stored settings
    ''' into this control therefore runs its handlers too.
    ''' </summary>
    Friend WithEvents nudMoudleID As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while nothing is chosen, so code must handle
    ''' that case before converting the selection. If the style lets the user type, Text can hold a
    ''' value that is not in Items while SelectedIndex stays -1.
    ''' </summary>
    Friend WithEvents cboBit As System.Windows.Forms.ComboBox
    Friend WithEvents cboContrType As System.Windows.Forms.ComboBox
    Friend WithEvents cboComPort As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Label's UseMnemonic defaults to True, so an ampersand in its Text underlines the next
    ''' character instead of showing. Text built at run time that contains &amp; must double it to
    ''' display it.
    ''' </summary>
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field and EditConfig_2 are both declared as EditConfig_, once qualified with CMMS and
    ''' once not. Inside Namespace CMMS both names resolve to the same type, and no import here
    ''' brings in another EditConfig_.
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
    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected. When Button1 is disabled or
    ''' hidden, calling it from code does nothing.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal, and converting it with CInt rounds half to even. For example, 2.5
    ''' becomes 2 and 3.5 becomes 4, which matters if this value feeds an integer field.
    ''' </summary>
    Friend WithEvents nudHB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 凯讯ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Once a ComboBox's DataSource is set, its Items list comes from that source. Calling
    ''' Items.Add at that point throws ArgumentException, so fill one way or the other, not both.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckedChanged fires when code sets Checked, not only on a user click. With ThreeState
    ''' enabled, Checked also reads True for the Indeterminate state, so test CheckState when the
    ''' difference matters.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGPS As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' GU620A00ToolStripMenuItem and GU620AToolStripMenuItem, declared further down, are two
    ''' separate fields. The same holds for the GU621A, GU630A and GU631A pairs, so a change to one
    ''' item's handler leaves its twin untouched.
    ''' </summary>
    Friend WithEvents GU620A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' EditConfig_1 and EditConfig_2 hold separate instances. Each keeps its own state and raises
    ''' its own events, so handlers written for one do not see changes made in the other.
    ''' </summary>
    Friend WithEvents EditConfig_2 As EditConfig_
    Friend WithEvents GU320AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' HGM9320ZTEToolStripMenuItem is a different field from HGM9320ToolStripMenuItem. Code that
    ''' checks which model item was chosen must test each object, not a shared name prefix.
    ''' </summary>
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
    ''' The field name ends in 1, yet no field of the same name without that suffix is declared in
    ''' this class. Use it as it stands.
    ''' </summary>
    Friend WithEvents ALC708ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4XXXNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4010NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4020NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM1790NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 昆仑通态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TPC1061TiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU620AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU320BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSE8660ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9420NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9510NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The order of these declarations does not set the order on screen or in menus. That order
    ''' comes from how items are added to their parent collections.
    ''' </summary>
    Friend WithEvents APC715ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "定义部分"

    '云服务的消息接口传过来的的消息对象
    Dim UCloudList As New List(Of UCCloud)

#End Region

    ''' <summary>
    ''' Every control field on this form holds Nothing until InitializeComponent runs. Code that
    ''' reads or sets a control, or subscribes to its events by hand, must come after this call or
    ''' it throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Marks Dispose as non-user code, so under Just My Code the debugger steps over it rather than
    ''' into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try has no Catch. An exception from components.Dispose still reaches the caller,
        ' after the Finally block has run.
        Try
            ' disposing is False when the call comes from the finalizer. Other managed objects may
            ' already be finalized by then, so the container is disposed only on an explicit
            ' Dispose call. components stays Nothing when no components were registered with it,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                ' Container.Dispose disposes each component it holds, starting from the last one
                ' added. It also removes each component's site, so a disposed component is no
                ' longer tied to this form's container.
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base Form still releases its handle and child controls
            ' even when disposing the container throws. If it were moved out of Finally, an
            ' exception above would leave the window resources to the finalizer.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
