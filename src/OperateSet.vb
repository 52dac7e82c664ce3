''' <summary>The dialog that shows and changes the operate passwords (Define.OperatePW).</summary>
Public Class OperateSet
    Inherits Form
End Class
