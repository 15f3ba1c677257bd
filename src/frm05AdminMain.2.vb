<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

End Class
