''' <summary>
''' Shows a 10-by-6 grid of table names (gEX) and, for the selected table, six side grids DBGridA to
''' DBGridF that list its SalesAnzT rows, one grid per tablecolor letter A to F. Load calls Start,
''' which runs fillSales, then setEx to place the names and choose the current cell, then
''' ResizeMich, then fillGridAtoF. The shared TBname and TBcolor carry the chosen table and letter
''' into frm03Order and frm02ShowSales. A move mode, kept in the labels lblTabOld, lblColOld,
''' lblTabNew and lblColNew, moves sales rows whose billNr is 0 to another table and letter. Back,
''' Timer2 and closing the form all reset the shared state and show frm00selectPerson again.
''' </summary>
Public Class frm02SelectTable
    ''' <summary>
    ''' Row and column in gEX of the cell that ZelleAusw selects. setEx sets them; when setEx finds
    ''' no match they keep the values from the previous run.
    ''' </summary>
    Dim Reihe, Spalte As Integer

    Private Sub frm02SelectTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 is started only when Addi is set, so the AddiLog check in Timer2_Tick runs only
        ' in that case.
        If Addi Then
            Timer2.Start()
        End If
        captionX(Me)
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If
        ' lblTable is cleared before Start, so setEx also clears TBname and picks its own starting
        ' table instead of keeping an earlier choice.
        lblTable.Text = ""
        lblchange.Text = ""
        ' Start must run before the form becomes visible, because ResizeMich and the SizeChanged
        ' handler index the ten rows and six columns that setEx creates.
        Start()
        lblTabOld.Text = ""
        lblColOld.Text = ""
        lblTabNew.Text = ""
        lblColNew.Text = ""
        ' These buttons are only shown here, never hidden. They are hidden again by the Back,
        ' Timer2 and FormClosed paths, which also set UserStatus to 0.
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If
        ' ButPayCash is the only control here that bypasses the gEX selection; its handler sets
        ' TBname to "Cash" on its own.
        If Disco = True Then
            ButPayCash.Visible = True
        Else
            ButPayCash.Visible = False
        End If
        Cursor.Current = Cursors.Default
        Me.Visible = True
        ResizeMich()
    End Sub
    ''' <summary>
    ''' The order matters: ResizeMich needs the rows that setEx creates, and fillGridAtoF reads the
    ''' TBname that setEx, through ZelleAusw, leaves behind.
    ''' </summary>
    Sub Start()
        fillSales()
        setEx()
        ResizeMich()
        fillGridAtoF()
    End Sub
    ''' <summary>
    ''' Rebuilds gEX from TableT. It marks each table that has at least one SalesAnzT row with
    ''' BesetztCell.Style, then picks the cell for ZelleAusw. If TBname is empty on entry, the pick
    ''' is the first occupied named table; if no table is occupied, it is the last named one. If
    ''' TBname is set, the pick is that table's cell, but only when the table is occupied.
    ''' </summary>
    Sub setEx()
        With gEX
            .ClearSelection()
            .Rows.Clear()
            ' TBname is cleared only when no table is shown in lblTable. After a move,
            ' ButChangeTab_Click sets lblTable first, so the moved-to table stays selected.
            If lblTable.Text = "" Then
                TBname = ""
            End If
            Dim zaei As Integer = -1
            Dim wdhR As Integer = 0
            Dim Tbzaei As Integer = -1
            .RowCount = 10
            .ColumnCount = 6
            ' Names fill the grid down one column before moving to the next, so table i goes to
            ' row i Mod 10 and column i \ 10. For example, i = 12 lands in row 2, column 1. The
            ' grid holds 60 names.
            For i As Integer = 0 To TableT.Rows.Count - 1
                Tbzaei += 1
                TableR = TableT.Rows(Tbzaei)
                zaei += 1
                .Rows(zaei).Cells(wdhR).Value = TableR("Name")
                ' Cells with an empty name are placed in the grid but never marked or selected.
                If TableR("name") <> "" Then
                    ' While no occupied table has been found, each named cell in turn becomes the
                    ' candidate, so the last named cell wins if nothing is occupied.
                    If TBname = "" Then
                        Reihe = zaei
                        Spalte = wdhR
                    End If
                    ' A table counts as occupied if any SalesAnzT row carries its name. TBname is
                    ' filled from the first occupied table, so later tables only move the
                    ' selection if their name equals it.
                    For Each row As DataRow In SalesAnzT.Rows
                        If row("tablename").ToString = TableR("Name") Then
                            .Rows(zaei).Cells(wdhR).Style = BesetztCell.Style
                            If row("tablename").ToString = TBname Then
                                Reihe = zaei
                                Spalte = wdhR
                            Else
                                If TBname = "" Then
                                    TBname = TableR("Name")
                                    Reihe = zaei
                                    Spalte = wdhR
                                End If
                            End If
                            ' One matching sales row is enough to mark the cell, so the scan of
                            ' SalesAnzT stops at the first hit.
                            Exit For
                        End If
                    Next
                End If
                ' After row 9, zaei wraps to -1 and the next increment puts the following table in
                ' row 0 of the next column.
                If zaei = .RowCount - 1 Then
                    zaei = -1
                    wdhR += 1
                End If
            Next
        End With
        ' ZelleAusw reads back the name in the chosen cell, so TBname always matches what the grid
        ' shows as current.
        ZelleAusw()
    End Sub
    ''' <summary>
    ''' Sizes the ten rows and six columns to fill gEX. It needs those rows and columns to exist
    ''' already, so it must run after setEx.
    ''' </summary>
    Sub ResizeMich()
        With gEX
            ' The fractional result is rounded to an Integer height. For a 400-pixel grid, 40 -
            ' 0.6 = 39.4 becomes 39, so the ten rows total 390 and stay within the grid height.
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
            ' For a 600-pixel grid, the outer columns get 99.4 and the inner ones 99.3, both
            ' rounded to 99. The sum of 594 stays under the width.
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
    ''' Copies the name at Reihe and Spalte into TBname and lblTable, and moves the current cell and
    ''' the focus there. The grid's selection then matches the table whose sales fillGridAtoF shows.
    ''' </summary>
    Sub ZelleAusw()
        TBname = gEX.Rows(Reihe).Cells(Spalte).Value.ToString
        lblTable.Text = TBname
        gEX.CurrentCell = gEX.Rows(Reihe).Cells(Spalte)
        gEX.Focus()
    End Sub
   
    ''' <summary>
    ''' The selection is cleared whenever the Back button merely receives focus, not only when it is
    ''' clicked.
    ''' </summary>
    Private Sub ButBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButBack.GotFocus
        TBname = ""
        TBcolor = ""
        lblTable.Text = ""
        lblchange.Text = ""
    End Sub
    ''' <summary>
    ''' Selecting a table clears the six side grids and refills them for the new TBname. Clicking an
    ''' empty cell leaves all six empty and clears TBname and TBcolor.
    ''' </summary>
    Private Sub gEX_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gEX.CellClick
        ' In this late-bound comparison a cell holding Nothing also equals "", so blank cells take
        ' this branch.
        If gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then
            gEX.CurrentCell.Selected = False
        End If
        ' ClearAtoZ must run before fillGridAtoF, because fillGridAtoF leaves untouched any grid
        ' whose letter has no rows.
        ClearAtoZ()
        Dim Tmpname As Object = gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If Tmpname = "" Then
            TBname = ""
            lblTable.Text = ""
            TBcolor = ""
            lblchange.Text = ""
        Else
            TBname = Tmpname
            fillGridAtoF()
            TBcolor = ""
            lblchange.Text = ""
            lblTable.Text = TBname
            ' Stopping before starting restarts the Timer1 interval, so lblSelectabc stays up for
            ' a full period after every click; Timer1_Tick hides it.
            Timer1.Stop()
            lblSelectabc.Visible = True
            Timer1.Start()
        End If
    End Sub
    ''' <summary>
    ''' Empties the six side grids. The letter buttons then see RowCount 0 for a table with no sales
    ''' in that letter.
    ''' </summary>
    Sub ClearAtoZ()
        DBGridA.Rows.Clear()
        DBGridA.Refresh()
        DBGridB.Rows.Clear()
        DBGridB.Refresh()
        DBGridC.Rows.Clear()
        DBGridC.Refresh()
        DBGridD.Rows.Clear()
        DBGridD.Refresh()
        DBGridE.Rows.Clear()
        DBGridE.Refresh()
        DBGridF.Rows.Clear()
        DBGridF.Refresh()
    End Sub

    ''' <summary>
    ''' Fills DBGridA to DBGridF for the current TBname, one tablecolor letter each. Column 0 shows
    ''' AnzS and column 1 shows the text field for the current language.
    ''' </summary>
    Sub fillGridAtoF()
        ' One DataView is filtered six times, once per letter. TBname is joined into each
        ' RowFilter string, and rows whose sellNr is above 100000 are left out.
        Dim dataV As New DataView(SalesAnzT)
        If idLang = "th" Then
            ShowFiled = "selltxt"
        Else
            ShowFiled = "selltxt2"
        End If
        '----------------->>A
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'A' and sellNr < 100001"
        ' zaei and q always move together; zaei indexes both the grid row and the DataView row.
        Dim zaei As Integer = 0
        Dim wdh As Integer = dataV.Count
        If wdh > 0 Then
            With DBGridA
                ' RowCount is set to exactly the number of filtered rows, which replaces any rows
                ' left from an earlier fill of this grid.
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    ' Each row is a fifth of the grid height, so five rows fill the visible area
                    ' and more rows scroll.
                    .Rows(zaei).Height = .Height / 5
                    ' Column 0 takes a ninth of the width and column 1 the rest. For a width of
                    ' 270 that gives 30 and 240.
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If
        '----------------->>B
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'B' and sellNr < 100001"
        zaei = 0
        wdh = dataV.Count
        If wdh > 0 Then
            With DBGridB
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    .Rows(zaei).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If
        '----------------->>C
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'C' and sellNr < 100001"
        zaei = 0
        wdh = dataV.Count
        If wdh > 0 Then
            With DBGridC
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    .Rows(zaei).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If
        '----------------->>D
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'D' and sellNr < 100001"
        zaei = 0
        wdh = dataV.Count
        If wdh > 0 Then
            With DBGridD
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    .Rows(zaei).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If
        '----------------->>E
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'E' and sellNr < 100001"
        zaei = 0
        wdh = dataV.Count
        If wdh > 0 Then
            With DBGridE
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    .Rows(zaei).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If
        '----------------->>F
        dataV.RowFilter = "tablename = '" & TBname & "' and tablecolor = 'F' and sellNr < 100001"
        zaei = 0
        wdh = dataV.Count
        If wdh > 0 Then
            With DBGridF
                .RowCount = wdh
                .ColumnCount = 2
                For q As Integer = 0 To wdh - 1
                    .Rows(zaei).Cells(0).Value = dataV(zaei)("AnzS").ToString
                    .Rows(zaei).Cells(1).Value = dataV(zaei)(ShowFiled).ToString
                    .Rows(zaei).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    zaei += 1
                Next
            End With
        End If

    End Sub
    ''' <summary>
    ''' Shows the "Nodata" message through the shared Msg, MsgOK and MsgFarbe fields and
    ''' frmXmessage. It then fully leaves move mode: Back and the bill buttons return, Cancel hides,
    ''' and all four move labels are cleared.
    ''' </summary>
    Sub KeineDaten()
        Msg = getCaption(idLang, "Nodata")
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.SteelBlue
        frmXmessage.ShowDialog()
        lbltxtchange.Visible = False
        ButBack.Visible = True
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If
        ButCancel.Visible = False
        lblchange.Text = ""
        lblTabOld.Text = ""
        lblColOld.Text = ""
        lblTabNew.Text = ""
        lblColNew.Text = ""
    End Sub
    ''' <summary>
    ''' Each letter button works in one of three modes. In move mode with no source yet, it records
    ''' the current table and letter as the source. Once a source exists, it records them as the
    ''' target and arms ButChangeTab. Outside move mode, it opens frm03Order for the selected table
    ''' and letter.
    ''' </summary>
    Private Sub ButA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButA.Click
        lblSelectabc.Visible = False
        ' Move mode is on, because lbltxtchange is visible, and no source has been chosen yet.
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            ' A source must have rows to move: an empty grid for this letter cancels the whole
            ' move through KeineDaten.
            If DBGridA.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "A"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            ' This is a text comparison. It is true for a recorded source such as "T5" with letter
            ' "A", and false when the labels are empty, as they are outside move mode.
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "A"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                ' With no table selected, there is no target, so the move is cancelled.
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ' The trailing "** " on ButChangeTab arms it: its next click runs the update
                    ' instead of starting a new move.
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                ' The order dialog opens only when a table is both in TBname and shown in
                ' lblTable. An empty-cell click clears both of these.
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "A"
                        lblchange.Text = "A"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same three modes as ButA_Click, for letter B and DBGridB, without the VArt check.
    ''' </summary>
    Private Sub ButB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButB.Click
        lblSelectabc.Visible = False
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            If DBGridB.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "B"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "B"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "B"
                        lblchange.Text = "B"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three modes as ButA_Click, for letter C and DBGridC.
    ''' </summary>
    Private Sub ButC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButC.Click
        lblSelectabc.Visible = False
        ' When VArt is "F", letters C to F show the "Free" message with DistriWWW and stop before
        ' any mode logic runs. Letters A and B have no such check.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            If DBGridC.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "C"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "C"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "C"
                        lblchange.Text = "C"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as ButC_Click, for letter D and DBGridD, including the VArt refusal.
    ''' </summary>
    Private Sub ButD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButD.Click
        lblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            If DBGridD.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "D"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "D"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "D"
                        lblchange.Text = "D"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as ButC_Click, for letter E and DBGridE, including the VArt refusal.
    ''' </summary>
    Private Sub ButE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButE.Click
        lblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            If DBGridE.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "E"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "E"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "E"
                        lblchange.Text = "E"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as ButC_Click, for letter F and DBGridF, including the VArt refusal.
    ''' </summary>
    Private Sub ButF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButF.Click
        lblSelectabc.Visible = False
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        If lbltxtchange.Visible And lblTabOld.Text = "" Then 'change
            If DBGridF.RowCount = 0 Then
                KeineDaten()
            Else
                TBcolor = "F"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabOld.Text = TBname
                lblColOld.Text = TBcolor
                lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & TBname & " / " & TBcolor & "  >>  " & getCaption(idLang, "changeTable2")
            End If
        Else
            If lblTabOld.Text > "0" And lblColOld.Text >= "0" Then 'change
                TBcolor = "F"
                lblchange.Text = TBcolor
                lblchange.Visible = True
                lblTabNew.Text = TBname
                lblColNew.Text = TBcolor
                If lblTabNew.Text = "" Then
                    KeineDaten()
                Else
                    lbltxtchange.Text = getCaption(idLang, "changeTable") & " " & lblTabOld.Text & " / " & lblColOld.Text & "  >>  " & TBname & " / " & TBcolor
                    ButChangeTab.Text = getCaption(idLang, "changeTable") & " ** " & getCaption(idLang, "b017") & " ** "
                End If
            Else
                If TBname <> "" Then
                    If lblTable.Text <> "" Then
                        TBcolor = "F"
                        lblchange.Text = "F"
                        lblchange.Visible = True
                        frm03Order.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking a non-empty side grid sets TBcolor to its letter and opens frm02ShowSales for the
    ''' current TBname. The grid handlers for letters B to F below behave the same way.
    ''' </summary>
    Private Sub DBGridA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridA.MouseClick
        If DBGridA.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "A"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub
    Private Sub DBGridB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridB.MouseClick
        If DBGridB.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "B"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub
    Private Sub DBGridC_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridC.MouseClick
        If DBGridC.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "C"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub
    Private Sub DBGridD_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridD.MouseClick
        If DBGridD.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "D"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub
    Private Sub DBGridE_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridE.MouseClick
        If DBGridE.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "E"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub
    Private Sub DBGridF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridF.MouseClick
        If DBGridF.RowCount = 0 Then
            Exit Sub
        Else
            TBcolor = "F"
            lblchange.Text = TBcolor
            frm02ShowSales.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' A two-state button. When unarmed, a click starts move mode. When armed, with text ending in
    ''' "** " as set by a letter button, a click moves every sales row with billNr 0 from the source
    ''' table and letter to the target, then rebuilds the whole view.
    ''' </summary>
    Private Sub ButChangeTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangeTab.Click
        ' Only the text suffix tells the two states apart. ButCancel_Click and a successful move
        ' both restore the plain caption.
        If Microsoft.VisualBasic.Right(ButChangeTab.Text, 3) = "** " Then
            sqlite_cmd = SQLconn1.CreateCommand
            SQLconn1.Open()
            ' Only rows with billNr = 0 are moved; rows with any other billNr keep their table and
            ' letter.
            sqlite_cmd.CommandText = "update sales set tablename=@tabNew,tablecolor=@colNew" & _
            " where tablename=@tabOld and tablecolor=@colOld and billNr=0"
            sqlite_cmd.Parameters.AddWithValue("@tabNew", lblTabNew.Text)
            sqlite_cmd.Parameters.AddWithValue("@colNew", lblColNew.Text)
            sqlite_cmd.Parameters.AddWithValue("@tabOld", lblTabOld.Text)
            sqlite_cmd.Parameters.AddWithValue("@colOld", lblColOld.Text)
            ' CreateTXT and DeleteTXT wrap the statement, and DeleteTXT runs even when the update
            ' fails, because the exception is caught first.
            CreateTXT()
            Dim moveErr As String = ""
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                moveErr = ex.Message
            End Try
            DeleteTXT()
            SQLconn1.Close()
            ' On failure, the message is shown and the move labels and armed caption stay as they
            ' are, so the user can retry or cancel.
            If moveErr <> "" Then
                Msg = moveErr
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.SteelBlue
                frmXmessage.ShowDialog()
                Exit Sub
            End If
            ' The target becomes the selection before setEx runs. Because lblTable is non-empty,
            ' setEx keeps that table current rather than picking the first occupied one.
            TBname = lblTabNew.Text
            lblTable.Text = lblTabNew.Text
            ' fillSales runs first, so that setEx and fillGridAtoF rebuild gEX and the six side
            ' grids after the moved rows.
            fillSales()
            gEX.Rows.Clear()
            setEx()
            ResizeMich()
            ClearAtoZ()
            fillGridAtoF()
            lblTabOld.Text = ""
            lblColOld.Text = ""
            lblTabNew.Text = ""
            lblColNew.Text = ""
            lbltxtchange.Text = ""
            lbltxtchange.Visible = False
            ButChangeTab.Text = getCaption(idLang, "changeTable")
            ButBack.Visible = True
            If UserStatus >= 1 Then
                ButBill.Visible = True
                ButRepBill.Visible = True
            End If
            ButCancel.Visible = False
        Else
            ' Starting a move clears any earlier source and target and hides the buttons that
            ' would leave or bill, so only the letter buttons, ButChangeTab and Cancel remain.
            lblTabOld.Text = ""
            lblColOld.Text = ""
            lblTabNew.Text = ""
            lblColNew.Text = ""
            lbltxtchange.Visible = True
            lbltxtchange.ForeColor = Color.Blue
            lbltxtchange.Text = getCaption(idLang, "changeTable1")
            ButBack.Visible = False
            ButBill.Visible = False
            ButRepBill.Visible = False
            ButCancel.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Leaves move mode without touching the database. It resets the caption so the next
    ''' ButChangeTab click starts a new move.
    ''' </summary>
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        lbltxtchange.Visible = False
        ButBack.Visible = True
        ButChangeTab.Text = getCaption(idLang, "changeTable")
        If UserStatus >= 1 Then
            ButBill.Visible = True
            ButRepBill.Visible = True
        End If
        ButCancel.Visible = False
        lblchange.Text = ""
        lblTabOld.Text = ""
        lblColOld.Text = ""
        lblTabNew.Text = ""
        lblColNew.Text = ""
    End Sub
    ''' <summary>
    ''' After the language dialog, the person label and the captions are rebuilt for the new idLang.
    ''' The side grids keep the text column they were filled with until fillGridAtoF runs again.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        frm05ChangeLangu.ShowDialog()
        ChangeLanguage()
    End Sub
    Sub ChangeLanguage()
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If
        captionX(Me)
        gEX.Visible = False
        gEX.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the hint that gEX_CellClick showed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblSelectabc.Visible = False
    End Sub

    ''' <summary>
    ''' ResizeMich runs only while the form is visible; Load sets Visible and then calls it
    ''' directly.
    ''' </summary>
    Private Sub frm02SelectTable_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.Visible Then
            ResizeMich()
        End If
    End Sub
    ''' <summary>
    ''' fillSales is refreshed before the bill dialog opens.
    ''' </summary>
    Private Sub ButBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBill.Click
        fillSales()
        frm04SelectBill.ShowDialog()
    End Sub
    Private Sub ButRepBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRepBill.Click
        ' frmXcalculator reads lblBez, so it must be set before ShowDialog.
        frmXcalculator.lblBez.Text = "R"
        frmXcalculator.ShowDialog()
    End Sub

    ''' <summary>
    ''' The order dialog opens for the fixed table "Cash" and letter "X", independent of the gEX
    ''' selection and the move labels.
    ''' </summary>
    Private Sub ButPayCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPayCash.Click
        TBname = "Cash"
        TBcolor = "X"
        frm03Order.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the table name label of the frm03Order default instance before closing it.
    ''' </summary>
    Sub CloseFrmOrder()
        frm03Order.lblTablename.Text = ""
        frm03Order.Close()
    End Sub

    ''' <summary>
    ''' Logs out: it clears the selection and shared state, sets UserStatus to 0 and returns to
    ''' frm00selectPerson.
    ''' </summary>
    Private Sub ButBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBack.Click
        Me.Visible = False
        TBname = ""
        TBcolor = ""
        lblTable.Text = ""
        lblchange.Text = ""
        LPerson.Text = ""
        ' UserStatus is reset here, so the bill buttons stay hidden on the next Load unless it is
        ' raised again.
        UserStatus = 0
        ButBill.Visible = False
        ButRepBill.Visible = False
        ClearAtoZ()
        ' Me.Close raises FormClosed, which repeats these resets and also stops Timer2 and closes
        ' frm04SelectBill.
        Me.Close()
        frm00selectPerson.Visible = True
        frm00selectPerson.ChangeLang()
    End Sub

    ''' <summary>
    ''' Polls AddiLog and, when it reads "OUT", performs the same logout as ButBack_Click.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If AddiLog = "OUT" Then
            Me.Visible = False
            TBname = ""
            TBcolor = ""
            lblTable.Text = ""
            lblchange.Text = ""
            LPerson.Text = ""
            UserStatus = 0
            ButBill.Visible = False
            ButRepBill.Visible = False
            ClearAtoZ()
            ' frm04SelectBill may be open over this form, so it is closed first to avoid leaving
            ' it behind.
            If frm04SelectBill.Visible = True Then
                frm04SelectBill.Close()
            End If
            Me.Close()
            frm00selectPerson.Visible = True
            frm00selectPerson.ChangeLang()
            ' FormClosed has already stopped Timer2 during Me.Close; this call stops it again.
            Timer2.Stop()
        End If
    End Sub

    ''' <summary>
    ''' All exit paths pass through here, including closing the window directly. Each one stops
    ''' Timer2, closes an open frm04SelectBill, clears the shared selection and UserStatus, empties
    ''' the side grids and shows frm00selectPerson with its language refreshed.
    ''' </summary>
    Private Sub frm02SelectTable_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer2.Stop()
        If frm04SelectBill.Visible = True Then
            frm04SelectBill.Close()
        End If
        Me.Visible = False
        TBname = ""
        TBcolor = ""
        lblTable.Text = ""
        lblchange.Text = ""
        LPerson.Text = ""
        UserStatus = 0
        ButBill.Visible = False
        ButRepBill.Visible = False
        ClearAtoZ()
        Me.Close()
        frm00selectPerson.Visible = True
        frm00selectPerson.ChangeLang()

    End Sub
End Class
