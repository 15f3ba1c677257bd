''' <summary>
''' PIN entry for the person picked on Frm00selectPerson. GetPerson has set Passwort, EPerson,
''' TPerson and UserStatus before this opens.
''' </summary>
Public Class Frm00Login

    Private Sub Frm00Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Titel
        CaptionX(Me)
        TxtPW.Text = ""
        TxtPW.Focus()
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        If TxtPW.Text <> Passwort Then
            MessageBox.Show(GetCaption(idLang, "will03"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtPW.Text = ""
            TxtPW.Focus()
            Exit Sub
        End If
        TxtPW.Text = ""
        ' Every log-off sets Frm00selectPerson.Visible back to True.
        Me.Hide()
        Frm00selectPerson.Visible = False
        If UserStatus >= 3 Then
            Frm05AdminMain.ShowDialog()
        Else
            Frm02SelectTable.ShowDialog()
        End If
        Me.Close()
    End Sub
End Class
