Partial Class FrmEdit
    Inherits System.Windows.Forms.Form

End Class
