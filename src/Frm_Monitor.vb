''' <summary>
''' The 模块监控 page: the live data that Main_Work polls from the module (Define.RealTimeData), one
''' row per member of the model's JianKong enum, refreshed while the page is shown. The status words
''' JianKong0 to JianKong3 are shown bit by bit, named by the members of their own enums; longitude,
''' latitude and altitude are each one row made of their two words. Members named 保留 (reserved) or
''' 总数 (count) are left out. One page serves every model; each model's small class names its
''' enums, e.g. MyBase.New(GetType(Enum_CMM366_4G.JianKong), GetType(Enum_CMM366_4G.JianKong0), ...).
''' </summary>
Public Class Frm_Monitor
    Inherits Form

    ''' <summary>One shown value: a word, one bit of a status word, or a value made of two words.</summary>
    Friend Class Row
        Public Name As String
        Public Index As Integer
        Public Bit As Integer = -1
        ''' <summary>Decimal places for GetMonitorValue, -1 for the word as it is.</summary>
        Public Point As Integer = -1
        ''' <summary>For a two-word value (low word at Index, high word after it): what one unit is.</summary>
        Public Scale As Double
        Public Value As New Label With {.AutoSize = True}

        Public Function Text(Data() As UInt16) As String
            If Bit >= 0 Then Return If(BitState(Data(Index), Bit), "1", "0")
            If Scale > 0 Then Return Format(TwoWords(Data(Index), Data(Index + 1)) / Scale, If(Scale = 10, "0.0", "0.000000"))
            If Point > 0 Then Return GetMonitorValue(Data(Index), Point)
            Return Data(Index)
        End Function
    End Class

    ''' <summary>
    ''' Two-word values: the low word's member, the row's name and the scale. Longitude and latitude
    ''' are in millionths of a degree and altitude in tenths of a metre, as the GPS settings keep them.
    ''' </summary>
    Private Shared ReadOnly Pairs(,) As Object = {{"经度低位", "经度", 1000000.0}, {"纬度低位", "纬度", 1000000.0}, {"海拔高度L", "海拔高度", 10.0}}
    Private Shared ReadOnly PairHighs() As String = {"经度高位", "纬度高位", "海拔高度H"}
    ''' <summary>Voltages in tenths, as SaveEventLog shows the module's battery voltage.</summary>
    Private Shared ReadOnly Tenths() As String = {"模块电压", "电池电压"}
    Private Const RowsPerColumn As Integer = 22

    Friend ReadOnly Rows As New List(Of Row)
    Private WithEvents TmrRefresh As New Timer With {.Interval = 500}
    Private ReadOnly GroupBox1 As New GroupBox With {.Location = New Point(13, 10), .ForeColor = Color.Blue,
        .Font = New Font("宋体", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte))}
    Private ReadOnly Panel1 As New Panel With {.Location = New Point(3, 22), .ForeColor = Color.Black,
        .Font = New Font("宋体", 10.5!, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))}

    ''' <summary>For the designer only: a page with no enum shows no rows.</summary>
    Protected Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>Words is the JianKong enum; Bits the enums of JianKong0, JianKong1, ... (Nothing: shown as a word).</summary>
    Protected Sub New(Words As Type, ParamArray Bits() As Type)
        Name = [GetType]().Name
        ClientSize = New Size(735, 488)
        If Words IsNot Nothing Then BuildRows(Words, Bits)
        GroupBox1.Controls.Add(Panel1)
        Controls.Add(GroupBox1)
    End Sub

    ''' <summary>
    ''' Two words as one signed 32-bit value, low word first: 57184 and 1731 give 113500000.
    ''' </summary>
    Friend Shared Function TwoWords(Low As UInt16, High As UInt16) As Integer
        Return Cint32(High * 65536UI + Low)
    End Function

    Private Sub BuildRows(Words As Type, Bits() As Type)
        ' GetNames and GetValues both come sorted by value, so they pair up.
        Dim AllNames() As String = [Enum].GetNames(Words)
        Dim AllValues As Array = [Enum].GetValues(Words)
        For Item As Integer = 0 To AllNames.Length - 1
            Dim Member As String = AllNames(Item)
            Dim Index As Integer = Convert.ToInt32(AllValues.GetValue(Item))
            If Member.Contains("保留") OrElse Member = "总数" OrElse PairHighs.Contains(Member) Then Continue For
            If Index > UBound(RealTimeData) Then Continue For
            Dim Word As Integer = Array.IndexOf({"JianKong0", "JianKong1", "JianKong2", "JianKong3"}, Member)
            If Word >= 0 AndAlso Word < Bits.Length AndAlso Bits(Word) IsNot Nothing Then
                For Each Bit As Object In [Enum].GetValues(Bits(Word))
                    Dim BitName As String = [Enum].GetName(Bits(Word), Bit)
                    If BitName.Contains("保留") OrElse BitName = "总数" Then Continue For
                    Rows.Add(New Row With {.Name = BitName, .Index = Index, .Bit = Convert.ToInt32(Bit)})
                Next
                Continue For
            End If
            Dim NewRow As New Row With {.Name = Member, .Index = Index}
            For Pair As Integer = 0 To Pairs.GetUpperBound(0)
                If Member = Pairs(Pair, 0) Then NewRow.Name = Pairs(Pair, 1) : NewRow.Scale = Pairs(Pair, 2)
            Next
            If Tenths.Contains(Member) Then NewRow.Point = 1
            Rows.Add(NewRow)
        Next

        For Item As Integer = 0 To Rows.Count - 1
            Dim X As Integer = (Item \ RowsPerColumn) * 330 + 12
            Dim Y As Integer = (Item Mod RowsPerColumn) * 24 + 6
            Panel1.Controls.Add(New Label With {.Text = Frm_ConfigPage.RowLabel(Rows(Item).Name), .AutoSize = True, .Location = New Point(X, Y)})
            Rows(Item).Value.Location = New Point(X + 200, Y)
            Panel1.Controls.Add(Rows(Item).Value)
        Next
        Dim Columns As Integer = Math.Max(1, (Rows.Count + RowsPerColumn - 1) \ RowsPerColumn)
        Panel1.Size = New Size(Columns * 330 + 12, Math.Min(Rows.Count, RowsPerColumn) * 24 + 12)
        GroupBox1.Size = New Size(Panel1.Width + 6, Panel1.Height + 28)
    End Sub

    Private Sub Frm_Monitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
        ShowValues()
    End Sub

    Private Sub Frm_Monitor_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        TmrRefresh.Enabled = Visible
    End Sub

    ''' <summary>Closing the page disposes it; its timer goes with it.</summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            TmrRefresh.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub TmrRefresh_Tick(sender As Object, e As EventArgs) Handles TmrRefresh.Tick
        ShowValues()
    End Sub

    ''' <summary>
    ''' Row labels are the enums' member names, in English their Frm_ConfigPage.RowLabel, set as the
    ''' rows are built; a change of language opens the page anew. The frame takes the node's text.
    ''' </summary>
    Private Sub Linguister()
        If Text <> "" Then
            GroupBox1.Text = Text
        ElseIf LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = "模块监控"
        Else
            GroupBox1.Text = "Module Monitoring"
        End If
    End Sub

    ''' <summary>"---" for every value while no module answers.</summary>
    Private Sub ShowValues()
        For Each Item As Row In Rows
            Dim Shown As String = If(Com_Err Or ComData_Err, "---", Item.Text(RealTimeData))
            If Item.Value.Text <> Shown Then Item.Value.Text = Shown
        Next
    End Sub
