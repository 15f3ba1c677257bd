''' <summary>
''' After a waiter-lock key or NFC card login of an admin or boss (UserStatus 3 and above), asks
''' whether to open the admin screen or the table selection.
''' </summary>
Public Class Frm00LoginAddimat

    Private Sub Frm00LoginAddimat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Titel
        CaptionX(Me)
        If idLang = "th" Then LblLogger.Text = TPerson Else LblLogger.Text = EPerson
    End Sub

    Private Sub ButAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdmin.Click
        Me.Hide()
        Frm00selectPerson.Visible = False
        Frm05AdminMain.ShowDialog()
        Me.Close()
    End Sub

    Private Sub ButTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTable.Click
        Me.Hide()
        Frm00selectPerson.Visible = False
        Frm02SelectTable.ShowDialog()
        Me.Close()
    End Sub
End Class
