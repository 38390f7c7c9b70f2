Partial Class frmBelcho3
    Inherits System.Windows.Forms.Form

End Class
