' Declares the designer half of a Windows Forms form: its constructor, its disposal override and
' the control fields its layout code fills in. Every control field is declared WithEvents, so
' handlers elsewhere in the partial class can bind to these controls through Handles clauses. The
' fields stay Nothing until assigned, so the constructor's call to InitializeComponent has to come
' before any code that reads them. Disposal first releases the components container and then
' always passes control to the base Form.
Imports System.Runtime.InteropServices
Imports ThoughtWorks.QRCode.Codec

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cloud_CMM366B_4G
    Inherits System.Windows.Forms.Form

    '定义集合，用来保存多个Uc
    Dim UCloudList As New List(Of UCCloud)

    ''' <summary>
    ''' Any work added here that touches a control field must come after InitializeComponent,
    ''' because until then those fields are still Nothing and reading them throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs, so the window handle and child
        ' controls get released, even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched, so only the unmanaged cleanup in the base class runs.
            ' The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its own child controls and window handle, so controls placed
            ' on the form need no separate release here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a Handles clause attach a handler to whatever object this field holds. If
    ''' the field is assigned a new control, the handlers move to the new object and are removed
    ''' from the old one.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents nudWD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMoudleID As System.Windows.Forms.NumericUpDown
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
    ''' EditConfig_1 and EditConfig_2 share the same type, so they are two separate instances of one
    ''' control and their events are handled separately.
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
    ''' The menu item fields from here on are WithEvents, so each entry can have its own Click
    ''' handler. Removing a field breaks any Handles clause that names it.
    ''' </summary>
    Friend WithEvents 凯讯ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU620AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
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
    ''' Any handler for this second instance has to name EditConfig_2 in its Handles clause, or it
    ''' will only respond to the first instance.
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
    Friend WithEvents MINTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SPTMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MCNTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ALC708ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4XXXNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4010NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM4020NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A new menu entry needs a field declared WithEvents like the ones above before a handler can
    ''' bind to it with Handles.
    ''' </summary>
    Friend WithEvents HGM1790NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
