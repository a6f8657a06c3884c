Partial Public Class frmAGENTE
    Inherits Form

End Class
