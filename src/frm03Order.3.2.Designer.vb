Partial Class frm03Order
    Inherits System.Windows.Forms.Form

End Class
