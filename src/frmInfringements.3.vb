Partial Class frmInfringements
    Inherits System.Windows.Forms.Form

End Class
