' Builds and refreshes the item grids for tabs 2, 3 and 4 of the admin form, and routes their new,
' edit and delete actions. Each FillDGVTab method creates the seven grid columns once and sizes
' them from the grid's current width and height. It then reloads the rows from a DataView over ST,
' filtered on that tab's Tabelle value and sorted by id, and finally calls its Marker method.
' DGVTabNr is the shared state: edit handlers store the chosen row's id in it before opening
' frm05TabsEdit, and the Marker methods use it to scroll to and select that row after a refill.
' Delete handlers confirm through frmXmessage, remove the item and its linked rows, then reload
' the dependent data and the grid.
Imports System
Imports System.Data
Imports System.Data.SQLite
Imports System.Management
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    ' ########################## tab2
#Region "tab2"
    ''' <summary>
    ''' Can be called again and again: columns are only added while the grid has none, but rows are
    ''' always cleared and added again, and sizes and styles are applied again from the grid's
    ''' current size.
    ''' </summary>
    Public Sub FillDGVTab2()
        Dim j As Integer = 0 'daten
        Dim l As Integer = 0 ' Höhe der Zeilen

        Dim gesH As Integer = 0
        Dim z As Integer = 0
        Dim zz As Integer = 0

        ' Both checkbox columns are created on every call, but they are only added to the grid on
        ' the first call.
        Dim SCs1 As New DataGridViewCheckBoxColumn()
        Dim SCs2 As New DataGridViewCheckBoxColumn()

        ' Columns are added once, in this fixed order, because the width and font settings below
        ' address them by position 0 to 6 and the alignment settings address them by name.
        If DGVtab2.ColumnCount = 0 Then
            With DGVtab2.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(SCs1)
                ' The name is set after Add, which still takes effect because the collection holds
                ' this same column object; these names make the checkbox columns reachable by
                ' name.
                SCs1.Name = "extras"
                .Add(SCs2)
                SCs2.Name = "extras2"
            End With
        End If

        Call ChangeLang()
        ' Header and row height is a twentieth of the grid height. The Double result of / is
        ' rounded with banker's rounding when stored in the Integer, so a 410-pixel grid gives
        ' 20.5, which becomes 20, and 430 gives 21.5, which becomes 22.
        l = DGVtab2.Height / 20
        gesH = DGVtab2.Width

        With DGVtab2
            'header größe
            'Headeröhe
            .ColumnHeadersHeight = l
            'Headerschrift
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            'Headerfarbe
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            'headerhintegrund 
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black

            'spaltenbreite
            .Columns(0).Width = gesH / 100 * 8 'id
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            ' Widths are percentages of the grid width that add up to 99 (8, 26, 26, 11, 12, 8,
            ' 8). A 1000-pixel grid gives 80, 260, 260, 110, 120, 80 and 80 pixels, 990 in total.
            .Columns(1).Width = gesH / 100 * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = gesH / 100 * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = gesH / 100 * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = gesH / 100 * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = gesH / 100 * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = gesH / 100 * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab2
            ' Rows are cleared before reloading, so a refill after an edit or delete does not
            ' duplicate rows.
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Dim dt As DataTable = ST
        Dim dvb As DataView
        dvb = New DataView(dt)
        ' Only rows whose Tabelle is 'tab2' are shown, and sorting on id puts the grid in
        ' ascending id order.
        dvb.RowFilter = "Tabelle = 'tab2'"
        dvb.Sort = "id"
        ' If j is 0 the grid stays empty, DGVTabNr is not taken from a row, and the marker finds
        ' nothing.
        j = dvb.Count

        If j > 0 Then
            With DGVtab2
                zz = 0
                For z = 0 To j - 1
                    ' z and zz advance together, so zz is both the DataView index and the index of
                    ' the grid row just appended. Prices become text with two decimals, so 12.5
                    ' shows as 12.50 with the current culture's separator. shoExtr fills the
                    ' extras checkbox and extras2 fills the extras2 checkbox.
                    .Rows.Add(dvb(zz)("ID"), _
                              dvb(zz)("english").ToString, _
                              dvb(zz)("thai").ToString, _
                              Format(dvb(zz)("priceinn"), "0.00"), _
                              Format(dvb(zz)("priceout"), "0.00"), _
                              dvb(zz)("shoExtr"), _
                              dvb(zz)("extras2"))
                    ' Each data row gets height l, the same as the header.
                    With .Rows(zz)
                        .Height = l
                    End With
                    ' Only in tab2, the first row's id is taken when no item is chosen yet
                    ' (DGVTabNr = 0); otherwise MarkerDGVTab2 reselects the edited item.
                    If zz = 0 AndAlso DGVTabNr = 0 Then DGVTabNr = dvb(zz)("ID")
                    zz = zz + 1
                Next
            End With
        End If

        ' Marking runs only after every row exists, because it scans the full row list.
        Call MarkerDGVTab2()

    End Sub

    ''' <summary>
    ''' Compares the first cell of every row, the id, with DGVTabNr; a match is scrolled to the top
    ''' of the view and selected. If several rows match, the last one ends at the top; if none
    ''' match, nothing changes here.
    ''' </summary>
    Sub MarkerDGVTab2()
        Dim r As Integer
        For r = 0 To DGVtab2.Rows.Count - 1
            If DGVtab2.Rows(r).Cells(0).Value = DGVTabNr Then
                DGVtab2.FirstDisplayedScrollingRowIndex = r
                DGVtab2.Rows(r).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' The empty-grid check avoids reading a current row when there are none. DGVTabNr is set
    ''' before FillFrmTabsEdit and stays set afterwards, so the next refill reselects this row
    ''' through MarkerDGVTab2.
    ''' </summary>
    Private Sub ButTab2Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2Edit.Click
        If DGVtab2.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab2.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        ' The tab label is set after filling and before the modal ShowDialog, which blocks until
        ' the edit form closes.
        frm05TabsEdit.lblTab.Text = "Tab2"
        frm05TabsEdit.ShowDialog()
    End Sub


    ''' <summary>
    ''' Does the same as the Edit button; it uses the grid's current row and ignores the row index
    ''' in e.
    ''' </summary>
    Private Sub DGVtab2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab2.CellDoubleClick
        If DGVtab2.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab2.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        frm05TabsEdit.lblTab.Text = "Tab2"
        frm05TabsEdit.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prepares frm05TabsEdit for a new tab 2 item. lblNew and lblAltID both get the text 0,
    ''' FillFrmTabsLeer runs, and RBkit1 is preselected before the modal show. DGVTabNr is left
    ''' unchanged.
    ''' </summary>
    Private Sub ButTab2New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2New.Click
        With frm05TabsEdit
            .lblTab.Text = "Tab2"
            .lblNew.Text = 0
            .lblAltID.Text = 0
        End With

        Call FillFrmTabsLeer()

        frm05TabsEdit.RBkit1.Checked = True
        frm05TabsEdit.ShowDialog()
    End Sub
    Private Sub ButTab2Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2Delete.Click
        Dim TabNr As Integer
        If DGVtab2.Rows.Count = 0 Then Exit Sub
        ' The current row's id is the key for all three deletes below.
        TabNr = CInt(DGVtab2.CurrentRow.Cells("ID").Value)
        Dim dtb As DataTable = ST
        Dim dvb As DataView
        dvb = New DataView(dtb)
        dvb.RowFilter = "id = " & TabNr & ""

        ' The prompt joins two captions in the current language with the row's id and english
        ' text. It is shown in red, with yes and no captions in the same language.
        Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbCrLf & _
              DGVtab2.CurrentRow.Cells("ID").Value & " = " & DGVtab2.CurrentRow.Cells("english").Value

        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        ' frmXmessage is modal, so JesNow is read only after the user has answered.
        frmXmessage.ShowDialog()

        If JesNow = True Then
            ' CreateTXT runs before the connection opens and DeleteTXT after it closes, so the two
            ' calls bracket the whole database change.
            Call CreateTXT()
            SQLconn1.Open()
            Dim tr As SQLiteTransaction = SQLconn1.BeginTransaction()
            Try
            sqlite_cmd.CommandText = "delete from Tab2 " & _
                                     "where ((Tab2.id)=" & TabNr & ")"
            ' The three deletes run in one transaction; if any fails, all are rolled back and
            ' the error is shown.
            sqlite_cmd.ExecuteNonQuery()
            ' Linked rows are matched by ItemNr in ExtrPerItem and by id in HappyHour, both
            ' against the same item id.
            sqlite_cmd.CommandText = "delete from ExtrPerItem " & _
                                     "where ((ExtrPerItem.ItemNr)=" & TabNr & ")"
            sqlite_cmd.ExecuteNonQuery()
            sqlite_cmd.CommandText = "delete from HappyHour " & _
                                    "where ((HappyHour.id)=" & TabNr & ")"
            sqlite_cmd.ExecuteNonQuery()
            tr.Commit()
            Catch ex As Exception
                tr.Rollback()
                MessageBox.Show(ex.Message)
            End Try

            ' Closing and the reloads below run whether the deletes were committed or rolled back.
            SQLconn1.Close()
            Call DeleteTXT()
            ' Dependent data is reloaded before the grid is refilled; DGVTabNr is not changed by
            ' the delete.
            Call FillArtikel()
            Call FillExtras2()
            Call FillHappyH()
            Call FillDGVTab2()
        End If


    End Sub

