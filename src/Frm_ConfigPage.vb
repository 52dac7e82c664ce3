''' <summary>
''' The plain settings page: one block of ContrConfig.BigConfigList, found by the block's Name, shown
''' one row per member of an enum whose values are register indexes in that block. Members named
''' 保留 (reserved) or 总数 (count), and members past the end of the block, are left out. A run of
''' numbered members that holds text (站点名称1..20, APN1..20, ...) is one TextBox, two ASCII
''' characters a register, or one Unicode character a register for module names, people, phone,
''' dates and descriptions. Every other member is a NumericUpDown holding the raw register value.
''' Subclasses give the block and the enum, e.g. MyBase.New("GPS", GetType(Enum_CMM366_4G.Config_GPS)).
''' </summary>
Public Class Frm_ConfigPage
    Inherits Form

    ''' <summary>One row of the page: Count registers from Index of the block, edited by Box.</summary>
    Private Class Row
        Public Index As Integer
        Public Count As Integer
        Public Unicode As Boolean
        Public Box As Control
    End Class

    ''' <summary>
    ''' A numbered run is text when its name holds one of these words; IP地址1..4, 子网掩码1..4 and the
    ''' like stay numbers.
    ''' </summary>
    Private Shared ReadOnly TextWords() As String = {"名称", "URL", "用户名", "密码", "APN", "号码", "描述", "联系电话", "安装时间"}
    ''' <summary>Text runs stored one Unicode character a register, as the cloud pages store them.</summary>
    Private Shared ReadOnly UnicodeWords() As String = {"调试人员", "联系电话", "安装时间"}

    Private ReadOnly BlockName As String
    Private ReadOnly FieldEnum As Type
    Private ReadOnly Rows As New List(Of Row)
    Private ReadOnly GroupBox1 As New GroupBox With {.Location = New Point(13, 10), .ForeColor = Color.Blue,
        .Font = New Font("宋体", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte))}
    Private ReadOnly Panel1 As New Panel With {.Location = New Point(3, 22), .ForeColor = Color.Black,
        .Font = New Font("宋体", 10.5!, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))}

    ''' <summary>For the designer only: a page with no block shows no rows.</summary>
    Protected Sub New()
        Me.New("", Nothing)
    End Sub

    Protected Sub New(BlockName As String, FieldEnum As Type)
        Me.BlockName = BlockName
        Me.FieldEnum = FieldEnum
        Name = [GetType]().Name
        ClientSize = New Size(735, 488)
        GroupBox1.Controls.Add(Panel1)
        Controls.Add(GroupBox1)
    End Sub

    Private Sub Frm_ConfigPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
        BuildRows()
        ReadValue()
    End Sub

    Private Sub Frm_ConfigPage_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            Select Case ReadWriteFlag
                Case _ReadWriteFlag.读配置
                    ReadValue()
                Case _ReadWriteFlag.写配置
                    WriteValue()
            End Select
        End If
    End Sub

    ''' <summary>Leaving the page keeps its values, except when the model is being changed.</summary>
    Private Sub Frm_ConfigPage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ReadWriteFlag = _ReadWriteFlag.更换型号 Then Exit Sub
        WriteValue()
    End Sub

    ''' <summary>Row labels are the enum's member names; the frame takes the node's text.</summary>
    Private Sub Linguister()
        If Text <> "" Then
            GroupBox1.Text = Text
        ElseIf LanguageSoft = Language.简体中文 Then
            GroupBox1.Text = BlockName & "设置"
        Else
            GroupBox1.Text = BlockName & " Settings"
        End If
    End Sub

    ''' <summary>The block is looked up each time, since ContrConfig changes with the model.</summary>
    Private Function GetBlock() As BigConfig
        If ContrConfig IsNot Nothing Then
            For Each Item As BigConfig In ContrConfig.BigConfigList
                If Item.Name = BlockName Then Return Item
            Next
        End If
        Throw New Exception("No block """ & BlockName & """ in " & If(ContrConfig Is Nothing, "", ContrConfig.Name))
    End Function

    Private Sub BuildRows()
        Rows.Clear()
        Panel1.Controls.Clear()
        If FieldEnum Is Nothing Then Exit Sub
        Dim Length As Integer = Integer.MaxValue
        Try
            Length = GetBlock().ConfigList.Count
        Catch ex As Exception
            ' ReadValue reports the missing block.
        End Try

        ' GetNames and GetValues both come sorted by value, so they pair up.
        Dim AllNames() As String = [Enum].GetNames(FieldEnum)
        Dim AllValues As Array = [Enum].GetValues(FieldEnum)
        Dim Names As New List(Of String)
        Dim Values As New List(Of Integer)
        For Index As Integer = 0 To AllNames.Length - 1
            Dim Value As Integer = Convert.ToInt32(AllValues.GetValue(Index))
            If AllNames(Index).Contains("保留") OrElse AllNames(Index) = "总数" Then Continue For
            If Value < 0 OrElse Value >= Length OrElse Values.Contains(Value) Then Continue For
            Names.Add(AllNames(Index))
            Values.Add(Value)
        Next

        Dim Y As Integer = 6
        Dim Width As Integer = 400
        Dim Item As Integer = 0
        Do While Item < Names.Count
            Dim Count As Integer = TextRun(Names, Values, Item)
            Dim NewRow As New Row With {.Index = Values(Item), .Count = Math.Max(Count, 1)}
            Dim Caption As String = Names(Item)
            If Count > 0 Then
                Caption = Caption.Substring(0, Caption.Length - 1)
                NewRow.Unicode = Caption Like "模块#*" OrElse UnicodeWords.Any(Function(Word) Caption.StartsWith(Word))
                Dim Chars As Integer = If(NewRow.Unicode, Count, Count * 2)
                NewRow.Box = New TextBox With {.MaxLength = Chars, .Width = Math.Min(Math.Max(Chars * 9, 120), 420)}
            Else
                NewRow.Box = New NumericUpDown With {.Minimum = 0, .Maximum = 65535, .Width = 100}
            End If
            NewRow.Box.Location = New Point(220, Y)
            Panel1.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Location = New Point(12, Y + 4)})
            Panel1.Controls.Add(NewRow.Box)
            Width = Math.Max(Width, NewRow.Box.Right + 12)
            Rows.Add(NewRow)
            Y += 28
            Item += NewRow.Count
        Loop
        Panel1.Size = New Size(Width, Y + 6)
        GroupBox1.Size = New Size(Width + 6, Y + 34)
    End Sub

    ''' <summary>
    ''' How many members from Start form one text field: Start must be named prefix &amp; 1 with a text
    ''' word in the prefix, and prefix &amp; 2, prefix &amp; 3, ... must follow at the next registers.
    ''' 0 when Start begins no such run of two or more.
    ''' </summary>
    Private Shared Function TextRun(Names As List(Of String), Values As List(Of Integer), Start As Integer) As Integer
        If Not Names(Start).EndsWith("1") Then Return 0
        Dim Prefix As String = Names(Start).Substring(0, Names(Start).Length - 1)
        If Not TextWords.Any(Function(Word) Prefix.Contains(Word)) Then Return 0
        Dim Count As Integer = 1
        Do While Start + Count < Names.Count AndAlso Names(Start + Count) = Prefix & (Count + 1) _
            AndAlso Values(Start + Count) = Values(Start) + Count
            Count += 1
        Loop
        Return If(Count >= 2, Count, 0)
    End Function

    Private Shared Function ReadText(Block As BigConfig, Item As Row) As String
        If Item.Unicode Then
            Return UnicodeToChar(Block.ConfigList, Item.Count, Item.Index).TrimEnd(ChrW(0))
        End If
        Return AsciiToChar(Block.ConfigList, Item.Count * 2, Item.Index)
    End Function

    Private Sub ReadValue()
        Try
            If Rows.Count = 0 Then Exit Sub
            Dim Block As BigConfig = GetBlock()
            For Each Item As Row In Rows
                If TypeOf Item.Box Is NumericUpDown Then
                    CType(Item.Box, NumericUpDown).Value = Block.ConfigList(Item.Index).IndataValue
                Else
                    Item.Box.Text = ReadText(Block, Item)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Text is written back only when it was changed, so registers the text cannot show (bytes 0 or
    ''' 127 and above) stay as the module holds them.
    ''' </summary>
    Private Sub WriteValue()
        Try
            If Rows.Count = 0 Then Exit Sub
            Dim Block As BigConfig = GetBlock()
            For Each Item As Row In Rows
                If TypeOf Item.Box Is NumericUpDown Then
                    Block.ConfigList(Item.Index).IndataValue = CUShort(Val(Item.Box.Text))
                ElseIf Item.Box.Text <> ReadText(Block, Item) Then
                    If Item.Unicode Then
                        CharToUnicode(Block.ConfigList, Item.Count, Item.Index, Item.Box.Text)
                    Else
                        CharToAscii(Block.ConfigList, Item.Count * 2, Item.Index, Item.Box.Text)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
