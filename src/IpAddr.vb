''' <summary>An IPv4 address as four octet boxes, 0 to 255 each; IpAddress is the dotted text.</summary>
Public Class IpAddr
    Inherits UserControl

    Private ReadOnly Octets() As NumericUpDown

    Public Sub New()
        Octets = New NumericUpDown(3) {}
        For Index As Integer = 0 To 3
            Octets(Index) = New NumericUpDown With {.Maximum = 255, .Width = 48, .Location = New Point(Index * 52, 0)}
            Controls.Add(Octets(Index))
        Next
        Size = New Size(210, 24)
    End Sub

    Public Property Addr1 As Byte
        Get
            Return Octets(0).Value
        End Get
        Set(value As Byte)
            Octets(0).Value = value
        End Set
    End Property

    Public Property Addr2 As Byte
        Get
            Return Octets(1).Value
        End Get
        Set(value As Byte)
            Octets(1).Value = value
        End Set
    End Property

    Public Property Addr3 As Byte
        Get
            Return Octets(2).Value
        End Get
        Set(value As Byte)
            Octets(2).Value = value
        End Set
    End Property

    Public Property Addr4 As Byte
        Get
            Return Octets(3).Value
        End Get
        Set(value As Byte)
            Octets(3).Value = value
        End Set
    End Property

    Public Property IpAddress As String
        Get
            Return Addr1 & "." & Addr2 & "." & Addr3 & "." & Addr4
        End Get
        Set(value As String)
            Dim Parts() As String = value.Split("."c)
            For Index As Integer = 0 To Math.Min(Parts.Length, 4) - 1
                Octets(Index).Value = Math.Min(Math.Max(Val(Parts(Index)), 0), 255)
            Next
        End Set
    End Property
End Class
