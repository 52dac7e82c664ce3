''' <summary>
''' Default register values of the WiFi models: the IP block (Enums.Config_IP), then the blocks they
''' share with the 4G models.
''' </summary>
Public Class Initvalue_CMM366_WiFi
    Inherits Initvalue_CMM366_DORMENIA_RF

    ''' <summary>DHCP off, 192.168.1.1, no MAC, mask 255.255.255.0, gateway 192.168.1.1, DNS 8.8.8.8.</summary>
    Public Shared InitValue_IP() As UInt16 = New UInt16() {0, 192, 168, 1, 1, 0, 0, 0, 0, 0, 0, 255, 255, 255, 0, 192, 168, 1, 1, 8, 8, 8, 8}
End Class
