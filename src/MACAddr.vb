''' <summary>A MAC address as six two-digit hexadecimal boxes, one byte each.</summary>
Public Class MACAddr
    Inherits UserControl

    Private ReadOnly Bytes() As NumericUpDown

    Public Sub New()
        Bytes = New NumericUpDown(5) {}
        For Index As Integer = 0 To 5
            Bytes(Index) = New NumericUpDown With {.Maximum = 255, .Hexadecimal = True, .Width = 44, .Location = New Point(Index * 48, 0)}
            Controls.Add(Bytes(Index))
        Next
        Size = New Size(290, 24)
    End Sub

    Public Property MAC1 As Byte
        Get
            Return Bytes(0).Value
        End Get
        Set(value As Byte)
            Bytes(0).Value = value
        End Set
    End Property

    Public Property MAC2 As Byte
        Get
            Return Bytes(1).Value
        End Get
        Set(value As Byte)
            Bytes(1).Value = value
        End Set
    End Property

    Public Property MAC3 As Byte
        Get
            Return Bytes(2).Value
        End Get
        Set(value As Byte)
            Bytes(2).Value = value
        End Set
    End Property

    Public Property MAC4 As Byte
        Get
            Return Bytes(3).Value
        End Get
        Set(value As Byte)
            Bytes(3).Value = value
        End Set
    End Property

    Public Property MAC5 As Byte
        Get
            Return Bytes(4).Value
        End Get
        Set(value As Byte)
            Bytes(4).Value = value
        End Set
    End Property

    Public Property MAC6 As Byte
        Get
            Return Bytes(5).Value
        End Get
        Set(value As Byte)
            Bytes(5).Value = value
        End Set
    End Property
End Class