End Class

Public Class Frm_Monitor_CMM366B_4G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_4G.JianKong), GetType(Enum_CMM366_4G.JianKong0), GetType(Enum_CMM366_4G.JianKong1),
                   GetType(Enum_CMM366_4G.JianKong2), GetType(Enum_CMM366_4G.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM366_4G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_4G.JianKong), GetType(Enum_CMM366_4G.JianKong0), GetType(Enum_CMM366_4G.JianKong1),
                   GetType(Enum_CMM366_4G.JianKong2), GetType(Enum_CMM366_4G.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM365_2G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM365_2G.JianKong), GetType(Enum_CMM365_2G.JianKong0), GetType(Enum_CMM365_2G.JianKong1),
                   GetType(Enum_CMM365_2G.JianKong2), GetType(Enum_CMM365_2G.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM366_WiFi
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_WiFi.JianKong), GetType(Enum_CMM366_WiFi.JianKong0), GetType(Enum_CMM366_WiFi.JianKong1),
                   GetType(Enum_CMM366_WiFi.JianKong2), GetType(Enum_CMM366_WiFi.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM376_4G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM376_4G.JianKong), GetType(Enum_CMM376_4G.JianKong0), GetType(Enum_CMM376_4G.JianKong1),
                   GetType(Enum_CMM376_4G.JianKong2), GetType(Enum_CMM376_4G.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM366_ET
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_ET.JianKong), GetType(Enum_CMM366_ET.JianKong0), GetType(Enum_CMM366_ET.JianKong1),
                   GetType(Enum_CMM366_ET.JianKong2), GetType(Enum_CMM366_ET.JianKong3))
    End Sub
End Class

Public Class Frm_Monitor_CMM366_3G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_3G.JianKong), GetType(Enum_CMM366_3G.JianKong0), GetType(Enum_CMM366_3G.JianKong1),
                   GetType(Enum_CMM366_3G.JianKong2), GetType(Enum_CMM366_3G.JianKong3))
    End Sub
End Class

''' <summary>CMM368 has the Ethernet layout of Enums.vb, which names no bits of JianKong3.</summary>
Public Class Frm_Monitor_CMM368
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enums.JianKong), GetType(Enums.JianKong0), GetType(Enums.JianKong1), GetType(Enums.JianKong2))
    End Sub
End Class

Public Class Frm_Monitor_CMM365_4G
    Inherits Frm_Monitor
    Public Sub New()
        MyBase.New(GetType(Enum_CMM366_4G.JianKong), GetType(Enum_CMM366_4G.JianKong0), GetType(Enum_CMM366_4G.JianKong1),
                   GetType(Enum_CMM366_4G.JianKong2), GetType(Enum_CMM366_4G.JianKong3))
    End Sub
End Class
