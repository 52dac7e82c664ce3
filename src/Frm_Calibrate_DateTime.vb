''' <summary>
''' The 数据校准 page: the module's calibration registers from 9000, one row per member of the model's
''' CompanyJZ enum among those Main_Work reads (members named 保留 or 总数 left out). Main_Work reads
''' them while ComCmd.ReadJZData is set and sets JZCSFlag; Write hands it the changed values in
''' JZDataBuf (65535 for the others, so a register cannot be set to 65535) and reads them back once
''' Main_Work has cleared ComCmd.WriteJZData. Main_Work decides by the operate level whether to write.
''' </summary>
Public Class Frm_Calibrate_DateTime
    Inherits Form

    ''' <summary>Register offset from 9000, and the box that shows it.</summary>
    Friend ReadOnly Boxes As New Dictionary(Of Integer, NumericUpDown)
    ''' <summary>The values last read, which Write compares against.</summary>
    Private ReadValues() As UInt16
    Private Count As Integer
    Private Writing As Boolean
    Private Const RowsPerColumn As Integer = 16
    Private WithEvents TmrRefresh As New Timer With {.Interval = 200}
    Friend WithEvents BtnRead As New Button With {.Size = New Size(90, 28)}
    Friend WithEvents BtnWrite As New Button With {.Size = New Size(90, 28)}
    Private ReadOnly GroupBox1 As New GroupBox With {.Location = New Point(13, 10), .ForeColor = Color.Blue,
        .Font = New Font("宋体", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte))}
    Private ReadOnly Panel1 As New Panel With {.Location = New Point(3, 22), .ForeColor = Color.Black,
        .Font = New Font("宋体", 10.5!, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))}

    Public Sub New()
        Name = "Frm_Calibrate_DateTime"
        ClientSize = New Size(735, 488)
        GroupBox1.Controls.Add(Panel1)
        Controls.Add(GroupBox1)
        Controls.Add(BtnRead)
        Controls.Add(BtnWrite)
    End Sub

    ''' <summary>The CompanyJZ enum of the model in ContrConfig.</summary>
    Private Shared Function CompanyJZType() As Type
        If TypeOf ContrConfig Is CMM366B_4G_DORMENIA_RF OrElse TypeOf ContrConfig Is CMM376_4G Then Return GetType(Enum_CMM366_DORMENIA_RF.CompanyJZ)
        If TypeOf ContrConfig Is CMM366_3G Then Return GetType(Enum_CMM366_3G.CompanyJZ)
        If TypeOf ContrConfig Is CMM368_contr Then Return GetType(Enums.CompanyJZ)
        Return GetType(Enum_CMM366_4G.CompanyJZ)
    End Function

    Private Sub Frm_Calibrate_DateTime_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
        BuildRows()
        RequestRead()
    End Sub

    Private Sub Frm_Calibrate_DateTime_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        TmrRefresh.Enabled = Visible
    End Sub

    ''' <summary>Closing the page disposes it; its timer goes with it.</summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            TmrRefresh.Dispose()
            ' Main_Work reads on every pass while ReadJZData is set, so leaving the page stops it.
            ComCmd.ReadJZData = False
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub Linguister()
        If LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = If(Text <> "", Text, "数据校准")
            BtnRead.Text = "读取"
            BtnWrite.Text = "写入"
        Else
            GroupBox1.Text = If(Text <> "", Text, "Module Adjust")
            BtnRead.Text = "Read"
            BtnWrite.Text = "Write"
        End If
    End Sub

    Private Sub BuildRows()
        ' As many registers as Main_Work reads for this model.
        Count = If(ContrConfig.Name = ContrNames(13) Or ContrConfig.Name = ContrNames(15), 68, 9)
        Dim JZType As Type = CompanyJZType()
        For Each Member As Object In [Enum].GetValues(JZType)
            Dim Index As Integer = Convert.ToInt32(Member)
            Dim Caption As String = [Enum].GetName(JZType, Member)
            If Caption.Contains("保留") OrElse Caption = "总数" OrElse Index >= Count OrElse Boxes.ContainsKey(Index) Then Continue For
            ' Columns of RowsPerColumn rows, so the 68 registers of the DORMENIA models fit the page.
            Dim X As Integer = (Boxes.Count \ RowsPerColumn) * 380 + 12
            Dim Y As Integer = (Boxes.Count Mod RowsPerColumn) * 28 + 6
            Dim Box As New NumericUpDown With {.Minimum = 0, .Maximum = 65535, .Width = 100, .Location = New Point(X + 250, Y)}
            Panel1.Controls.Add(New Label With {.Text = Frm_ConfigPage.RowLabel(Caption), .AutoSize = True, .Location = New Point(X, Y + 4)})
            Panel1.Controls.Add(Box)
            Boxes.Add(Index, Box)
        Next
        Dim Columns As Integer = Math.Max(1, (Boxes.Count + RowsPerColumn - 1) \ RowsPerColumn)
        Panel1.Size = New Size(Columns * 380, Math.Min(Boxes.Count, RowsPerColumn) * 28 + 12)
        GroupBox1.Size = New Size(Panel1.Width + 6, Panel1.Height + 28)
        BtnRead.Location = New Point(GroupBox1.Left, GroupBox1.Bottom + 10)
        BtnWrite.Location = New Point(BtnRead.Right + 20, BtnRead.Top)
    End Sub

    Private Sub RequestRead()
        JZCSFlag = False
        ComCmd.ReadJZData = True
    End Sub

    Private Sub TmrRefresh_Tick(sender As Object, e As EventArgs) Handles TmrRefresh.Tick
        If JZCSFlag Then
            JZCSFlag = False
            ComCmd.ReadJZData = False
            ReadValues = JZCSData.Take(Count).ToArray()
            For Each Item In Boxes
                Item.Value.Value = ReadValues(Item.Key)
            Next
        ElseIf Writing AndAlso ComCmd.WriteJZData = 0 Then
            Writing = False
            RequestRead()
        End If
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        RequestRead()
    End Sub

    ''' <summary>
    ''' Main_Work writes entry i of JZDataBuf to the start register + i of the module whose address is
    ''' in the upper 16 bits of WriteJZData, the start register in the lower 16.
    ''' </summary>
    Private Sub BtnWrite_Click(sender As Object, e As EventArgs) Handles BtnWrite.Click
        If ReadValues Is Nothing Then Exit Sub
        Dim Buffer(Count - 1) As UInt16
        For Index As Integer = 0 To Count - 1
            Buffer(Index) = 65535
        Next
        For Each Item In Boxes
            If Item.Value.Value <> ReadValues(Item.Key) Then Buffer(Item.Key) = Item.Value.Value
        Next
        JZDataBuf = Buffer
        Writing = True
        ComCmd.WriteJZData = (CUInt(ModAddr) << 16) + Addr_CompanyJZ
    End Sub
End Class
