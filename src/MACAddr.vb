''' <summary>A MAC address as six two-digit hexadecimal boxes, one byte each.</summary>
Public Class MACAddr
    Inherits UserControl

    Private ReadOnly Bytes() As TextBox

    Public Sub New()
        Bytes = New TextBox(5) {}
        For Index As Integer = 0 To 5
            ' Box k holds two hex digits at x = k × 38 with width 36; the sixth box ends at 226,
            ' inside the 230-pixel control.
            Bytes(Index) = New TextBox With {.MaxLength = 2, .Width = 36, .Location = New Point(Index * 38, 0)}
            Controls.Add(Bytes(Index))
        Next
        Size = New Size(230, 24)
    End Sub

    Public Property MAC1 As Byte
        Get
            ' The &H prefix makes Val read the text as hexadecimal: "1F" gives 31, and an empty or
            ' non-hex box reads as 0.
            Return Val("&H" & Bytes(0).Text)
        End Get
        Set(value As Byte)
            ' Hex drops leading zeros, so padding keeps two digits: 10 is written as "0A", which
            ' the getter reads back as 10.
            Bytes(0).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property

    ''' <summary>
    ''' MAC2 to MAC6 work like MAC1, each on its own box, from left to right.
    ''' </summary>
    Public Property MAC2 As Byte
        Get
            Return Val("&H" & Bytes(1).Text)
        End Get
        Set(value As Byte)
            Bytes(1).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property

    Public Property MAC3 As Byte
        Get
            Return Val("&H" & Bytes(2).Text)
        End Get
        Set(value As Byte)
            Bytes(2).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property

    Public Property MAC4 As Byte
        Get
            Return Val("&H" & Bytes(3).Text)
        End Get
        Set(value As Byte)
            Bytes(3).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property

    Public Property MAC5 As Byte
        Get
            Return Val("&H" & Bytes(4).Text)
        End Get
        Set(value As Byte)
            Bytes(4).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property

    Public Property MAC6 As Byte
        Get
            Return Val("&H" & Bytes(5).Text)
        End Get
        Set(value As Byte)
            Bytes(5).Text = Hex(value).PadLeft(2, "0"c)
        End Set
    End Property
End Class
