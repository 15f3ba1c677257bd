Imports System.Data.OleDb
Imports LarcomAndYoung.Windows.Forms
Imports System.Drawing.FontFamily
Imports System.Reflection.Pointer
Imports System.Threading.Thread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

End Class
