' Lets a user record, edit and delete petty cash entries for the current shift in SQLite, showing
' them in DGVpetty beside an account picker (DGV2) and a list of earlier entry texts (List1). Load
' sets the shared SQL query, fills the petty and account tables, then paints both grids. Every
' save or delete repeats that query, fill and paint sequence so the grid matches the database.
' Bereinigen returns the form to idle. BtSave chooses between update and insert by whether ButEdit
' is visible and lblID holds an id.
Imports System.Data.SQLite
Imports System.IO

Public Class frm04PettyCash

    ''' <summary>
    ''' Id for the next inserted row, set by SearchNewNumber; 0 means not yet computed, and
    ''' Bereinigen sets it back to 0.
    ''' </summary>
    Dim LastBillNr As Integer = 0

    ''' <summary>
    ''' Stops the selection form's Timer2 while this form is open; FormClosed restarts it only when
    ''' Addi is True. getSchichtw runs before the query is built because Schichtw limits the rows to
    ''' the current shift.
    ''' </summary>
    Private Sub frm04PettyCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm02SelectTable.Timer2.Stop()
        getSchichtw()

        Label1.Text = getCaption(idLang, "monout") & "    (" & Format(Today, "dd.MM.yyyy") & ")"
        Label2.Text = Curr
        ' The shared SQL string is set before FillPetty, so it is the query in place when
        ' FillPetty runs.
        SQL = "select pettyCash.id, pettyCash.[text], pettyCash.[price] from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
        FillPetty()

        FillAcc()
        FillDGVpetty()
        fillList()
        Bereinigen()
        captionX(Me)
        Label3.Text = ""
        ' The edit hint shows only for status 3 and up, the same limit DGVpetty_CellDoubleClick
        ' enforces.
        If UserStatus > 2 Then
            Label3.Text = getCaption(idLang, "dblEdit")
        End If
    End Sub
    ''' <summary>
    ''' Copies PettyT into DGVpetty and AccT into DGV2 row by row as plain text values rather than
    ''' binding them. Each row is a tenth of the grid height, so about ten rows fit in view.
    ''' </summary>
    Sub FillDGVpetty()
        ' Clearing first means an empty PettyT leaves an empty grid, because the copy block below
        ' is skipped when k is 0.
        DGVpetty.Rows.Clear()
        DGVpetty.Refresh()
        Dim k, e, i As Integer
        Dim dv = New DataView(PettyT)
        e = 0 : k = dv.Count
        If k > 0 Then
            With DGVpetty
                .RowCount = k
                .ColumnCount = 3

                For i = 0 To k - 1
                    .Rows(e).Cells(0).Value = dv(e)("id").ToString
                    .Rows(e).Cells(1).Value = dv(e)("text").ToString
                    ' Price becomes display text with the currency appended, e.g. 1234.5 shows as
                    ' "1,234.50 " followed by Curr, with separators taken from the current
                    ' culture.
                    .Rows(e).Cells(2).Value = Format(dv(e)("price"), "#,##0.00 ") & Curr
                    .Rows(e).Height = CInt(.Height / 10)
                    e += 1
                Next
            End With
        End If
        With DGVpetty
            ' Widths are 15, 60 and 23 percent of the grid width, e.g. a 500-pixel grid gives 75,
            ' 300 and 115.
            .Columns(0).Width = CInt(.Width / 100 * 15)
            .Columns(1).Width = CInt(.Width / 100 * 60)
            .Columns(2).Width = CInt(.Width / 100 * 23)
        End With

        'Kontofüllung


        Dim dv2 = New DataView(AccT)
        ' DGV2 is not cleared first; setting RowCount to AccT's count resizes it to match before
        ' the values are overwritten.
        e = 0 : k = dv2.Count
        With DGV2
            .RowCount = k
            .ColumnCount = 2

            For i = 0 To k - 1
                .Rows(e).Cells(0).Value = dv2(e)("AccNr").ToString
                .Rows(e).Cells(1).Value = dv2(e)("AccTxt").ToString
                .Rows(e).Height = CInt(.Height / 10)
                ' The text column takes the full grid width less 10 pixels; the same value is
                ' reassigned on every pass.
                .Columns(1).Width = .Width - 10
                e += 1
            Next
        End With

    End Sub
    ''' <summary>
    ''' Loads each distinct non-null text ever saved in pettycash, sorted, into List1 as suggestions
    ''' for txtText. Nothing happens when Restaurant.Rdb is missing under Backuppfad, and List1
    ''' keeps its old items. sqDS keeps table L1, which txtText_KeyDown indexes by
    ''' List1.SelectedIndex, so list order and row order must stay the same.
    ''' </summary>
    Sub fillList()

        If File.Exists(Backuppfad & "Restaurant.Rdb") = True Then
            sqDS = New DataSet()
            SQLconn3.Open()
            ' group by text collapses duplicates, so each description is listed once.
            sqDA = New SQLiteDataAdapter("select [text] from pettycash where [text] IS NOT NULL group by text order by text", SQLconn3)
            sqDA.Fill(sqDS, "L1")
            SQLconn3.Close()

            sqDT = sqDS.Tables("L1")

            List1.Items.Clear()
            With List1
                For i As Integer = 0 To sqDT.Rows.Count - 1
                    sqRow = sqDT.Rows(i)
                    List1.Items.Add(sqRow("text"))
                Next
            End With
        End If
    End Sub
    ''' <summary>
    ''' Starts Keyboard.exe as a separate process and does not wait for it.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("Keyboard.exe")
    End Sub

    ''' <summary>
    ''' Enters new-entry mode; hiding ButEdit here is what makes BtSave_Click insert rather than
    ''' update.
    ''' </summary>
    Private Sub btNew_Click(sender As System.Object, e As System.EventArgs) Handles btNew.Click
        btNew.Visible = False
        btClose.Visible = False
        ButEdit.Visible = False
        btCancel.Visible = True
        BtSave.Visible = True
        lblText.Visible = True
        lblPrice.Visible = True
        lblACC.Visible = True
        txtText.Visible = True
        txtPrice.Visible = True
        Label2.Visible = True
        txtAcc.Visible = True
        txtText.Focus()
    End Sub

    ''' <summary>
    ''' Picks a row for edit or delete. Only its id from column 0 is kept, in lblID; ButEdit_Click
    ''' reads the other values from the database.
    ''' </summary>
    Private Sub DGVpetty_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVpetty.CellDoubleClick
        If UserStatus < 3 Then Exit Sub
        Bereinigen()

        lblID.Text = DGVpetty.CurrentRow.Cells(0).Value.ToString

        btNew.Visible = False
        btClose.Visible = False
        btDelete.Visible = True
        ButEdit.Visible = True
        btCancel.Visible = True
        btClose.Visible = True
    End Sub
    Private Sub btCancel_Click(sender As System.Object, e As System.EventArgs) Handles btCancel.Click
        Bereinigen()
    End Sub
    ''' <summary>
    ''' Hides the entry controls, clears the inputs, shows New and Close again, and zeroes
    ''' LastBillNr, lblID and LastNummer. With ButEdit hidden and lblID empty, the next save is an
    ''' insert.
    ''' </summary>
    Sub Bereinigen()
        btDelete.Visible = False
        btCancel.Visible = False
        BtSave.Visible = False
        ButEdit.Visible = False

        txtText.Visible = False
        txtPrice.Visible = False
        Label2.Visible = False
        txtAcc.Visible = False

        lblText.Visible = False
        lblPrice.Visible = False
        lblACC.Visible = False
        txtText.Text = ""
        txtPrice.Text = ""
        txtAcc.Text = ""

        ListWeg()

        btNew.Visible = True
        btClose.Visible = True
        LastBillNr = 0
        lblID.Text = ""
        LastNummer = 0
    End Sub
    Sub ListWeg()
        List1.Visible = False
        DGV2.Visible = False
    End Sub
    ''' <summary>
    ''' Fills the inputs from the stored row for lblID. ButEdit stays visible, and BtSave_Click uses
    ''' that, together with a non-empty lblID, to choose an update.
    ''' </summary>
    Private Sub ButEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButEdit.Click

        If Me.lblID.Text = "" Then Exit Sub
        ListWeg()
        btDelete.Visible = False
        btNew.Visible = False
        btClose.Visible = False
        btCancel.Visible = True
        BtSave.Visible = True
        lblText.Visible = True
        lblPrice.Visible = True
        lblACC.Visible = True
        txtText.Visible = True
        txtPrice.Visible = True
        Label2.Visible = True
        txtAcc.Visible = True

        'Variablen füllen 

        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT id,Date,text,price,Konto FROM PettyCash where id = " & Val(lblID.Text) & ""
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        ' Precondition: a row with this id exists, since the result of Read is not tested before
        ' its columns are used.
        sqlR.Read()
        Dim dv = New DataView(AccT)
        Dim k As Integer = dv.Count
        ' The account name is looked up in AccT by the stored Konto number; an unknown number
        ' shows "---", while lblAccNr still receives the stored number so a save keeps it.
        dv.RowFilter = "AccNr = " & Val(sqlR("Konto")) & ""
        If dv.Count > 0 Then
            txtAcc.Text = dv(0)("AccTxt").ToString
        Else
            txtAcc.Text = "---"
        End If

        txtText.Text = sqlR("text")
        ' Shown with two decimals, e.g. 12.5 appears as 12.50 with the culture's decimal
        ' separator.
        txtPrice.Text = Format(sqlR("price"), "#0.00")
        lblAccNr.Text = sqlR("Konto")
        sqlR.Close()
        SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Deletes the row whose id is in lblID, then reloads the current shift and resets the form.
    ''' CreateTXT runs before the delete, and DeleteTXT runs after it on both the success and the
    ''' failure path.
    ''' </summary>
    Private Sub btDelete_Click(sender As System.Object, e As System.EventArgs) Handles btDelete.Click
        If Me.lblID.Text = "" Then Exit Sub
        ListWeg()
        sqlite_cmd = SQLconn1.CreateCommand()
        SQLconn1.Open()
        CreateTXT()
        sqlite_cmd.CommandText = "delete from pettyCash where ((pettyCash.id)=" & Val(lblID.Text) & ")"
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            DeleteTXT()
            SQLconn1.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        DeleteTXT()
        SQLconn1.Close()
        lblID.Text = ""
        SQL = "select pettyCash.id, pettyCash.[text], pettyCash.[price] from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
        FillPetty()

        FillDGVpetty()
        DGVpetty.Refresh()
        Bereinigen()
    End Sub
    ''' <summary>
    ''' Sets LastBillNr to the highest id in PettyCash on SQLconn1 plus one. If that table has no
    ''' rows, it uses the highest billNr in PettyCash on SQLconn2 plus one, and 1 if that is empty
    ''' too. For example, a max id of 41 gives 42; an empty first table with a max billNr of 7 gives
    ''' 8.
    ''' </summary>
    Sub SearchNewNumber()
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT max(id) as LBilNr FROM PettyCash"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' max over no rows returns NULL, and that is what selects the fallback; each branch closes
        ' its reader before its connection.
        If IsDBNull(sqlR("LbilNr")) = True Then
            sqlR.Close()
            SQLconn1.Close()
            sqlite_cmd = SQLconn2.CreateCommand()
            sqlite_cmd.CommandText = "SELECT max(billNr) as LBilNr FROM PettyCash"
            SQLconn2.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If IsDBNull(sqlR("LbilNr")) = True Then
                sqlR.Close()
                LastBillNr = 1
                SQLconn2.Close()
            Else
                LastBillNr = sqlR("LbilNr") + 1
                sqlR.Close()
                SQLconn2.Close()
            End If
        Else
            LastBillNr = sqlR("LbilNr") + 1
            sqlR.Close()
            SQLconn1.Close()
        End If

    End Sub
    ''' <summary>
    ''' Writes only when both text and price are filled; otherwise focus returns to txtText. After a
    ''' successful write it reloads the shift and shows the record number in frmXmessage. It prints
    ''' if that option is chosen, then resets the form and refreshes the suggestions.
    ''' </summary>
    Private Sub BtSave_Click(sender As System.Object, e As System.EventArgs) Handles BtSave.Click
        Dim IswDate As Integer
        Dim str As String
        ListWeg()
        ' Schichtw is refreshed here so an inserted row is stamped with the current shift.
        getSchichtw()

        IswDate = GetGlobalDate(Now)
        If txtText.Text <> "" And txtPrice.Text <> "" Then
            ' The converted price is bound as @price in both the update and the insert.
            str = ChangeKomma(txtPrice.Text)
            If ButEdit.Visible = True And lblID.Text <> "" Then
                'updates

                sqlite_cmd = SQLconn1.CreateCommand()
                ' Text and price are bound as parameters added after this branch; lblID supplies
                ' the row and LastNummer, which the confirmation message shows.
                sqlite_cmd.CommandText = "Update pettyCash set [text] = @text, price = @price, Cashier = '" & EPerson.ToString & "', Konto = '" & lblAccNr.Text & "' where ((pettyCash.id)=" & Val(lblID.Text) & ")"
                LastNummer = lblID.Text

            Else
                SearchNewNumber()
                If LastBillNr > 0 Then
                    sqlite_cmd = SQLconn1.CreateCommand()
                    ' billNr is stored as 0. Konto is 8270 when lblAccNr's text is the literal
                    ' "lblAccNr"; otherwise it is the number picked in DGV2.
                    sqlite_cmd.CommandText = "Insert into pettyCash (id, [date], [time], [text], billNr, price, Cashier, SaveDate, Konto) " & _
                                                     "values (" & LastBillNr & ", " & IswDate & ", '" & Format(Now, "HH:mm:ss").ToString & "', " & _
                                                     "@text, " & "0" & ", @price, '" & EPerson.ToString & "', " & Schichtw & ", '" & _
                                                     IIf(lblAccNr.Text = "lblAccNr", 8270, lblAccNr.Text) & "')"
                Else
                    sqlite_cmd = SQLconn1.CreateCommand()
                    ' Fallback insert with id 1 when LastBillNr is not positive.
                    sqlite_cmd.CommandText = "Insert into pettyCash (id, [date], [time], [text], billNr, price, Cashier, SaveDate, Konto) " & _
                                                     "values (" & "1" & "," & IswDate & ", '" & Format(Now, "HH:mm:ss").ToString & "', " & _
                                                     "@text, " & "0" & ", @price, '" & EPerson.ToString & "', " & Schichtw & ", '" & _
                                                     IIf(lblAccNr.Text = "lblAccNr", 8270, lblAccNr.Text) & "')"
                    LastBillNr = 1

                End If
                LastNummer = LastBillNr
            End If
            ' Parameters are added after the command text is chosen, so both branches share the
            ' same bindings.
            sqlite_cmd.Parameters.AddWithValue("@text", txtText.Text)
            sqlite_cmd.Parameters.AddWithValue("@price", str)
            ' CreateTXT and DeleteTXT bracket the write here just as in btDelete_Click, including
            ' the failure path.
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
            ' Unlike Load and delete, this reload selects every column.
            SQL = "select * from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
            FillPetty()
            FillDGVpetty()
            DGVpetty.Refresh()
            Msg = getCaption(idLang, "recNr") & " " & LastNummer & " " & getCaption(idLang, "UI4") & " " & getCaption(idLang, "printer")
            MsgNo = getCaption(idLang, "b017")
            MsgYes = getCaption(idLang, "printer")
            MsgFarbe = Color.DarkBlue
            frmXmessage.ShowDialog()
            ' JesNow is read after the dialog closes; when True, the shared print fields are set
            ' before Printerauswahl runs.
            If JesNow = True Then
                PRwas = "Pet"
                Prtxt = "Petty Cash"
                Printerauswahl()
            End If
            Bereinigen()
            ' Runs again so a newly used text becomes a suggestion.
            fillList()
            btNew.Focus()
        Else
            txtText.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Opens the suggestion list directly above lblText and hides the account grid, so only one
    ''' popup shows.
    ''' </summary>
    Private Sub txtText_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtText.GotFocus

        DGV2.Visible = False
        If Not List1.Visible Then
            List1.Location = New Point(lblText.Location.X, lblText.Top - List1.Height)
            List1.Visible = True
        End If
    End Sub
    Private Sub txtText_Click(sender As System.Object, e As System.EventArgs) Handles txtText.Click
        If Not List1.Visible Then
            List1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into List1 for keyboard selection. Enter takes the highlighted
    ''' suggestion, read from L1 at the same index, and moves on to the price.
    ''' </summary>
    Private Sub txtText_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        If List1.Visible = False Then List1.Visible = True
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            List1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' Keeps the Enter key from reaching the text box.
            e.SuppressKeyPress = True

            If List1.SelectedIndex >= 0 Then
                Dim z As Integer = List1.SelectedIndex
                sqDT = sqDS.Tables("L1")
                sqRow = sqDT.Rows(z)
                txtText.Text = IIf(IsDBNull(sqRow("text")), "", sqRow("text"))
            End If
            txtPrice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Autocompletes from List1. It finds the first item whose start matches the typed text
    ''' ignoring case, fills in the whole item and selects only the added tail, so further typing
    ''' replaces it. E.g. typing "ta" against "Taxi" gives "Taxi" with "xi" selected. Backspace,
    ''' Space, Escape and Shift skip this step, so deleting is not undone by a fresh completion.
    ''' </summary>
    Private Sub txtText_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyUp
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.ShiftKey Then Exit Sub
        Dim Bpunkt As Integer
        Dim i As Integer

        With txtText
            If .Text <> "" Then
                Dim src = .Text
                Dim L As Integer = Len(.Text)
                Dim vergleich As String
                List1.SelectedIndex = -1
                For i = 0 To (List1.Items.Count - 1)
                    vergleich = Strings.Left(List1.Items(i).ToString, L)
                    If vergleich.ToLower = src.ToLower Then

                        List1.SelectedIndex = i
                        Exit For
                    End If

                Next i
                If List1.SelectedIndex <> (-1) Then
                    .Text = List1.Text
                    Bpunkt = Len(.Text)
                    If Bpunkt <> 0 Then
                        .SelectionStart = L
                        .SelectionLength = Bpunkt - L
                    End If
                Else
                    ' No match: the typed text stays and the caret goes to its end.
                    .Text = src
                    .SelectionStart = L
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Apostrophes become backticks when the field loses focus.
    ''' </summary>
    Private Sub txtText_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtText.LostFocus

        txtText.Text = Replace(txtText.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Click and Enter (List1_KeyDown) both copy the chosen item into txtText, close the list and
    ''' move to the price.
    ''' </summary>
    Private Sub List1_Click(sender As System.Object, e As System.EventArgs) Handles List1.Click
        If List1.SelectedIndex >= 0 Then
            txtText.Text = List1.Text
            List1.Visible = False
            txtPrice.Focus()
        End If
    End Sub

    Private Sub List1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles List1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If List1.SelectedIndex >= 0 Then
                txtText.Text = List1.Text
                List1.Visible = False
                txtPrice.Focus()
            End If
        End If
    End Sub

    Private Sub txtPrice_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPrice.GotFocus
        ListWeg()
    End Sub

    ''' <summary>
    ''' Enter in the price opens the account grid just above lblACC.
    ''' </summary>
    Private Sub txtPrice_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            DGV2.Location = New Point(lblACC.Location.X, lblACC.Top - DGV2.Height)
            DGV2.Visible = True
            DGV2.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Lets only digits, backspace, comma, minus and period through and drops every other key. How
    ''' many separators are typed, and where, is not checked here; txtPrice_LostFocus normalises
    ''' them.
    ''' </summary>
    Private Sub txtPrice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrice.KeyPress
        Select Case Asc(e.KeyChar)

            Case 48 To 57, 8 : ' Ziffer, RÜCKTASTE

            Case 44, 45 : ' Minus- und Komma- oder Punktzeichen

            Case 46

            Case Else ' Alle anderen Eingaben unterdrücken
                e.Handled = True

        End Select
    End Sub

    ''' <summary>
    ''' Treats the last comma or period as the decimal point, drops every earlier one and rejoins
    ''' with DeziTrenn. With DeziTrenn ",", "1.234,5" has its last separator at position 6, giving
    ''' "1234" &amp; "," &amp; "5" = "1234,5".
    ''' </summary>
    Private Sub txtPrice_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrice.LostFocus
        Dim Apunkt As Integer
        Dim Bpunkt As Integer
        With txtPrice
            If InStr(1, .Text, ",", vbBinaryCompare) > 0 Or InStr(1, .Text, ".", vbBinaryCompare) > 0 Then
                Apunkt = Math.Max(InStrRev(.Text, ","), InStrRev(.Text, "."))
                Bpunkt = Len(.Text)
                .Text = Replace(Replace(Strings.Left(.Text, Apunkt - 1), ",", ""), ".", "") & DeziTrenn & Strings.Right(.Text, Bpunkt - Apunkt)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Opens the account grid above lblACC and hides the suggestion list.
    ''' </summary>
    Private Sub txtAcc_Click(sender As System.Object, e As System.EventArgs) Handles txtAcc.Click
        List1.Visible = False
        DGV2.Location = New Point(lblACC.Location.X, lblACC.Top - DGV2.Height)
        DGV2.Visible = True
        DGV2.Focus()
    End Sub

    ''' <summary>
    ''' Click and Enter (DGV2_KeyDown) put the account name in txtAcc and its number in lblAccNr,
    ''' which BtSave writes as Konto, then move focus to Save.
    ''' </summary>
    Private Sub DGV2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        txtAcc.Text = DGV2.CurrentRow.Cells(1).Value.ToString
        lblAccNr.Text = DGV2.CurrentRow.Cells(0).Value.ToString
        DGV2.Visible = False
        BtSave.Focus()
    End Sub
    Private Sub DGV2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtAcc.Text = DGV2.CurrentRow.Cells(1).Value.ToString
            lblAccNr.Text = DGV2.CurrentRow.Cells(0).Value.ToString
            DGV2.Visible = False
            BtSave.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the form before closing.
    ''' </summary>
    Private Sub btClose_Click(sender As System.Object, e As System.EventArgs) Handles btClose.Click
        Bereinigen()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Restarts Timer2 only when Addi is True, although Load stops it every time.
    ''' </summary>
    Private Sub frm04PettyCash_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then
            frm02SelectTable.Timer2.Start()
        End If
    End Sub
End Class
