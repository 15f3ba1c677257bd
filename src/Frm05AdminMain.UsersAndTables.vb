' Manages the admin form's user, table and Tab1 item panels. Each panel button that opens a panel
' resets DGVTabNr and calls GBvisible, then moves its group box to LblPlace's position and refills
' its grid from an in-memory DataTable: UallT, TableT or ST. Edit and new actions pass the
' selected key to a modal editor form. Deletes are confirmed through FrmXmessage and written over
' SQLconn1 between CreateTXT and DeleteTXT, and the cached table is reloaded before the grid is
' redrawn. Some actions are blocked when VArt is "F" or depend on a check of Owner1.
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking this field, the mail field or the tax ID field opens the sales page through
    ''' Webseite, but only when the Owner1 prefix check passes; otherwise the click does nothing
    ''' extra.
    ''' </summary>
    Private Sub TxtOrt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrt.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub TTxtMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMail.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub TxtTaxID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxID.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    ''' <summary>
    ''' Chooses between SalesPde and SalesPen by the interface language: only idLang "de" gets the
    ''' first, and every other language gets the second. The value goes to Process.Start, so the
    ''' shell decides what opens it.
    ''' </summary>
    Sub Webseite()
        If idLang = "de" Then
            Process.Start(SalesPde)
        Else
            Process.Start(SalesPen)
        End If
    End Sub

    ''' <summary>
    ''' When VArt is "F", shows the "Free" caption with DistriWWW as the second message line. It
    ''' then clears the checkbox so the option cannot stay switched on. For any other VArt the click
    ''' is left alone.
    ''' </summary>
    Private Sub OpBwkst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpBwkst.Click
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            OpBwkst.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same gate as OpBwkst_Click: when VArt is "F" the counter option is refused and unchecked
    ''' after the message.
    ''' </summary>
    Private Sub OpKdZaehler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opKdZaehler.Click
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            opKdZaehler.Checked = False
        End If
    End Sub

    Private Sub CheckPayLeo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPayLeo.Click
    End Sub

#Region "USER"
    ''' <summary>
    ''' DGVTabNr is reset to 0 and GBvisible runs before this box is shown, so only one panel is
    ''' visible, always at LblPlace's coordinates.
    ''' </summary>
    Private Sub ButtUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtUser.Click
        DGVTabNr = 0
        GBvisible()
        GBoxUser.Location = New System.Drawing.Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxUser.Visible = True
        FillDGVUser()
    End Sub

    ''' <summary>
    ''' Fills DGVuser from UallT. Columns are created only on the first call, when the grid has
    ''' none, and ChangeLang runs only then. Every call sizes the header, columns and rows again
    ''' from the grid's current size, clears all rows and adds one row per UallT row. Row order is
    ''' that of the unsorted DataView. Password text is replaced by asterisks before display.
    ''' </summary>
    Sub FillDGVUser()
        Dim GridAnz As Integer = 0
        Dim CountRows As Integer = 0
        Dim RowNr As Integer = 0
        Dim i As Integer
        Dim maxW As Integer
        Dim pwd As String
        Dim Billchk As New DataGridViewCheckBoxColumn
        Dim Cashchk As New DataGridViewCheckBoxColumn
        Dim Adminchk As New DataGridViewCheckBoxColumn
        Dim Bosschk As New DataGridViewCheckBoxColumn
        Dim Timechk As New DataGridViewCheckBoxColumn
        ' Checkbox columns get their Name after being added. The row arrays below rely on this
        ' fixed order of nine columns: id, nameengl, namethai, passwort, bill, Cashier, admin,
        ' Boss, OnlyTime.
        If DGVuser.ColumnCount = 0 Then
            With DGVuser.Columns
                .Add("id", "id")
                .Add("nameengl", "nameengl")
                .Add("namethai", "namethai")
                .Add("passwort", "passwort")
                .Add(Billchk)
                Billchk.Name = "bill"
                .Add(Cashchk)
                Cashchk.Name = "Cashier"
                .Add(Adminchk)
                Adminchk.Name = "admin"
                .Add(Bosschk)
                Bosschk.HeaderText = "Boss"
                Bosschk.Name = "Boss"
                .Add(Timechk)
                Timechk.Name = "OnlyTime"
            End With
            ChangeLang()
        End If
        ' One sixteenth of the grid height is used as both header height and row height. For a
        ' grid 480 pixels high this gives 30, so the header plus 15 rows fill the grid. The Double
        ' quotient is rounded when stored in the Integer.
        CountRows = Me.DGVuser.Height / 16
        maxW = Me.DGVuser.Width
        With Me.DGVuser
            .ColumnHeadersHeight = CountRows
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' Widths are percentages of the grid width, 99 percent in total across the nine
            ' columns. For example, at 800 pixels the id column gets 800 / 100 * 5 = 40.
            .Columns(0).Width = maxW / 100 * 5
            .Columns(1).Width = maxW / 100 * 19
            .Columns(2).Width = maxW / 100 * 19
            .Columns(3).Width = maxW / 100 * 11
            .Columns(4).Width = maxW / 100 * 9
            .Columns(5).Width = maxW / 100 * 9
            .Columns(6).Width = maxW / 100 * 9
            .Columns(7).Width = maxW / 100 * 9
            .Columns(8).Width = maxW / 100 * 9
        End With

        With Me.DGVuser
            ' Rows are cleared on every call, so a refill after an edit or delete never duplicates
            ' entries.
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim SSrow As New DataView(UallT)
        GridAnz = SSrow.Count

        If GridAnz > 0 Then
            With Me.DGVuser
                RowNr = 0
                For i = 0 To GridAnz - 1
                    ' pwd is reset for each row. An empty password shows as an empty cell, and a
                    ' password of 6 characters shows as "******", so only its length is visible.
                    pwd = ""
                    If SSrow(RowNr).Item("passwort").ToString <> "" Then
                        pwd = New String("*"c, SSrow(RowNr).Item("passwort").ToString.Length)
                    End If
                    .Rows.Add(New Object() {SSrow(RowNr).Item("id"), SSrow(RowNr).Item("nameengl").ToString, SSrow(RowNr).Item("namethai").ToString, pwd, SSrow(RowNr).Item("bill"), SSrow(RowNr).Item("Cashier"), SSrow(RowNr).Item("admin"), SSrow(RowNr).Item("Boss"), SSrow(RowNr).Item("OnlyTime")})
                    With .Rows(RowNr)
                        .Height = CountRows
                    End With
                    ' RowNr advances in step with i, so it always points at the grid row just
                    ' added and the matching view row.
                    RowNr = RowNr + 1
                Next
            End With
        End If
    End Sub

    Private Sub DGVuser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVuser.CellDoubleClick
        ' The selected user's id is passed through IstNeu.Text. ButUsNew_Click passes 0 in the
        ' same field.
        Frm05User.IstNeu.Text = DGVuser.CurrentRow.Cells("id").Value
        Frm05User.ShowDialog()
    End Sub

    Private Sub ButUsDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUsDelete.Click
        Dim UsNr As Integer
        ' The id is read from the current grid row and then looked up again in UallT, so the Boss
        ' check below uses the cached data, not the grid cell.
        UsNr = DGVuser.CurrentRow.Cells("id").Value
        Dim Usr As DataView = New DataView(UallT)
        Usr.RowFilter = "id = " & UsNr & ""
        ' A user with Boss = 1 can only be deleted while UallT holds at least one other row with
        ' Boss = 1. If exactly one exists, the message is shown and nothing is deleted.
        If Usr(0).Item("Boss") = 1 Then
            Dim krows As DataView = New DataView(UallT)
            krows.RowFilter = "Boss = 1"
            If krows.Count = 1 Then
                Msg = GetCaption(idLang, "Onli1Boss")
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                Exit Sub
            End If
        End If
        ' FrmXmessage is driven by the shared Msg fields set just before it opens. JesNow is read
        ' after the modal dialog closes to learn the answer.
        Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel")
        MsgYes = GetCaption(idLang, "1yes")
        MsgNo = GetCaption(idLang, "1no")
        MsgFarbe = Color.Red
        FrmXmessage.ShowDialog()
        If JesNow Then
            ' CreateTXT and DeleteTXT bracket the open connection, as in every write in this file.
            ' The delete reuses whatever command object sqlite_cmd currently holds.
            CreateTXT()
            SQLconn1.Open()
            sqlite_cmd.CommandText = "delete from User where ((User.id)=" & UsNr & ")"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Delete not possible")
            End Try
            SQLconn1.Close()
            DeleteTXT()
            ' FillUsers must run before FillDGVUser, because the grid is rebuilt from UallT and
            ' would otherwise still show the deleted user.
            FillUsers()
            FillDGVUser()
        End If
    End Sub

    Private Sub ButUsNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUsNew.Click
        Frm05User.IstNeu.Text = 0
        Frm05User.ShowDialog()
    End Sub

    Private Sub ButUsEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUsEdit.Click
        Frm05User.IstNeu.Text = DGVuser.CurrentRow.Cells("id").Value
        Frm05User.ShowDialog()
    End Sub
#End Region

#Region "TABLE"
    ''' <summary>
    ''' The table panel is refused while VArt is "F"; only other values reset DGVTabNr and open the
    ''' panel.
    ''' </summary>
    Private Sub ButTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTable.Click
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            DGVTabNr = 0
            GBvisible()
            GBTable.Location = New System.Drawing.Point(LblPlace.Location.X, LblPlace.Location.Y)
            GBTable.Visible = True
            FillDGVtables()
        End If
    End Sub

    ''' <summary>
    ''' Fills DGVtable from TableT, sorted by GridBez. The first column holds tabNr and is hidden.
    ''' It is the key MarkerDGVtable compares with TischNr, while GridBez and Name are what the user
    ''' sees.
    ''' </summary>
    Sub FillDGVtables()
        Dim GridAnz As Integer = 0
        Dim CountRows As Integer = 0
        Dim RowNr As Integer = 0
        Dim i As Integer
        Dim maxW As Integer
        If DGVtable.ColumnCount = 0 Then
            With DGVtable.Columns
                .Add("tabNr", "")
                .Add("GridBez", "ID")
                .Add("Name", "Name")
            End With
            ChangeLang()
        End If
        ' Same height rule as the user grid: one sixteenth of the height for the header and for
        ' each row. The two visible columns take 30 and 68 percent of the width.
        CountRows = DGVtable.Height / 16
        maxW = DGVtable.Width
        With DGVtable
            .ColumnHeadersHeight = CountRows
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            .Columns(0).Visible = False
            .Columns(1).Width = maxW / 100 * 30
            .Columns(2).Width = maxW / 100 * 68
        End With

        With DGVtable
            .Rows.Clear()
            .Refresh()
            .Columns("GridBez").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim SSrow As New DataView(TableT)
        SSrow.Sort = "GridBez"
        GridAnz = SSrow.Count

        If GridAnz > 0 Then
            With DGVtable
                RowNr = 0
                For i = 0 To GridAnz - 1
                    .Rows.Add(New Object() {SSrow(RowNr).Item("tabNr"), SSrow(RowNr).Item("GridBez").ToString, SSrow(RowNr).Item("Name").ToString})
                    With .Rows(RowNr)
                        .Height = CountRows
                    End With
                    RowNr = RowNr + 1
                Next
            End With
        End If
        MarkerDGVtable()
    End Sub

    ''' <summary>
    ''' Scrolls to and selects each row whose hidden tabNr equals TischNr. The loop does not stop at
    ''' the first match, so with duplicates the last one ends up scrolled to the top. When nothing
    ''' matches, the grid keeps its default position.
    ''' </summary>
    Sub MarkerDGVtable()
        Dim Tabnr As Integer = 0
        Dim dg As Integer = DGVtable.Rows.Count - 1
        For Tabnr = 0 To dg
            If DGVtable.Rows(Tabnr).Cells(0).Value = TischNr Then
                DGVtable.FirstDisplayedScrollingRowIndex = Tabnr
                DGVtable.Rows(Tabnr).Selected = True
            End If
        Next
    End Sub

    Private Sub ButTableEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTableEdit.Click
        ' A table whose name appears in any SalesT row is refused with the OpBill5/OpBill6
        ' message. This check compares on Name, not on GridBez or tabNr.
        Dim dvSales As New DataView(SalesT)
        dvSales.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        With dvSales
            If .Count > 0 Then
                Msg = GetCaption(idLang, "OpBill5") & " - " & GetCaption(idLang, "OpBill6")
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
            Else
                ' GridBez and Name are handed to Frm05Tisch through its controls before the modal
                ' call. Unlike the double-click path, this button does not change TischNr.
                Frm05Tisch.LblID.Text = DGVtable.CurrentRow.Cells("GridBez").Value
                Frm05Tisch.TxtTable.Text = DGVtable.CurrentRow.Cells("Name").Value
                Frm05Tisch.ShowDialog()
            End If
        End With
    End Sub

    Private Sub DGVtable_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtable.CellDoubleClick
        Dim dvSales As New DataView(SalesT)
        dvSales.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        With dvSales
            If .Count > 0 Then
                Msg = GetCaption(idLang, "OpBill5") & " - " & GetCaption(idLang, "OpBill6")
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
            Else
                ' Only the double-click path stores the hidden table number in TischNr, which
                ' MarkerDGVtable uses to select the row again on the next fill.
                TischNr = DGVtable.CurrentRow.Cells("tabnr").Value
                Frm05Tisch.LblID.Text = DGVtable.CurrentRow.Cells("GridBez").Value
                Frm05Tisch.TxtTable.Text = DGVtable.CurrentRow.Cells("Name").Value
                Frm05Tisch.ShowDialog()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Uses the same SalesT guard as editing. No row is deleted: the table entry for the selected
    ''' GridBez is kept and its Name is set to an empty string.
    ''' </summary>
    Private Sub ButTableDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTableDel.Click
        Dim dvSales As New DataView(SalesT)
        dvSales.RowFilter = "tablename = '" & DGVtable.CurrentRow.Cells("Name").Value & "'"
        With dvSales
            If .Count > 0 Then
                Msg = GetCaption(idLang, "OpBill5") & " - " & GetCaption(idLang, "OpBill6")
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
            Else
                ' A fresh command is created here, and its parameter list is cleared after
                ' execution. This keeps @GridBez from carrying over to the next statement that
                ' reuses sqlite_cmd.
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update TischNr set Name ='' where GridBez  = @GridBez"
                sqlite_cmd.Parameters.AddWithValue("@GridBez", CStr(DGVtable.CurrentRow.Cells("GridBez").Value))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Delete not possible")
                End Try
                sqlite_cmd.Parameters.Clear()
                SQLconn1.Close()
                DeleteTXT()
                ' FillTable reloads TableT before the grid is refilled, so the cleared name shows
                ' at once.
                FillTable()
                FillDGVtables()
            End If
        End With

    End Sub
#End Region

#Region "Tab1"
    ''' <summary>
    ''' DGVTabNr is reset to 0 here, so MarkerDGVTab1 selects nothing on this fill unless an item
    ''' has id 0.
    ''' </summary>
    Private Sub ButTab1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab1.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab1.Location = New System.Drawing.Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxTab1.Visible = True
        FillDGVTab1()
    End Sub

    ''' <summary>
    ''' Fills DGVtab1 with the ST rows whose Tabelle is 'tab1', sorted by id. Columns are created
    ''' once, but ChangeLang runs on every call. Rows are one twentieth of the grid height; for
    ''' example, 400 pixels gives 20-pixel rows.
    ''' </summary>
    Sub FillDGVTab1()
        Dim GridAnz As Integer = 0
        Dim CountRows As Integer = 0
        Dim RowNr As Integer = 0
        Dim i As Integer
        Dim maxW As Integer
        Dim ExDchk As New DataGridViewCheckBoxColumn
        Dim Exc2chk As New DataGridViewCheckBoxColumn
        If DGVtab1.ColumnCount = 0 Then
            With DGVtab1.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(ExDchk)
                ExDchk.Name = "ExDrinks"
                .Add(Exc2chk)
                Exc2chk.Name = "extras2"
            End With
        End If
        ChangeLang()
        CountRows = DGVtab1.Height / 20
        maxW = DGVtab1.Width
        With DGVtab1
            .ColumnHeadersHeight = CountRows
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            ' The seven widths add up to 99 percent of the grid width, and every data column uses
            ' a 10-point font instead of the 8-point header font.
            .Columns(0).Width = maxW / 100 * 8
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(1).Width = maxW / 100 * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(2).Width = maxW / 100 * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(3).Width = maxW / 100 * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(4).Width = maxW / 100 * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(5).Width = maxW / 100 * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            .Columns(6).Width = maxW / 100 * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab1
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Dim SSrow As New DataView(ST)
        SSrow.RowFilter = "Tabelle = 'tab1'"
        SSrow.Sort = "id"
        GridAnz = SSrow.Count

        If GridAnz > 0 Then
            With DGVtab1
                RowNr = 0
                For i = 0 To GridAnz - 1
                    ' Both prices are formatted with "0.00", so 12.5 shows as "12.50". The
                    ' ExDrinks checkbox is filled from the shoExtr field of the row.
                    .Rows.Add(New Object() {SSrow(RowNr).Item("ID"), SSrow(RowNr).Item("english").ToString, SSrow(RowNr).Item("thai").ToString, Format(SSrow(RowNr).Item("priceinn"), "0.00"), Format(SSrow(RowNr).Item("priceout"), "0.00"), SSrow(RowNr).Item("shoExtr"), SSrow(RowNr).Item("extras2")})
                    With .Rows(RowNr)
                        .Height = CountRows
                    End With
                    RowNr = RowNr + 1
                Next
            End With
        End If
        MarkerDGVTab1()
    End Sub

    ''' <summary>
    ''' Reselects the item whose id equals DGVTabNr. The edit handlers set DGVTabNr to the chosen
    ''' id, so a later refill can bring that item back into view.
    ''' </summary>
    Sub MarkerDGVTab1()
        Dim Tabnr As Integer = 0
        Dim dg As Integer = DGVtab1.Rows.Count - 1
        For Tabnr = 0 To dg
            If DGVtab1.Rows(Tabnr).Cells(0).Value = DGVTabNr Then
                DGVtab1.FirstDisplayedScrollingRowIndex = Tabnr
                DGVtab1.Rows(Tabnr).Selected = True
            End If
        Next
    End Sub

    Private Sub ButTab1Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab1Edit.Click
        ' The row-count guard keeps CurrentRow from being read on an empty grid. DGVTabNr is set
        ' before FillFrmTabsEdit runs, and LblTab is set to "Tab1" before the dialog opens.
        If DGVtab1.Rows.Count > 0 Then
            DGVTabNr = DGVtab1.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab1"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    Private Sub DGVtab1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab1.CellDoubleClick
        If DGVtab1.Rows.Count > 0 Then
            DGVTabNr = DGVtab1.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab1"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A new item is marked by setting LblNew and LblAltID to 0. The form is filled through
    ''' FillFrmTabsLeer instead of FillFrmTabsEdit, and RBbar starts checked.
    ''' </summary>
    Private Sub ButTab1New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab1New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab1"
            .LblNew.Text = 0
            .LblAltID.Text = 0
        End With
        FillFrmTabsLeer()
        Frm05TabsEdit.RBbar.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub

    Private Sub ButTab1Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab1Delete.Click
        If DGVtab1.Rows.Count > 0 Then
            Dim ArtNr As Integer
            ArtNr = DGVtab1.CurrentRow.Cells("ID").Value
            Dim Artikel As DataView = New DataView(ST)
            Artikel.RowFilter = "id = " & ArtNr & ""
            ' The confirmation shows the item's id and English name from the grid row, so the user
            ' can see exactly which item would be removed.
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbCrLf & DGVtab1.CurrentRow.Cells("ID").Value & " = " & DGVtab1.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow Then
                CreateTXT()
                SQLconn1.Open()
                ' The item is removed first, then its ExtrPerItem rows and its HappyHour row, all
                ' keyed by the same id. If the item stays, so do they. After it, each statement has
                ' its own Try, so one failure does not stop the other and the connection is still
                ' closed. Only the first failure is reported.
                sqlite_cmd.CommandText = "delete from Tab1 where ((Tab1.id)=" & ArtNr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' On this path the connection is closed and DeleteTXT runs before leaving, and
                    ' none of the cached tables are reloaded.
                    SQLconn1.Close()
                    DeleteTXT()
                    MsgBox("Delete not possible")
                    Exit Sub
                End Try
                sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & ArtNr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & ArtNr & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                SQLconn1.Close()
                DeleteTXT()
                ' All three caches touched by the deletes are reloaded before FillDGVTab1 rebuilds
                ' the grid from ST.
                FillArtikel()
                FillExtras2()
                FillHappyH()
                FillDGVTab1()
            End If
        End If
    End Sub
#End Region

#Region "Tab2"
    ''' <summary>
    ''' Opens the Tab2 panel the same way as Tab1. The grid then takes focus so it can be used from
    ''' the keyboard at once.
    ''' </summary>
    Private Sub ButTab2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTab2.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab2.Location = New System.Drawing.Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxTab2.Visible = True
        FillDGVTab2()
        DGVtab2.Focus()
    End Sub

#End Region

End Class
