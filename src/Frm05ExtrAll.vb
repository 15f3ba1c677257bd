''' <summary>
''' Lets the user list, add, edit and delete the entries in table ExtrPerItem for the item whose
''' number is in LblNum, where each entry holds two language texts. FillExtrAll rebuilds the grid
''' from the shared Extras2T table, filtered by that number. Each write runs one SQL statement on
''' SQLconn1, then calls FillExtras2, FillExtrAll and Frm05TabsEdit.FillDGVEx2. The GroupBox1 edit
''' panel serves both New and Edit: LblID 0 marks a new entry, and any other value is the id to
''' update. Timer2 on Frm05AdminMain is stopped while this form is loaded and restarted on close
''' only when Addi is True.
''' </summary>
Public Class Frm05ExtrAll

    Private Sub Frm05ExtrAll_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '*** Change 10.07.2017
        Frm05AdminMain.Timer2.Stop()
        ' LblNum and LblText must be filled before the form loads, because this header and the
        ' grid filter in FillExtrAll both read LblNum.
        Label1.Text = GetCaption(idLang, "Ex2") & " >> " & LblNum.Text & " = " & LblText.Text & " <<"
        FillExtrAll()
        CaptionX(Me)
        ButSave.Text = GetCaption(idLang, "b002")
        Me.Text = Titel
    End Sub
    ''' <summary>
    ''' Recreates all four columns on every call and hides id and ItemNr, so the user sees only the
    ''' two language texts while ButEdit and ButDelete can still read the id cell.
    ''' </summary>
    Sub FillExtrAll()
        Dim TotalsAnz, RowHeight, ColWidth, sw, indexd As Integer
        Dim dataview As DataView
        With DGVExtr1.Columns
            .Clear()
            .Add("id", "id")
            .Add("ItemNr", "ItemNr")
            .Add("Langu1", "Langu1")
            .Add("Langu2", "Langu2")
        End With
        With DGVExtr1
            ' VB "/" divides as Double and the Integer assignment rounds, so a grid 310 px high
            ' gives 20.67, which becomes 21 px for the header and each data row.
            RowHeight = .Height / 15
            ColWidth = .Width
            .ColumnHeadersHeight = RowHeight
            .Columns(2).HeaderText = GetCaption(idLang, "k007")
            .Columns(3).HeaderText = GetCaption(idLang, "k006")
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            ' Widths are percentages of the grid width: at 500 px, 500/100 = 5, so the columns get
            ' 245 and 250 px.
            .Columns(2).Width = (ColWidth / 100) * 49
            .Columns(3).Width = (ColWidth / 100) * 50
            .Rows.Clear()
            .Refresh()
        End With
        dataview = New DataView(Extras2T)
        ' Keeps only the Extras2T rows whose ItemNr equals LblNum. If none match, the grid keeps
        ' its headers and no rows.
        dataview.RowFilter = "ItemNr = " & LblNum.Text
        TotalsAnz = dataview.Count
        If TotalsAnz > 0 Then
            With DGVExtr1
                indexd = 0
                ' indexd moves in step with sw, so it points at the same position in the view and
                ' in the grid row just added. ToString turns a DBNull text into an empty string.
                For sw = 0 To TotalsAnz - 1
                    .Rows.Add(dataview.Item(indexd).Item("id"),
                              dataview.Item(indexd).Item("ItemNr"),
                              dataview.Item(indexd).Item("Langu1").ToString,
                              dataview.Item(indexd).Item("Langu2").ToString)
                    With .Rows(indexd) : .Height = RowHeight
                    End With
                    indexd = indexd + 1
                Next
            End With
        End If
    End Sub

    Private Sub ButNew_Click(sender As System.Object, e As System.EventArgs) Handles ButNew.Click
        ' While the edit panel is open, New, Edit, Delete and double-click only close it and clear
        ' its texts. A second press then performs the action.
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
        Else
            ' LblID 0 makes ButSave_Click insert a new row instead of updating one.
            LblID.Text = 0
            GroupBox1.Text = ButNew.Text
            GroupBox1.Visible = True
            Txt1Sprache.Focus()
        End If
    End Sub

    Private Sub ButEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButEdit.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
        ElseIf DGVExtr1.CurrentRow IsNot Nothing Then
            GroupBox1.Text = ButEdit.Text
            GroupBox1.Visible = True
            LblID.Text = DGVExtr1.CurrentRow.Cells("id").Value
            Txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
            Txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as ButEdit_Click, started by double-clicking the grid.
    ''' </summary>
    Private Sub DGVExtr1_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVExtr1.DoubleClick
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
        ElseIf DGVExtr1.CurrentRow IsNot Nothing Then
            GroupBox1.Text = ButEdit.Text
            GroupBox1.Visible = True
            LblID.Text = DGVExtr1.CurrentRow.Cells("id").Value
            Txt1Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu1").Value
            Txt2Sprache.Text = DGVExtr1.CurrentRow.Cells("Langu2").Value
        End If
    End Sub

    Private Sub ButDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButDelete.Click
        If GroupBox1.Visible = True Then
            GroupBoxDelete()
        Else
            Dim ExtraDelID As Integer
            Dim myview As DataView
            ' Deletes only when the grid has rows. Confirmation goes through FrmXmessage using the
            ' shared Msg, MsgYes, MsgNo and MsgFarbe values, and JesNow is read after the dialog
            ' closes.
            If DGVExtr1.Rows.Count > 0 Then
                ExtraDelID = DGVExtr1.CurrentRow.Cells("id").Value
                myview = New DataView(Extras2T)
                myview.RowFilter = "id = " & ExtraDelID
                Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & DGVExtr1.CurrentRow.Cells("id").Value & " = " & DGVExtr1.CurrentRow.Cells("Langu1").Value
                MsgYes = GetCaption(idLang, "1yes")
                MsgNo = GetCaption(idLang, "1no")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                ' On confirmation the row is deleted by id. If the delete fails, the error is
                ' shown, but the refreshes below still run.
                If JesNow = True Then
                    CreateTXT()
                    sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.id)=" & ExtraDelID & ")"
                    '********************************** öffnen sqliteDB **************************************
                    SQLconn1.Open()
                    Try
                        sqlite_cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    SQLconn1.Close()
                    DeleteTXT()
                    ' FillExtras2 runs before FillExtrAll, which rebuilds this grid from Extras2T.
                    ' The grid on Frm05TabsEdit is refreshed last.
                    FillExtras2()
                    FillExtrAll()
                    Frm05TabsEdit.FillDGVEx2()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears both texts and hides the panel. LblID is left unchanged because New and Edit set it
    ''' again before the panel reopens.
    ''' </summary>
    Sub GroupBoxDelete()
        If GroupBox1.Visible = True Then
            Txt1Sprache.Text = ""
            Txt2Sprache.Text = ""
            GroupBox1.Visible = False
        Else

        End If
    End Sub

    Private Sub Txt1Sprache_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Txt1Sprache.KeyDown
        ' Pressing the quote key sends a backspace that removes the character just typed. Enter
        ' moves focus to the second text box.
        If e.KeyCode = Keys.OemQuotes Then SendKeys.Send("{BS}")
        If e.KeyCode = Keys.Enter Then
            Txt2Sprache.Focus()
        End If
    End Sub

    Private Sub Txt2Sprache_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Txt2Sprache.KeyDown
        If e.KeyCode = Keys.OemQuotes Then SendKeys.Send("{BS}")
        If e.KeyCode = Keys.Enter Then
            ButSave.Focus()
        End If
    End Sub
    Private Sub Txt1Sprache_LostFocus(sender As Object, e As System.EventArgs) Handles Txt1Sprache.LostFocus
        ' Any apostrophe still present, for example from pasted text, becomes a backtick when the
        ' box loses focus: "it's" becomes "it`s".
        Txt1Sprache.Text = Replace(Txt1Sprache.Text, "'", "`")
    End Sub
    Private Sub Txt2Sprache_LostFocus(sender As Object, e As System.EventArgs) Handles Txt2Sprache.LostFocus
        Txt2Sprache.Text = Replace(Txt2Sprache.Text, "'", "`")
    End Sub
    Private Sub ButSave_Click(sender As System.Object, e As System.EventArgs) Handles ButSave.Click
        ' When only one language is filled, it is copied into the other: Txt1 "" and Txt2 "Salad"
        ' give "Salad" in both. If both are empty, a message is shown and focus returns to Txt1.
        If Txt1Sprache.Text = "" And Txt2Sprache.Text <> "" Then
            Txt1Sprache.Text = Txt2Sprache.Text
        ElseIf Txt2Sprache.Text = "" And Txt1Sprache.Text <> "" Then
            Txt2Sprache.Text = Txt1Sprache.Text
        End If
        If Txt1Sprache.Text = "" Then
            Msg = GetCaption(idLang, "MS31") & " >> " & GetCaption(idLang, "k007") & " <<" 'Sprache 1 eintippen!!!
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            Txt1Sprache.Focus()
        Else
            Dim SaveOk As Boolean = True
            ' Inserts a row for the item in LblNum, or updates the row whose id is in LblID. Each
            ' branch gets a fresh command from CreateCommand, so parameters from an earlier save
            ' are not carried over. Both texts are trimmed before storing.
            If LblID.Text = 0 Then 'Neue Extras
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Insert Into ExtrPerItem (ItemNr, Langu1, Langu2)values (" & Trim(LblNum.Text) _
                           & ", @Langu1, @Langu2)"
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(Txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(Txt2Sprache.Text))
                CreateTXT()
                '********************************** öffnen sqliteDB ***********************************
                SQLconn1.Open()
                Try : sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SaveOk = False
                    MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                '********************************** schliessen sqliteDB ********************************
                SQLconn1.Close()
                DeleteTXT()
            Else
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update ExtrPerItem set ItemNr =" & Trim(LblNum.Text) _
                          & ", Langu1 = @Langu1, Langu2 = @Langu2" _
                          & " where id = " & LblID.Text
                sqlite_cmd.Parameters.AddWithValue("@Langu1", Trim(Txt1Sprache.Text))
                sqlite_cmd.Parameters.AddWithValue("@Langu2", Trim(Txt2Sprache.Text))
                CreateTXT()
                '********************************** öffnen sqliteDB ***********************************
                SQLconn1.Open()
                Try : sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SaveOk = False
                    MessageBox.Show(ex.Message, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                '********************************** schliessen sqliteDB ********************************
                SQLconn1.Close()
                DeleteTXT()
            End If
            ' The grids are refreshed even after a failed save. CBEx2 on Frm05TabsEdit is checked
            ' once the item has at least one entry.
            FillExtras2()
            FillExtrAll()
            If DGVExtr1.Rows.Count > 0 Then
                Frm05TabsEdit.CBEx2.Checked = True
            End If
            Frm05TabsEdit.FillDGVEx2()
            ' The panel closes only on success, so after an error the typed texts remain for
            ' another try.
            If SaveOk Then
                GroupBoxDelete()
                ButNew.Focus()
            End If
        End If
    End Sub

    Private Sub ButClose_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click
        ' Clears and hides the edit panel before closing the form.
        GroupBoxDelete()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer2 was stopped on load regardless, but it is restarted here only when Addi is True.
    ''' </summary>
    Private Sub Frm05ExtrAll_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '*** Change 10.07.2017 (solange Form geoeffnet
        If Addi = True Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
