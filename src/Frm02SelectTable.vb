''' <summary>
''' Lets a signed-in user pick a table from a 10-by-6 grid (gEX), shows that table's sales split
''' into letter groups A to F, and opens the order, sales-detail, bill and calculator dialogs for
''' the selection. The chosen table and letter travel to other forms through the shared TBname and
''' TBcolor, and Start must run FillSales, then SetEx, ResizeMich and FillGridAtoF in that order. A
''' two-click ButChangeTab flow, fed by the letter buttons, moves every unbilled sale from one
''' table/letter to another in the sales table. Back, Timer2, Timer3 and FormClosed each reset the
''' shared state and return to Frm00selectPerson.
''' </summary>
Public Class Frm02SelectTable
    ''' <summary>
    ''' Row index in gEX of the selected table cell; kept between SetEx calls, so when no cell
    ''' matches, the previous position is reused.
    ''' </summary>
    Dim Reihe As Int32
    ''' <summary>
    ''' Column index in gEX of the selected table cell, paired with Reihe.
    ''' </summary>
    Dim Spalte As Int32
    Private Sub Frm02SelectTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 polls AddiLog for a remote sign-out; it only runs when Addi is set.
        If Addi = True Then Timer2.Start()
        ' Timer3 watches NFCid only when that exact reader name is configured.
        If NFCname = "ACS ACR122 0" Then Timer3.Start()

        ' NFCok remembers that an id longer than 3 characters was present on entry, so Timer3 can
        ' notice when it later reads "nA".
        If Len(NFCid) > 3 Then
            NFCok = True
        Else
            NFCok = False
        End If

        ' CaptionX sets the form's captions for the current language before any text below is
        ' adjusted.
        CaptionX(Me)

        ' Thai uses TPerson, every other language EPerson.
        If idLang = "th" Then LPerson.Text = TPerson Else LPerson.Text = EPerson
        ' LblTable is cleared before Start so SetEx treats the selection as empty and picks a
        ' default table.
        LblTable.Text = ""
        Lblchange.Text = ""

        Start()

        LblTabOld.Text = ""
        LblColOld.Text = ""
        LblTabNew.Text = ""
        LblColNew.Text = ""

        ' Bill buttons are shown only for UserStatus 1 or higher; the sign-out paths hide them
        ' again.
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If

        ' The cash button appears only when Disco is set.
        If Disco = True Then
            ButPayCash.Visible = True
        Else
            ButPayCash.Visible = False
        End If

        Cursor.Current = Cursors.Default
        Me.Visible = True

        ' Resized again once the form is visible, since the SizeChanged handler skips resizing
        ' while it is hidden.
        ResizeMich()
    End Sub
    ''' <summary>
    ''' Order matters: ResizeMich needs the 10 rows SetEx creates, and FillGridAtoF filters on the
    ''' TBname that SetEx settles through ZelleAusw.
    ''' </summary>
    Sub Start()
        FillSales()

        SetEx()
        ResizeMich()
        FillGridAtoF()

    End Sub
    ''' <summary>
    ''' Lays TableT's names into gEX column by column, 10 per column across 6 columns, styles tables
    ''' that have sales as occupied, and chooses which cell becomes selected.
    ''' </summary>
    Sub SetEx()
        With gEX
            Dim n As Int32
            Dim zz As Int32
            Dim s As Int32

            .ClearSelection()
            .Rows.Clear()

            ' An empty LblTable means no current table, so the loop below is allowed to choose
            ' one.
            If LblTable.Text = "" Then TBname = ""

            n = -1
            zz = 0
            s = -1

            ' Fixed 10 x 6 layout: the i-th name lands at row i Mod 10, column i \ 10, for example
            ' the 13th name (i = 12) at row 2, column 1.
            .RowCount = 10
            .ColumnCount = 6

            For i As Int32 = 0 To TableT.Rows.Count - 1 Step 1
                s = s + 1
                TableR = TableT.Rows(s)

                n = n + 1
                ' Every cell gets a name, even an empty one, so blank TableT rows leave gaps in
                ' the layout.
                .Rows(n).Cells(zz).Value = TableR("Name")

                If TableR("name") <> "" Then

                    ' While no table is chosen, each named cell overwrites the position, so with
                    ' no occupied table the selection ends on the last named cell.
                    If TBname = "" Then 'Einmal aufrufen zum speichern
                        Reihe = n
                        Spalte = zz

                    End If
                    ' SalesAnzT can hold several rows per table; the first match is enough to mark
                    ' the cell, hence the Exit For below.
                    For Each TabR As DataRow In SalesAnzT.Rows
                        If TabR("tablename").ToString = TableR("Name") Then
                            ' BesetztCell's style is copied onto occupied tables.
                            .Rows(n).Cells(zz).Style = BesetztCell.Style
                            ' A table already chosen keeps its cell; otherwise the first occupied
                            ' table in grid order becomes TBname and stops later cells from moving
                            ' the position.
                            If TabR("tablename").ToString = TBname Then
                                Reihe = n
                                Spalte = zz
                            ElseIf TBname = "" Then
                                TBname = TableR("Name")
                                Reihe = n
                                Spalte = zz
                            End If

                            Exit For
                        End If
                    Next TabR
                End If

                ' After the 10th row the counter wraps to -1 and moves one column right.
                If n = .RowCount - 1 Then
                    n = -1
                    zz = zz + 1
                End If

            Next i
        End With
        ' Applies Reihe/Spalte, which also rewrites TBname from the cell text.
        ZelleAusw()

    End Sub
    ''' <summary>
    ''' Splits gEX into 10 equal rows and 6 equal columns and sets a large bold font.
    ''' </summary>
    Sub ResizeMich()
        With gEX
            ' The assignment rounds to whole pixels: a 500 px grid gives 49.4, so 49 per row and
            ' 490 for all 10, a little under the grid height.
            .Rows(0).Height = .Height / 10 - 0.6
            .Rows(1).Height = .Height / 10 - 0.6
            .Rows(2).Height = .Height / 10 - 0.6
            .Rows(3).Height = .Height / 10 - 0.6
            .Rows(4).Height = .Height / 10 - 0.6
            .Rows(5).Height = .Height / 10 - 0.6
            .Rows(6).Height = .Height / 10 - 0.6
            .Rows(7).Height = .Height / 10 - 0.6
            .Rows(8).Height = .Height / 10 - 0.6
            .Rows(9).Height = .Height / 10 - 0.6

            ' Same for widths: 600 px gives 99 per column, 594 in total; the inner columns
            ' subtract 0.7 instead of 0.6.
            .Columns(0).Width = .Width / 6 - 0.6
            .Columns(1).Width = .Width / 6 - 0.7
            .Columns(2).Width = .Width / 6 - 0.7
            .Columns(3).Width = .Width / 6 - 0.7
            .Columns(4).Width = .Width / 6 - 0.7
            .Columns(5).Width = .Width / 6 - 0.6

            .DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 15, FontStyle.Bold)
        End With
    End Sub
    ''' <summary>
    ''' Makes the Reihe/Spalte cell current and copies its text into TBname and LblTable, so the
    ''' cell text, not the earlier TBname, decides the table.
    ''' </summary>
    Sub ZelleAusw()

        TBname = gEX.Rows(Reihe).Cells(Spalte).Value.ToString
        LblTable.Text = TBname
        gEX.CurrentCell = gEX.Rows(Reihe).Cells(Spalte)
        gEX.Focus()
    End Sub
    ''' <summary>
    ''' Any focus on the Back button drops the selected table and letter.
    ''' </summary>
    Private Sub ButBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButBack.GotFocus
        TBname = ""
        TBcolor = ""
        LblTable.Text = ""
        Lblchange.Text = ""
    End Sub
    ''' <summary>
    ''' Selecting a cell switches the current table and reloads its letter groups; an empty cell
    ''' leaves no table selected.
    ''' </summary>
    Private Sub GEX_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gEX.CellClick

        If gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then
            gEX.CurrentCell.Selected = False
        End If

        ' Cleared before the empty-cell check so the previous table's groups disappear in both
        ' cases.
        ClearAtoZ()

        Dim aobj As Object
        aobj = gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        ' An empty cell clears table and letter and stops, so the letter buttons refuse to open an
        ' order.
        If aobj = "" Then
            TBname = "" : LblTable.Text = ""
            TBcolor = "" : Lblchange.Text = "" : Exit Sub
        Else : TBname = aobj
        End If

        ' TBcolor is reset after the refill; a letter must be picked again for the new table.
        FillGridAtoF()
        TBcolor = "" : Lblchange.Text = ""

        LblTable.Text = TBname
        ' Timer1 is not stopped on its tick. It keeps firing every 4 s, and each tick only hides
        ' the hint again. Stopping it first makes the hint stay the full 4 s.
        Timer1.Stop()
        LblSelectabc.Visible = True
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Empties all six letter grids; needed before FillGridAtoF, which leaves a grid untouched when
    ''' its letter has no rows.
    ''' </summary>
    Sub ClearAtoZ()
        With DBGridA
            .Rows.Clear()
            .Refresh()
        End With
        With DBGridB
            .Rows.Clear()
            .Refresh()
        End With

        With DBGridC
            .Rows.Clear()
            .Refresh()
        End With

        With DBGridD
            .Rows.Clear()
            .Refresh()
        End With

        With DBGridE
            .Rows.Clear()
            .Refresh()
        End With

        With DBGridF
            .Rows.Clear()
            .Refresh()
        End With

    End Sub
    ''' <summary>
    ''' Fills DBGridA to DBGridF with quantity (AnzS) and item text for the current table, one grid
    ''' per tablecolor letter, using the same filtered view for each.
    ''' </summary>
    Sub FillGridAtoF()
        Dim Aview As New DataView(SalesAnzT)

        ' Thai reads the sellTxt column, any other language sellTxt2.
        If idLang = "th" Then
            ShowFiled = "sellTxt"
        Else
            ShowFiled = "sellTxt2"
        End If

        ' Quotes are doubled for the filter literal, so a table named Bob's becomes 'Bob''s'; only
        ' rows with sellNr below 100001 are listed.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'A' and sellNr < 100001"

        Dim i As Int32
        Dim ii As Int32
        ' i indexes both the grid row and the view row, advancing in step with n.
        i = 0 : ii = Aview.Count

        ' With no rows the grid keeps whatever it showed before, which is why callers clear first.
        If ii > 0 Then
            With DBGridA
                ' Row count matches the filtered view exactly, so cell writes below stay in range.
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    ' Each row takes a fifth of the grid height, so five lines fit before
                    ' scrolling.
                    .Rows(i).Height = .Height / 5
                    ' Quantity column is a ninth of the width, the text gets the rest: a 450 px
                    ' grid gives 50 and 400.
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
        ' Letter B repeats the same steps as A on its own grid.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'B' and sellNr < 100001"

        i = 0 : ii = Aview.Count
        If ii > 0 Then
            With DBGridB
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    .Rows(i).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
        ' Letter C, same steps.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'C' and sellNr < 100001"

        i = 0 : ii = Aview.Count
        If ii > 0 Then
            With DBGridC
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    .Rows(i).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
        ' Letter D, same steps.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'D' and sellNr < 100001"

        i = 0 : ii = Aview.Count
        If ii > 0 Then
            With DBGridD
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    .Rows(i).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
        ' Letter E, same steps.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'E' and sellNr < 100001"

        i = 0 : ii = Aview.Count
        If ii > 0 Then
            With DBGridE
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    .Rows(i).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
        ' Letter F, same steps.
        Aview.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' and tablecolor = 'F' and sellNr < 100001"

        i = 0 : ii = Aview.Count
        If ii > 0 Then
            With DBGridF
                .RowCount = ii
                .ColumnCount = 2

                For n As Int32 = 0 To ii - 1
                    .Rows(i).Cells(0).Value = Aview(i).Item("AnzS").ToString
                    .Rows(i).Cells(1).Value = Aview(i).Item(ShowFiled).ToString
                    .Rows(i).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    i = i + 1
                Next n
            End With
        End If
    End Sub
    ''' <summary>
    ''' Shows a "no data" message through the shared Msg fields, then leaves table-change mode and
    ''' restores the normal buttons, as ButCancel does.
    ''' </summary>
    Sub KeineDaten()

        Msg = GetCaption(idLang, "Nodata")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.SteelBlue

        ' Modal, so the reset below only runs after the message is closed.
        FrmXmessage.ShowDialog()
        LblTxtchange.Visible = False

        ' Bill buttons return only for UserStatus 1 or higher.
        ButBack.Visible = True
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If
        ButCancel.Visible = False
        Lblchange.Text = ""
        LblTabOld.Text = ""
        LblColOld.Text = ""
        LblTabNew.Text = ""
        LblColNew.Text = ""
    End Sub

    ''' <summary>
    ''' Letter A button, with three cases: first pick of a change sets the source, second pick sets
    ''' the destination, otherwise an order opens for table/A.
    ''' </summary>
    Private Sub ButA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButA.Click
        LblSelectabc.Visible = False
        ' Change mode with no source yet; the source letter must have sales, or KeineDaten cancels
        ' the change.
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then
            If DBGridA.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            ' The source is stored in LblTabOld/LblColOld, which ButChangeTab later reads for the
            ' update.
            TBcolor = "A" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            ' These are string comparisons; an empty LblTabOld fails the first test, so outside
            ' change mode control falls through to the order case.
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "A" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                ' No table selected for the destination cancels the whole change.
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ' The trailing " ** " is the marker ButChangeTab_Click checks before running the
                ' update.
                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "
            Else

                ' An order needs a selected table in both TBname and LblTable.
                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub

                TBcolor = "A" : Lblchange.Text = "A" : Lblchange.Visible = True
                ' Frm03Order opens modally for the table in TBname and the letter in TBcolor.
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letter B, same three cases as ButA_Click.
    ''' </summary>
    Private Sub ButB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButB.Click
        LblSelectabc.Visible = False
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then
            If DBGridB.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            TBcolor = "B" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "B" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "
            Else

                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub

                TBcolor = "B" : Lblchange.Text = "B" : Lblchange.Visible = True
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letter C, same three cases, except that it is refused when VArt is "F".
    ''' </summary>
    Private Sub ButC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButC.Click
        LblSelectabc.Visible = False
        ' When VArt is "F" only letters A and B work; C to F show the "Free" message with
        ' DistriWWW as its second line.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue

            FrmXmessage.ShowDialog()

            Exit Sub
        End If
        ' From here on identical to ButA_Click with letter C.
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then

            If DBGridC.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            TBcolor = "C" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "C" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "

            Else

                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub

                TBcolor = "C" : Lblchange.Text = "C" : Lblchange.Visible = True
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letter D, same as ButC_Click.
    ''' </summary>
    Private Sub ButD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButD.Click
        LblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue

            FrmXmessage.ShowDialog()

            Exit Sub
        End If
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then
            If DBGridD.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            TBcolor = "D" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "D" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "
            Else

                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub

                TBcolor = "D" : Lblchange.Text = "D" : Lblchange.Visible = True
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letter E, same as ButC_Click.
    ''' </summary>
    Private Sub ButE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButE.Click
        LblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue

            FrmXmessage.ShowDialog()

            Exit Sub
        End If
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then
            If DBGridE.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            TBcolor = "E" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "E" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "
            Else

                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub

                TBcolor = "E" : Lblchange.Text = "E" : Lblchange.Visible = True
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letter F, same as ButC_Click.
    ''' </summary>
    Private Sub ButF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButF.Click
        LblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue

            FrmXmessage.ShowDialog()

            Exit Sub
        End If
        If LblTxtchange.Visible = True And LblTabOld.Text = "" Then
            If DBGridF.RowCount = 0 Then
                KeineDaten() : Exit Sub
            End If
            TBcolor = "F" : Lblchange.Text = TBcolor : Lblchange.Visible = True
            LblTabOld.Text = TBname
            LblColOld.Text = TBcolor
            LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & GetCaption(idLang, "changeTable2")
        Else
            If LblTabOld.Text > "0" And LblColOld.Text >= "0" Then
                TBcolor = "F" : Lblchange.Text = TBcolor : Lblchange.Visible = True
                LblTabNew.Text = TBname
                LblColNew.Text = TBcolor
                If LblTabNew.Text = "" Then
                    KeineDaten() : Exit Sub
                End If
                LblTxtchange.Text = GetCaption(idLang, "changeTable") & " " & LblTabOld.Text & " / " & LblColOld.Text & "  >>  " & TBname & " / " & TBcolor

                ButChangeTab.Text = GetCaption(idLang, "changeTable") & " ** " & GetCaption(idLang, "b017") & " ** "
            Else
                If TBname = "" Then Exit Sub
                If LblTable.Text = "" Then Exit Sub
                TBcolor = "F" : Lblchange.Text = "F" : Lblchange.Visible = True
                Frm03Order.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking a filled letter grid sets TBcolor to its letter and opens Frm02ShowSales modally
    ''' for TBname; an empty grid does nothing.
    ''' </summary>
    Private Sub DBGridA_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DBGridA.MouseClick
        If DBGridA.RowCount = 0 Then Exit Sub
        TBcolor = "A" : Lblchange.Text = TBcolor
        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Letter B version.
    ''' </summary>
    Private Sub DBGridB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridB.MouseClick
        If DBGridB.RowCount = 0 Then Exit Sub
        TBcolor = "B" : Lblchange.Text = TBcolor

        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Letter C version.
    ''' </summary>
    Private Sub DBGridC_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridC.MouseClick
        If DBGridC.RowCount = 0 Then Exit Sub
        TBcolor = "C" : Lblchange.Text = TBcolor
        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Letter D version.
    ''' </summary>
    Private Sub DBGridD_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DBGridD.MouseClick
        If DBGridD.RowCount = 0 Then Exit Sub
        TBcolor = "D" : Lblchange.Text = TBcolor
        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Letter E version.
    ''' </summary>
    Private Sub DBGridE_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DBGridE.MouseClick
        If DBGridE.RowCount = 0 Then Exit Sub
        TBcolor = "E" : Lblchange.Text = TBcolor
        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Letter F version.
    ''' </summary>
    Private Sub DBGridF_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DBGridF.MouseClick
        If DBGridF.RowCount = 0 Then Exit Sub
        TBcolor = "F" : Lblchange.Text = TBcolor
        Frm02ShowSales.ShowDialog()
    End Sub
    ''' <summary>
    ''' Two-click flow: the first click enters change mode, and after the letter buttons set source
    ''' and destination (text ending in "** ") the next click moves the unbilled sales.
    ''' </summary>
    Private Sub ButChangeTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangeTab.Click

        ' Right of the text, 3 characters; only the text set after a destination pick ends with
        ' "** ".
        If Microsoft.VisualBasic.Right(ButChangeTab.Text, 3) = "** " Then

            ' The connection is opened here and closed on both the success and failure paths
            ' below.
            sqlite_cmd = SQLconn1.CreateCommand()
            SQLconn1.Open()
            ' Moves only unbilled rows (billNr = 0): moving T5/A to T7/B rewrites every open T5/A
            ' sale to T7/B and leaves billed ones alone. Quotes are doubled for SQL literals.
            sqlite_cmd.CommandText = "update sales set tablename='" & Replace(LblTabNew.Text, "'", "''") & "',tablecolor='" & Replace(LblColNew.Text, "'", "''") & "'" _
                       & " where tablename='" & Replace(LblTabOld.Text, "'", "''") & "' and tablecolor='" & Replace(LblColOld.Text, "'", "''") & "' and billNr=0"
            ' CreateTXT before the update is paired with DeleteTXT on both outcomes.
            CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the error text is shown and change mode stays active, so the marker
                ' is kept and a new click retries.
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.SteelBlue
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()
            SQLconn1.Close()

            ' The destination becomes the current table; with LblTable non-empty SetEx keeps it
            ' instead of choosing a default.
            TBname = LblTabNew.Text
            LblTable.Text = LblTabNew.Text

            ' FillSales runs before the rebuild, as in Start.
            FillSales()

            gEX.Rows.Clear()
            SetEx()
            ResizeMich()
            ' Clearing first removes groups that just became empty, such as the source letter
            ' whose rows all moved.
            ClearAtoZ()
            FillGridAtoF()

            ' Source and destination are cleared so the next letter click opens an order again.
            LblTabOld.Text = ""
            LblColOld.Text = ""
            LblTabNew.Text = ""
            LblColNew.Text = ""

            LblTxtchange.Text = "" : LblTxtchange.Visible = False

            ' Plain caption without the "** " marker, so the next click starts a new change.
            ButChangeTab.Text = GetCaption(idLang, "changeTable")

            ButBack.Visible = True
            If UserStatus >= 1 Then
                ButBill.Visible = True
                ButRepBill.Visible = True
            End If
            ButCancel.Visible = False
        Else
            ' First click: clears any half-made pick and shows the instruction; the next letter
            ' click becomes the source.
            LblTabOld.Text = ""
            LblColOld.Text = ""
            LblTabNew.Text = ""
            LblColNew.Text = ""

            LblTxtchange.Visible = True
            LblTxtchange.ForeColor = Color.Blue
            LblTxtchange.Text = GetCaption(idLang, "changeTable1")

            ' Back and bill actions are hidden while a change is pending; Cancel is the only way
            ' out besides finishing.
            ButBack.Visible = False
            ButBill.Visible = False
            ButRepBill.Visible = False
            ButCancel.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Leaves change mode without touching the database and restores the normal buttons.
    ''' </summary>
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click

        LblTxtchange.Visible = False
        ButBack.Visible = True
        ButChangeTab.Text = GetCaption(idLang, "changeTable")
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If
        ButCancel.Visible = False
        Lblchange.Text = ""
        LblTabOld.Text = ""
        LblColOld.Text = ""
        LblTabNew.Text = ""
        LblColNew.Text = ""
    End Sub

    ''' <summary>
    ''' After the language dialog closes, captions are reapplied for the new idLang.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Frm05ChangeLangu.ShowDialog()
        ChangeLanguage()
    End Sub
    ''' <summary>
    ''' Reapplies the person label and captions for the current language.
    ''' </summary>
    Sub ChangeLanguage()
        If idLang = "th" Then LPerson.Text = TPerson Else LPerson.Text = EPerson
        CaptionX(Me)

        ' Hiding and reshowing gEX makes the grid repaint with the new captions.
        gEX.Visible = False
        gEX.Visible = True

    End Sub
    ''' <summary>
    ''' Hides the letter hint that GEX_CellClick shows.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LblSelectabc.Visible = False
    End Sub
    ''' <summary>
    ''' Only resizes once Load has made the form visible and SetEx has created the 10 rows.
    ''' </summary>
    Private Sub Frm02SelectTable_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.Visible Then ResizeMich()
    End Sub
    ''' <summary>
    ''' FillSales is called before the bill dialog opens.
    ''' </summary>
    Private Sub ButBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBill.Click

        FillSales()

        Frm04SelectBill.ShowDialog()
    End Sub
    ''' <summary>
    ''' LblBez is set to "R" before the calculator opens modally.
    ''' </summary>
    Private Sub ButRepBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRepBill.Click
        FrmXcalculator.LblBez.Text = "R"
        FrmXcalculator.ShowDialog()
    End Sub
    ''' <summary>
    ''' Cash sale: the order opens for the fixed name "Cash" with letter "X", bypassing the table
    ''' grid.
    ''' </summary>
    Private Sub ButPayCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPayCash.Click
        TBname = "Cash" : TBcolor = "X"
        Frm03Order.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears Frm03Order's table label, then closes that form.
    ''' </summary>
    Sub CloseFrmOrder()
        Frm03Order.LblTablename.Text = ""
        Frm03Order.Close()
    End Sub
    ''' <summary>
    ''' Signs the user out: stops all three timers, clears selection and rights, and returns to
    ''' Frm00selectPerson.
    ''' </summary>
    Private Sub ButBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButBack.Click
        Me.Visible = False

        ' Timers are stopped first so none of them can fire after the form is hidden.
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()

        TBname = ""
        TBcolor = ""
        LblTable.Text = ""
        Lblchange.Text = ""

        LPerson.Text = ""
        ' UserStatus 0 removes bill rights for the next user.
        UserStatus = 0
        ButBill.Visible = False
        ButRepBill.Visible = False

        ClearAtoZ()

        ' Closing also runs the FormClosed handler, which repeats this reset.
        Me.Close()

        ' The person form is reshown and its language refreshed.
        Frm00selectPerson.Visible = True
        Frm00selectPerson.ChangeLang()


    End Sub

    ''' <summary>
    ''' Polls AddiLog; "OUT" signs the user out the same way as Back, also closing an open
    ''' Frm04SelectBill.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Any other value leaves the timer running and checks again on the next tick.
        If AddiLog = "OUT" Then
            Me.Visible = False
            TBname = ""
            TBcolor = ""
            LblTable.Text = ""
            Lblchange.Text = ""

            LPerson.Text = ""
            UserStatus = 0
            ButBill.Visible = False
            ButRepBill.Visible = False

            ClearAtoZ()

            ' The bill dialog is closed first so it does not stay open after sign-out.
            If Frm04SelectBill.Visible = True Then Frm04SelectBill.Close()
            Me.Close()

            Frm00selectPerson.Visible = True
            Frm00selectPerson.ChangeLang()

            ' Stopped after the sign-out so it runs only once.
            Timer2.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Signs out when NFCid reads "nA" after an id was present on entry, unless an order or bill
    ''' dialog is open.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' No sign-out while Frm03Order or Frm04SelectBill is visible; the check repeats on later
        ' ticks.
        If Frm03Order.Visible = True Or Frm04SelectBill.Visible = True Then Exit Sub

        ' Both conditions are needed: NFCok is only true if the form opened with an id longer than
        ' 3 characters.
        If NFCok And NFCid = "nA" Then


            ' NFCok is cleared first so the sign-out runs once.
            NFCok = False
            Me.Visible = False
            TBname = ""
            TBcolor = ""
            LblTable.Text = ""
            Lblchange.Text = ""

            LPerson.Text = ""
            UserStatus = 0
            ButBill.Visible = False
            ButRepBill.Visible = False

            ClearAtoZ()

            If Frm04SelectBill.Visible = True Then Frm04SelectBill.Close()
            Me.Close()

            Frm00selectPerson.Visible = True
            Frm00selectPerson.ChangeLang()

            Timer3.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Every close ends in the same signed-out state: timers stopped, bill dialog closed, selection
    ''' and rights cleared, person form shown.
    ''' </summary>
    Private Sub Frm02SelectTable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()

        ' The bill dialog is closed so it does not outlive this form.
        If Frm04SelectBill.Visible = True Then Frm04SelectBill.Close()
        Me.Visible = False
        TBname = ""
        TBcolor = ""
        LblTable.Text = ""
        Lblchange.Text = ""

        LPerson.Text = ""
        UserStatus = 0
        ButBill.Visible = False
        ButRepBill.Visible = False

        ClearAtoZ()

        Me.Close()

        Frm00selectPerson.Visible = True
        Frm00selectPerson.ChangeLang()
    End Sub
End Class
