' Manages the admin screens for users, dining tables and Tab1 items, each shown as a group box
' placed at lblPlace's position and filled from in-memory DataTables (UallT, TableT, ST, with
' SalesT used for open-bill checks). Every panel button resets DGVTabNr, calls GBvisible,
' positions and shows its box, then calls its Fill routine, which builds the grid columns once and
' re-lays out and reloads the rows on every call. Editing goes through modal dialogs (frm05User,
' frm05Tisch, frm05TabsEdit) that receive their input through controls set just before ShowDialog.
' Messages and confirmations use frmXmessage through shared Msg, MsgOK, MsgYes, MsgNo and MsgFarbe
' values, and the Yes answer comes back in JesNow. Database changes run on SQLconn1 between
' CreateTXT and DeleteTXT, then the matching DataTable is reloaded before its grid is refilled.
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    Private Sub txtTaxID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxID.Click

        ' The sales web page opens only when one of these two prefix comparisons of Owner1 holds;
        ' otherwise the click does nothing.
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If

    End Sub
    ''' <summary>
    ''' Opens SalesPde when the interface language is "de" and SalesPen for any other language,
    ''' handing the value to Process.Start so the shell's default handler opens it.
    ''' </summary>
    Sub Webseite()
        If idLang = "de" Then
            Process.Start(SalesPde)
        Else
            Process.Start(SalesPen)
        End If

    End Sub
    Private Sub OpBwkst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpBwkst.Click
        ' When VArt is "F" this option is refused: the message shows DistriWWW as its second line,
        ' and clearing Checked afterwards undoes the selection the click just made.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Me.OpBwkst.Checked = False
        End If
    End Sub

    Private Sub opKdZaehler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opKdZaehler.Click
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Me.opKdZaehler.Checked = False
        End If

    End Sub

    Private Sub CheckPayLeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckPayLeo.Click
    End Sub

    ''' <summary>
    ''' DGVTabNr is reset before the switch so that no Tab1 row selection carries over into this
    ''' panel.
    ''' </summary>
    Private Sub ButtUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtUser.Click
        DGVTabNr = 0
        GBvisible()
        Me.GBoxUser.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        Me.GBoxUser.Visible = True
        FillDGVUser()
    End Sub

    ''' <summary>
    ''' Builds the user grid, masking passwords. Columns are created only while the grid has none,
    ''' so later calls reuse them, while sizes, header style and rows are recomputed on every call
    ''' so the grid follows its current size and the current content of UallT.
    ''' </summary>
    Sub FillDGVUser()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim x As Integer = 0
        Dim o As Integer
        Dim w As Integer
        ' These check box columns are created on every call but added to the grid only the first
        ' time; on later calls they are simply discarded.
        Dim dgvCheckB As New DataGridViewCheckBoxColumn
        Dim dgvCheckP As New DataGridViewCheckBoxColumn
        Dim dgvCheckA As New DataGridViewCheckBoxColumn
        Dim dgvCheckBo As New DataGridViewCheckBoxColumn
        Dim dgvCheckO As New DataGridViewCheckBoxColumn

        Dim DVU As DataView
        Dim DVZ As String


        If DGVuser.ColumnCount = 0 Then
            With DGVuser.Columns
                .Add("id", "id")
                .Add("nameengl", "nameengl")
                .Add("namethai", "namethai")
                .Add("passwort", "passwort")
                ' The name is set after Add, and the later lookups by name, such as Columns("id")
                ' and the Cells names, still find these columns.
                .Add(dgvCheckB)
                dgvCheckB.Name = "bill"
                .Add(dgvCheckP)
                dgvCheckP.Name = "Cashier"
                .Add(dgvCheckA)
                dgvCheckA.Name = "admin"
                .Add(dgvCheckBo)
                dgvCheckBo.HeaderText = "Boss"
                dgvCheckBo.Name = "Boss"
                .Add(dgvCheckO)
                dgvCheckO.Name = "OnlyTime"
            End With
            ' ChangeLang runs once, after the columns exist, so it can set their header texts.
            ChangeLang()
        End If

        ' Row and header height is one sixteenth of the grid height, using floating-point division
        ' rounded into an Integer; for example 500 / 16 = 31.25 gives 31.
        j = Me.DGVuser.Height / 16
        w = Me.DGVuser.Width

        With Me.DGVuser
            .ColumnHeadersHeight = j
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' Widths are percentages of the grid width and add up to 99%; for example, with a
            ' width of 800, 800 / 100 * 5 = 40 pixels for the id column and 800 / 100 * 19 = 152
            ' pixels for each name column.
            .Columns(0).Width = w / 100 * 5
            .Columns(1).Width = w / 100 * 19
            .Columns(2).Width = w / 100 * 19
            .Columns(3).Width = w / 100 * 11
            .Columns(4).Width = w / 100 * 9
            .Columns(5).Width = w / 100 * 9
            .Columns(6).Width = w / 100 * 9
            .Columns(7).Width = w / 100 * 9
            .Columns(8).Width = w / 100 * 9
        End With

        With DGVuser
            ' Rows are cleared first so repeated calls, such as after a delete or a dialog, do not
            ' append duplicates.
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
        ' The view has no filter or sort, so rows appear in UallT's own order.
        DVU = New DataView(UallT)
        i = DVU.Count

        If i > 0 Then
            With DGVuser
                ' x advances with o, so the same index addresses the view row and the grid row
                ' just added, which line up because the grid was emptied first.
                x = 0
                For o = 0 To i - 1
                    DVZ = ""
                    ' The password is shown as one asterisk per character, for example "abcd"
                    ' becomes "****"; an empty password stays an empty cell.
                    If DVU(x).Item("passwort").ToString <> "" Then
                        DVZ = New String("*", DVU(x).Item("passwort").ToString.Length)
                    End If
                    .Rows.Add(DVU(x).Item("id"), DVU(x).Item("nameengl").ToString, DVU(x).Item("namethai").ToString, DVZ, _
                              DVU(x).Item("bill"), DVU(x).Item("Cashier"), DVU(x).Item("admin"), DVU(x).Item("Boss"), DVU(x).Item("OnlyTime"))
                    With .Rows(x)
                        .Height = j
                    End With
                    x = x + 1
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Passes the clicked row's id into frm05User.IstNeu so the dialog opens on that existing user;
    ''' ButUsEdit does the same.
    ''' </summary>
    Private Sub DGVuser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVuser.CellDoubleClick

        frm05User.IstNeu.Text = DGVuser.CurrentRow.Cells("id").Value
        frm05User.ShowDialog()

    End Sub
    ''' <summary>
    ''' Deleting a user is refused when the selected user is the only row in UallT with Boss = 1, so
    ''' at least one Boss always remains; otherwise the user confirms and the row is deleted by id.
    ''' </summary>
    Private Sub ButUsDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButUsDelete.Click
        Dim userID As Integer
        userID = DGVuser.CurrentRow.Cells("id").Value
        Dim DVBoss As New DataView(UallT)
        DVBoss.RowFilter = "id = " & userID & ""
        ' DVBoss(0) requires the selected id to be present in UallT, which holds when the grid was
        ' filled from the current UallT.
        If DVBoss(0).Item("Boss") = 1 Then
            Dim DVBoss2 As New DataView(UallT)
            DVBoss2.RowFilter = "Boss = 1"
            If DVBoss2.Count = 1 Then
                Msg = getCaption(idLang, "Onli1Boss")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Exit Sub
            End If
        End If
        Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel")
        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()
        ' JesNow holds the answer given in frmXmessage and is read only after ShowDialog has
        ' returned.
        If JesNow = True Then
            CreateTXT()
            SQLconn1.Open()
            sqlite_cmd.CommandText = "delete from User where ((User.id)=" & userID & ")"
            ' A failed delete is ignored here; the lists are reloaded either way.
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            SQLconn1.Close()
            DeleteTXT()
            ' UallT must be reloaded before FillDGVUser, because the grid is built from UallT and
            ' not from the database.
            FillUsers()
            FillDGVUser()
        End If
    End Sub

    Private Sub ButUsNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButUsNew.Click

        ' IstNeu 0 tells frm05User to create a user, where the edit paths pass the selected row's
        ' id.
        frm05User.IstNeu.Text = 0
        frm05User.ShowDialog()

    End Sub

    Private Sub ButUsEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButUsEdit.Click

        frm05User.IstNeu.Text = DGVuser.CurrentRow.Cells("id").Value
        frm05User.ShowDialog()

    End Sub

    Private Sub ButTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTable.Click
        ' When VArt is "F" the table panel is never shown; the method returns after the message.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        DGVTabNr = 0
        GBvisible()
        Me.GBTable.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        Me.GBTable.Visible = True
        FillDGVtables()

    End Sub

    ''' <summary>
    ''' Fills the table grid from TableT sorted by GridBez, with the tabNr column hidden and used
    ''' only for matching TischNr, then reselects the remembered table.
    ''' </summary>
    Sub FillDGVtables()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim x As Integer = 0
        Dim o As Integer
        Dim w As Integer
        Dim DVU As DataView

        If DGVtable.ColumnCount = 0 Then
            With DGVtable.Columns
                .Add("tabNr", "")
                .Add("GridBez", "ID")
                .Add("Name", "Name")
            End With
            ChangeLang()
        End If

        ' The row height formula matches the user grid: one sixteenth of the grid height.
        j = Me.DGVtable.Height / 16
        w = Me.DGVtable.Width

        With Me.DGVtable
            .ColumnHeadersHeight = j
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            .Columns(0).Visible = False
            ' The two visible columns take 30% and 68% of the width; the hidden tabNr column takes
            ' none.
            .Columns(1).Width = w / 100 * 30
            .Columns(2).Width = w / 100 * 68
        End With

        With DGVtable
            .Rows.Clear()
            .Refresh()
            .Columns("GridBez").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        DVU = New DataView(TableT)
        DVU.Sort = "GridBez"
        i = DVU.Count

        If i > 0 Then
            With DGVtable
                x = 0
                For o = 0 To i - 1
                    .Rows.Add(DVU(x).Item("tabNr"), DVU(x).Item("GridBez").ToString, DVU(x).Item("Name").ToString)
                    With .Rows(x)
                        .Height = j
                    End With
                    x = x + 1
                Next
            End With
        End If
        ' Runs after the rows exist so the row for the current TischNr can be scrolled into view
        ' and selected.
        MarkerDGVtable()

    End Sub

    ''' <summary>
    ''' Compares the hidden tabNr cell of each row with TischNr; a match is scrolled to the top and
    ''' selected, and with no match the grid keeps its default selection.
    ''' </summary>
    Sub MarkerDGVtable()

        For i As Integer = 0 To DGVtable.Rows.Count - 1
            If DGVtable.Rows(i).Cells(0).Value = TischNr Then
                DGVtable.FirstDisplayedScrollingRowIndex = i
                DGVtable.Rows(i).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Editing is refused while SalesT holds any row whose tablename equals the selected table's
    ''' Name, i.e. while that table still has a bill.
    ''' </summary>
    Private Sub ButTableEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTableEdit.Click
        Dim SalesF As DataView
        SalesF = New DataView(SalesT)
        SalesF.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        If SalesF.Count > 0 Then
            Msg = getCaption(idLang, "OpBill5") & " - " & getCaption(idLang, "OpBill6")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        ' The dialog receives the table's GridBez and Name through its controls; unlike the
        ' double-click path, TischNr is left unchanged here.
        frm05Tisch.lblID.Text = DGVtable.CurrentRow.Cells("GridBez").Value
        frm05Tisch.TxtTable.Text = DGVtable.CurrentRow.Cells("Name").Value
        frm05Tisch.ShowDialog()
    End Sub

    Private Sub DGVtable_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtable.CellDoubleClick
        Dim SalesF As DataView
        SalesF = New DataView(SalesT)
        SalesF.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        If SalesF.Count > 0 Then
            Msg = getCaption(idLang, "OpBill5") & " - " & getCaption(idLang, "OpBill6")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        ' Storing the table number lets MarkerDGVtable select this same row when the grid is
        ' refilled.
        TischNr = DGVtable.CurrentRow.Cells("tabnr").Value
        frm05Tisch.lblID.Text = DGVtable.CurrentRow.Cells("GridBez").Value
        frm05Tisch.TxtTable.Text = DGVtable.CurrentRow.Cells("Name").Value
        frm05Tisch.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deleting a table keeps its row and only blanks its Name, matched by GridBez. It has the same
    ''' open-bill check as editing but asks for no confirmation.
    ''' </summary>
    Private Sub ButTableDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTableDel.Click
        Dim SalesF As DataView
        SalesF = New DataView(SalesT)
        SalesF.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        If SalesF.Count > 0 Then
            Msg = getCaption(idLang, "OpBill5") & " - " & getCaption(idLang, "OpBill6")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        ' A fresh command replaces the shared sqlite_cmd, and its parameter is cleared after use
        ' so that @GridBez does not remain on the command that later deletes reuse with their own
        ' text.
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "Update TischNr set Name ='' where GridBez  = @GridBez"
        sqlite_cmd.Parameters.AddWithValue("@GridBez", DGVtable.CurrentRow.Cells("GridBez").Value)
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        sqlite_cmd.Parameters.Clear()
        SQLconn1.Close()
        DeleteTXT()
        ' TableT is reloaded before the grid is rebuilt from it, and the rebuild reselects the row
        ' for TischNr.
        FillTable()
        FillDGVtables()

    End Sub

    Private Sub ButTab1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab1.Click
        DGVTabNr = 0
        GBvisible()
        Me.GBoxTab1.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        Me.GBoxTab1.Visible = True
        FillDGVTab1()

    End Sub

    ''' <summary>
    ''' Fills the Tab1 item grid from the ST rows whose Tabelle is 'tab1', sorted by id, with prices
    ''' formatted to two decimals and two check box columns. The grid's ExDrinks column is filled
    ''' from the shoExtr field.
    ''' </summary>
    Sub FillDGVTab1()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim x As Integer = 0
        Dim o As Integer
        Dim w As Integer
        Dim DVU As DataView

        Dim dgvCheckS As New DataGridViewCheckBoxColumn
        Dim dgvCheckE As New DataGridViewCheckBoxColumn


        If DGVtab1.ColumnCount = 0 Then
            With DGVtab1.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(dgvCheckS)
                dgvCheckS.Name = "ExDrinks"
                .Add(dgvCheckE)
                dgvCheckE.Name = "extras2"
            End With
        End If
        ' Unlike the other grids, language captions are reapplied on every fill, not only when the
        ' columns are created.
        ChangeLang()
        ' Rows here are one twentieth of the grid height, so more items fit than in the user or
        ' table grid; for example 600 / 20 = 30 pixels.
        j = Me.DGVtab1.Height / 20
        w = Me.DGVtab1.Width

        With Me.DGVtab1
            .ColumnHeadersHeight = j
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' All columns use font size 10, and the widths add up to 99% of the grid width (8 + 26
            ' + 26 + 11 + 12 + 8 + 8).
            .Columns(0).Width = w / 100 * 8
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = w / 100 * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = w / 100 * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = w / 100 * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = w / 100 * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = w / 100 * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = w / 100 * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)

        End With

        With DGVtab1
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        DVU = New DataView(ST)
        DVU.RowFilter = "Tabelle = 'tab1'"
        DVU.Sort = "id"
        i = DVU.Count

        If i > 0 Then
            With DGVtab1
                x = 0
                For o = 0 To i - 1
                    ' Format with "0.00" always shows two decimals, for example 45 becomes "45.00"
                    ' and 12.5 becomes "12.50".
                    .Rows.Add(DVU(x).Item("ID"), DVU(x).Item("english").ToString, DVU(x).Item("thai").ToString, _
                              Format(DVU(x).Item("priceinn"), "0.00"), Format(DVU(x).Item("priceout"), "0.00"), DVU(x).Item("shoExtr"), DVU(x).Item("extras2"))
                    With .Rows(x)
                        .Height = j
                    End With
                    x = x + 1
                Next
            End With
        End If
        ' Reselects the item whose id equals DGVTabNr; after ButTab1, DGVTabNr is 0, so a row is
        ' marked only if an item has id 0.
        MarkerDGVTab1()

    End Sub

    ''' <summary>
    ''' Every row whose id cell equals DGVTabNr is scrolled to the top and selected.
    ''' </summary>
    Sub MarkerDGVTab1()

        For i As Integer = 0 To DGVtab1.Rows.Count - 1
            If DGVtab1.Rows(i).Cells(0).Value = DGVTabNr Then
                DGVtab1.FirstDisplayedScrollingRowIndex = i
                DGVtab1.Rows(i).Selected = True
            End If
        Next
    End Sub

    Private Sub ButTab1Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTab1Edit.Click

        ' The row count check makes sure CurrentRow exists before its id is read.
        If DGVtab1.Rows.Count > 0 Then
            ' DGVTabNr is set before FillFrmTabsEdit runs, and MarkerDGVTab1 uses it to reselect
            ' this item when the grid is refilled.
            DGVTabNr = DGVtab1.CurrentRow.Cells("id").Value

            FillFrmTabsEdit()

            frm05TabsEdit.lblTab.Text = "Tab1"
            frm05TabsEdit.ShowDialog()
        End If
    End Sub

    Private Sub DGVtab1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab1.CellDoubleClick
        If DGVtab1.Rows.Count > 0 Then
            DGVTabNr = DGVtab1.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            frm05TabsEdit.lblTab.Text = "Tab1"
            frm05TabsEdit.ShowDialog()
        End If

    End Sub

    Private Sub ButTab1New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTab1New.Click

        With frm05TabsEdit
            .lblTab.Text = "Tab1"
            ' Zero in lblNew and lblAltID marks a new item for frm05TabsEdit; FillFrmTabsLeer runs
            ' next, and the RBbar option is checked by default.
            .lblNew.Text = 0
            .lblAltID.Text = 0
        End With
        FillFrmTabsLeer()
        frm05TabsEdit.RBbar.Checked = True
        frm05TabsEdit.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the selected item after confirmation; with an empty grid the method returns before
    ''' CurrentRow is read.
    ''' </summary>
    Private Sub ButTab1Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTab1Delete.Click
        If DGVtab1.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim DVZahl As Integer
        DVZahl = DGVtab1.CurrentRow.Cells("ID").Value
        Dim DVT1 As DataView
        DVT1 = New DataView(ST)
        DVT1.RowFilter = "id = " & DVZahl & ""
        ' The confirmation shows the item's id and English name on a second line, separated by CR
        ' LF.
        Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") _
            & Chr(13) & Chr(10) & DGVtab1.CurrentRow.Cells("ID").Value & " = " & DGVtab1.CurrentRow.Cells("english").Value
        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()
        If JesNow = True Then
            CreateTXT()
            SQLconn1.Open()
            ' Deleting an item also removes its ExtrPerItem rows (by ItemNr) and its HappyHour row
            ' with the same id. Only this first delete reports a failure, and then the others do
            ' not run.
            sqlite_cmd.CommandText = "delete from Tab1 where ((Tab1.id)=" & DVZahl & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                MsgBox("Delete not possible")
                Exit Sub
            End Try
            sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & DVZahl & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & DVZahl & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            SQLconn1.Close()
            DeleteTXT()
            ' Items, their extras and happy-hour data are all reloaded because all three tables
            ' may have changed, and this happens before the grid is rebuilt from ST.
            FillArtikel()
            FillExtras2()
            FillHappyH()
            FillDGVTab1()
        End If


    End Sub


    ''' <summary>
    ''' DGVTabNr is reset as in the other panel buttons, and focus moves to the grid afterwards so
    ''' it accepts keyboard input at once.
    ''' </summary>
    Private Sub ButTab2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab2.Click
        DGVTabNr = 0
        GBvisible()
        Me.GBoxTab2.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        Me.GBoxTab2.Visible = True
        FillDGVTab2()
        DGVtab2.Focus()

    End Sub

End Class
