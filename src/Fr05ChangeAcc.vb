Public Class Fr05ChangeAcc
    ''' <summary>
    ''' Row height in pixels, recalculated on every FillDGVACC call and applied to each added grid
    ''' row.
    ''' </summary>
    Dim Rhight As Integer
    Private Sub Fr05ChangeAcc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer2 on the admin main form stays stopped while this form is open; FormClosed restarts
        ' it only when Addi is true.
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        LblDoppel.Text = GetCaption(idLang, "dblEdit")
        ButSave.Text = GetCaption(idLang, "b002")
        ButCancel.Text = GetCaption(idLang, "b004")
        ButClose.Text = GetCaption(idLang, "j002")
        GroupBoxAcc.Text = GetCaption(idLang, "accname")
        FillDGVACC()


    End Sub
    Public Sub FillDGVACC()
        Dim k As Integer = 0, l As Integer = 0, row As Integer = 0
        ' Columns are created only on the first fill, so later refills after a save reuse them and
        ' only the rows are cleared.
        If DGVAcc.ColumnCount = 0 Then
            With Me.DGVAcc.Columns
                .Add("AccNr", "AccNr")
                .Add("AccTxt", "AccTxt")
                .Add("AccChange", "AccChange")
            End With
        End If
        ' For ProgArt "R" or "I" the grid height is split into 16 rows, otherwise 18; with a
        ' height of 480 that gives 30, or 26.67 rounded to 27 when stored in the Integer.
        If ProgArt = "R" Or ProgArt = "I" Then
            Rhight = DGVAcc.Height / 16
        Else
            Rhight = DGVAcc.Height / 18

        End If
        With Me.DGVAcc
            l = .Width
            .Columns(0).Visible = False
            ' Only the text column is shown, at 99% of the grid width; a width of 500 gives 495.
            .Columns(1).Width = l / 100 * 99
            .Columns(2).Visible = False
            .Rows.Clear()
            .Refresh()
        End With
        Dim view As New DataView(AccT)
        ' In "R" or "I" mode only accounts whose AccChange is 'x' are listed; in every other mode
        ' all rows of AccT appear.
        If ProgArt = "R" Or ProgArt = "I" Then
            view.RowFilter = "AccChange = 'x'"
        End If

        k = view.Count
        If k > 0 Then

            With Me.DGVAcc
                row = 0
                For i As Integer = 0 To k - 1

                    ' row and i advance together, so each view row lands at the same grid index
                    ' whose height is set just below.
                    .Rows.Add(view.Item(row).Item("AccNr"), view.Item(row).Item("AccTxt"), view.Item(row).Item("AccChange").ToString)
                    Dim gridrow As DataGridViewRow = .Rows(row)
                    gridrow.Height = Rhight
                    row = row + 1
                Next
            End With
        End If

    End Sub
    Sub DeleteGBAcc()
        GroupBoxAcc.Visible = False
        TxtAccount.Text = ""
    End Sub

    Private Sub DGVAcc_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVAcc.CellContentClick
        ' Any open edit box is closed and cleared before the clicked row is handled.
        If GroupBoxAcc.Visible Then DeleteGBAcc()
        'sonderfall Wechselgeld
        If DGVAcc.CurrentRow.Cells("AccNr").Value = 8070 Then
            Msg = "Other" & vbNewLine & GetCaption(idLang, "m103")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
        Else

            LblNr.Text = DGVAcc.CurrentRow.Cells("AccNr").Value
            TxtAccount.Text = DGVAcc.CurrentRow.Cells("AccTxt").Value
            GroupBoxAcc.Visible = True


        End If

    End Sub

    Private Sub TxtAccount_LostFocus(sender As Object, e As EventArgs) Handles TxtAccount.LostFocus
        ' Apostrophes are swapped for backticks when the box loses focus.
        TxtAccount.Text = Replace(TxtAccount.Text, "'", "`")

    End Sub

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        ' An empty text box saves nothing and leaves the edit box open.
        If TxtAccount.Text <> "" Then

            sqlite_cmd = SQLconn1.CreateCommand

            sqlite_cmd.CommandText = "Update Account set  AccTxt = @AccTxt where AccNr = " & LblNr.Text & ""
            sqlite_cmd.Parameters.AddWithValue("@AccTxt", Trim(TxtAccount.Text))

            ' CreateTXT and DeleteTXT bracket the write on both the success and the error path.
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                ' On failure the grid and the edit box are left as they were.
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
            ' FillAcc runs before FillDGVACC, so the grid is rebuilt only after FillAcc has been
            ' called.
            Call FillAcc()
            FillDGVACC()
            DeleteGBAcc()
        End If

    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        DeleteGBAcc()

    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Close()
    End Sub

    Private Sub Fr05ChangeAcc_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm05AdminMain.Timer2.Start()

    End Sub
End Class