#End Region

    'Tab3

#Region "tab3"
    ''' <summary>
    ''' Resets DGVTabNr to 0, calls GBvisible, moves GBoxTab3 to lblPlace's position, shows it, and
    ''' fills the grid.
    ''' </summary>
    Private Sub ButTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab3.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxTab3.Visible = True
        ' Unlike the tab 2 fill, FillDGVTab3 never takes the first row's id. With DGVTabNr at 0,
        ' the marker selects no row unless a row has id 0.
        Call FillDGVTab3()
    End Sub

    ''' <summary>
    ''' Same steps as FillDGVTab2, but for DGVtab3 and rows whose Tabelle is 'tab3'.
    ''' </summary>
    Public Sub FillDGVTab3()
        Dim j As Integer = 0 'daten
        Dim l As Integer = 0 ' Höhe der Zeilen
        Dim gesH As Integer = 0
        Dim z As Integer = 0
        Dim zz As Integer = 0

        Dim SCs1 As New DataGridViewCheckBoxColumn()
        Dim SCs2 As New DataGridViewCheckBoxColumn()
        'spalten --------------------------------------------------------
        If DGVtab3.ColumnCount = 0 Then
            With DGVtab3.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(SCs1)
                SCs1.Name = "extras"
                .Add(SCs2)
                SCs2.Name = "extras2"
            End With
        End If
        Call ChangeLang()
        ' A grid 400 pixels high gives a header and rows 20 pixels high.
        l = DGVtab3.Height / 20
        gesH = DGVtab3.Width

        With DGVtab3
            'header größe
            'Headeröhe
            .ColumnHeadersHeight = l
            'Headerschrift
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            'Headerfarbe
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            'headerhintegrund 
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            'spaltenbreite
            .Columns(0).Width = gesH / 100 * 8 'id
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            ' For an 800-pixel grid the widths are 64, 208, 208, 88, 96, 64 and 64 pixels.
            .Columns(1).Width = gesH / 100 * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = gesH / 100 * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = gesH / 100 * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = gesH / 100 * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = gesH / 100 * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = gesH / 100 * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab3
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Dim dt As DataTable = ST
        Dim dvb As DataView
        dvb = New DataView(dt)
        ' The filter value is the only thing that separates this tab's items from the other tabs'
        ' items in the same table.
        dvb.RowFilter = "Tabelle = 'tab3'"
        dvb.Sort = "id"
        j = dvb.Count

        If j > 0 Then
            With DGVtab3
                zz = 0
                For z = 0 To j - 1
                    ' Row index and DataView index move in step, as in tab 2, and prices are
                    ' formatted with two decimals.
                    .Rows.Add(dvb(zz)("ID"), _
                              dvb(zz)("english").ToString, _
                              dvb(zz)("thai").ToString, _
                              Format(dvb(zz)("priceinn"), "0.00"), _
                              Format(dvb(zz)("priceout"), "0.00"), _
                              dvb(zz)("shoExtr"), _
                              dvb(zz)("extras2"))
                    With .Rows(zz)
                        .Height = l
                    End With
                    zz = zz + 1
                Next
            End With
        End If

        Call MarkerDGVTab3()

    End Sub

    ''' <summary>
    ''' Selects and scrolls to each row whose id equals DGVTabNr, the same way MarkerDGVTab2 does.
    ''' </summary>
    Sub MarkerDGVTab3()
        Dim r As Integer
        For r = 0 To DGVtab3.Rows.Count - 1
            If DGVtab3.Rows(r).Cells(0).Value = DGVTabNr Then
                DGVtab3.FirstDisplayedScrollingRowIndex = r
                DGVtab3.Rows(r).Selected = True
            End If
        Next
    End Sub


    ''' <summary>
    ''' Storing the id before the edit form opens lets the next FillDGVTab3 reselect this row.
    ''' </summary>
    Private Sub ButTab3Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3Edit.Click
        If DGVtab3.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab3.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        frm05TabsEdit.lblTab.Text = "Tab3"
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the current row, as the Edit button does, no matter which cell was clicked.
    ''' </summary>
    Private Sub DGVtab3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab3.CellDoubleClick
        If DGVtab3.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab3.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        frm05TabsEdit.lblTab.Text = "Tab3"
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same setup as a new tab 2 item, except that lblTab reads Tab3.
    ''' </summary>
    Private Sub ButTab3New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3New.Click
        With frm05TabsEdit
            .lblTab.Text = "Tab3"
            .lblNew.Text = 0
            .lblAltID.Text = 0
        End With
        Call FillFrmTabsLeer()
        frm05TabsEdit.RBkit1.Checked = True
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same confirm, delete and reload flow as tab 2, but it deletes from Tab3 and refills DGVtab3.
    ''' </summary>
    Private Sub ButTab3Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3Delete.Click
        Dim TabNr As Integer
        If DGVtab3.Rows.Count = 0 Then Exit Sub
        TabNr = CInt(DGVtab3.CurrentRow.Cells("ID").Value)

        Dim dtb As DataTable = ST
        Dim dvb As DataView
        dvb = New DataView(dtb)
        dvb.RowFilter = "id = " & TabNr & ""

        Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbCrLf & _
              DGVtab3.CurrentRow.Cells("ID").Value & " = " & DGVtab3.CurrentRow.Cells("english").Value

        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()

        If JesNow = True Then
            Call CreateTXT()
            SQLconn1.Open()
            Dim tr As SQLiteTransaction = SQLconn1.BeginTransaction()
            Try
            sqlite_cmd.CommandText = "delete from Tab3 " & _
                                     "where ((Tab3.id)=" & TabNr & ")"
            ' As in tab2, the deletes run in one transaction and an error is shown.
            sqlite_cmd.ExecuteNonQuery()
            ' Extras and happy-hour rows for the item are removed inside the same transaction as
            ' the Tab3 row.
            sqlite_cmd.CommandText = "delete from ExtrPerItem " & _
                                     "where ((ExtrPerItem.ItemNr)=" & TabNr & ")"
            sqlite_cmd.ExecuteNonQuery()
            sqlite_cmd.CommandText = "delete from HappyHour " & _
                                     "where ((HappyHour.id)=" & TabNr & ")"
            sqlite_cmd.ExecuteNonQuery()
            tr.Commit()
            Catch ex As Exception
                tr.Rollback()
                MessageBox.Show(ex.Message)
            End Try

            ' Runs after commit or rollback, followed by the same reloads as in tab 2.
            SQLconn1.Close()
            Call DeleteTXT()
            Call FillArtikel()
            Call FillExtras2()
            Call FillHappyH()
            Call FillDGVTab3()
        End If

    End Sub

