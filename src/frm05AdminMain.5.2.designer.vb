Partial Class frm05AdminMain
    Inherits System.Windows.Forms.Form

End Class
