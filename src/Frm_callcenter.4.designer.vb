Partial Class Frm_callcenter
    Inherits System.Windows.Forms.Form

End Class