#End Region
    'tab4
#Region "tab4"
    ''' <summary>
    ''' Resets DGVTabNr to 0, so the next refill selects no row unless a row has id 0. Then places
    ''' and shows GBoxTab4 and fills its grid.
    ''' </summary>
    Private Sub ButTab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab4.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxTab4.Visible = True
        Call FillDGVTab4()
    End Sub
    ''' <summary>
    ''' Same steps as the other fills, for DGVtab4 and rows whose Tabelle is 'tab4'.
    ''' </summary>
    Public Sub FillDGVTab4()
        Dim j As Integer = 0 'daten
        Dim l As Integer = 0 ' Höhe der Zeilen
        Dim gesH As Integer = 0
        Dim z As Integer = 0
        Dim zz As Integer = 0

        Dim SCs1 As New DataGridViewCheckBoxColumn()
        Dim SCs2 As New DataGridViewCheckBoxColumn()

        'spalten --------------------------------------------------------
        If DGVtab4.ColumnCount = 0 Then
            With DGVtab4.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(SCs1)
                SCs1.Name = "extras"
                .Add(SCs2)
                SCs2.Name = "extras2"
            End With
        End If
        Call ChangeLang()
        ' A 600-pixel grid gives rows and header 30 pixels high.
        l = DGVtab4.Height / 20
        gesH = DGVtab4.Width

        With DGVtab4
            'header größe
            'Headeröhe
            .ColumnHeadersHeight = l
            'Headerschrift
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            'Headerfarbe
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            'headerhintegrund 
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            'spaltenbreite
            .Columns(0).Width = gesH / 100 * 8 'id
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = gesH / 100 * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = gesH / 100 * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = gesH / 100 * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            ' Price columns take 11 and 12 percent of the width; on a 900-pixel grid that is 99
            ' and 108 pixels.
            .Columns(4).Width = gesH / 100 * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = gesH / 100 * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = gesH / 100 * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab4
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Dim dt As DataTable = ST
        Dim dvb As DataView
        dvb = New DataView(dt)
        ' Only 'tab4' rows are loaded, in ascending id order.
        dvb.RowFilter = "Tabelle = 'tab4'"
        dvb.Sort = "id"
        j = dvb.Count

        If j > 0 Then
            With DGVtab4
                zz = 0
                For z = 0 To j - 1
                    ' Each appended row takes index zz, and the row height is set through that
                    ' same index.
                    .Rows.Add(dvb(zz)("ID"), _
                              dvb(zz)("english").ToString, _
                              dvb(zz)("thai").ToString, _
                              Format(dvb(zz)("priceinn"), "0.00"), _
                              Format(dvb(zz)("priceout"), "0.00"), _
                              dvb(zz)("shoExtr"), _
                              dvb(zz)("extras2"))
                    With .Rows(zz)
                        .Height = l
                    End With
                    zz = zz + 1
                Next
            End With
        End If

        Call MarkerDGVTab4()

    End Sub

    ''' <summary>
    ''' Scrolls to and selects each row whose first cell equals DGVTabNr; with no match, nothing
    ''' changes.
    ''' </summary>
    Sub MarkerDGVTab4()
        Dim r As Integer
        For r = 0 To DGVtab4.Rows.Count - 1
            If DGVtab4.Rows(r).Cells(0).Value = DGVTabNr Then
                DGVtab4.FirstDisplayedScrollingRowIndex = r
                DGVtab4.Rows(r).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' DGVTabNr is set before the edit form is filled, so MarkerDGVTab4 can find this row after a
    ''' refill.
    ''' </summary>
    Private Sub ButTab4Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4Edit.Click
        If DGVtab4.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab4.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        frm05TabsEdit.lblTab.Text = "Tab4"
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same action as the Edit button, based on the grid's current row.
    ''' </summary>
    Private Sub DGVtab4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab4.CellDoubleClick
        If DGVtab4.Rows.Count = 0 Then Exit Sub
        DGVTabNr = CInt(DGVtab4.CurrentRow.Cells("id").Value)
        Call FillFrmTabsEdit()
        frm05TabsEdit.lblTab.Text = "Tab4"
        frm05TabsEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens an empty edit form labelled Tab4, with both labels set to 0 and RBkit1 preselected.
    ''' </summary>
    Private Sub ButTab4New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4New.Click
        With frm05TabsEdit
            .lblTab.Text = "Tab4"
            .lblNew.Text = 0
            .lblAltID.Text = 0
        End With
        Call FillFrmTabsLeer()
        frm05TabsEdit.RBkit1.Checked = True
        frm05TabsEdit.ShowDialog()
    End Sub

#End Region

End Class
