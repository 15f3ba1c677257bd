Public Class Frm05Tisch

    Private Sub Frm05Tisch_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        '----- Call procedures

        '--- [Timer2] Disable
        Frm05AdminMain.Timer2.Stop()

        '--- [CAPTIONS] - Load
        Me.Text = GetCaption(idLang, "k004")

        '--- [LANGUAGE] - Change captions
        CaptionX(Me)

    End Sub

    Private Sub Frm05Tisch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moving focus with Tab also runs TxtTable_LostFocus.
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
    End Sub

    Private Sub TxtTable_LostFocus(sender As Object, e As System.EventArgs) Handles TxtTable.LostFocus

        '----- Call procedures

        TxtTable.Text = Replace(TxtTable.Text, "'", "`")

    End Sub

    Private Sub ButTableCanc_Click(sender As Object, e As System.EventArgs) Handles ButTableCanc.Click

        '----- Call procedures

        '--- Close window
        Me.Close()

    End Sub

    Private Sub ButTableSave_Click(sender As Object, e As System.EventArgs) Handles ButTableSave.Click

        '----- Call procedures

        '--- Check Table nr "Name"
        If Trim(TxtTable.Text) = "" Then Exit Sub

        '--- [DB] - Save
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "Update TischNr set Name = @Name where GridBez = @GridBez"
        sqlite_cmd.Parameters.AddWithValue("@Name", Trim(TxtTable.Text))
        ' LblID must already hold the row's GridBez when the form opens, or no row is updated.
        sqlite_cmd.Parameters.AddWithValue("@GridBez", Trim(LblID.Text))

        CreateTXT()
        SQLconn1.Open()
        ' An update error is shown, and the window stays open without refilling the lists.
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            SQLconn1.Close()
            DeleteTXT()
            Msg = ex.Message
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            Exit Sub
        End Try

        SQLconn1.Close()
        DeleteTXT()

        '--- Close window
        Me.Close()

        '--- [TISCHNR DB] - Fill
        FillTable()

        '--- [Frm05AdminMain] - DataGridView for all tables - Fill
        Frm05AdminMain.FillDGVtables()

    End Sub

    ''' <summary>
    ''' Load always stops Timer2, but it restarts only when Addi is set.
    ''' </summary>
    Private Sub Frm05Tisch_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        '----- Call procedures

        If Addi Then
            '--- [Timer2] Enable
            Frm05AdminMain.Timer2.Start()
        End If

    End Sub

End Class
