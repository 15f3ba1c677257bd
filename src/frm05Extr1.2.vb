' Shows and edits a two-language list of extras in the grid DGVExtr1, working either on DrinkExT
' and the ExtrDrink table when lblTab.Text is "Tab1", or on ExtrasT and the ExtrFood table
' otherwise. New, edit and double-click open GroupBox1 as an entry panel, and lblnew.Text records
' the mode: 0 means insert, any other value is the id of the row being edited. Save and delete run
' their SQL between CreateTXT and DeleteTXT on the shared SQLconn1 and sqlite_cmd, then call
' FillDrinkEx or FillExtras before rebuilding this grid, and finally call
' frm05TabsEdit.FillDGVEx1. Messages go through frmXmessage by setting the shared Msg, MsgOK or
' MsgYes/MsgNo and MsgFarbe before ShowDialog.
Imports System.Data.SQLite

Public Class frm05Extr1

    ''' <summary>
    ''' Stops frm05AdminMain.Timer2 for as long as this form is open; frm05Extr1_FormClosed starts
    ''' it again only when Addi is set. The caption, colour and grid source all follow lblTab.Text,
    ''' so it must hold its value before the form loads.
    ''' </summary>
    Private Sub frm05Extr1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frm05AdminMain.Timer2.Stop()
        If lblTab.Text = "Tab1" Then
            Label1.Text = getCaption(idLang, "Ex1") & " " & getCaption(idLang, "OpBill2") & " " & getCaption(idLang, "b1")
            Me.BackColor = Color.PeachPuff
            FillDrinkEx2()
        Else
            Label1.Text = getCaption(idLang, "Ex1")
            Me.BackColor = Color.SandyBrown
            FillExtras3()
        End If
        Call captionX(Me)
        ' ButSave.Text is assigned after captionX(Me), so this is the last caption the button
        ' receives during load.
        ButSave.Text = getCaption(idLang, "b002")
        Me.Text = Titel
    End Sub


    ''' <summary>
    ''' Rebuilds DGVExtr1 from scratch using DrinkExT sorted by id. Columns are cleared and added
    ''' again on each call, so it can run after every save or delete without duplicating columns.
    ''' </summary>
    Sub FillDrinkEx2()
        Dim Z As Integer = 0
        Dim SerI As Integer = 0
        Dim SerL As Integer = 0
        Dim I, L As Integer
        Dim ADV As DataView
        With DGVExtr1.Columns
            .Clear()
            .Add("id", "ID")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With
        With DGVExtr1
            ' Header and row height are one fifteenth of the grid height, stored as an Integer; a
            ' height of 450 gives 30, and 455 gives 30.33, which becomes 30.
            SerI = .Height / 15
            L = .Width
            .ColumnHeadersHeight = SerI
            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderText = getCaption(idLang, "k007")
            .Columns(2).HeaderText = getCaption(idLang, "k006")
            ' Column widths are 20, 39 and 40 percent of the grid width, so a 500-pixel grid gives
            ' 100, 195 and 200, leaving 5 pixels unused.
            .Columns.Item(0).Width = L / 100 * 20
            .Columns.Item(1).Width = L / 100 * 39
            .Columns.Item(2).Width = L / 100 * 40
            .Rows.Clear()
            .Refresh()
            .Columns.Item("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ADV = New DataView(DrinkExT)
            ' Sorting by id fixes the row order, so grid rows always appear in ascending id order
            ' regardless of the order in the table.
            ADV.Sort = "id"
            Z = ADV.Count
            If Z > 0 Then
                SerL = 0
                For I = 0 To Z - 1
                    .Rows.Add(ADV(SerL)("id"), ADV(SerL)("Langu1").ToString, ADV(SerL)("Langu2").ToString)
                    ' Rows were cleared above, so the new row's index equals SerL and this line
                    ' sets the height of the row that was just added.
                    .Rows.Item(SerL).Height = SerI
                    SerL += 1
                Next I
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the grid the same way as FillDrinkEx2 but reads ExtrasT. An empty view leaves the
    ''' grid with headers and no rows.
    ''' </summary>
    Sub FillExtras3()
        Dim Z As Integer = 0
        Dim SerI As Integer = 0
        Dim SerL As Integer = 0
        Dim I, L As Integer
        Dim ADV As DataView
        With DGVExtr1.Columns
            .Clear()
            .Add("id", "ID")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With
        With DGVExtr1
            SerI = .Height / 15
            L = .Width
            .ColumnHeadersHeight = SerI
            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderText = getCaption(idLang, "k007")
            .Columns(2).HeaderText = getCaption(idLang, "k006")
            .Columns.Item(0).Width = L / 100 * 20
            .Columns.Item(1).Width = L / 100 * 39
            .Columns.Item(2).Width = L / 100 * 40
            .Rows.Clear()
            .Refresh()
            .Columns.Item("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ADV = New DataView(ExtrasT)
            ADV.Sort = "id"
            Z = ADV.Count
            If Z <= 0 Then
                Exit Sub
            End If
            SerL = 0
            For I = 0 To Z - 1
                .Rows.Add(ADV(SerL)("id"), ADV(SerL)("Langu1").ToString, ADV(SerL)("Langu2").ToString)
                .Rows.Item(SerL).Height = SerI
                SerL += 1
            Next I
        End With
    End Sub

    ''' <summary>
    ''' Opens the entry panel for a new record and proposes the next id. A click while the panel is
    ''' already open closes it instead, so the button works as a toggle.
    ''' </summary>
    Private Sub ButNew_Click(sender As Object, e As EventArgs) Handles ButNew.Click
        If GroupBox1.Visible Then
            Call GroupBoxDelete()
            Exit Sub
        End If
        GroupBox1.Text = ButNew.Text
        GroupBox1.Visible = True
        ' lblnew.Text of 0 marks insert mode; ButSave_Click and txtID_LostFocus both branch on it.
        lblnew.Text = 0
        If lblTab.Text = "Tab1" Then
            Dim ADV As DataView = New DataView(DrinkExT)
            ' The proposed id is the current highest id plus one: ids 1, 2 and 7 give 8, and an
            ' empty table gives 1.
            ADV.Sort = "id DESC"
            If ADV.Count > 0 Then
                txtID.Text = ADV(0)("id") + 1
            Else
                txtID.Text = 1
            End If
            txtID.Focus()
        Else
            Dim ADV As DataView = New DataView(ExtrasT)
            ADV.Sort = "id DESC"
            If ADV.Count > 0 Then
                txtID.Text = ADV(0)("id") + 1
            Else
                txtID.Text = 1
            End If
            txtID.Focus()
        End If
    End Sub

    Private Sub ButEdit_Click(sender As Object, e As EventArgs) Handles ButEdit.Click
        If GroupBox1.Visible Then
            Call GroupBoxDelete()
            Exit Sub
        End If
        If DGVExtr1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        GroupBox1.Text = ButEdit.Text
        GroupBox1.Visible = True
        lblnew.Text = DGVExtr1.CurrentRow.Cells("id").Value
        txtID.Text = DGVExtr1.CurrentRow.Cells("id").Value
        txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
        txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub

    ''' <summary>
    ''' Does the same as ButEdit_Click, including closing the panel if it is already open.
    ''' </summary>
    Private Sub DGVExtr1_DoubleClick(sender As Object, e As EventArgs) Handles DGVExtr1.DoubleClick
        If GroupBox1.Visible Then
            Call GroupBoxDelete()
            Exit Sub
        End If
        If DGVExtr1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        GroupBox1.Text = ButEdit.Text
        GroupBox1.Visible = True
        lblnew.Text = DGVExtr1.CurrentRow.Cells("id").Value
        txtID.Text = DGVExtr1.CurrentRow.Cells("id").Value
        txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
        txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub

    ''' <summary>
    ''' Deletes the selected row from ExtrDrink or ExtrFood after the user confirms. If the entry
    ''' panel is open, the click only closes it.
    ''' </summary>
    Private Sub ButDelete_Click(sender As Object, e As EventArgs) Handles ButDelete.Click
        Dim ADV As DataView
        Dim Row As Integer
        If GroupBox1.Visible Then
            Call GroupBoxDelete()
            Exit Sub
        End If
        If DGVExtr1.Rows.Count <= 0 Then
            Exit Sub
        End If
        If lblTab.Text = "Tab1" Then
            Row = DGVExtr1.CurrentRow.Cells("id").Value
            ADV = New DataView(DrinkExT)
            ADV.RowFilter = "id = " & Row & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVExtr1.CurrentRow.Cells("id").Value & " = " & DGVExtr1.CurrentRow.Cells("Langu1").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            ' frmXmessage is shown modally, and JesNow is read only after it returns; a false
            ' value cancels the delete before any database work.
            frmXmessage.ShowDialog()
            If JesNow = False Then
                Exit Sub
            End If
            Call CreateTXT()
            SQLconn1.Open()
            ' The id is placed directly into the SQL text. sqlite_cmd is reused as-is, so it must
            ' carry no parameters left over from an earlier save.
            sqlite_cmd.CommandText = "delete from ExtrDrink where ((ExtrDrink.id)=" & Row & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                Msg = ex.Message
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Red
                frmXmessage.ShowDialog()
            End Try
            SQLconn1.Close()
            Call DeleteTXT()
            ' FillDrinkEx runs before FillDrinkEx2, because FillDrinkEx2 builds the grid from
            ' whatever DrinkExT holds at that moment.
            Call FillDrinkEx()
            FillDrinkEx2()
            ' frm05TabsEdit.FillDGVEx1 is called after both the Tab1 and the other branch, so that
            ' form is refreshed after every delete that reaches this point.
            frm05TabsEdit.FillDGVEx1()
        Else
            Row = DGVExtr1.CurrentRow.Cells("id").Value
            ADV = New DataView(ExtrasT)
            ADV.RowFilter = "id = " & Row & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVExtr1.CurrentRow.Cells("id").Value & " = " & DGVExtr1.CurrentRow.Cells("Langu1").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            If JesNow = False Then
                Exit Sub
            End If
            Call CreateTXT()
            SQLconn1.Open()
            ' Same sequence as the Tab1 branch, applied to ExtrFood and followed by FillExtras and
            ' FillExtras3.
            sqlite_cmd.CommandText = "delete from ExtrFood where ((ExtrFood.id)=" & Row & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                Msg = ex.Message
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Red
                frmXmessage.ShowDialog()
            End Try
            SQLconn1.Close()
            Call DeleteTXT()
            Call FillExtras()
            Call FillExtras3()
            frm05TabsEdit.FillDGVEx1()
        End If
    End Sub

    ''' <summary>
    ''' Clears the three input boxes and hides the panel. It does not reset lblnew.Text, so the next
    ''' New or Edit action must set it again.
    ''' </summary>
    Sub GroupBoxDelete()
        If GroupBox1.Visible Then
            txtID.Text = ""
            txt1Sprache.Text = ""
            txt2Sprache.Text = ""
            GroupBox1.Visible = False
        End If
    End Sub


    Private Sub txtID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt1Sprache.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits 0 to 9 (codes 48 to 57) and backspace (code 8); every other key press is
    ''' discarded, so ids can only be typed as unsigned whole numbers.
    ''' </summary>
    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        Dim KAsc As Integer
        KAsc = Asc(e.KeyChar)
        If (KAsc < 48 OrElse KAsc > 57) AndAlso KAsc <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In insert mode only, warns as soon as the typed id already exists and sends focus back to
    ''' txtID. The text is left in place; the binding check happens again in ButSave_Click.
    ''' </summary>
    Private Sub txtID_LostFocus(sender As Object, e As EventArgs) Handles txtID.LostFocus
        Dim ADV As DataView
        If txtID.Text = "" Then
            Exit Sub
        End If
        If lblnew.Text = 0 Then
            If lblTab.Text = "Tab1" Then
                ADV = New DataView(DrinkExT)
                ' Val turns the text into a number first, so "007" is looked up as 7.
                ADV.RowFilter = "id = '" & Val(txtID.Text) & "'"
                If ADV.Count > 0 Then
                    Msg = getCaption(idLang, "MS30") & vbNewLine & txtID.Text & " = " & ADV(0)("Langu1").ToString
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    txtID.Focus()
                Else
                End If
            Else
                ADV = New DataView(ExtrasT)
                ADV.RowFilter = "id = '" & Val(txtID.Text) & "'"
                If ADV.Count > 0 Then
                    Msg = getCaption(idLang, "MS30") & vbNewLine & txtID.Text & " = " & ADV(0)("Langu1").ToString
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    txtID.Focus()
                Else
                End If
            End If
        Else
        End If
    End Sub

    Private Sub txt1Sprache_KeyDown(sender As Object, e As KeyEventArgs) Handles txt1Sprache.KeyDown
        ' A typed quote key is removed at once with a backspace, and the LostFocus handler below
        ' replaces any apostrophe that still remains, for example a pasted one, with a backtick.
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
        If e.KeyCode = Keys.Enter Then
            txt2Sprache.Focus()
        End If
    End Sub

    Private Sub txt2Sprache_KeyDown(sender As Object, e As KeyEventArgs) Handles txt2Sprache.KeyDown
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
        If e.KeyCode = Keys.Enter Then
            ButSave.Focus()
        End If
    End Sub

    Private Sub txt1Sprache_LostFocus(sender As Object, e As EventArgs) Handles txt1Sprache.LostFocus
        ' Apostrophes are swapped for backticks when the field is left, so stored texts never
        ' contain a single quote entered through this box.
        txt1Sprache.Text = Replace(txt1Sprache.Text, "'", "`")
    End Sub

    Private Sub txt2Sprache_LostFocus(sender As Object, e As EventArgs) Handles txt2Sprache.LostFocus
        txt2Sprache.Text = Replace(txt2Sprache.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Validates the panel, rejects duplicate ids, then inserts or updates the row and refreshes
    ''' the grids. Each check shows a message and exits before any database work happens.
    ''' </summary>
    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        Dim Z As Integer
        Dim ADV As DataView
        If txtID.Text = "" Then
            Msg = getCaption(idLang, "MS30")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtID.Focus()
            Exit Sub
        End If
        ' If only one language field is filled, its text is copied into the other, so a single
        ' entry fills both columns; the check below fails only when both are empty.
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

        'If check no dublic in new entry
        If lblnew.Text = 0 Then
            ' Z is a local that starts at 0 on each click and is set to 1 only when the filter
            ' finds a row with the typed id.
            If lblTab.Text = "Tab1" Then
                ADV = New DataView(DrinkExT)
                ADV.RowFilter = "id = '" & txtID.Text & "'"
                If ADV.Count > 0 Then
                    Z = 1
                End If
            Else
                ADV = New DataView(ExtrasT)
                ADV.RowFilter = "id = '" & txtID.Text & "'"
                If ADV.Count > 0 Then
                    Z = 1
                End If
            End If
            If Z > 0 Then
                Msg = getCaption(idLang, "MS31") & " >> ID <<"
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                txtID.Text = ""
                txtID.Focus()
                Exit Sub
            End If
            'If check no dublic if edit
        Else
            ' When editing, an unchanged id is never counted as a duplicate of itself; the lookup
            ' runs only if the id was changed.
            If lblnew.Text <> txtID.Text Then
                If lblTab.Text = "Tab1" Then
                    ADV = New DataView(DrinkExT)
                    ADV.RowFilter = "id = '" & txtID.Text & "'"
                    If ADV.Count > 0 Then
                        Z = 1
                    End If
                Else
                    ADV = New DataView(ExtrasT)
                    ADV.RowFilter = "id = '" & txtID.Text & "'"
                    If ADV.Count > 0 Then
                        Z = 1
                    End If
                End If
                If Z > 0 Then
                    Msg = getCaption(idLang, "MS31") & " >> ID <<"
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    txtID.Text = ""
                    txtID.Focus()
                    Exit Sub
                End If
            End If
        End If

        If lblTab.Text = "Tab1" Then
            If lblnew.Text = 0 Then
                ' A fresh command is created for each save, bound to @id, @Langu1 and @Langu2; the
                ' values are trimmed, so leading and trailing spaces are never stored.
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Insert Into ExtrDrink (id, Langu1, Langu2)values (@id, @Langu1, @Langu2)"
                sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(txt2Sprache.Text))
                ' On a database error the exception text is shown, but the code still closes the
                ' connection, refreshes the grids and hides the panel.
                Call CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                ' Clearing the parameters leaves the shared sqlite_cmd empty, which the delete
                ' handlers need because they change only CommandText.
                sqlite_cmd.Parameters.Clear()
                Call DeleteTXT()
            Else
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update ExtrDrink set id = @id, Langu1 = @Langu1, Langu2 = @Langu2 where id = @oldid"
                sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(txt2Sprache.Text))
                ' @oldid is the id loaded when editing began, so the WHERE clause finds the
                ' original row even when @id gives it a new id.
                sqlite_cmd.Parameters.AddWithValue("@oldid", lblnew.Text)
                Call CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                sqlite_cmd.Parameters.Clear()
                Call DeleteTXT()
            End If
        Else
            If lblnew.Text = 0 Then
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Insert Into ExtrFood (id, Langu1, Langu2)values (@id, @Langu1, @Langu2)"
                sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(txt2Sprache.Text))
                Call CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                sqlite_cmd.Parameters.Clear()
                Call DeleteTXT()
            Else
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update ExtrFood set id = @id, Langu1 = @Langu1, Langu2 = @Langu2 where id = @oldid"
                sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(txt2Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@oldid", lblnew.Text)
                Call CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                sqlite_cmd.Parameters.Clear()
                Call DeleteTXT()
            End If
        End If
        ' As in delete, the table is reloaded before the grid is rebuilt from it, and only the
        ' list that was edited is refreshed.
        If lblTab.Text = "Tab1" Then
            Call FillDrinkEx()
            FillDrinkEx2()
        Else
            Call FillExtras()
            Call FillExtras3()
        End If
        frm05TabsEdit.FillDGVEx1()
        ' Hiding the panel and moving focus to ButNew leave the form ready for the next new entry.
        GroupBoxDelete()
        ButNew.Focus()
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        GroupBoxDelete()
        Me.Close()
    End Sub

    Private Sub frm05Extr1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 was stopped unconditionally on load but is restarted only when Addi is true.
        If Addi Then
            frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
