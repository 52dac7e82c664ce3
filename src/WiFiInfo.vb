' A list entry that shows a network name and a signal icon, swaps its background on hover, and
' reports double-clicks through MyClick.
Imports System.ComponentModel

Public Class WiFiInfo
    Dim _WiFiName As String
    Dim _WiFiSignalStrength As Double
    ''' <summary>
    ''' Shared, so every instance references the same pair of images.
    ''' </summary>
    Private Shared ReadOnly _hoverBackground As Image = My.Resources.wifibk2
    Private Shared ReadOnly _normalBackground As Image = My.Resources.wifibk1

    Public Property WiFiName As String
        Get
            Return _WiFiName
        End Get
        Set(value As String)
            _WiFiName = value
            Label1.Text = value
        End Set
    End Property

    Public Property WiFiSignalStrength As Double
        Get
            Return _WiFiSignalStrength
        End Get
        Set(value As Double)
            _WiFiSignalStrength = value

            ' Thresholds run from strongest down, so the first match wins: -60 misses -55 but
            ' meets -70 and shows _3, while anything below -85 shows _1.
            If value >= -55 Then
                PictureBox1.Image = My.Resources._4
            ElseIf value >= -70 Then
                PictureBox1.Image = My.Resources._3
            ElseIf value >= -85 Then
                PictureBox1.Image = My.Resources._2
            Else
                PictureBox1.Image = My.Resources._1
            End If
        End Set
    End Property

    <DescriptionAttribute("点击事件")> Event MyClick As EventHandler

    Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter, PictureBox1.MouseEnter, Me.MouseEnter
        BackgroundImage = _hoverBackground
    End Sub

    ''' <summary>
    ''' Moving between the label, picture and control surface fires a leave, then an enter, which
    ''' restores the hover image.
    ''' </summary>
    Private Sub WiFiInfo_MouseLeave(sender As Object, e As EventArgs) Handles Label1.MouseLeave, PictureBox1.MouseLeave, Me.MouseLeave
        BackgroundImage = _normalBackground
    End Sub

    Private Sub Label1_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick, PictureBox1.DoubleClick, Me.DoubleClick
        ' Goes through the setter, so Label1 also takes the trimmed text before MyClick handlers
        ' run.
        WiFiName = Trim(Label1.Text)
        RaiseEvent MyClick(Me, e)
    End Sub
End Class
