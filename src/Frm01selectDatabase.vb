''' <summary>
''' Holds the file dialog (c1) that picks the database and the folder dialog that picks a backup
''' folder.
''' </summary>
Public Class Frm01selectDatabase
End Class
