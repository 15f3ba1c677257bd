' Handlers for the Tab4 to Tab6 item grids of the admin screen, working on the shared item table
' ST, which is split by its Tabelle column. The shared DGVTabNr holds the id of the item last
' opened for editing, so that a grid refill can scroll back to that row. Edit and double-click
' load the chosen row into frm05TabsEdit through FillFrmTabsEdit. New prepares that form without a
' row. Both then show it modally. Delete asks for confirmation through frmXmessage, removes the
' item and its linked rows in SQLite on SQLconn1, then reloads the data and rebuilds the grid.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports QuataVel.ModFunctions
Imports QuataVel.ModOpenDB
Imports Microsoft.Reporting.WinForms

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

#Region "DataGrid Tab4"
    ''' <summary>
    ''' Deletes the selected Tab4 item once the user confirms. Nr comes from the grid's ID cell, so
    ''' it is the id shown on screen. An empty grid makes the click do nothing.
    ''' </summary>
    Private Sub ButTab4Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab4Delete.Click
        If DGVtab4.Rows.Count > 0 Then
            Dim Nr As Integer = DGVtab4.CurrentRow.Cells("ID").Value
            Dim myView1 As New DataView(ST)
            myView1.RowFilter = "id = " & Nr & ""
            ' The prompt joins two localized captions with the selected row's id and english name.
            ' MsgYes, MsgNo and MsgFarbe are set before the dialog opens, and JesNow is read only
            ' after ShowDialog returns, so the answer is known before any delete runs.
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVtab4.CurrentRow.Cells("ID").Value & " = " & DGVtab4.CurrentRow.Cells("english").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            If JesNow = True Then
                ' CreateTXT is matched by DeleteTXT on both ways out below: the early exit after a
                ' failed item delete and the normal end. No path leaves one without the other.
                CreateTXT()          '-------------------------------------- L O G g i n g ------------------------------------------------
                SQLconn1.Open()
                ' The item row, its ExtrPerItem rows (matched on ItemNr) and its HappyHour rows
                ' (matched on id) are deleted one after another on the same open connection. If the
                ' item delete fails, nothing else is deleted. After that, each delete has its own
                ' Try, so a failure in one still lets the later ones run.
                sqlite_cmd.CommandText = "delete from Tab4 where ((Tab4.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' On a failed item delete, the connection is closed and DeleteTXT runs before
                    ' the message box. The form is then left as it was, with no reload.
                    SQLconn1.Close()
                    DeleteTXT()
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' ExtrPerItem links to the item through its ItemNr column, not through an id
                ' column.
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                '-------------------------------------- Happy Hour DELETE ---------------------------------------------------------------------
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                ' -------------------------------------------- HappyHour DELETE -------------------------------------------------------------
                SQLconn1.Close()
                ' The reloads start only after the connection is closed. FillDGVTab4 comes last,
                ' so the grid is rebuilt after the other Fill routines have run.
                DeleteTXT()
                FillArtikel()
                FillExtras2()
                FillHappyH()
                FillDGVTab4()
            End If
        End If
    End Sub
#End Region

