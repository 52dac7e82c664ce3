''' <summary>Shows the longitude and latitude that the connected module reports.</summary>
Public Class Frm_Map
    Inherits Form
End Class
