''' <summary>
''' First-run setup form that collects a currency, a user name and a numeric password, then writes
''' the first user and the currency setting to the SQLite database. In each text box, Enter sends
''' Tab to move focus onward, and apostrophes are turned into backticks when the currency or name
''' box loses focus. The start button checks that all three fields are filled, inserts the user,
''' updates the currency, then calls fillUserFelder and FillUsers before closing. Cancel closes the
''' form and ends the program.
''' </summary>
Public Class frm000Welcom

    Private Sub frm000Welcom_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = Titel
        Label1.Text = Distributor + "-POS-System"
        captionX(Me)
        txtCurr.Text = Curr
        txtPW.Text = ""
        txtUserName.Text = ""
    End Sub

    Private Sub txtCurr_GotFocus(sender As Object, e As System.EventArgs) Handles txtCurr.GotFocus
        txtCurr.SelectAll()
    End Sub

    ''' <summary>
    ''' Turning Enter into Tab lets the user walk through the fields with Enter alone.
    ''' </summary>
    Private Sub txtCurr_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCurr.KeyDown
        ' ENTER wurde gedrückt
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtCurr_LostFocus(sender As Object, e As System.EventArgs) Handles txtCurr.LostFocus
        ' Any single quote becomes a backtick, e.g. "Dollar's" is kept as "Dollar`s".
        txtCurr.Text = Replace(txtCurr.Text, "'", "`")
    End Sub

    Private Sub txtUserName_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyDown
        ' ENTER wurde gedrückt
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtUserName_LostFocus(sender As Object, e As System.EventArgs) Handles txtUserName.LostFocus
        txtUserName.Text = Replace(txtUserName.Text, "'", "`")
    End Sub

    Private Sub txtPW_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPW.KeyPress

        If ButStart.Focused = False Then
            Dim ch As Integer
            ch = Asc(e.KeyChar)
            ' Only digits 0–9 (codes 48–57) and Backspace (8) get through, so typing "a" (97)
            ' leaves the password unchanged. The check is skipped while the start button has
            ' focus.
            If (ch >= 48 And ch <= 57) Or ch = 8 Then
            Else
                e.Handled = True
                txtPW.Focus()
            End If
        End If
    End Sub

    Private Sub txtPW_KeyDown(ByVal sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPW.KeyDown
        ' ENTER wurde gedrückt
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub ButCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButCancel.Click
        ' End after Close stops the whole application, not just this form.
        Me.Close()
        End
    End Sub

    Private Sub ButStart_Click(sender As System.Object, e As System.EventArgs) Handles ButStart.Click
        If txtCurr.Text = "" Then
            MessageBox.Show(getCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCurr.Focus()
            Exit Sub
        End If

        If txtUserName.Text = "" Then
            MessageBox.Show(getCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtUserName.Focus()
            Exit Sub
        End If

        If txtPW.Text = "" Or Len(txtPW.Text) < 1 Then
            MessageBox.Show(getCaption(idLang, "m008"), Titel, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPW.Focus()
            Exit Sub
        End If

        ' - - - - - - - - - - - - - - - - - - - - - -
        ' user save general user
        ' - - - - - - - - - - - - - - - - - - - - - -
        sqlite_cmd = SQLconn1.CreateCommand

        ' The user always gets id 1 with bill, Cashier, admin and Boss all set to 1. If the insert
        ' throws, the message is shown and the currency update never runs.
        sqlite_cmd.CommandText = "Insert Into user (id, namethai, nameengl, passwort, bill, Cashier, admin, Boss)" +
            "values (1, @namethai, @nameengl, @passwort,1,1,1,1)"
        sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtUserName.Text))
        sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtUserName.Text))
        sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(txtPW.Text))
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            sqlite_cmd.Dispose()
        End Try


        ' - - - - - - - - - - - - - - - - - - - - - -
        ' update currency
        ' - - - - - - - - - - - - - - - - - - - - - -
        sqlite_cmd = SQLconn1.CreateCommand

        ' With no WHERE clause, every zOption row receives the new currency.
        sqlite_cmd.CommandText = "Update zOption set Curr = @curr"
        sqlite_cmd.Parameters.AddWithValue("@curr", Trim(txtCurr.Text))
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            sqlite_cmd.Dispose()
        End Try


        ' These run only after both writes succeed, because either failure exits earlier and
        ' leaves the form open.
        fillUserFelder()
        FillUsers()

        Me.Close()
    End Sub

End Class
