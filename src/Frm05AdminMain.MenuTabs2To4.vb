' Shows, selects and edits the item grids of tabs 2, 3 and 4, and deletes items from tabs 2 and 3.
' Each grid is rebuilt from the shared table ST. A DataView filters ST on the tab's Tabelle value
' and sorts it by id, then the matching Marker routine selects the row whose id equals DGVTabNr.
' DGVTabNr carries the chosen item across refills: the edit handlers set it and the tab 3 and tab
' 4 buttons reset it to 0. A delete asks for confirmation through FrmXmessage, then runs its SQL
' through sqlite_cmd on SQLconn1 between CreateTXT and DeleteTXT, reloads through the Fill
' routines and refills the grid.
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

#Region "Tab 2"
    ''' <summary>
    ''' Rebuilds the tab 2 grid from ST on every call. The columns are made once, and sizes and
    ''' styles are reapplied from the grid's current size. All rows are then cleared and added again
    ''' in id order, and MarkerDGVTab2 selects the row whose id equals DGVTabNr.
    ''' </summary>
    Public Sub FillDGVTab2()
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0
        Dim DGVHRowHight As Integer
        Dim DGVBreite As Integer
        ' Both checkbox columns are created on every call, but they are added to the grid only on
        ' the first call, while it has no columns yet.
        Dim ColID As New DataGridViewCheckBoxColumn
        Dim Colextras2 As New DataGridViewCheckBoxColumn

        ' Columns are added only while the grid has none, so later calls keep these seven columns
        ' in this order. The width code below addresses them by index 0 to 6 and the alignment
        ' code by name, so both must change together with this list.
        If DGVtab2.ColumnCount = 0 Then
            With DGVtab2.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(ColID)
                ' The name is given after the column is added. Rows.Add below fills cells by
                ' position, so shoExtr lands in this checkbox column and extras2 in the next one.
                ColID.Name = "extras"
                .Add(Colextras2)
                Colextras2.Name = "extras2"
            End With
        End If
        ChangeLang()
        ' Header and row height is one twentieth of the grid's current height. For example, a grid
        ' 400 pixels high gives 20. CInt rounds half to even, so 410 gives 20.5, which becomes 20.
        DGVHRowHight = CInt(DGVtab2.Height / 20) 'wird immer neu berechnet
        DGVBreite = DGVtab2.Width
        With DGVtab2
            .ColumnHeadersHeight = DGVHRowHight
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' Widths are percentages of the grid width: 8, 26, 26, 11, 12, 8 and 8, which add up
            ' to 99 percent. For a grid 1000 pixels wide, column 0 gets 80, columns 1 and 2 get
            ' 260 each and column 3 gets 110.
            .Columns(0).Width = CInt(DGVBreite / 100 * 8)
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = CInt(DGVBreite / 100 * 26)
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = CInt(DGVBreite / 100 * 26)
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = CInt(DGVBreite / 100 * 11)
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = CInt(DGVBreite / 100 * 12)
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = CInt(DGVBreite / 100 * 8)
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = CInt(DGVBreite / 100 * 8)
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab2
            ' All rows are removed before the refill, so each fill shows ST as it is now. The new
            ' row index then equals K in the loop below.
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Only ST rows whose Tabelle is 'tab2' are shown, ordered by id. With no such rows the
        ' grid stays empty and the marker finds nothing to select.
        Dim FDV As New DataView(ST) With {.RowFilter = "Tabelle = 'tab2'", .Sort = "id"}
        J = FDV.Count
        If J > 0 Then
            With DGVtab2
                K = 0 'startnummer
                For I = 0 To J - 1
                    ' Prices become text with two decimals, so 12.5 shows as 12.50 with the
                    ' current culture's decimal mark. These cells therefore hold strings, not
                    ' numbers.
                    .Rows.Add(FDV(K)("ID"), FDV(K)("english").ToString, FDV(K)("thai").ToString, _
                              Format$(FDV(K)("priceinn"), "0.00"), _
                              Format$(FDV(K)("priceout"), "0.00"), _
                              FDV(K)("shoExtr"), FDV(K)("extras2"))
                    ' Each row gets the same height as the header, computed above from the grid
                    ' height.
                    With .Rows(K) : .Height = DGVHRowHight : End With
                    ' When no item is chosen (DGVTabNr is 0), this stores the lowest id, because
                    ' the view is sorted by id, so MarkerDGVTab2 selects the first row. An id set
                    ' by an edit is kept. FillDGVTab3 and FillDGVTab4 leave DGVTabNr as it was.
                    If K = 0 AndAlso DGVTabNr = 0 Then DGVTabNr = FDV(K)("ID")
                    K += 1
                Next
            End With
        End If
        Call MarkerDGVTab2()
    End Sub
    ''' <summary>
    ''' Scans every row. For each row whose first cell equals DGVTabNr, it scrolls that row to the
    ''' top of the visible area and selects it. If no id matches, the code selects nothing.
    ''' </summary>
    Public Sub MarkerDGVTab2()
        For x As Integer = 0 To DGVtab2.Rows.Count - 1
            If DGVtab2.Rows(x).Cells(0).Value = DGVTabNr Then
                DGVtab2.FirstDisplayedScrollingRowIndex = x
                DGVtab2.Rows(x).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' DGVTabNr is set to the current row's id before FillFrmTabsEdit and the dialog run.
    ''' ShowDialog blocks until the dialog closes, and the id stays in DGVTabNr, so the next
    ''' FillDGVTab2 selects this row again. With an empty grid nothing happens.
    ''' </summary>
    Private Sub ButTab2Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2Edit.Click
        If DGVtab2.Rows.Count > 0 Then
            DGVTabNr = DGVtab2.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab2"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the Edit button. The row comes from CurrentRow, not from the cell position
    ''' given in e.
    ''' </summary>
    Private Sub DGVtab2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab2.CellDoubleClick
        If DGVtab2.Rows.Count > 0 Then
            DGVTabNr = DGVtab2.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab2"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the shared edit dialog for a new tab 2 item. LblNew and LblAltID get the text "0",
    ''' FillFrmTabsLeer runs and RBkit1 is checked, all before the dialog opens. DGVTabNr is left as
    ''' it is.
    ''' </summary>
    Private Sub ButTab2New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab2"
            .LblNew.Text = 0
            .LblAltID.Text = 0
        End With
        Call FillFrmTabsLeer()
        Frm05TabsEdit.RBkit1.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the current item after a confirmation. DeleteID is read from the grid's current row,
    ''' not from ST, and the same value drives all three deletes below.
    ''' </summary>
    Private Sub ButTab2Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2Delete.Click
        If DGVtab2.Rows.Count > 0 Then
            Dim DeleteID As Integer = DGVtab2.CurrentRow.Cells("ID").Value
            Dim DeleteDV As New DataView(ST) With {.RowFilter = "id = " & DeleteID}
            ' The prompt joins two captions in the current language with the item's id and english
            ' name, in the form id = name on its own line.
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & _
                  DGVtab2.CurrentRow.Cells("ID").Value & " = " & DGVtab2.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            ' JesNow is read after the modal FrmXmessage has closed. Database work happens only
            ' when it is True.
            If JesNow = True Then
                ' CreateTXT runs before the connection is opened, and DeleteTXT runs after it is
                ' closed. This holds on the normal path and on the early exit alike.
                Call CreateTXT()
                SQLconn1.Open()
                ' The item row, its extras (ExtrPerItem.ItemNr) and its happy-hour entry
                ' (HappyHour.id) are deleted by the same id. If the item stays, so do they. After
                ' it, each delete has its own Try, so a failure in one still lets the later one
                ' run, and the connection is still closed.
                sqlite_cmd.CommandText = "delete from Tab2 where ((Tab2.id)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' If the item row itself cannot be deleted, the connection is closed,
                    ' DeleteTXT runs and the handler returns. That happens before the related
                    ' deletes and before any reload, so the grid stays as it was.
                    SQLconn1.Close()
                    Call DeleteTXT()
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' The connection is closed before any reload routine runs.
                SQLconn1.Close()
                Call DeleteTXT()
                ' FillArtikel, FillExtras2 and FillHappyH run before FillDGVTab2, which builds the
                ' grid from ST. DGVTabNr is not changed here, so if it held the deleted id, the
                ' marker selects no row afterwards.
                Call FillArtikel()
                Call FillExtras2()
                Call FillHappyH()
                Call FillDGVTab2()
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Switching to tab 3 clears DGVTabNr, calls GBvisible, puts GBoxTab3 at LblPlace's position
    ''' and shows it, then fills the grid. With DGVTabNr at 0, the marker selects a row only if one
    ''' has id 0.
    ''' </summary>
    Private Sub ButTab3_Click(sender As Object, e As EventArgs) Handles ButTab3.Click
        DGVTabNr = 0
        Call GBvisible()
        GBoxTab3.Location = (New Point(LblPlace.Location.X, LblPlace.Location.Y))
        GBoxTab3.Visible = True
        Call FillDGVTab3()
    End Sub

    ''' <summary>
    ''' Same rebuild as FillDGVTab2, for DGVtab3 and the ST rows with Tabelle 'tab3'. The id must
    ''' stay in cell 0 and in the column named "id", because MarkerDGVTab3 and the handlers read it
    ''' there.
    ''' </summary>
    Public Sub FillDGVTab3()
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0
        Dim DGVHRowHight As Integer
        Dim DGVBreite As Integer
        Dim ColID As New DataGridViewCheckBoxColumn
        Dim Colextras2 As New DataGridViewCheckBoxColumn

        If DGVtab3.ColumnCount = 0 Then
            With DGVtab3.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(ColID)
                ColID.Name = "extras"
                .Add(Colextras2)
                Colextras2.Name = "extras2"
            End With
        End If
        ChangeLang()
        DGVHRowHight = CInt(DGVtab3.Height / 20) 'wird immer neu berechnet
        DGVBreite = DGVtab3.Width
        With DGVtab3
            .ColumnHeadersHeight = DGVHRowHight
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            .Columns(0).Width = CInt(DGVBreite / 100 * 8)
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = CInt(DGVBreite / 100 * 26)
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = CInt(DGVBreite / 100 * 26)
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = CInt(DGVBreite / 100 * 11)
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = CInt(DGVBreite / 100 * 12)
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = CInt(DGVBreite / 100 * 8)
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = CInt(DGVBreite / 100 * 8)
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab3
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' Only ST rows whose Tabelle is 'tab3' are shown, ordered by id.
        Dim FDV As New DataView(ST) With {.RowFilter = "Tabelle = 'tab3'", .Sort = "id"}
        J = FDV.Count
        If J > 0 Then

            With DGVtab3
                K = 0 'startnummer
                For I = 0 To J - 1
                    .Rows.Add(FDV(K)("ID"), FDV(K)("english").ToString, FDV(K)("thai").ToString, _
                              Format$(FDV(K)("priceinn"), "0.00"), _
                              Format$(FDV(K)("priceout"), "0.00"), _
                              FDV(K)("shoExtr"), FDV(K)("extras2"))
                    With .Rows(K) : .Height = DGVHRowHight : End With
                    K += 1
                Next
            End With
        End If
        Call MarkerDGVTab3()
    End Sub
    ''' <summary>
    ''' Selects every DGVtab3 row whose first cell equals DGVTabNr and scrolls it to the top, as
    ''' MarkerDGVTab2 does for tab 2.
    ''' </summary>
    Public Sub MarkerDGVTab3()
        For x As Integer = 0 To DGVtab3.Rows.Count - 1
            If DGVtab3.Rows(x).Cells(0).Value = DGVTabNr Then
                DGVtab3.FirstDisplayedScrollingRowIndex = x
                DGVtab3.Rows(x).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the current tab 3 id in DGVTabNr, then fills the dialog. LblTab is set to Tab3 after
    ''' FillFrmTabsEdit and before the modal dialog opens.
    ''' </summary>
    Private Sub ButTab3Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3Edit.Click
        If DGVtab3.Rows.Count > 0 Then
            DGVTabNr = DGVtab3.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab3"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the tab 3 Edit button, taking the row from CurrentRow.
    ''' </summary>
    Private Sub DGVtab3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab3.CellDoubleClick
        If DGVtab3.Rows.Count > 0 Then
            DGVTabNr = DGVtab3.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab3"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same preparation as for a new tab 2 item, with LblTab set to Tab3.
    ''' </summary>
    Private Sub ButTab3New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab3"
            .LblNew.Text = 0
            .LblAltID.Text = 0
        End With
        Call FillFrmTabsLeer()
        Frm05TabsEdit.RBkit1.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same flow as the tab 2 delete, except that the item row is removed from Tab3. ExtrPerItem
    ''' and HappyHour are still matched by the item id alone, with no tab in the condition.
    ''' </summary>
    Private Sub ButTab3Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3Delete.Click
        If DGVtab3.Rows.Count > 0 Then
            Dim DeleteID As Integer = DGVtab3.CurrentRow.Cells("ID").Value
            Dim DeleteDV As New DataView(ST) With {.RowFilter = "id = " & DeleteID}
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & _
                  DGVtab3.CurrentRow.Cells("ID").Value & " = " & DGVtab3.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                Call CreateTXT()
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from Tab3 where ((Tab3.id)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    Call DeleteTXT()
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & DeleteID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                SQLconn1.Close()
                Call DeleteTXT()
                Call FillArtikel()
                Call FillExtras2()
                Call FillHappyH()
                Call FillDGVTab3()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching to tab 4 clears DGVTabNr, calls GBvisible, puts GBoxTab4 at LblPlace's position
    ''' and shows it, then fills the grid.
    ''' </summary>
    Private Sub ButTab4_Click(sender As Object, e As EventArgs) Handles ButTab4.Click
        DGVTabNr = 0
        Call GBvisible()
        GBoxTab4.Location = (New Point(LblPlace.Location.X, LblPlace.Location.Y))
        GBoxTab4.Visible = True
        Call FillDGVTab4()
    End Sub
    ''' <summary>
    ''' Same rebuild as FillDGVTab2, for DGVtab4 and the ST rows with Tabelle 'tab4', with the same
    ''' column order and sizes.
    ''' </summary>
    Public Sub FillDGVTab4()
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0
        Dim DGVHRowHight As Integer
        Dim DGVBreite As Integer
        Dim ColID As New DataGridViewCheckBoxColumn
        Dim Colextras2 As New DataGridViewCheckBoxColumn

        If DGVtab4.ColumnCount = 0 Then
            With DGVtab4.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(ColID)
                ColID.Name = "extras"
                .Add(Colextras2)
                Colextras2.Name = "extras2"
            End With
        End If
        ChangeLang()
        DGVHRowHight = CInt(DGVtab4.Height / 20) 'wird immer neu berechnet
        DGVBreite = DGVtab4.Width
        With DGVtab4
            .ColumnHeadersHeight = DGVHRowHight
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            .Columns(0).Width = CInt(DGVBreite / 100 * 8)
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = CInt(DGVBreite / 100 * 26)
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = CInt(DGVBreite / 100 * 26)
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = CInt(DGVBreite / 100 * 11)
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = CInt(DGVBreite / 100 * 12)
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = CInt(DGVBreite / 100 * 8)
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = CInt(DGVBreite / 100 * 8)
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab4
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' Only ST rows whose Tabelle is 'tab4' are shown, ordered by id. With none, the grid stays
        ' empty.
        Dim FDV As New DataView(ST) With {.RowFilter = "Tabelle = 'tab4'", .Sort = "id"}
        J = FDV.Count
        If J > 0 Then

            With DGVtab4
                K = 0 'startnummer
                For I = 0 To J - 1
                    .Rows.Add(FDV(K)("ID"), FDV(K)("english").ToString, FDV(K)("thai").ToString, _
                              Format$(FDV(K)("priceinn"), "0.00"), _
                              Format$(FDV(K)("priceout"), "0.00"), _
                              FDV(K)("shoExtr"), FDV(K)("extras2"))
                    With .Rows(K) : .Height = DGVHRowHight : End With
                    K += 1
                Next
            End With
        End If
        Call MarkerDGVTab4()
    End Sub
    ''' <summary>
    ''' Selects every DGVtab4 row whose first cell equals DGVTabNr and scrolls it to the top.
    ''' </summary>
    Public Sub MarkerDGVTab4()
        For x As Integer = 0 To DGVtab4.Rows.Count - 1
            If DGVtab4.Rows(x).Cells(0).Value = DGVTabNr Then
                DGVtab4.FirstDisplayedScrollingRowIndex = x
                DGVtab4.Rows(x).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps the current tab 4 id in DGVTabNr before FillFrmTabsEdit runs and the modal dialog
    ''' opens with LblTab set to Tab4.
    ''' </summary>
    Private Sub ButTab4Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4Edit.Click
        If DGVtab4.Rows.Count > 0 Then
            DGVTabNr = DGVtab4.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab4"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    Private Sub DGVtab4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab4.CellDoubleClick
        If DGVtab4.Rows.Count > 0 Then
            DGVTabNr = DGVtab4.CurrentRow.Cells("id").Value
            Call FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab4"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same preparation as for a new tab 2 item, with LblTab set to Tab4.
    ''' </summary>
    Private Sub ButTab4New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab4"
            .LblNew.Text = 0
            .LblAltID.Text = 0
        End With
        Call FillFrmTabsLeer()
        Frm05TabsEdit.RBkit1.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub

End Class
