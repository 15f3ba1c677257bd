''' <summary>
''' Dialog for renaming one table entry. Loading it stops frm05AdminMain's Timer2. Saving writes the
''' trimmed text to the Name column of the TischNr row whose GridBez matches lblID, then refreshes
''' both table lists. Closing restarts Timer2 only when Addi is True.
''' </summary>
Public Class frm05Tisch

    Private Sub frm05Tisch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        frm05AdminMain.Timer2.Stop()

        Me.Text = getCaption(idLang, "k004")
        captionX(Me)


    End Sub

    Private Sub frm05Tisch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so it moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.OemQuotes Then
            ' The quote key also sends a backspace.
            SendKeys.Send("{BS}")
        End If

    End Sub

    Private Sub TxtTable_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtTable.LostFocus
        ' Apostrophes are replaced with backticks once the box loses focus.
        TxtTable.Text = Replace(TxtTable.Text, "'", "`")
    End Sub

    Private Sub ButTableCanc_Click(sender As System.Object, e As System.EventArgs) Handles ButTableCanc.Click
        Me.Close()
    End Sub

    Private Sub ButTableSave_Click(sender As System.Object, e As System.EventArgs) Handles ButTableSave.Click
        ' A blank or whitespace-only name does nothing, and the dialog stays open.
        If Trim(TxtTable.Text) = "" Then Exit Sub

        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "Update TischNr set Name = @name where GridBez  = @gridBez"
        sqlite_cmd.Parameters.AddWithValue("@name", Trim(TxtTable.Text))
        sqlite_cmd.Parameters.AddWithValue("@gridBez", Trim(lblID.Text))

        ' CreateTXT runs before the connection opens, and DeleteTXT runs after it closes on both
        ' the failure and the success path.
        CreateTXT()
        SQLconn1.Open()

        Try

            ' A failed update is reported, and the dialog stays open without reloading the
            ' table lists.
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            SQLconn1.Close()
            DeleteTXT()
            Exit Sub
        End Try

        SQLconn1.Close()

        DeleteTXT()
        Me.Close()
        ' Close does not end this method, so both list refreshes still run.
        FillTable()
        frm05AdminMain.FillDGVtables()

    End Sub

    Private Sub frm05Tisch_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then frm05AdminMain.Timer2.Start()

    End Sub
End Class
