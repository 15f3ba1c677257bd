''' <summary>
''' Records and lists cash-out entries whose SaveDate equals Schichtw, and lets a user add, edit or
''' delete one and print a receipt after saving. Entries come from the PettyT table into DGVpetty,
''' and accounts come from the AccT table into DGV2; both grids are filled by copying cells, not by
''' binding. Selecting a grid row puts its id in LblID, which ButEdit and BtDelete need.
''' BtSave_Click chooses between update and insert from ButEdit's visibility and LblID, and wraps
''' each write on SQLconn1 between CreateTXT and DeleteTXT. Bereinigen returns the form to its idle
''' state and clears LblID, LastBillNr and LastNummer, so each action starts from a known state.
''' </summary>
Public Class Frm04PettyCash
    ''' <summary>
    ''' Holds the id that SearchNewNumber picks for a new entry; Bereinigen resets it to 0.
    ''' </summary>
    Dim LastBillNr As Integer = 0
    Private Sub Frm04PettyCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer2 on Frm02SelectTable is stopped while this form is open; FormClosed restarts it
        ' only when Addi is true.
        Frm02SelectTable.Timer2.Stop()
        GetSchichtw()
        Label1.Text = GetCaption(idLang, "monout") & "    (" & Format(Today, "dd.MM.yyyy") & ")"
        Label2.Text = Curr
        ' SQL is set before FillPetty and limits the entries to those whose SaveDate equals
        ' Schichtw, ordered by id.
        SQL = "select pettyCash.id, pettyCash.[text], pettyCash.[price] from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
        FillPetty()
        FillAcc()
        FillDGVpetty()
        FillList()
        ' The form opens idle, with only New and Close shown and the entry fields hidden.
        Bereinigen()
        CaptionX(Me)
        Label3.Text = ""
        ' The hint in Label3 appears only for UserStatus above 2, the same threshold that
        ' DGVpetty_CellDoubleClick uses to allow selecting an entry.
        If UserStatus > 2 Then
            Label3.Text = GetCaption(idLang, "dblEdit")
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds both grids from DataViews over PettyT and AccT, cell by cell. Each row is one tenth
    ''' of its grid's height, so about ten rows fit on screen.
    ''' </summary>
    Public Sub FillDGVpetty()
        Dim RowPos, RowCount, i As Integer
        DGVpetty.Rows.Clear()
        DGVpetty.Refresh()
        Dim DTV As New DataView(PettyT)
        RowPos = 0
        RowCount = DTV.Count
        With DGVpetty
            ' When PettyT is empty, DGVpetty stays cleared and its RowCount is not set.
            If RowCount > 0 Then
                .RowCount = RowCount
                .ColumnCount = 3
                For i = 0 To RowCount - 1
                    .Rows(RowPos).Cells(0).Value = DTV(RowPos)("id").ToString
                    .Rows(RowPos).Cells(1).Value = DTV(RowPos)("text").ToString
                    ' The price gets thousands grouping, two decimals and a trailing space, then
                    ' Curr; under an English culture 1234.5 becomes "1,234.50 " followed by Curr.
                    .Rows(RowPos).Cells(2).Value = Format(DTV(RowPos)("price"), "#,##0.00 ") & Curr
                    .Rows(RowPos).Height = CInt(.Height / 10)
                    RowPos += 1
                Next
            End If
        End With
        With DGVpetty
            ' The columns take 15, 60 and 23 percent of the grid width.
            .Columns(0).Width = CInt(.Width / 100 * 15)
            .Columns(1).Width = CInt(.Width / 100 * 60)
            .Columns(2).Width = CInt(.Width / 100 * 23)
        End With
        Dim DTVB As DataView
        DTVB = New DataView(AccT)
        RowPos = 0
        RowCount = DTVB.Count
        ' DGV2 gets the account number in cell 0 and the account text in cell 1; both selection
        ' handlers read the values back from these two cells.
        With DGV2
            .RowCount = RowCount
            .ColumnCount = 2
            For i = 0 To RowCount - 1
                .Rows(RowPos).Cells(0).Value = DTVB(RowPos)("AccNr").ToString
                .Rows(RowPos).Cells(1).Value = DTVB(RowPos)("AccTxt").ToString
                .Rows(RowPos).Height = CInt(.Height / 10)
                .Columns(1).Width = .Width - 10
                RowPos += 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fills List1 with each distinct non-null text ever saved, sorted, but only when
    ''' Restaurant.Rdb exists in Backuppfad; otherwise List1 keeps its earlier items. The result
    ''' stays in sqDS as table "L1", and TxtText_KeyDown reads it by List1's index, so List1's order
    ''' must match that table's rows.
    ''' </summary>
    Public Sub FillList()
        If IO.File.Exists(Backuppfad & "Restaurant.Rdb") Then
            sqDS = New DataSet
            SQLconn3.Open()
            sqDA = New SQLite.SQLiteDataAdapter("select [text] from pettycash where [text] IS NOT NULL group by text order by text", SQLconn3)
            sqDA.Fill(sqDS, "L1")
            SQLconn3.Close()
            sqDT = sqDS.Tables("L1")
            List1.Items.Clear()
            With List1
                For i As Integer = 0 To sqDT.Rows.Count - 1
                    sqRow = sqDT.Rows(i)
                    .Items.Add(sqRow("text"))
                Next
            End With
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Starts Keyboard.exe, found relative to the working directory.
        Process.Start("Keyboard.exe")
    End Sub

    ''' <summary>
    ''' Enters add mode; with ButEdit hidden, BtSave_Click takes the insert path.
    ''' </summary>
    Private Sub BtNew_Click(sender As Object, e As EventArgs) Handles BtNew.Click
        BtNew.Visible = False
        BtClose.Visible = False
        ButEdit.Visible = False
        BtCancel.Visible = True
        BtSave.Visible = True
        LblText.Visible = True
        LblPrice.Visible = True
        LblACC.Visible = True
        TxtText.Visible = True
        TxtPrice.Visible = True
        Label2.Visible = True
        TxtAcc.Visible = True
        TxtText.Focus()
    End Sub

    ''' <summary>
    ''' Users below status 3 cannot select an entry. Bereinigen first drops any half-finished input,
    ''' then LblID takes the id from cell 0.
    ''' </summary>
    Private Sub DGVpetty_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVpetty.CellDoubleClick
        If UserStatus < 3 Then
            Exit Sub
        End If
        Bereinigen()
        LblID.Text = DGVpetty.CurrentRow.Cells(0).Value.ToString
        BtNew.Visible = False
        BtClose.Visible = False
        BtDelete.Visible = True
        ButEdit.Visible = True
        BtCancel.Visible = True
        BtClose.Visible = True
    End Sub
    Private Sub BtCancel_Click(sender As Object, e As EventArgs) Handles BtCancel.Click
        Bereinigen()
    End Sub
    ''' <summary>
    ''' Returns the form to idle: hides the entry fields and pickers, empties the inputs and shows
    ''' only New and Close. Because LblID is empty afterwards, a later save takes the insert path.
    ''' </summary>
    Sub Bereinigen()
        BtDelete.Visible = False
        BtCancel.Visible = False
        BtSave.Visible = False
        ButEdit.Visible = False
        TxtText.Visible = False
        TxtPrice.Visible = False
        Label2.Visible = False
        TxtAcc.Visible = False
        LblText.Visible = False
        LblPrice.Visible = False
        LblACC.Visible = False
        TxtText.Text = ""
        TxtPrice.Text = ""
        TxtAcc.Text = ""
        ListWeg()
        BtNew.Visible = True
        BtClose.Visible = True
        LastBillNr = 0
        LblID.Text = ""
        LastNummer = 0
    End Sub
    ''' <summary>
    ''' Hides both pickers, the text suggestions in List1 and the account grid DGV2.
    ''' </summary>
    Sub ListWeg()
        List1.Visible = False
        DGV2.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the selected row by id into the fields and leaves ButEdit visible; BtSave_Click takes
    ''' that, together with a non-empty LblID, as edit mode.
    ''' </summary>
    Private Sub ButEdit_Click(sender As Object, e As EventArgs) Handles ButEdit.Click
        If LblID.Text = "" Then Exit Sub
        ListWeg()
        BtDelete.Visible = False
        BtNew.Visible = False
        BtClose.Visible = False
        BtCancel.Visible = True
        BtSave.Visible = True
        LblText.Visible = True
        LblPrice.Visible = True
        LblACC.Visible = True
        TxtText.Visible = True
        TxtPrice.Visible = True
        Label2.Visible = True
        TxtAcc.Visible = True
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT id,Date,text,price,Konto FROM PettyCash where id = " & Val(LblID.Text) & ""
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()


        Dim DTVx As DataView
        DTVx = New DataView(AccT)
        Dim RowCountx As Integer = DTVx.Count
        ' Val turns a non-numeric Konto into 0. When no account matches, TxtAcc shows "---", while
        ' LblAccNr still gets the raw Konto value.
        DTVx.RowFilter = "AccNr = " & Val(sqlR("Konto")) & ""
        If DTVx.Count > 0 Then
            TxtAcc.Text = DTVx(0)("AccTxt").ToString
        Else
            TxtAcc.Text = "---"
        End If

        TxtText.Text = sqlR("text")
        ' The price is shown without grouping, so it can be saved again after ChangeKomma.
        TxtPrice.Text = Format(sqlR("price"), "#0.00")
        LblAccNr.Text = sqlR("Konto")

        sqlR.Close()
        SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Deletes the row whose id is in LblID, with CreateTXT before the statement and DeleteTXT
    ''' after it, then rereads the entries and returns to idle.
    ''' </summary>
    Private Sub BtDelete_Click(sender As Object, e As EventArgs) Handles BtDelete.Click
        If LblID.Text = "" Then Exit Sub
        ListWeg()
        sqlite_cmd = SQLconn1.CreateCommand
        SQLconn1.Open()
        CreateTXT()
        sqlite_cmd.CommandText = "delete from pettyCash where ((pettyCash.id)=" & Val(LblID.Text) & ")"
        ' Any error from the statement is shown to the user, and DeleteTXT and Close still run.
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        DeleteTXT()
        SQLconn1.Close()
        LblID.Text = ""
        SQL = "select pettyCash.id, pettyCash.[text], pettyCash.[price] from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
        FillPetty()
        FillDGVpetty()
        DGVpetty.Refresh()
        Bereinigen()
    End Sub
    ''' <summary>
    ''' Sets LastBillNr to max(id)+1 from PettyCash on SQLconn1. If that table has no rows, it falls
    ''' back to max(billNr)+1 from PettyCash on SQLconn2, and to 1 if that is empty too. For
    ''' example, ids up to 41 give 42; an empty table on SQLconn1 with a highest billNr of 17 on
    ''' SQLconn2 gives 18.
    ''' </summary>
    Sub SearchNewNumber()
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT max(id) as LBilNr FROM PettyCash"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If IsDBNull(sqlR("LbilNr")) Then
            sqlR.Close()
            SQLconn1.Close()
            sqlite_cmd = SQLconn2.CreateCommand
            sqlite_cmd.CommandText = "SELECT max(billNr) as LBilNr FROM PettyCash"
            SQLconn2.Open()
            sqlR = sqlite_cmd.ExecuteReader
            sqlR.Read()
            If IsDBNull(sqlR("LbilNr")) Then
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
    ''' Saving needs both a text and a price; if either is empty, focus goes back to TxtText and
    ''' nothing is written. Text and price are passed as parameters, while the other values are
    ''' built into the statement.
    ''' </summary>
    Private Sub BtSave_Click(sender As Object, e As EventArgs) Handles BtSave.Click
        Dim mD As Integer
        Dim mP As String

        ListWeg()
        GetSchichtw()
        ' mD is the integer that GetGlobalDate returns for now, and it is stored in the date
        ' column.
        mD = GetGlobalDate(Now)
        If TxtText.Text <> "" And TxtPrice.Text <> "" Then
            ' The price passes through ChangeKomma and is bound as text to @price.
            mP = ChangeKomma(TxtPrice.Text)

            If ButEdit.Visible = True And LblID.Text <> "" Then
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update pettyCash set [text] = @text, price = @price, Cashier = '" _
                & EPerson.ToString & "', Konto = '" _
                & LblAccNr.Text & "' where ((pettyCash.id)=" _
                & Val(LblID.Text) & ")"
                sqlite_cmd.Parameters.AddWithValue("@text", TxtText.Text)
                sqlite_cmd.Parameters.AddWithValue("@price", mP)
                ' LastNummer gets the edited id, which the confirmation message shows.
                LastNummer = LblID.Text
            Else
                SearchNewNumber()
                If LastBillNr > 0 Then

                    sqlite_cmd = SQLconn1.CreateCommand
                    ' The new row uses LastBillNr as its id and 0 as billNr. If LblAccNr still
                    ' holds the text "LblAccNr", Konto is stored as 8270.
                    sqlite_cmd.CommandText = ("Insert into pettyCash (id, [date], [time], [text], billNr, price, Cashier, SaveDate, Konto) " _
                                             & "values (" _
                                             & (LastBillNr) & ", " _
                                             & mD & ", '" _
                                             & Format(Now(), "HH:mm:ss").ToString & "', " _
                                             & "@text, " _
                                             & "0" & ", " _
                                             & "@price, " _
                                             & "'" & EPerson.ToString & "', " _
                                             & (Schichtw) & ", '" _
                                             & IIf(LblAccNr.Text = "LblAccNr", 8270, LblAccNr.Text) & "')")
                    sqlite_cmd.Parameters.AddWithValue("@text", TxtText.Text)
                    sqlite_cmd.Parameters.AddWithValue("@price", mP)
                Else
                    sqlite_cmd = SQLconn1.CreateCommand
                    sqlite_cmd.CommandText = ("Insert into pettyCash (id, [date], [time], [text], billNr, price, Cashier, SaveDate, Konto) " _
                                             & "values (1," _
                                             & mD & ", '" _
                                             & Format(Now(), "HH:mm:ss").ToString & "', " _
                                             & "@text, " _
                                             & "0" & ", " _
                                             & "@price, " _
                                             & "'" & EPerson.ToString & "', " _
                                             & (Schichtw) & ", '" _
                                             & IIf(LblAccNr.Text = "LblAccNr", 8270, LblAccNr.Text) & "')")
                    sqlite_cmd.Parameters.AddWithValue("@text", TxtText.Text)
                    sqlite_cmd.Parameters.AddWithValue("@price", mP)
                    ' In this branch the row is written with id 1, so LastNummer reports 1.
                    LastBillNr = 1

                End If
                LastNummer = LastBillNr
            End If

            ' CreateTXT runs before the connection opens, and DeleteTXT runs after the statement
            ' on both the success and the error path.
            CreateTXT()

            SQLconn1.Open()
            ' On an error from the statement the connection is closed, DeleteTXT runs, the error
            ' is shown and the entry stays open.
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
            ' This query selects all columns, unlike the one in Load, but keeps the same SaveDate
            ' filter.
            SQL = "select * from pettyCash where SaveDate = '" & Schichtw & "' ORDER BY pettyCash.id"
            FillPetty()
            FillDGVpetty()
            DGVpetty.Refresh()
            Msg = GetCaption(idLang, "recNr") & " " & LastNummer & " " & GetCaption(idLang, "UI4") & " " & GetCaption(idLang, "printer")
            MsgNo = GetCaption(idLang, "b017")
            MsgYes = GetCaption(idLang, "printer")
            MsgFarbe = Color.DarkBlue
            ' FrmXmessage is shown modally with Msg, MsgYes, MsgNo and MsgFarbe; JesNow is read
            ' afterwards to decide whether to print.
            FrmXmessage.ShowDialog()
            If JesNow Then
                ' PRwas and PrTxt are set before Printerauswahl is called.
                PRwas = "Pet"
                PrTxt = "Petty Cash"
                Printerauswahl()
            End If

            Bereinigen()
            ' FillList is reloaded so that the text just saved shows up among the suggestions.
            FillList()
            BtNew.Focus()
        Else
            TxtText.Focus()
        End If
    End Sub

    Private Sub TxtText_GotFocus(sender As Object, e As EventArgs) Handles TxtText.GotFocus
        DGV2.Visible = False
        If Not List1.Visible Then
            ' Places List1 directly above LblText, with its bottom edge at the label's top.
            List1.Location = New Point(LblText.Location.X, LblText.Top - List1.Height)
            List1.Visible = True
        End If
    End Sub

    Private Sub TxtText_Click(sender As Object, e As EventArgs) Handles TxtText.Click
        If Not List1.Visible Then
            List1.Visible = True
        End If
    End Sub

    Private Sub TxtText_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtText.KeyDown
        If Not List1.Visible Then
            List1.Visible = True
        End If
        ' Up and Down move focus to List1, so the arrow keys browse the suggestions.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            List1.Focus()
        End If
        ' Enter takes the highlighted suggestion from table "L1" at List1's index and moves on to
        ' the price; SuppressKeyPress keeps the key out of the text box.
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            If List1.SelectedIndex >= 0 Then
                Dim Index As Integer = List1.SelectedIndex
                sqDT = sqDS.Tables("L1")
                sqRow = sqDT.Rows(Index)
                TxtText.Text = IIf(IsDBNull(sqRow("text")), "", sqRow("text"))
            End If
            TxtPrice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Autocompletes as the user types: finds the first List1 item whose start matches the typed
    ''' text, ignoring case, puts the whole item in the box and selects the added tail, so further
    ''' typing replaces it. Typing "ta" with the item "Taxi" gives "Taxi" with "xi" selected (start
    ''' 2, length 2). Backspace, Space, Escape and Shift skip this step.
    ''' </summary>
    Private Sub TxtText_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtText.KeyUp
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.ShiftKey Then Exit Sub
        'Lesen Text in Eingabe
        'Vergleichen mit Inhalt List1

        Dim intStartLaenge As Integer
        Dim intLen As Integer
        Dim i As Integer
        Dim mT As String
        Dim MT2 As String
        With TxtText
            If .Text <> "" Then
                mT = .Text
                intStartLaenge = Len(.Text)
                List1.SelectedIndex = -1

                For i = 0 To List1.Items.Count - 1
                    MT2 = Strings.Left(List1.Items(i).ToString, intStartLaenge)
                    If MT2.ToLower = mT.ToLower Then
                        List1.SelectedIndex = i
                        Exit For
                    End If
                Next

                If List1.SelectedIndex <> -1 Then
                    'Eingabetext durch Listeneintrag ersetzen
                    .Text = List1.Text
                    intLen = Len(.Text)

                    ' Hervorheben des Textes nach der Select-Anweisung.
                    If intLen Then
                        .SelectionStart = intStartLaenge
                        .SelectionLength = intLen - intStartLaenge
                    End If
                Else
                    ' With no match, the typed text stays and the caret sits after it.
                    .Text = mT
                    .SelectionStart = intStartLaenge
                End If
            End If
        End With
    End Sub

    Private Sub TxtText_LostFocus(sender As Object, e As EventArgs) Handles TxtText.LostFocus
        ' Single quotes in the text become backticks when the field loses focus.
        TxtText.Text = Replace(TxtText.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' A click on a suggestion copies it into TxtText, hides the list and moves on to the price.
    ''' </summary>
    Private Sub List1_Click(sender As Object, e As EventArgs) Handles List1.Click
        If List1.SelectedIndex >= 0 Then
            TxtText.Text = List1.Text
            List1.Visible = False
            TxtPrice.Focus()
        End If
    End Sub

    Private Sub List1_KeyDown(sender As Object, e As KeyEventArgs) Handles List1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If List1.SelectedIndex >= 0 Then
                TxtText.Text = List1.Text
                List1.Visible = False
                TxtPrice.Focus()
            End If
        End If
    End Sub

    Private Sub TxtPrice_GotFocus(sender As Object, e As EventArgs) Handles TxtPrice.GotFocus
        ListWeg()
    End Sub

    ''' <summary>
    ''' Enter in the price opens DGV2 just above LblACC so that an account can be picked.
    ''' </summary>
    Private Sub TxtPrice_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyDown
        If e.KeyCode = Keys.Return Then
            DGV2.Location = New Point(LblACC.Location.X, LblACC.Top - DGV2.Height)
            DGV2.Visible = True
            DGV2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only comma, minus, Backspace, period and the digits 0–9 get through; any other key press is
    ''' discarded.
    ''' </summary>
    Private Sub TxtPrice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPrice.KeyPress
        Select Case Asc(e.KeyChar)
            Case 44, 45, 8, 46, 48 To 57
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TxtPrice_LostFocus(sender As Object, e As EventArgs) Handles TxtPrice.LostFocus

        If InStr(1, TxtPrice.Text, ",") > 0 Or InStr(1, TxtPrice.Text, ".") > 0 Then
            ' Index is the position of the last separator; "12.50" gives 3 and becomes "12" &
            ' DeziTrenn & "50". Separators before it are dropped.
            Dim Index As Integer = Math.Max(InStrRev(TxtPrice.Text, ","), InStrRev(TxtPrice.Text, "."))
            ' Another example: "1.234,5" has its last separator at 6 and a length of 7, giving
            ' "1234" & DeziTrenn & "5".
            Dim Laenge As Integer = Len(TxtPrice.Text)
            TxtPrice.Text = Replace(Replace(Strings.Left(TxtPrice.Text, Index - 1), ",", ""), ".", "") & DeziTrenn & Strings.Right(TxtPrice.Text, Laenge - Index)
        End If
    End Sub

    Private Sub TxtAcc_Click(sender As Object, e As EventArgs) Handles TxtAcc.Click
        List1.Visible = False
        DGV2.Location = New Point(LblACC.Location.X, LblACC.Top - DGV2.Height)
        DGV2.Visible = True
        DGV2.Focus()
    End Sub

    ''' <summary>
    ''' Copies the account text into TxtAcc and the number into LblAccNr, which BtSave_Click writes
    ''' as Konto. Any cell click uses the current row.
    ''' </summary>
    Private Sub DGV2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellClick
        TxtAcc.Text = DGV2.CurrentRow.Cells(1).Value.ToString
        LblAccNr.Text = DGV2.CurrentRow.Cells(0).Value.ToString
        DGV2.Visible = False
        BtSave.Focus()
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Return Then
            TxtAcc.Text = DGV2.CurrentRow.Cells(1).Value.ToString
            LblAccNr.Text = DGV2.CurrentRow.Cells(0).Value.ToString
            DGV2.Visible = False
            BtSave.Focus()
        End If
    End Sub

    Private Sub BtClose_Click(sender As Object, e As EventArgs) Handles BtClose.Click
        Bereinigen()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restarts the timer stopped in Load, but only when Addi is set.
    ''' </summary>
    Private Sub Frm04PettyCash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi Then
            Frm02SelectTable.Timer2.Start()
        End If
    End Sub
End Class
