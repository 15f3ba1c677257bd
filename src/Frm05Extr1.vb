''' <summary>
''' Lets the user list, add, edit and delete the two-language entries of one of two extras tables,
''' chosen by LblTab: "Tab1" works on DrinkExT and the ExtrDrink database table, and any other value
''' works on ExtrasT and ExtrFood. Loading fills DGVExtr1 from the in-memory table, and New, Edit or
''' a double-click open GroupBox1 as the editor. Lblnew holds "0" for a new row, or the id the row
''' had before editing. Save and Delete write through SQLconn1 and sqlite_cmd between CreateTXT and
''' DeleteTXT, then refill the table and grid and call Frm05TabsEdit.FillDGVEx1. Messages go through
''' the shared Msg, MsgOK, MsgYes, MsgNo and MsgFarbe values shown by FrmXmessage, whose answer is
''' read back from JesNow.
''' </summary>
Public Class Frm05Extr1
    Private Sub Frm05Extr1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer2 stays stopped while this form is open; FormClosed starts it again only when Addi
        ' is True.
        Frm05AdminMain.Timer2.Stop()
        ' LblTab decides which table every handler below works on, so the caption, back colour and
        ' fill method are picked here to match it.
        If LblTab.Text = "Tab1" Then
            Label1.Text = GetCaption(idLang, "Ex1") & " " & GetCaption(idLang, "OpBill2") & " " & GetCaption(idLang, "b1")
            Me.BackColor = Color.PeachPuff
            FillDrinkEx2()
        Else
            Label1.Text = GetCaption(idLang, "Ex1")
            Me.BackColor = Color.SandyBrown
            FillExtras3()
        End If
        CaptionX(Me)
        ButSave.Text = GetCaption(idLang, "b002")
        Me.Text = Titel
    End Sub
    ''' <summary>
    ''' Rebuilds DGVExtr1 from DrinkExT: it resets the columns, sizes them from the grid's current
    ''' size, then adds one row per table row in ascending id order.
    ''' </summary>
    Public Sub FillDrinkEx2()  ' Extras getr.
        Dim TRows As Integer = 0
        Dim RowH As Integer = 0
        Dim kk As Integer = 0
        Dim i As Integer
        Dim RowW As Integer
        Dim DV As DataView

        ' The columns are cleared and added again on every call, so the repeated refills after
        ' Save and Delete never stack extra columns.
        With DGVExtr1.Columns
            .Clear()
            .Add("id", "ID")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With
        With DGVExtr1
            ' Row and header height is one fifteenth of the grid height, e.g. a 300-pixel grid
            ' gives 20-pixel rows.
            RowH = .Height / 15
            RowW = .Width
            .ColumnHeadersHeight = RowH
            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderText = GetCaption(idLang, "k007")
            .Columns(2).HeaderText = GetCaption(idLang, "k006")
            ' The widths are percentages of the grid width, e.g. 500 pixels gives 100, 195 and
            ' 200, leaving 1% free.
            .Columns(0).Width = RowW / 100 * 20
            .Columns(1).Width = RowW / 100 * 39
            .Columns(2).Width = RowW / 100 * 40
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' Sorting the view by id makes the grid order independent of the order of rows in
        ' DrinkExT.
        DV = New DataView(DrinkExT)
        With DV
            .Sort = "id"
            TRows = DV.Count
            ' An empty table leaves the grid with headers only.
            If TRows > 0 Then
                With DGVExtr1
                    kk = 0
                    For i = 0 To TRows - 1
                        ' kk runs in step with i, and the rows were just cleared, so row kk of the
                        ' grid is the row just added. ToString turns a DBNull text into an empty
                        ' string.
                        .Rows.Add(DV(kk)("id"), DV(kk)("Langu1").ToString, DV(kk)("Langu2").ToString)
                        With .Rows(kk)
                            .Height = RowH
                        End With
                        kk += 1
                    Next
                End With
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same layout and steps as FillDrinkEx2, but read from ExtrasT.
    ''' </summary>
    Public Sub FillExtras3()
        Dim TRows As Integer = 0
        Dim RowH As Integer = 0
        Dim kk As Integer = 0
        Dim i As Integer
        Dim RowW As Integer
        Dim DV As DataView

        With DGVExtr1.Columns
            .Clear()
            .Add("id", "ID")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With
        With DGVExtr1
            RowH = .Height / 15
            RowW = .Width
            .ColumnHeadersHeight = RowH
            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderText = GetCaption(idLang, "k007")
            .Columns(2).HeaderText = GetCaption(idLang, "k006")
            .Columns(0).Width = RowW / 100 * 20
            .Columns(1).Width = RowW / 100 * 39
            .Columns(2).Width = RowW / 100 * 40
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        DV = New DataView(ExtrasT)
        With DV
            .Sort = "id"
            TRows = DV.Count
            If TRows > 0 Then
                With DGVExtr1
                    kk = 0
                    For i = 0 To TRows - 1
                        .Rows.Add(DV(kk)("id"), DV(kk)("Langu1").ToString, DV(kk)("Langu2").ToString)
                        With .Rows(kk)
                            .Height = RowH
                        End With
                        kk += 1
                    Next
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the editor in new mode; pressing it while the editor is already open closes the editor
    ''' instead.
    ''' </summary>
    Private Sub ButNew_Click(sender As Object, e As EventArgs) Handles ButNew.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If
        GroupBox1.Text = ButNew.Text
        GroupBox1.Visible = True
        ' "0" marks new mode, which TxtID_LostFocus and ButSave check before anything else.
        Lblnew.Text = 0
        If LblTab.Text = "Tab1" Then
            Dim DV As New DataView(DrinkExT)
            ' The proposed id is the highest existing id plus one, e.g. ids 3, 7 and 5 give 8, and
            ' an empty table gives 1. The user may still overwrite it.
            DV.Sort = "id DESC"
            If DV.Count > 0 Then
                TxtID.Text = DV(0)("id") + 1
            Else
                TxtID.Text = 1
            End If
            TxtID.Focus()
        Else
            Dim DV As New DataView(ExtrasT)
            DV.Sort = "id DESC"
            If DV.Count > 0 Then
                TxtID.Text = DV(0)("id") + 1
            Else
                TxtID.Text = 1
            End If
            TxtID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor on the selected grid row; it does nothing when no row is current.
    ''' </summary>
    Private Sub ButEdit_Click(sender As Object, e As EventArgs) Handles ButEdit.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If
        If DGVExtr1.CurrentRow Is Nothing Then Exit Sub
        GroupBox1.Text = ButEdit.Text
        GroupBox1.Visible = True
        ' Lblnew keeps the row's original id, so the Update's @oldid still finds the row when the
        ' user changes the id.
        Lblnew.Text = DGVExtr1.CurrentRow.Cells("id").Value
        TxtID.Text = DGVExtr1.CurrentRow.Cells("id").Value
        Txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
        Txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub
    ''' <summary>
    ''' A double-click does exactly what the Edit button does.
    ''' </summary>
    Private Sub DGVExtr1_DoubleClick(sender As Object, e As EventArgs) Handles DGVExtr1.DoubleClick
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If
        If DGVExtr1.CurrentRow Is Nothing Then Exit Sub
        GroupBox1.Text = ButEdit.Text
        GroupBox1.Visible = True
        Lblnew.Text = DGVExtr1.CurrentRow.Cells("id").Value
        TxtID.Text = DGVExtr1.CurrentRow.Cells("id").Value
        Txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
        Txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
    End Sub
    ''' <summary>
    ''' Deletes the selected row after a yes/no confirmation, in the table chosen by LblTab.
    ''' </summary>
    Private Sub ButDelete_Click(sender As Object, e As EventArgs) Handles ButDelete.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
            Exit Sub
        End If
        ' An empty grid has no current row to delete.
        If DGVExtr1.Rows.Count <= 0 Then Exit Sub
        If LblTab.Text = "Tab1" Then
            Dim IdNow As Integer = DGVExtr1.CurrentRow.Cells("id").Value
            Dim DV As New DataView(DrinkExT)
            DV.RowFilter = "id = " & IdNow & ""
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & DGVExtr1.CurrentRow.Cells("id").Value & " = " & DGVExtr1.CurrentRow.Cells("Langu1").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            ' FrmXmessage is shown modally, so JesNow already holds the user's answer when the
            ' next line reads it.
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                ' CreateTXT is called before opening the connection and DeleteTXT after closing
                ' it, as around every write in this form.
                CreateTXT()
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from ExtrDrink where ((ExtrDrink.id)=" & IdNow & ")"
                ' A failing delete only shows the exception text; the connection is still closed
                ' and the views are still refreshed.
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                DeleteTXT()
                ' FillDrinkEx runs before FillDrinkEx2, because FillDrinkEx2 builds the grid from
                ' DrinkExT; FillDGVEx1 then refreshes the grid on Frm05TabsEdit.
                FillDrinkEx()
                FillDrinkEx2()
                Frm05TabsEdit.FillDGVEx1()
            End If
        Else
            Dim IdNow As Integer = DGVExtr1.CurrentRow.Cells("id").Value
            Dim DV As New DataView(ExtrasT)
            DV.RowFilter = "id = " & IdNow & ""
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & DGVExtr1.CurrentRow.Cells("id").Value & " = " & DGVExtr1.CurrentRow.Cells("Langu1").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                CreateTXT()
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from ExtrFood where ((ExtrFood.id)=" & IdNow & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                DeleteTXT()
                ' FillExtras runs before FillExtras3 for the same reason, with ExtrasT.
                FillExtras()
                FillExtras3()
                Frm05TabsEdit.FillDGVEx1()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the editor and empties its three text boxes. Lblnew is left as it is, because each
    ''' path that opens the editor sets it again.
    ''' </summary>
    Public Sub GroupBoxDelete()
        If GroupBox1.Visible = True Then
            TxtID.Text = ""
            Txt1Sprache.Text = ""
            Txt2Sprache.Text = ""
            GroupBox1.Visible = False
        Else

        End If
    End Sub

    Private Sub TxtID_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtID.KeyDown
        ' Enter moves focus along TxtID, Txt1Sprache, Txt2Sprache, then ButSave.
        If e.KeyCode = Keys.Enter Then
            Txt1Sprache.Focus()
        End If
    End Sub
    Private Sub TxtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtID.KeyPress
        Dim ch As Integer
        ch = Asc(e.KeyChar)
        ' Only ASCII 48 to 57 (digits) and 8 (Backspace) get through; e.g. "a" (97) is swallowed,
        ' so the id box holds digits only.
        If (ch >= 48 And ch <= 57) = False And ch <> 8 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' In new mode only, warns as soon as the typed id already exists and returns focus to TxtID;
    ''' in edit mode nothing is checked here.
    ''' </summary>
    Private Sub TxtID_LostFocus(sender As Object, e As EventArgs) Handles TxtID.LostFocus
        If TxtID.Text = "" Then Exit Sub
        If Lblnew.Text = 0 Then
            If LblTab.Text = "Tab1" Then
                Dim DV1 As New DataView(DrinkExT)
                ' Val reads the leading number, e.g. "12" gives 12.
                DV1.RowFilter = "id = '" & Val(TxtID.Text) & "'"
                If DV1.Count > 0 Then
                    Msg = GetCaption(idLang, "MS30") & vbNewLine & TxtID.Text & " = " & DV1(0)("Langu1").ToString
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    TxtID.Focus()
                Else

                End If
            Else
                Dim DV1 As New DataView(ExtrasT)
                DV1.RowFilter = "id = '" & Val(TxtID.Text) & "'"
                If DV1.Count > 0 Then
                    Msg = GetCaption(idLang, "MS30") & vbNewLine & TxtID.Text & " = " & DV1(0)("Langu1").ToString
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    TxtID.Focus()
                Else

                End If
            End If
        Else

        End If
    End Sub

    Private Sub Txt1Sprache_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt1Sprache.KeyDown
        ' When the quote key goes down, a Backspace keystroke is queued.
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
        If e.KeyCode = Keys.Enter Then
            Txt2Sprache.Focus()
        End If
    End Sub
    Private Sub Txt2Sprache_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt2Sprache.KeyDown
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
        If e.KeyCode = Keys.Enter Then
            ButSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Straight apostrophes become backticks when the box is left, e.g. "Chef's" becomes "Chef`s";
    ''' this applies to whatever text the box holds, pasted text included.
    ''' </summary>
    Private Sub Txt1Sprache_LostFocus(sender As Object, e As EventArgs) Handles Txt1Sprache.LostFocus
        Txt1Sprache.Text = Replace(Txt1Sprache.Text, "'", "`")
    End Sub
    Private Sub Txt2Sprache_LostFocus(sender As Object, e As EventArgs) Handles Txt2Sprache.LostFocus
        Txt2Sprache.Text = Replace(Txt2Sprache.Text, "'", "`")
    End Sub
    ''' <summary>
    ''' Adds the parameter to whatever command sqlite_cmd holds at the moment, so callers replace
    ''' sqlite_cmd with a new command before calling it.
    ''' </summary>
    Private Sub AddPar(ByVal ParName As String, ByVal ParValue As Object)
        Dim Par As IDbDataParameter = sqlite_cmd.CreateParameter()
        Par.ParameterName = ParName
        Par.Value = ParValue
        sqlite_cmd.Parameters.Add(Par)
    End Sub
    ''' <summary>
    ''' Validates the editor, checks the id for duplicates, then inserts (new mode) or updates (edit
    ''' mode) and refreshes all views on success.
    ''' </summary>
    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        If TxtID.Text = "" Then
            Msg = GetCaption(idLang, "MS30")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtID.Focus()
            Exit Sub
        End If
        ' One language text fills the other when that one is empty, e.g. Txt1 "" and Txt2 "Salt"
        ' leave both as "Salt".
        If Txt1Sprache.Text = "" And Txt2Sprache.Text <> "" Then
            Txt1Sprache.Text = Txt2Sprache.Text
        ElseIf Txt2Sprache.Text = "" And Txt1Sprache.Text <> "" Then
            Txt2Sprache.Text = Txt1Sprache.Text
        End If      ' Benutzer muss immer einen Sprachtext eingeben
        Dim dub As Integer
        Dim saveFailed As Boolean = False
        ' After that copy, an empty Txt1Sprache means both texts were empty, and at least one is
        ' required.
        If Txt1Sprache.Text = "" Then
            Msg = GetCaption(idLang, "MS31") & " >> " & GetCaption(idLang, "k007") & " <<"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            Txt1Sprache.Focus()
            Exit Sub
        End If
        ' In new mode, any existing row with the typed id blocks the save and empties TxtID.
        If Lblnew.Text = 0 Then
            If LblTab.Text = "Tab1" Then
                Dim DV1 As New DataView(DrinkExT)
                DV1.RowFilter = "id = '" & TxtID.Text & "'"
                If DV1.Count > 0 Then
                    dub = 1
                End If
            Else
                Dim DV1 As New DataView(ExtrasT)
                DV1.RowFilter = "id = '" & TxtID.Text & "'"
                If DV1.Count > 0 Then
                    dub = 1
                End If
            End If
            If dub > 0 Then
                Msg = GetCaption(idLang, "MS31") & " >> ID <<"
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtID.Text = ""
                TxtID.Focus()
                Exit Sub
            End If
        Else
            ' In edit mode the id is checked only when it was changed, so saving a row under its
            ' own id passes.
            If Lblnew.Text <> TxtID.Text Then
                Dim dub2 As Integer
                If LblTab.Text = "Tab1" Then
                    Dim DV1 As New DataView(DrinkExT)
                    DV1.RowFilter = "id = '" & TxtID.Text & "'"
                    If DV1.Count > 0 Then
                        dub2 = 1
                    End If
                Else
                    Dim DV1 As New DataView(ExtrasT)
                    DV1.RowFilter = "id = '" & TxtID.Text & "'"
                    If DV1.Count > 0 Then
                        dub2 = 1
                    End If
                End If
                If dub2 > 0 Then
                    Msg = GetCaption(idLang, "MS31") & " >> ID <<"
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    TxtID.Text = ""
                    TxtID.Focus()
                    Exit Sub
                End If
            End If
        End If
        '-----------------------------------------------------Ende check
        If LblTab.Text = "Tab1" Then
            If Lblnew.Text = 0 Then
                ' A new command starts with an empty parameter list, so parameters from earlier
                ' saves don't carry over into this one.
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Insert Into ExtrDrink (id, Langu1, Langu2)values (@id, @Langu1, @Langu2)"
                ' The id is trimmed and converted through Val, e.g. " 12" becomes 12.
                AddPar("@id", CLng(Val(Trim(TxtID.Text))))
                AddPar("@Langu1", Trim(Txt1Sprache.Text))
                AddPar("@Langu2", Trim(Txt2Sprache.Text))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failure is only recorded here; the message is shown after the connection
                    ' is closed and DeleteTXT has run.
                    saveFailed = True
                    Msg = ex.Message
                End Try
                SQLconn1.Close()
                DeleteTXT()
            Else
                sqlite_cmd = SQLconn1.CreateCommand
                ' The update may also change the id; @oldid, taken from Lblnew, picks the row as
                ' it was before editing.
                sqlite_cmd.CommandText = "Update ExtrDrink set id = @id, Langu1 = @Langu1, Langu2 = @Langu2 where id = @oldid"
                AddPar("@id", CLng(Val(Trim(TxtID.Text))))
                AddPar("@Langu1", Trim(Txt1Sprache.Text))
                AddPar("@Langu2", Trim(Txt2Sprache.Text))
                AddPar("@oldid", CLng(Val(Lblnew.Text)))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    saveFailed = True
                    Msg = ex.Message
                End Try
                SQLconn1.Close()
                DeleteTXT()
            End If
        Else
            If Lblnew.Text = 0 Then
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Insert Into ExtrFood (id, Langu1, Langu2)values (@id, @Langu1, @Langu2)"
                AddPar("@id", CLng(Val(Trim(TxtID.Text))))
                AddPar("@Langu1", Trim(Txt1Sprache.Text))
                AddPar("@Langu2", Trim(Txt2Sprache.Text))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    saveFailed = True
                    Msg = ex.Message
                End Try
                SQLconn1.Close()
                DeleteTXT()
            Else
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update ExtrFood set id = @id, Langu1 = @Langu1, Langu2 = @Langu2 where id = @oldid"
                AddPar("@id", CLng(Val(Trim(TxtID.Text))))
                AddPar("@Langu1", Trim(Txt1Sprache.Text))
                AddPar("@Langu2", Trim(Txt2Sprache.Text))
                AddPar("@oldid", CLng(Val(Lblnew.Text)))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    saveFailed = True
                    Msg = ex.Message
                End Try
                SQLconn1.Close()
                DeleteTXT()
            End If
        End If
        ' On failure the editor stays open with the user's input, and the refresh below is
        ' skipped.
        If saveFailed Then
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            Exit Sub
        End If
        '-----------------------------Datatable aktl.
        If LblTab.Text = "Tab1" Then
            FillDrinkEx()
            FillDrinkEx2()
        Else
            FillExtras()
            FillExtras3()
        End If
        Frm05TabsEdit.FillDGVEx1()
        ' Closing the editor clears the inputs, ready for the next New.
        GroupBoxDelete()
        ButNew.Focus()
    End Sub
    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        ' The editor is closed and cleared before the form closes.
        GroupBoxDelete()
        Me.Close()
    End Sub

    Private Sub Frm05Extr1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 was stopped in Load; Addi decides whether it runs again.
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
