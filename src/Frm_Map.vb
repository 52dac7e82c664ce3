''' <summary>
''' Shows the longitude and latitude that the connected module reports in its live data (the 经度 and
''' 纬度 words of JianKong, the same offsets in every model), in degrees, refreshed while it is open;
''' with no module answering it says so.
''' </summary>
Public Class Frm_Map
    Inherits Form

    Friend ReadOnly LblLongitude As New Label With {.AutoSize = True, .Location = New Point(16, 16)}
    Friend ReadOnly LblLatitude As New Label With {.AutoSize = True, .Location = New Point(16, 44)}
    Private WithEvents TmrRefresh As New Timer With {.Interval = 1000}

    Public Sub New()
        Name = "Frm_Map"
        ClientSize = New Size(300, 76)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Font = New Font("宋体", 10.5!, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))
        Controls.Add(LblLongitude)
        Controls.Add(LblLatitude)
    End Sub

    ''' <summary>Millionths of a degree in two words, low word first: 57184 and 1731 give 113.5.</summary>
    Friend Shared Function Degrees(Low As UInt16, High As UInt16) As Double
        Return Frm_Monitor.TwoWords(Low, High) / 1000000
    End Function

    Private Sub Frm_Map_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If LanguageSoft = Language.简体中文 Then
            Text = "经纬度"
        Else
            Text = "Longitude and Latitude"
        End If
        ShowPosition()
    End Sub

    Private Sub Frm_Map_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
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
        ShowPosition()
    End Sub

    Private Sub ShowPosition()
        If Com_Err Or ComData_Err Then
            LblLongitude.Text = Info(info_Text.未连接)
            LblLatitude.Text = ""
        Else
            Dim Captions() As String = If(LanguageSoft = Language.简体中文, {"经度: ", "纬度: "}, {"Longitude: ", "Latitude: "})
            LblLongitude.Text = Captions(0) & Format(Degrees(RealTimeData(JianKong.经度低位), RealTimeData(JianKong.经度高位)), "0.000000") & "°"
            LblLatitude.Text = Captions(1) & Format(Degrees(RealTimeData(JianKong.纬度低位), RealTimeData(JianKong.纬度高位)), "0.000000") & "°"
        End If
    End Sub
End Class
