' Declares the designer-maintained half of a partial Windows Forms form: the Friend WithEvents
' fields for its panels, group box, labels, text boxes, combo boxes, check boxes, numeric up-down
' boxes, a context menu strip with many menu items and two CMMS.EditConfig_ controls, along with
' disposal and construction. Because the class is Partial, any other part with the same name
' compiles into this same type and can use these fields and UCloudList directly. Every control
' field starts as Nothing, so the constructor must call InitializeComponent before any of them is
' read. Disposal frees the components container first and then always hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cloud_CMM366_WiFi
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the base
        ' form's resources are still released; the exception then carries on to the caller.
        Try
            ' disposing is True on an explicit Dispose call and False when called from
            ' finalization, where other managed objects may already be finalized and must not be
            ' touched. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component that was added to it, so those
                ' components need no separate disposal here.
                components.Dispose()
            End If
        Finally
            ' Runs for both values of disposing, so the base form's cleanup never depends on the
            ' container step.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach each control directly. WithEvents means
    ''' any method in this class with a Handles clause naming the field is attached to whatever
    ''' object is assigned to it, and detached from the previous object when it is reassigned.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HGM7X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM8X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6X00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The menu items are separate fields. Which of them sit inside ContextMenuStrip1, or under one
    ''' another, is set where they are added to an Items or DropDownItems collection, not by the
    ''' order of these declarations.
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
    ''' VB identifiers may use any Unicode letters, so the Chinese-named items are ordinary fields.
    ''' Any Handles clause must name them exactly as written here.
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
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 凯讯ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU620AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' NumericUpDown values are Decimal. Code that reads them into Integer or Double variables
    ''' converts them, either explicitly or implicitly under the project's Option Strict setting.
    ''' </summary>
    Friend WithEvents nudHB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents nudWD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJD As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkGPS As System.Windows.Forms.CheckBox
    Friend WithEvents nudMoudleID As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboBit As System.Windows.Forms.ComboBox
    Friend WithEvents cboContrType As System.Windows.Forms.ComboBox
    Friend WithEvents cboComPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' EditConfig_1 and EditConfig_2 have type CMMS.EditConfig_ instead of a framework control.
    ''' Because they are WithEvents, any events that type raises can be bound with Handles, just
    ''' like those of the standard controls.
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
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GU620A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU621A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU630A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GU631A00ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditConfig_2 As CMMS.EditConfig_
    Friend WithEvents GU620BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' GU620BToolStripMenuItem1 is a separate field from GU620BToolStripMenuItem; the numeric
    ''' suffix only keeps the names unique. Each needs its own handler, or its own entry in a shared
    ''' Handles list.
    ''' </summary>
    Friend WithEvents GU620BToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents HGM1790NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "变量及属性定义"

    ''' <summary>
    ''' A per-form list of UCCloud objects, created empty for each instance because instance field
    ''' initializers run inside the constructor before its body. It is never Nothing inside this
    ''' class unless it is reassigned. Dim at class level makes it Private, so only this class,
    ''' including its other partial parts, can reach it.
    ''' </summary>
    Dim UCloudList As List(Of UCCloud) = New List(Of UCCloud)
#End Region

    ''' <summary>
    ''' The constructor first runs the field initializers, including the UCloudList allocation, and
    ''' then InitializeComponent. Any code added here that touches the control fields must come
    ''' after that call, or it will find them still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
