''' <summary>An IPv4 address as four octet boxes, 0 to 255 each; IpAddress is the dotted text.</summary>
Public Class IpAddr
    Inherits UserControl

    Private ReadOnly Octets() As TextBox

    Public Sub New()
        Octets = New TextBox(3) {}
        For Index As Integer = 0 To 3
            ' Box k sits at x = k × 38 with width 35, leaving 3-pixel gaps; the last box ends at
            ' 149, inside the 151-pixel control set below.
            Octets(Index) = New TextBox With {.MaxLength = 3, .Width = 35, .Location = New Point(Index * 38, 0)}
            Controls.Add(Octets(Index))
        Next
        Size = New Size(151, 24)
    End Sub

    ''' <summary>The number typed in one octet box, kept to 0 to 255.</summary>
    Private Function Octet(Index As Integer) As Byte
        ' Val reads the leading number of the text, or 0 when it is empty or not numeric; the
        ' value is clamped before it becomes a Byte, so "300" gives 255 and "-4" gives 0.
        Return Math.Min(Math.Max(Val(Octets(Index).Text), 0), 255)
    End Function

    Public Property Addr1 As Byte
        Get
            Return Octet(0)
        End Get
        Set(value As Byte)
            Octets(0).Text = value
        End Set
    End Property

    Public Property Addr2 As Byte
        Get
            Return Octet(1)
        End Get
        Set(value As Byte)
            Octets(1).Text = value
        End Set
    End Property

    Public Property Addr3 As Byte
        Get
            Return Octet(2)
        End Get
        Set(value As Byte)
            Octets(2).Text = value
        End Set
    End Property

    Public Property Addr4 As Byte
        Get
            Return Octet(3)
        End Get
        Set(value As Byte)
            Octets(3).Text = value
        End Set
    End Property

    Public Property IpAddress As String
        Get
            ' Built from the clamped getters, so it shows each octet as it reads back, not as it
            ' was typed.
            Return Addr1 & "." & Addr2 & "." & Addr3 & "." & Addr4
        End Get
        Set(value As String)
            Dim Parts() As String = value.Split("."c)
            ' Parts past the fourth are ignored, and missing parts leave their boxes unchanged:
            ' "10.0.5" sets three boxes and the fourth keeps its text.
            For Index As Integer = 0 To Math.Min(Parts.Length, 4) - 1
                Octets(Index).Text = Math.Min(Math.Max(Val(Parts(Index)), 0), 255)
            Next
        End Set
    End Property
End Class
