Imports System.Data.SQLite
Public Class Frm000Welcom
    ''' <summary>
    ''' Fills the currency box with the current Curr value and starts with empty user name and
    ''' password boxes, so the first-user fields are always typed fresh.
    ''' </summary>
    Private Sub Frm000Welcom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Titel
        Label1.Text = DistriButor & "-POS-System"
        CaptionX(Me)

        TxtCurr.Text = Curr
        TxtPW.Text = ""
        TxtUserName.Text = ""
    End Sub

    Private Sub TxtCurr_GotFocus(sender As Object, e As EventArgs) Handles TxtCurr.GotFocus
        TxtCurr.SelectAll()
    End Sub

    Private Sub TxtCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCurr.KeyDown
        ' Enter is turned into a Tab keystroke so the user can move through the fields with the
        ' keyboard alone; the password and user name boxes repeat this.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then : SendKeys.Send("{TAB}") : End If
    End Sub

    Private Sub TxtCurr_LostFocus(sender As Object, e As EventArgs) Handles TxtCurr.LostFocus
        ' Each apostrophe becomes a backtick when the box loses focus, so the stored currency text
        ' never holds a single quote; the user name box does the same.
        TxtCurr.Text = Replace(TxtCurr.Text, "'", "`")
    End Sub

    Private Sub TxtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUserName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then : SendKeys.Send("{TAB}") : End If
    End Sub

    Private Sub TxtUserName_LostFocus(sender As Object, e As EventArgs) Handles TxtUserName.LostFocus
        TxtUserName.Text = Replace(TxtUserName.Text, "'", "`")
    End Sub

    Private Sub TxtPW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPW.KeyPress
        ' Once the start button has focus, the key filter is skipped.
        If ButStart.Focused Then Exit Sub
        ' Only backspace (8) and the digits 0–9 (48–57) reach the box; for example, typing "a"
        ' (97) is swallowed and focus stays on the password.
        Select Case Asc(e.KeyChar)
            Case 8, 48 To 57
            Case Else
                e.Handled = True
                TxtPW.Focus()
        End Select
    End Sub

    Private Sub TxtPW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPW.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then : SendKeys.Send("{TAB}") : End If
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
        End
    End Sub

    Private Sub ButStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButStart.Click
        ' The three empty-field checks share message m008 and each puts focus back on the field
        ' that is missing.
        If TxtCurr.Text = "" Then
            MessageBox.Show(GetCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtCurr.Focus()
            Exit Sub
        End If

        If TxtUserName.Text = "" Then
            MessageBox.Show(GetCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtUserName.Focus()
            Exit Sub
        End If

        If TxtPW.Text = "" Or Len(TxtPW.Text) < 1 Then
            MessageBox.Show(GetCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtPW.Focus()
            Exit Sub
        End If

        sqlite_cmd = SQLconn1.CreateCommand
        ' Creates user id 1 with all four role flags set to 1, taking trimmed name and password
        ' values; the same name goes into both name columns.
        sqlite_cmd.CommandText = "Insert Into user (id, namethai, nameengl, passwort, bill, Cashier, admin, Boss)" & _
            "values (1, @namethai, @nameengl, @passwort,1,1,1,1)"
        sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtUserName.Text))
        sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtUserName.Text))
        sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(TxtPW.Text))
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If the insert fails, the currency is left unchanged and the form stays open.
            Exit Sub
        End Try

        ' A fresh command is created so the insert's parameters are not carried over.
        sqlite_cmd = SQLconn1.CreateCommand
        ' There is no WHERE clause, so Curr is set on every zOption row.
        sqlite_cmd.CommandText = "Update zOption set Curr = @curr"
        sqlite_cmd.Parameters.AddWithValue("@curr", Trim(TxtCurr.Text))
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed currency update is only reported, and the form still closes afterwards.
            MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' These two calls run only after the user row was written.
        FillUserFelder()
        FillUsers()
        Me.Close()
    End Sub
End Class
