''' <summary>
''' Shows the tables in a 10 by 6 grid, lists the open sale lines of the chosen table split into six
''' sub-bills A to F, and turns one sub-bill into a numbered, printed bill. Load checks the NFC
''' reader and the user level, then calls Start. Start runs SetEx, which fills the table grid and
''' decides TBname, then ClearAtoZ and FillGridAtoF, which show that table's sub-bills, then
''' ResizeMich. The forms share state through module-level variables such as TBname, TBcolor,
''' SalesAnzT and Billnummer, so SetEx must run before FillGridAtoF. CheckBill reserves a number
''' from RegNr, stamps the sub-bill's sales rows with it, prints, and then repeats the Start
''' sequence so the screen shows the table after billing.
''' </summary>
Public Class Frm04SelectBill

    ''' <summary>
    ''' Grid row and column of the gEX cell that ZelleAusw selects once SetEx has finished its scan.
    ''' </summary>
    Private Reihe As Integer
    Private Spalte As Integer
    ''' <summary>
    ''' A new Frm04EndBill1 is created on each Money-In click, so no state is kept from the previous
    ''' dialog.
    ''' </summary>
    Private FrmMoneyIn As Frm04EndBill1
    Private Geloescht As Boolean

    Private Sub Frm04SelectBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer3 runs only with this reader name; its tick closes the form once the card reads as
        ' "nA".
        If NFCname = "ACS ACR122 0" Then
            Timer3.Start()
        End If
        ' An id longer than three characters counts as a card being present: "ab12" sets NFCok,
        ' "nA" does not.
        If Len(NFCid) > 3 Then
            NFCok = True
        Else
            NFCok = False
        End If
        CaptionX(Me)

        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If
        LblTable.Text = ""
        LblTable.Text = ""
        Lblchange.Text = ""

        ' Money-in, petty cash and cash drawer buttons are shown only to users whose level is
        ' above 1.
        If UserStatus > 1 Then
            ButMoneyIN.Visible = True
            ButPetty.Visible = True
            ButCashDrawer.Visible = True
        Else
            ButMoneyIN.Visible = False
            ButPetty.Visible = False
            ButCashDrawer.Visible = False
        End If

        Start()
    End Sub
    ''' <summary>
    ''' The order matters: SetEx sets TBname, FillGridAtoF filters on TBname, and ResizeMich has to
    ''' size the rows that SetEx rebuilt.
    ''' </summary>
    Sub Start()
        SetEx()
        ClearAtoZ()
        FillGridAtoF()
        ResizeMich()
    End Sub

    ''' <summary>
    ''' Sizes gEX so that 10 rows and 6 columns fill the control, with fixed bold 15-point text.
    ''' </summary>
    Sub ResizeMich()
        Dim GrH As Integer

        ' The row height comes from the gEX grid on Frm02SelectTable, not this one, and is rounded
        ' when stored as an Integer: a height of 500 gives 50 - 0.6 = 49.4, which becomes 49.
        GrH = Frm02SelectTable.gEX.Height / 10 - 0.6
        With gEX
            .Rows(0).Height = GrH
            .Rows(1).Height = GrH
            .Rows(2).Height = GrH
            .Rows(3).Height = GrH
            .Rows(4).Height = GrH
            .Rows(5).Height = GrH
            .Rows(6).Height = GrH
            .Rows(7).Height = GrH
            .Rows(8).Height = GrH
            .Rows(9).Height = GrH
            ' Each column gets a sixth of the width less a fraction, so a width of 600 gives 99
            ' per column and 594 in total, keeping the six columns inside the grid.
            .Columns(0).Width = .Width / 6 - 0.6
            .Columns(1).Width = .Width / 6 - 0.7
            .Columns(2).Width = .Width / 6 - 0.7
            .Columns(3).Width = .Width / 6 - 0.7
            .Columns(4).Width = .Width / 6 - 0.7
            .Columns(5).Width = .Width / 6 - 0.6
            .DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15, FontStyle.Bold)
        End With

    End Sub

    ''' <summary>
    ''' Fills gEX from TableT column by column: TableT rows 0 to 9 go to column 0, and row 10 goes
    ''' to row 0 of column 1, so 60 names fit. Tables that have a row in SalesAnzT get the
    ''' BesetztCell style. The scan also sets Reihe and Spalte for the cell to select.
    ''' </summary>
    Sub SetEx()
        Dim DatRe As String
        Dim Z As Integer
        Dim S As Integer
        Dim Ze As Integer
        ' The table shown before the rebuild is saved first so that it can be selected again if it
        ' still has sales.
        DatRe = LblTable.Text
        With gEX
            .ClearSelection()
            .Rows.Clear()
            ' An empty label clears TBname, so the scan below picks the first occupied table
            ' instead.
            If LblTable.Text = "" Then
                TBname = ""
            End If

            ' Z starts at -1 because it is increased before each use; after the first increase it
            ' is row 0.
            Z = -1 : S = 0 : Ze = -1

            .RowCount = 10
            .ColumnCount = 6


            For i = 0 To TableT.Rows.Count - 1
                Ze = Ze + 1
                TableR = TableT.Rows(Ze)

                'Schauen ob Name in Table vorhanden ist
                Z = Z + 1
                .Rows(Z).Cells(S).Value = TableR("Name")


                ' Tables with an empty name leave a blank cell and can never be selected.
                If TableR("name") <> "" Then

                    ' While TBname is empty, every named table moves the selection, so if no table
                    ' is occupied the last named cell ends up selected.
                    If TBname = "" Then 'Ersten freien Tisch auswählen
                        Reihe = Z
                        Spalte = S

                    End If
                    ' Only the first SalesAnzT row for a table counts, because Exit For ends the
                    ' search after the first match.
                    For Each SalesR As DataRow In SalesAnzT.Rows
                        If SalesR("tablename").ToString = TableR("Name") Then
                            .Rows(Z).Cells(S).Style = BesetztCell.Style
                            ' The previously shown table takes the selection whenever it is still
                            ' occupied.
                            If SalesR("tablename").ToString = DatRe Then
                                Reihe = Z
                                Spalte = S
                            Else

                                If SalesR("tablename").ToString = TBname And Spalte = 0 Then
                                    Reihe = Z
                                    Spalte = S

                                Else
                                    ' The first occupied table found becomes TBname; once TBname
                                    ' is set, later occupied tables no longer move the selection.
                                    If TBname = "" Then
                                        TBname = TableR("Name")
                                        Reihe = Z
                                        Spalte = S
                                    End If
                                End If
                            End If
                            Exit For

                        End If
                    Next

                End If


                ' After row 9 the scan wraps to row 0 of the next column.
                If Z = .RowCount - 1 Then
                    Z = -1 : S = S + 1
                End If


            Next
        End With
        ZelleAusw()


    End Sub
    ''' <summary>
    ''' Takes the table name from the text of the chosen cell, shows it in the label, and makes that
    ''' cell current. Changing the current cell can raise gEX.CellEnter, which refreshes the
    ''' sub-bill grids.
    ''' </summary>
    Sub ZelleAusw()
        TBname = gEX.Rows(Reihe).Cells(Spalte).Value.ToString

        LblTable.Text = TBname

        gEX.CurrentCell = gEX.Rows(Reihe).Cells(Spalte)

        gEX.Focus()

    End Sub

    ''' <summary>
    ''' Empties all six sub-bill grids. FillGridAtoF only writes to the grids of letters that have
    ''' rows, so without this step a letter with no rows would still show the previous table's
    ''' lines.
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
    ''' For each letter from A to F, filters SalesAnzT on TBname, that letter and sellNr below
    ''' 100001. It writes the AnzS value and a text column into the matching grid. The text column
    ''' is sellTxt for Thai and sellTxt2 otherwise.
    ''' </summary>
    Public Sub FillGridAtoF()

        ' One DataView is reused; each block replaces RowFilter before it reads Count.
        Dim dvSalesAnz As DataView = New DataView(SalesAnzT)
        Dim Z As Integer

        Dim maxRowNumber As Integer
        Dim x As Integer

        If idLang = "th" Then
            ShowFiled = "sellTxt"
        Else
            ShowFiled = "sellTxt2"
        End If

        ' QuoteText doubles apostrophes, so a table named O'Hara stays one quoted value in the
        ' filter expression.
        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "A" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        ' With no matching rows the grid is left as ClearAtoZ emptied it.
        If maxRowNumber > 0 Then

            With DBGridA
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString
                    ' Each row is a fifth of the grid height, so five lines are visible. Column 0
                    ' takes a ninth of the width and column 1 takes the rest.
                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    Z = Z + 1
                Next

            End With
        End If

        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "B" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        If maxRowNumber > 0 Then

            With DBGridB
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString
                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    Z = Z + 1
                Next

            End With
        End If


        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "C" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        If maxRowNumber > 0 Then

            With DBGridC
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString

                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    Z = Z + 1
                Next

            End With
        End If


        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "D" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        If maxRowNumber > 0 Then

            With DBGridD
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString
                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    Z = Z + 1
                Next

            End With
        End If


        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "E" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        If maxRowNumber > 0 Then

            With DBGridE
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString
                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width
                    Z = Z + 1
                Next

            End With
        End If


        dvSalesAnz.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & "F" & "' and sellNr < 100001"
        Z = 0
        maxRowNumber = dvSalesAnz.Count

        If maxRowNumber > 0 Then

            With DBGridF
                .RowCount = maxRowNumber
                .ColumnCount = 2
                For x = 0 To maxRowNumber - 1
                    .Rows(Z).Cells(0).Value = dvSalesAnz(Z)("AnzS").ToString
                    .Rows(Z).Cells(1).Value = dvSalesAnz(Z).Item(ShowFiled).ToString
                    .Rows(Z).Height = .Height / 5
                    .Columns(0).Width = .Width / 9
                    .Columns(1).Width = .Width - .Columns(0).Width

                    Z = Z + 1
                Next

            End With
        End If


    End Sub

    ''' <summary>
    ''' Only a red cell shows bills. Entering any other cell clears TBname, the label and the six
    ''' grids.
    ''' </summary>
    Private Sub GEX_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gEX.CellEnter
        'aktueller table ist wo?
        If gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Red Then
            ' An empty red cell is deselected so that no blank table looks chosen.
            If gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then

                gEX.CurrentCell.Selected = False

            End If
            ' The grids are cleared before refilling, for the reason given at ClearAtoZ.
            ClearAtoZ()
            Dim TableNow = gEX.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If TableNow = "" Then
                TBcolor = ""
                Lblchange.Text = ""
            Else
                TBname = TableNow
                FillGridAtoF()
                ' TBcolor is reset so that no sub-bill is chosen until a letter button or grid is
                ' clicked.
                TBcolor = ""
                Lblchange.Text = ""
                LblTable.Text = TBname
                ' LblSelectabc stays visible until the next Timer1 tick hides it.
                Timer1.Start()
                LblSelectabc.Visible = True
                Timer1.Start()
            End If

        Else
            TBname = ""
            LblTable.Text = ""
            ClearAtoZ()
        End If

    End Sub

    ''' <summary>
    ''' The timer is not stopped here; each later tick just hides the label again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LblSelectabc.Visible = False
    End Sub

    ''' <summary>
    ''' Both timers are stopped before closing so that their ticks do not act on this closed form.
    ''' Frm02SelectTable is then cleared, shown and rebuilt with its Start.
    ''' </summary>
    Private Sub ButBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBack.Click
        Timer1.Stop()
        Timer3.Stop()

        ButMoneyIN.Visible = False
        ButPetty.Visible = False

        Me.Close()

        Frm02SelectTable.ClearAtoZ()
        Frm02SelectTable.Show()
        Frm02SelectTable.Start()

    End Sub

    ''' <summary>
    ''' Each letter button needs a chosen table and a non-empty grid for that letter before
    ''' CheckBill runs for it.
    ''' </summary>
    Private Sub ButA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButA.Click
        If TBname = "" Or DBGridA.RowCount = 0 Then Exit Sub
        TBcolor = "A"
        CheckBill()
    End Sub
    Private Sub ButB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButB.Click
        If TBname = "" Or DBGridB.RowCount = 0 Then Exit Sub
        TBcolor = "B"
        CheckBill()
    End Sub

    Private Sub ButC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButC.Click
        If TBname = "" Or DBGridC.RowCount = 0 Then Exit Sub
        TBcolor = "C"
        CheckBill()
    End Sub

    Private Sub ButD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButD.Click
        If TBname = "" Or DBGridD.RowCount = 0 Then Exit Sub
        TBcolor = "D"
        CheckBill()

    End Sub

    Private Sub ButE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButE.Click
        If TBname = "" Or DBGridE.RowCount = 0 Then Exit Sub
        TBcolor = "E"
        CheckBill()
    End Sub

    Private Sub ButF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButF.Click
        If TBname = "" Or DBGridF.RowCount = 0 Then Exit Sub
        TBcolor = "F"
        CheckBill()
    End Sub
    ''' <summary>
    ''' Bills the sub-bill given by TBname and TBcolor. The steps are: an optional discount dialog,
    ''' an optional customer count, reserving a bill number, stamping the sales rows, printing,
    ''' resetting the bill variables, and rebuilding the screen.
    ''' </summary>
    Sub CheckBill()

        Dim Result As Double
        PRwas = "PRI"
        PrTxt = "Invoice - Receipt"
        ' CancelPro is reset so that only the discount dialog in this run can stop the billing.
        CancelPro = False
        GetSchichtw()

        ' With Promotion on and a positive OverPromotion, the discount dialog opens only if the
        ' sub-bill's sellprice total reaches the threshold. With a threshold of 500, lines of 200
        ' and 350 make 550 and open it; lines of 200 and 250 make 450 and set UsePromotion to
        ' False. A threshold that Val reads as 0 always opens the dialog.
        If Promotion Then
            If Val(OverPromotion) > 0 Then

                Dim dvSales As DataView = New DataView(SalesT)
                Dim Z As Integer
                Dim maxRowNumber As Integer

                dvSales.RowFilter = "tablename = '" & QuoteText(TBname) & "' and tablecolor = '" & QuoteText(TBcolor) & "'"
                Z = 0
                maxRowNumber = dvSales.Count
                If maxRowNumber > 0 Then
                    Dim i As Integer
                    With dvSales

                        For i = 0 To maxRowNumber - 1
                            ' Result starts at 0 and adds the sellprice of every sales row of this
                            ' table and letter.
                            Result = Result + CDbl(dvSales(Z)("sellprice").ToString)
                            Z = Z + 1
                        Next
                    End With
                End If
                If Result >= Val(OverPromotion) Then
                    Frm04Discount.ShowDialog()
                Else
                    UsePromotion = False
                End If

            Else
                Frm04Discount.ShowDialog()

            End If
        Else
            UsePromotion = False
        End If

        ' Returns before a bill number is taken if the discount dialog set CancelPro.
        If CancelPro Then
            Exit Sub
        End If


        ' When Kundenzaehler is positive, the calculator dialog opens with the label "K".
        If Kundenzaehler > 0 Then

            FrmXcalculator.LblBez.Text = "K"
            FrmXcalculator.ShowDialog()
        End If

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Takes the lowest RegNr, deletes it from the table and calls FillRegNr. The loop repeats
        ' until the number taken is not 0, so a stored 0 is thrown away rather than used.
        Do

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT RegNr.RegNr FROM RegNr ORDER BY RegNr.RegNr"
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader
            sqlR.Read()
            Billnummer = sqlR.Item("RegNr")
            sqlR.Close()
            CreateTXT()
            sqlite_cmd.CommandText = "DELETE FROM RegNr WHERE RegNr =" & Billnummer & ""
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            DeleteTXT()

            SQLconn1.Close()
            FillRegNr()
        Loop Until Billnummer <> 0
        sqlite_cmd = SQLconn1.CreateCommand
        Dim ak, ks As String

        ' ks holds the customer count, or 0 when there is none; ak holds PromPerc. Both go through
        ' ChangeKomma because they are pasted into the SQL text.
        If AnzKunden > 0 Then
            ak = AnzKunden
            ks = ChangeKomma(ak)
            ak = PromPerc
            ak = ChangeKomma(ak)
        Else
            ks = 0
            ak = PromPerc
            ak = ChangeKomma(ak)
        End If
        ' Only rows of this table and letter that are not deleted and still have billnr 0 are
        ' stamped, so lines already billed keep their number. Cashier, shift date, table and
        ' letter are passed as parameters.
        sqlite_cmd.CommandText = "update sales set billnr=" & Billnummer & ",Cashier=@Cashier,PromPerc=" & ak & _
              ", billDatTime='" & Now & "', SaveDate=@SaveDate, KdZaehler='" & ks & "' where tablename=@TableName and tablecolor=@TableColor and del ='' and billnr=0"
        sqlite_cmd.Parameters.AddWithValue("@Cashier", EPerson)
        sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
        sqlite_cmd.Parameters.AddWithValue("@TableName", TBname)
        sqlite_cmd.Parameters.AddWithValue("@TableColor", TBcolor)

        SQLconn1.Open()
        CreateTXT()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        DeleteTXT()


        SQLconn1.Close()

        ' Schalter sends this one bill to the Frm20Print preview using printer row 4 and is
        ' cleared here; otherwise Printerauswahl prints with PRwas set to "PRI".
        If Schalter = True Then
            Schalter = False
            Dim PrePrint As New PrintPreviewDialog()
            Dim docToPrint As New Drawing.Printing.PrintDocument
            Dim frmPreviewPrint As Frm20Print

            PrinterR = PrinterT.Rows(4)
            docToPrint.PrinterSettings.PrinterName = PrinterR("Port").ToString
            PrWeite = PrinterR("dbpass")
            PrLayout = PrinterR("PriLayout").ToString
            PrLangu = PrinterR("MenuNo")

            docToPrint.DocumentName = PrTxt
            AddHandler docToPrint.PrintPage, AddressOf PRI_PrintpagePaper
            PrePrint.Document = docToPrint
            frmPreviewPrint = New Frm20Print
            frmPreviewPrint.ShowDialog()
        Else
            Printerauswahl()

        End If

        ' These values are cleared so that the next bill starts without the last bill's discount,
        ' customer count or number.
        PromPerc = 0
        AnzKunden = 0
        Billnummer = 0

        ' The sales are reloaded first, then the Start sequence rebuilds the grids, so the billed
        ' lines no longer appear.
        FillSales()
        SetEx()
        ClearAtoZ()
        FillGridAtoF()
        ResizeMich()

        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Clicking a non-empty grid makes its letter the current sub-bill and opens its detail dialog
    ''' after Tranlation.
    ''' </summary>
    Private Sub DBGridA_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridA.MouseClick
        If DBGridA.RowCount = 0 Then Exit Sub
        TBcolor = "A"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub
    Private Sub DBGridB_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridB.MouseClick
        If DBGridB.RowCount = 0 Then Exit Sub
        TBcolor = "B"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub
    Private Sub DBGridC_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridC.MouseClick
        If DBGridC.RowCount = 0 Then Exit Sub
        TBcolor = "C"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub
    Private Sub DBGridD_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridD.MouseClick
        If DBGridD.RowCount = 0 Then Exit Sub
        TBcolor = "D"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub
    Private Sub DBGridE_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridE.MouseClick
        If DBGridE.RowCount = 0 Then Exit Sub
        TBcolor = "E"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub
    Private Sub DBGridF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DBGridF.MouseClick
        If DBGridF.RowCount = 0 Then Exit Sub
        TBcolor = "F"
        Lblchange.Text = TBcolor
        Tranlation()
        Frm04ShowDetailBill.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets the user level to 0 and returns to person selection. When logged in by NFC with the
    ''' card now reading "nA", the NFC timers on both forms are stopped first.
    ''' </summary>
    Private Sub ButLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLogOut.Click
        UserStatus = 0

        If NFCok = True And NFCid = "nA" Then
            NFCok = False
            Timer3.Stop()
            Frm02SelectTable.Timer1.Stop()
            Frm02SelectTable.Timer2.Stop()
            Frm02SelectTable.Timer3.Stop()

        End If
        Me.Close()

        Frm02SelectTable.ButBill.Visible = False
        Frm02SelectTable.ButRepBill.Visible = False
        Frm02SelectTable.ClearAtoZ()


        Frm02SelectTable.Close()
        Frm00selectPerson.Show()


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Frm05ChangeLangu.ShowDialog()
        ChangeLanguage()
    End Sub
    ''' <summary>
    ''' Captions are refreshed on all three open forms for the new language. Hiding gEX and showing
    ''' it again makes the grid repaint.
    ''' </summary>
    Sub ChangeLanguage()
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If
        CaptionX(Me)
        CaptionX(Frm02SelectTable)
        CaptionX(Frm00selectPerson)
        gEX.Visible = False
        gEX.Visible = True
    End Sub

    ''' <summary>
    ''' Users with a level above 1 get every cashier who has billed rows in the current shift; other
    ''' users get only their own name, through HAVING. If the result is empty, a message appears and
    ''' nothing is printed.
    ''' </summary>
    Private Sub ButPrintDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrintDay.Click
        GetSchichtw()
        If UserStatus > 1 Then
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)='" & QuoteText(Schichtw) & "')) GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)='" & QuoteText(Schichtw) & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & QuoteText(EPerson) & "')) ORDER BY sales.Cashier"
        End If
        FillPrDayCashier()
        Dim dvT As DataView = New DataView(PrDayCashierT)

        If dvT.Count = 0 Then
            Msg = GetCaption(idLang, "MS23")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Black
            FrmXmessage.ShowDialog()
            Msg = ""
            MsgOK = ""

            Exit Sub
        End If

        ' PrDayZahl counts the day reports printed.
        PrDayZahl = PrDayZahl + 1

        PRwas = "PRDay"
        PrTxt = "Day - Report"
        Printerauswahl()
        ' The day report is followed by the EK report when PrDayEinKauf is 1.
        If PrDayEinKauf = 1 Then PrintEK()

        ' A sales report is offered only when a user is logged in and printing did not set
        ' CancelPro. CancelPro is cleared at the end for the next action.
        If UserStatus > 0 And CancelPro = False Then
            Msg = GetCaption(idLang, "Sellreport")
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Black
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                PRwas = "PrVKB"
                PrTxt = "Sales Report"
                Printerauswahl()
            End If
            Msg = ""
            MsgYes = ""
            MsgNo = ""

        End If

        CancelPro = False

    End Sub

    ''' <summary>
    ''' Runs the same cashier query and reload as the day report, then prints with PRwas set to
    ''' "PrintDayEK".
    ''' </summary>
    Sub PrintEK()
        If UserStatus > 1 Then
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)='" & QuoteText(Schichtw) & "')) GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)='" & QuoteText(Schichtw) & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & QuoteText(EPerson) & "')) ORDER BY sales.Cashier"
        End If
        FillPrDayCashier()

        PRwas = "PrintDayEK"
        PrTxt = "Day - Report EK"
        Printerauswahl()
    End Sub

    Private Sub ButPetty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPetty.Click

        ' When VArt is "F", a message showing DistriWWW appears instead of the petty cash form.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()


        Else
            Frm04PettyCash.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' Totals each billed shift bill paid with 'x'. Each line is sellprice less PromPerc, plus
    ''' local and service percent of that amount: price 100, discount 10, local 5 and service 10
    ''' give 90 + 4.5 + 9 = 103.5. When VatInc is neither 0 nor 2, VAT is added on top, so 7 percent
    ''' gives 110.745.
    ''' </summary>
    Private Sub ButMoneyIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMoneyIN.Click
        GetSchichtw()

        If VatInc = 0 Or VatInc = 2 Then
            SQL = "SELECT sales.billNr, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales WHERE ((sales.saveDate) ='" & QuoteText(Schichtw) & "') and (sales.del ='') And ((sales.paywith)= 'x') GROUP BY sales.billNr, sales.PromPerc, sales.paywith Having (((sales.billNr) > 0))"
        Else
            SQL = "SELECT sales.billNr, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales WHERE ((sales.saveDate) ='" & QuoteText(Schichtw) & "') and (sales.del ='') And ((sales.paywith)= 'x') GROUP BY sales.billNr, sales.PromPerc, sales.paywith, sales.service, sales.local, sales.VAT Having (((sales.billNr) > 0))"
        End If

        FillMoneyIn()
        ' Frm04EndBill1 opens only if a bill matched. Otherwise a message appears, with LblGrund
        ' set to "MI" while it is shown and cleared afterwards.
        If MoneyInT.Rows.Count > 0 Then
            FrmMoneyIn = New Frm04EndBill1
            FrmMoneyIn.ShowDialog()

        Else
            Msg = GetCaption(idLang, "Nodata")
            Msg1 = GetCaption(idLang, "F5bill")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.LblGrund.Text = "MI"
            FrmXmessage.ShowDialog()
            FrmXmessage.LblGrund.Text = ""
            Msg = ""
            Msg1 = ""
            MsgOK = ""

        End If


    End Sub

    ''' <summary>
    ''' When the NFC card reads "nA" while NFCok is set, this form closes and Frm02SelectTable is
    ''' shown again.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If NFCok = True And NFCid = "nA" Then
            Me.Visible = False
            Me.Close()
            Frm02SelectTable.Visible = True
            Timer3.Stop()
        End If

    End Sub

    Private Sub ButCashDrawer_Click(sender As System.Object, e As System.EventArgs) Handles ButCashDrawer.Click
        ' A CashDrawer setting of "no" turns the drawer button off.
        If CashDrawer = "no" Then
            Exit Sub
        End If
        OpenDrawer()


    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string and doubles each apostrophe for use inside single-quoted
    ''' literals, so "Bob's" becomes "Bob''s".
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function
End Class
