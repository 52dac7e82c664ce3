''' <summary>The password dialog that sets the operate level (Define.OperatePower).</summary>
Public Class InPW
    Inherits Form
End Class