#Region "DataGrid Tab5"
    ''' <summary>
    ''' Shows the Tab5 group box at lblPlace's position. DGVTabNr is reset to 0 first, so the refill
    ''' selects no row unless an item has id 0.
    ''' </summary>
    Private Sub ButTab5_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab5.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxTab5.Visible = True
        FillDGVTab5()
    End Sub

    ''' <summary>
    ''' Rebuilds the Tab5 grid from ST. It keeps the columns, applies the layout again for the
    ''' current grid size, loads every tab5 row in id order, then reselects the row whose id is in
    ''' DGVTabNr.
    ''' </summary>
    Public Sub FillDGVTab5()
        Dim ccount As Integer = 0
        Dim tH As Integer = 0
        Dim rowcounter As Integer = 0
        Dim i As Integer
        Dim X As Integer
        Dim btn As New DataGridViewCheckBoxColumn
        Dim btn2 As New DataGridViewCheckBoxColumn
        ' Columns are added only on the first fill and reused after that. This keeps the
        ' index-based widths and fonts below aimed at the same seven columns: id, two names, two
        ' prices and two checkboxes.
        If DGVtab5.ColumnCount = 0 Then        ' Kopfzeile defineren
            With DGVtab5.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(btn)
                btn.Name = "extras"
                .Add(btn2)
                btn2.Name = "extras2"
            End With
        End If
        ' ChangeLang runs on every fill, at a point where the columns are sure to exist.
        ChangeLang()           ' Sprachenwechsel
        ' The header and every data row use one twentieth of the grid height. For example, a
        ' 400-pixel grid gives rows 20 pixels high, so about twenty rows fit whatever the window
        ' size.
        tH = CInt(DGVtab5.Height / 20)
        With DGVtab5
            X = .Width
            .ColumnHeadersHeight = tH
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' The column shares add up to 99 percent of the grid width. For a width of 1000 the
            ' columns are 80, 260, 260, 110, 120, 80 and 80 pixels.
            .Columns.Item(0).Width = CInt(X / 100 * 8)      ' ID
            .Columns.Item(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(1).Width = CInt(X / 100 * 26)     ' name 1
            .Columns.Item(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(2).Width = CInt(X / 100 * 26)     ' name 2
            .Columns.Item(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(3).Width = CInt(X / 100 * 11)      ' priceIn
            .Columns.Item(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(4).Width = CInt(X / 100 * 12)      ' priceOut
            .Columns.Item(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(5).Width = CInt(X / 100 * 8)      ' extras?
            .Columns.Item(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(6).Width = CInt(X / 100 * 8)      ' extras2?
            .Columns.Item(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With
        With DGVtab5
            ' All rows are removed before loading, so repeated fills never stack duplicate rows.
            .Rows.Clear()                                           'Datagrid loeschen
            .Refresh()                                              'Datagrid neu
            .Columns.Item("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        Dim myView1 As New DataView(ST)
        ' Only ST rows whose Tabelle is 'tab5' are shown, in ascending id order, whatever their
        ' order in ST.
        myView1.RowFilter = "Tabelle = 'tab5'"                                          ' Alle Tab5 Daten ins Datagrid
        myView1.Sort = "id"
        ccount = myView1.Count
        If ccount > 0 Then
            With DGVtab5
                rowcounter = 0
                For i = 0 To ccount - 1
                    ' Both prices are turned into text with two decimals, so 12.5 shows as
                    ' "12.50". The grid therefore holds strings, not numbers, for those cells.
                    ' shoExtr and extras2 feed the two checkbox columns.
                    .Rows.Add(myView1.Item(rowcounter)("ID"), myView1.Item(rowcounter)("english").ToString, myView1.Item(rowcounter)("thai").ToString,
                              Format(myView1.Item(rowcounter)("priceinn"), "0.00"), Format(myView1.Item(rowcounter)("priceout"), "0.00"), myView1.Item(rowcounter)("shoExtr"), myView1.Item(rowcounter)("extras2"))
                    ' rowcounter always equals i and the index of the row just added, so the
                    ' height is set on that new row.
                    With .Rows.Item(rowcounter)
                        .Height = tH
                    End With
                    rowcounter += 1
                Next
            End With
        End If
        ' Reselects the item last opened in the editor, if it is still in the list.
        MarkerDGVTab5()
    End Sub

    ''' <summary>
    ''' Compares the first cell, the id, of each row with DGVTabNr. A matching row is scrolled to
    ''' the top of the view and selected. With unique ids at most one row matches, and with DGVTabNr
    ''' at 0 usually none does.
    ''' </summary>
    Public Sub MarkerDGVTab5()
        For x = 0 To Me.DGVtab5.Rows.Count - 1
            If Me.DGVtab5.Rows(x).Cells(0).Value = DGVTabNr Then
                DGVtab5.FirstDisplayedScrollingRowIndex = x
                DGVtab5.Rows(x).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' DGVTabNr must be set before FillFrmTabsEdit, which reads it to find the row. lblTab tells
    ''' the editor which table the item belongs to. ShowDialog blocks until the editor closes.
    ''' </summary>
    Private Sub ButTab5Edit_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5Edit.Click
        If DGVtab5.Rows.Count > 0 Then
            DGVTabNr = DGVtab5.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            frm05TabsEdit.lblTab.Text = "Tab5"
            frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the Edit button. The row comes from CurrentRow, not from the event's row
    ''' index.
    ''' </summary>
    Private Sub DGVtab5_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab5.CellDoubleClick
        If DGVtab5.Rows.Count > 0 Then
            DGVTabNr = DGVtab5.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            frm05TabsEdit.lblTab.Text = "Tab5"
            frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' lblNew and lblAltID set to 0 mark a new entry, while FillFrmTabsEdit sets 1 and the existing
    ''' id. FillFrmTabsLeer runs after those labels are set, and RBkit1 is then checked as the
    ''' starting choice.
    ''' </summary>
    Private Sub ButTab5New_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5New.Click
        With frm05TabsEdit
            .lblTab.Text = "Tab5"
            .lblNew.Text = 0
            .lblAltID.Text = 0
        End With
        FillFrmTabsLeer()
        frm05TabsEdit.RBkit1.Checked = True
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the same three-step delete as the Tab4 handler, against Tab5. Only a failed Tab5 delete
    ''' stops the linked ExtrPerItem and HappyHour deletes.
    ''' </summary>
    Private Sub ButTab5Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5Delete.Click
        If DGVtab5.Rows.Count > 0 Then
            Dim Nr As Integer = DGVtab5.CurrentRow.Cells("ID").Value
            Dim myView1 As New DataView(ST)
            myView1.RowFilter = "id = " & Nr & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVtab5.CurrentRow.Cells("ID").Value & " = " & DGVtab5.CurrentRow.Cells("english").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            If JesNow = True Then
                CreateTXT()          '-------------------------------------- L O G g i n g ----------------------------------------------
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from Tab5 where ((Tab5.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                '-------------------------------------- Happy Hour DELETE ---------------------------------------------------------------------
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                ' -------------------------------------------- HappyHour DELETE -------------------------------------------------------------
                SQLconn1.Close()
                DeleteTXT()
                FillArtikel()
                FillExtras2()
                FillHappyH()
                ' The Tab5 grid is rebuilt last, so it reflects the reloads just before it.
                FillDGVTab5()
            End If
        End If
    End Sub
#End Region

#Region "DataGrid Tab6"
    ''' <summary>
    ''' Shows the Tab6 group box the same way as Tab5. DGVTabNr is reset to 0 so no earlier
    ''' selection carries over.
    ''' </summary>
    Private Sub ButTab6_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab6.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxTab6.Visible = True
        FillDGVTab6()
    End Sub

    ''' <summary>
    ''' Rebuilds the Tab6 grid with the same column set, sizing and two-decimal price format as
    ''' FillDGVTab5, changing only the Tabelle filter and the grid.
    ''' </summary>
    Public Sub FillDGVTab6()
        Dim ccount As Integer = 0
        Dim tH As Integer = 0
        Dim rowcounter As Integer = 0
        Dim i As Integer
        Dim btn As New DataGridViewCheckBoxColumn
        Dim btn2 As New DataGridViewCheckBoxColumn
        Dim X As Integer
        If DGVtab6.ColumnCount = 0 Then        ' Kopfzeile defineren
            With DGVtab6.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(btn)
                btn.Name = "extras"
                .Add(btn2)
                btn2.Name = "extras2"
            End With
        End If
        ChangeLang()           ' Sprachenwechsel
        tH = CInt(DGVtab6.Height / 20)
        With DGVtab6
            X = .Width
            .ColumnHeadersHeight = tH
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            .Columns.Item(0).Width = CInt(X / 100 * 8)      ' ID
            .Columns.Item(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(1).Width = CInt(X / 100 * 26)     ' name 1
            .Columns.Item(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(2).Width = CInt(X / 100 * 26)     ' name 2
            .Columns.Item(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(3).Width = CInt(X / 100 * 11)      ' priceIn
            .Columns.Item(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(4).Width = CInt(X / 100 * 12)      ' priceOut
            .Columns.Item(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(5).Width = CInt(X / 100 * 8)      ' extras?
            .Columns.Item(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns.Item(6).Width = CInt(X / 100 * 8)      ' extras2?
            .Columns.Item(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With
        With DGVtab6
            .Rows.Clear()                                           'Datagrid loeschen
            .Refresh()                                              'Datagrid neu
            .Columns.Item("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        Dim myView1 As New DataView(ST)
        ' Only rows tagged 'tab6' are loaded, in ascending id order.
        myView1.RowFilter = "Tabelle = 'tab6'"                                          ' Alle Tab6 Daten ins Datagrid
        myView1.Sort = "id"
        ccount = myView1.Count
        If ccount > 0 Then
            With DGVtab6
                rowcounter = 0
                For i = 0 To ccount - 1
                    .Rows.Add(myView1.Item(rowcounter)("ID"), myView1.Item(rowcounter)("english").ToString, myView1.Item(rowcounter)("thai").ToString,
                              Format(myView1.Item(rowcounter)("priceinn"), "0.00"), Format(myView1.Item(rowcounter)("priceout"), "0.00"), myView1.Item(rowcounter)("shoExtr"), myView1.Item(rowcounter)("extras2"))
                    With .Rows.Item(rowcounter)
                        .Height = tH
                    End With
                    rowcounter += 1
                Next
            End With
        End If
        ' Scrolls to and selects the row whose id matches DGVTabNr, if any.
        MarkerDGVTab6()
    End Sub

    ''' <summary>
    ''' Works like MarkerDGVTab5: it compares the first cell of each Tab6 row with DGVTabNr, then
    ''' scrolls to and selects the match.
    ''' </summary>
    Public Sub MarkerDGVTab6()
        For x = 0 To Me.DGVtab6.Rows.Count - 1
            If Me.DGVtab6.Rows(x).Cells(0).Value = DGVTabNr Then
                DGVtab6.FirstDisplayedScrollingRowIndex = x
                DGVtab6.Rows(x).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets DGVTabNr before FillFrmTabsEdit reads it, then opens the editor marked "Tab6".
    ''' </summary>
    Private Sub ButTab6Edit_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6Edit.Click
        If DGVtab6.Rows.Count > 0 Then
            DGVTabNr = DGVtab6.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            frm05TabsEdit.lblTab.Text = "Tab6"
            frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the Tab6 Edit button, using CurrentRow.
    ''' </summary>
    Private Sub DGVtab6_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab6.CellDoubleClick
        If DGVtab6.Rows.Count > 0 Then
            DGVTabNr = DGVtab6.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            frm05TabsEdit.lblTab.Text = "Tab6"
            frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Tab5 New handler, this one presets lblAccNr to 8081 and TxtAccount to Massa
    ''' unless ProgArt is "R". Both are written before FillFrmTabsLeer runs.
    ''' </summary>
    Private Sub ButTab6New_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6New.Click
        With frm05TabsEdit
            .lblTab.Text = "Tab6"
            .lblNew.Text = 0
            .lblAltID.Text = 0
            If ProgArt <> "R" Then
                .lblAccNr.Text = 8081
                .TxtAccount.Text = Massa
            End If
        End With
        FillFrmTabsLeer()
        frm05TabsEdit.RBkit1.Checked = True
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the same three-step delete against Tab6. A failed Tab6 delete ends the handler, while
    ''' failures in the ExtrPerItem and HappyHour deletes are ignored.
    ''' </summary>
    Private Sub ButTab6Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6Delete.Click
        If DGVtab6.Rows.Count > 0 Then
            Dim Nr As Integer = DGVtab6.CurrentRow.Cells("ID").Value
            Dim myView1 As New DataView(ST)
            myView1.RowFilter = "id = " & Nr & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVtab6.CurrentRow.Cells("ID").Value & " = " & DGVtab6.CurrentRow.Cells("english").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            If JesNow = True Then
                CreateTXT()          '-------------------------------------------- L O G g i n g --------------------------------------------
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from Tab6 where ((Tab6.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                '-------------------------------------- Happy Hour DELETE ---------------------------------------------------------------------
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & Nr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                ' -------------------------------------------- HappyHour DELETE -------------------------------------------------------------
                SQLconn1.Close()
                DeleteTXT()
                FillArtikel()
                FillExtras2()
                FillHappyH()
                FillDGVTab6()
            End If
        End If
    End Sub
#End Region

#Region "TabEdit Fill form"
    ''' <summary>
    ''' Copies one ST row, chosen by DGVTabNr, into frm05TabsEdit for editing. It fills names,
    ''' two-decimal prices, the maker and VAT radio buttons, the account number and its text from
    ''' AccT, and three checkboxes.
    ''' </summary>
    Public Sub FillFrmTabsEdit()
        ' lblNew set to 1 and lblAltID set to the current id tell the editor that an existing item
        ' is being changed.
        frm05TabsEdit.lblNew.Text = 1
        frm05TabsEdit.lblAltID.Text = DGVTabNr
        Dim myView1 As New DataView(ST)
        ' The filter uses id alone, not Tabelle, so ids are taken to be unique across all of ST.
        ' Item(0) then takes the first match and throws if there is none.
        myView1.RowFilter = "id = " & DGVTabNr & ""
        frm05TabsEdit.txtID.Text = myView1.Item(0)("id")
        frm05TabsEdit.TxtName1.Text = myView1.Item(0)("english").ToString
        frm05TabsEdit.TxtName2.Text = myView1.Item(0)("thai").ToString
        frm05TabsEdit.TxtIn.Text = Format(myView1.Item(0)("priceinn"), "0.00")
        frm05TabsEdit.TxtOut.Text = Format(myView1.Item(0)("priceout"), "0.00")
        ' makeby maps K to RBkit1, T to RBkit2, F to RBkit3 and B to RBbar. Any other value checks
        ' none of them here, so whatever the form showed before is kept.
        If myView1.Item(0)("makeby") = "K" Then
            frm05TabsEdit.RBkit1.Checked = True
        ElseIf myView1.Item(0)("makeby") = "T" Then
            frm05TabsEdit.RBkit2.Checked = True
        ElseIf myView1.Item(0)("makeby") = "F" Then
            frm05TabsEdit.RBkit3.Checked = True
        ElseIf myView1.Item(0)("makeby") = "B" Then
            frm05TabsEdit.RBbar.Checked = True
        End If
        ' VatNo 1 to 6 selects RBvat1 to RBvat6. Values outside that range leave the VAT buttons
        ' as they were.
        If myView1.Item(0)("VatNo") = 1 Then
            frm05TabsEdit.RBvat1.Checked = True
        ElseIf myView1.Item(0)("VatNo") = 2 Then
            frm05TabsEdit.RBvat2.Checked = True
        ElseIf myView1.Item(0)("VatNo") = 3 Then
            frm05TabsEdit.RBvat3.Checked = True
        ElseIf myView1.Item(0)("VatNo") = 4 Then
            frm05TabsEdit.RBvat4.Checked = True
        ElseIf myView1.Item(0)("VatNo") = 5 Then
            frm05TabsEdit.RBvat5.Checked = True
        ElseIf myView1.Item(0)("VatNo") = 6 Then
            frm05TabsEdit.RBvat6.Checked = True
        End If
        ' FillAcc runs before the account lookup below, which reads the AccT table.
        FillAcc()
        '-------------------------------------- Account ------------------------------------------------------
        frm05TabsEdit.lblAccNr.Text = myView1.Item(0)("Konto")
        Dim myView2 As New DataView(AccT)
        ' Looks up the item's Konto number in AccT by AccNr. The first match supplies the account
        ' text, and Item(0) throws if the number is not in AccT.
        myView2.RowFilter = "AccNr = " & myView1.Item(0)("Konto") & ""
        frm05TabsEdit.TxtAccount.Text = myView2.Item(0)("AccTxt").ToString
        '------------------------------------------------- Datum MD ----------------------------------------------------------------------------
        If myView1.Item(0)("DateStamp") = 1 Then
            frm05TabsEdit.CBAddDate.Checked = True
        Else
            frm05TabsEdit.CBAddDate.Checked = False
        End If
        ' --------------------------- SHOW EX1-----------------------------------------------------------------------------------------------------
        If myView1.Item(0)("shoExtr") = 1 Then
            frm05TabsEdit.CBEx1.Checked = True
        Else
            frm05TabsEdit.CBEx1.Checked = False
        End If
        ' ---------------------------------- SHOW EX2 ------------------------------------------------------------------------------------------
        If myView1.Item(0)("extras2") = 1 Then
            frm05TabsEdit.CBEx2.Checked = True
        Else
            frm05TabsEdit.CBEx2.Checked = False
        End If
    End Sub
#End Region

End Class
