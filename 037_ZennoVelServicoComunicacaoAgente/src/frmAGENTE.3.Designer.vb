Partial Class frmAGENTE
    Inherits System.Windows.Forms.Form

End Class
