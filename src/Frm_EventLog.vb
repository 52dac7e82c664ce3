''' <summary>
''' The SD卡记录 page: the records the module keeps on its SD card. Read asks Main_Work for the records
''' from the first to the last number given (1 is the newest), and ReadSDCard_Flag(True) lists what
''' Common.ReadSDCard_Data and SaveEventLog stored in SDCardRecord, newest first, one column per
''' SDCardList_Index; the alarm column holds the alarm bytes as they are stored.
''' </summary>
Public Class Frm_EventLog
    Inherits Form

    Friend ReadOnly NudFirst As New NumericUpDown With {.Minimum = 1, .Maximum = Integer.MaxValue, .Value = 1, .Width = 100}
    Friend ReadOnly NudLast As New NumericUpDown With {.Minimum = 1, .Maximum = Integer.MaxValue, .Value = 20, .Width = 100}
    Friend WithEvents BtnRead As New Button With {.Size = New Size(90, 26)}
    Friend ReadOnly LstRecords As New ListView With {.View = View.Details, .FullRowSelect = True, .GridLines = True,
        .Location = New Point(13, 48), .Size = New Size(760, 480)}
    Private ReadOnly LblFirst As New Label With {.AutoSize = True}
    Private ReadOnly LblLast As New Label With {.AutoSize = True}
    Private ReadOnly LblState As New Label With {.AutoSize = True}

    Public Sub New()
        Name = "Frm_EventLog"
        ClientSize = New Size(786, 540)
        Dim X As Integer = 13
        For Each Item As Control In New Control() {LblFirst, NudFirst, LblLast, NudLast, BtnRead, LblState}
            Item.Location = New Point(X, If(TypeOf Item Is Label, 16, 12))
            X += If(TypeOf Item Is Label, 90, Item.Width + 20)
            Controls.Add(Item)
        Next
        Controls.Add(LstRecords)
    End Sub

    Private Sub Frm_EventLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Linguister()
    End Sub

    Private Sub Linguister()
        Dim Captions() As String
        If LanguageSoft = Language.简体中文 Then
            LblFirst.Text = "起始记录号"
            LblLast.Text = "截止记录号"
            BtnRead.Text = "读取"
            Captions = SDList_C
        Else
            LblFirst.Text = "First No."
            LblLast.Text = "Last No."
            BtnRead.Text = "Read"
            Captions = SDList_E
        End If
        LstRecords.Columns.Clear()
        For Each Caption As String In Captions
            LstRecords.Columns.Add(Caption, 90)
        Next
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        SDCard_StartID = NudFirst.Value
        SDCard_EndID = Math.Max(NudFirst.Value, NudLast.Value)
        BtnRead.Enabled = False
        LblState.Text = If(LanguageSoft = Language.简体中文, "正在读取...", "Reading...")
        ComCmd.ReadSDCard_Data = True
    End Sub

    ''' <summary>True when Main_Work has read the records asked for, False when it gave up.</summary>
    Public Sub ReadSDCard_Flag(ReadOK As Boolean)
        BtnRead.Enabled = True
        LblState.Text = ""
        If Not ReadOK Then Exit Sub
        LstRecords.BeginUpdate()
        LstRecords.Items.Clear()
        ' An empty card leaves one blank record.
        For Index As Integer = 0 To UBound(SDCardRecord)
            With SDCardRecord(Index)
                If .Date1 Is Nothing Then Continue For
                Dim Alarms As String = String.Join(" ", .WarnList0, .WarnList1, .WarnList2, .WarnList3, .WarnList4, .WarnList5,
                                                   .WarnList6, .WarnList7, .WarnList8, .WarnList9, .WarnList10)
                LstRecords.Items.Add(New ListViewItem(New String() {SDCard_StartID + Index, .Date1, .Time1, .Action, .Respond,
                    .FlagBit, .Maintain_h, .GenStatus, .EngineHour, .StartTimes, .PowerA, .PowerB, .PowerC, .OilPress, .Level,
                    .Speed, .BatteryVolt, .DVolt, .kW, .Factor, Alarms, .GEN_UAB, .GEN_UBC, .GEN_UCA, .GEN_Freq, .GEN_IA, .GEN_IB,
                    .GEN_IC, .WaterTemp, .CATBatteryVolt, .Longitude, .Latitude, .Altitude, .Signal, .MMC_MNC, .Y_M_D}))
            End With
        Next
        LstRecords.EndUpdate()
    End Sub
End Class
