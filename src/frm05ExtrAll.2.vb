''' <summary>
''' Manages the per-item extra rows (table ExtrPerItem) for the item number held in lblNum, showing
''' them in DGVExtr1 from the in-memory table Extras2T and editing them in GroupBox1. Load pauses
''' Timer2 on frm05AdminMain and fills the grid. New, edit and double-click open the editor, and
''' ButSave writes the entry to SQLite with an insert or an update. After a save or a delete,
''' FillExtras2, FillExtrAll and frm05TabsEdit.FillDGVEx2 run in that order so that every view
''' reloads. lblID carries 0 for a new entry and the row id otherwise. Closing the form restarts
''' Timer2 only when Addi is True.
''' </summary>
Public Class frm05ExtrAll

    Private Sub frm05ExtrAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm05AdminMain.Timer2.Stop()
        ' lblNum and lblText must already be set when the form loads, because FillExtrAll filters
        ' on lblNum.
        Me.Label1.Text = getCaption(idLang, "Ex2") & " >> " & Me.lblNum.Text & " = " & Me.lblText.Text & " <<"
        FillExtrAll()
        captionX(Me)
        ButSave.Text = getCaption(idLang, "b002")
        Text = Titel
    End Sub

    ''' <summary>
    ''' Columns are cleared and recreated on every call, so the grid always ends up with the same
    ''' four columns. The header and row height is the grid height divided by 15 and rounded to an
    ''' Integer, so a 310-pixel grid gives 20.67, which rounds to 21.
    ''' </summary>
    Public Sub FillExtrAll()
        Dim rows As Integer = 0
        Dim height As Integer = 0
        Dim position As Integer = 0
        Dim i As Integer

        With DGVExtr1.Columns
            .Clear()
            .Add("id", "id")
            .Add("ItemNr", "ItemNr")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With

        With DGVExtr1
            height = .Height / 15
            Dim w As Integer = .Width
            .ColumnHeadersHeight = height

            .Columns(2).HeaderText = getCaption(idLang, "k007")
            .Columns(3).HeaderText = getCaption(idLang, "k006")

            .Columns(0).Visible = False
            .Columns(1).Visible = False
            ' The two visible columns take 49% and 50% of the grid width, so a 400-pixel grid
            ' gives 196 and 200.
            .Columns(2).Width = w / 100 * 49
            .Columns(3).Width = w / 100 * 50
            .Rows.Clear()
            .Refresh()
        End With

        Dim dv As DataView
        dv = New DataView(Extras2T)
        ' lblNum is pasted into the filter expression, so it must hold a number.
        dv.RowFilter = "ItemNr = " & Me.lblNum.Text & ""

        rows = dv.Count()
        If rows > 0 Then
            With DGVExtr1
                Dim row As DataGridViewRow
                position = 0
                For i = 0 To rows - 1
                    ' The grid was cleared above, so position matches the index of the row just
                    ' added, and that row gets the same height as the header.
                    .Rows.Add(dv(position)("id"), dv(position)("ItemNr"), dv(position)("Langu1").ToString, dv(position)("Langu2").ToString)
                    row = .Rows(position)
                    row.Height = height
                    position = position + 1
                Next
            End With
        End If
    End Sub

    Private Sub ButNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNew.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If

        ' A 0 in lblID is what makes ButSave insert rather than update.
        Me.lblID.Text = 0
        Me.GroupBox1.Text = ButNew.Text
        Me.GroupBox1.Visible = True
        txt1Sprache.Focus()
    End Sub

    ''' <summary>
    ''' Each of these handlers closes the editor instead of acting when the editor is already open.
    ''' Edit needs a current grid row to copy its id and texts from.
    ''' </summary>
    Private Sub ButEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEdit.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If

        Me.GroupBox1.Text = ButEdit.Text
        Me.GroupBox1.Visible = True
        Me.lblID.Text = Me.DGVExtr1.CurrentRow.Cells("id").Value
        Me.txt1Sprache.Text = Me.DGVExtr1.CurrentRow.Cells("Langu1").Value
        Me.txt2Sprache.Text = Me.DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub

    Private Sub DGVExtr1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVExtr1.DoubleClick
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If

        ' Double-clicking works the same way as ButEdit and uses ButEdit's caption.
        Me.GroupBox1.Text = ButEdit.Text
        Me.GroupBox1.Visible = True
        Me.lblID.Text = Me.DGVExtr1.CurrentRow.Cells("id").Value
        Me.txt1Sprache.Text = Me.DGVExtr1.CurrentRow.Cells("Langu1").Value
        Me.txt2Sprache.Text = Me.DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If

        Dim id As Integer
        ' With an empty grid there is no current row to delete.
        If Me.DGVExtr1.Rows.Count <= 0 Then Exit Sub
        id = Me.DGVExtr1.CurrentRow.Cells("id").Value
        Dim dv As DataView
        dv = New DataView(Extras2T)
        dv.RowFilter = "id = " & id & ""

        Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine _
        & Me.DGVExtr1.CurrentRow.Cells("id").Value & " = " & Me.DGVExtr1.CurrentRow.Cells("Langu1").Value

        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()
        ' JesNow holds the answer the user chose in frmXmessage.
        If JesNow = False Then Exit Sub
        ' The calls are paired: CreateTXT runs before the connection opens and DeleteTXT runs
        ' after it closes.
        CreateTXT()
        sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.id)=" & id & ")"
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Titel)
        End Try
        SQLconn1.Close()
        DeleteTXT()
        ' FillExtras2 runs first because FillExtrAll rebuilds the grid from Extras2T.
        FillExtras2()
        FillExtrAll()
        frm05TabsEdit.FillDGVEx2()
    End Sub

    ''' <summary>
    ''' This clears and hides the editor but leaves lblID as it is, so New resets lblID itself.
    ''' </summary>
    Public Sub GroupBoxDelete()
        If GroupBox1.Visible = True Then
            txt1Sprache.Text = ""
            txt2Sprache.Text = ""
            GroupBox1.Visible = False
        Else
            Exit Sub
        End If
    End Sub

    Private Sub txt1Sprache_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt1Sprache.KeyDown
        'Quotation
        If e.KeyCode = Windows.Forms.Keys.Oem7 Then
            ' A backspace is sent so that the character just typed with the Oem7 key is removed.
            ' Enter moves the focus on to the next field.
            SendKeys.Send("{BS}")
        End If
        'Enter
        If e.KeyCode = Keys.Enter Then
            txt2Sprache.Focus()
        End If
    End Sub

    Private Sub txt2Sprache_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt2Sprache.KeyDown
        'Quotation
        If e.KeyCode = Windows.Forms.Keys.Oem7 Then
            SendKeys.Send("{BS}")
        End If
        'Enter
        If e.KeyCode = Keys.Enter Then
            ButSave.Focus()
        End If
    End Sub

    Private Sub txt1Sprache_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1Sprache.LostFocus
        ' Apostrophes that get past the key handler, such as pasted ones, become backticks when
        ' the field loses focus.
        txt1Sprache.Text = Replace(txt1Sprache.Text, "'", "`", 1, -1, CompareMethod.Binary)
    End Sub
    Private Sub txt2Sprache_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt2Sprache.LostFocus
        txt2Sprache.Text = Replace(txt2Sprache.Text, "'", "`", 1, -1, CompareMethod.Binary)
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click

        ' When only one language is filled in, its text is copied to the other. When both are
        ' empty, a message is shown and nothing is saved.
        If txt1Sprache.Text = "" And txt2Sprache.Text <> "" Then
            txt1Sprache.Text = txt2Sprache.Text
        ElseIf txt2Sprache.Text = "" And txt1Sprache.Text <> "" Then
            txt2Sprache.Text = txt1Sprache.Text
        End If

        If txt1Sprache.Text = "" Then

            Msg = getCaption(idLang, "MS31") & " >> " & getCaption(idLang, "k007") & " <<"
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txt1Sprache.Focus()
            Exit Sub
        End If
        ' The item number is concatenated into the SQL, while both texts go in as parameters after
        ' being trimmed.
        If Me.lblID.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Insert Into ExtrPerItem (ItemNr, Langu1, Langu2)" & "values (" & Trim(Me.lblNum.Text) _
            & ", @Langu1, @Langu2)"
            sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(txt1Sprache.Text))
            sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(Me.txt2Sprache.Text))
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the connection is closed and DeleteTXT still runs before leaving. The
                ' editor stays open with the entered text.
                SQLconn1.Close()
                DeleteTXT()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Titel)
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
        Else

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Update ExtrPerItem set ItemNr =" & Trim(Me.lblNum.Text) _
            & ", Langu1 = @Langu1" _
            & ", Langu2 = @Langu2 where id = " & Me.lblID.Text & ""
            sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(Me.txt1Sprache.Text))
            sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(Me.txt2Sprache.Text))

            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Titel)
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
        End If

        FillExtras2()
        FillExtrAll()
        ' Once the item has at least one extra row, the CBEx2 checkbox on frm05TabsEdit is ticked.
        If DGVExtr1.Rows.Count > 0 Then frm05TabsEdit.CBEx2.Checked = True
        frm05TabsEdit.FillDGVEx2()
        GroupBoxDelete()
        ButNew.Focus()
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        GroupBoxDelete()
        Me.Close()
    End Sub


    Private Sub frm05ExtrAll_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Timer2 is restarted here only when Addi is True, even though Load always stops it.
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
