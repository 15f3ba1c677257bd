' Draws three kinds of single-page printouts as PrintPage handlers: a sales list for one shift, a
' petty-cash voucher, and a bill attachment form with blank lines to fill in. Each handler works
' out its own layout from PrWeite and e.MarginBounds, then draws line by line while advancing a
' running topMargin, and none of them sets e.HasMorePages. Data comes from SQLite in one of two
' ways. The sales list assigns the shared SQL string and then calls FillSalesWo or FillSalesList,
' which fill SalesWoT or SalesListT. The other two handlers open SQLConn1 with the shared
' sqlite_cmd and sqlR and close them again before returning.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Drawing
Partial Module ModPrint
    ''' <summary>
    ''' Prints every non-deleted sale of shift Schichtw. Sales are grouped by the makeby code and
    ''' counted per sellNR, and lady sales follow per LadyNr and LadyArt.
    ''' </summary>
    Sub PrVKB_PrintpagePaper(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        ' Width is derived from PrWeite. For example, PrWeite 80 gives 80*3.92-50 = 263.6, which
        ' is stored as the Integer 264 and becomes the right edge for far-aligned text.
        Dim Weite As Integer = PrWeite * 3.92 - 50
        Dim Breite As Integer = Weite
        ' Center is the midpoint between the left margin and Breite. With leftMargin 10 and Breite
        ' 264 it is 137, and the centred StringFormat sct is anchored there.
        Dim Center As Single = (leftMargin + Breite) / 2
        Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim sct As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim fontheight As Single
        Dim Zeile As String
        Dim Sprache As String
        ' PrLangu 1 picks the column sellTxt2 instead of sellTxt. The chosen column name is
        ' concatenated into the SELECT below, so it must be a real column of sales.
        If PrLangu = 1 Then
            Sprache = "sellTxt2" ' 1=Englisch

        Else
            Sprache = "sellTxt"
        End If

        ' Outer list: one row per distinct makeby code in the shift. Rows with del other than ''
        ' are skipped.
        SQL = "SELECT sales.makeby " &
        "FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.makeby ORDER BY sales.makeby"
        ' FillSalesWo reads the current SQL, so SQL must be assigned before this call.
        FillSalesWo()
        Dim SalesWoView As DataView = New DataView(SalesWoT)
        ' Inner list: one row per makeby and sellNR with its count. max() returns a single article
        ' text per group.
        SQL = "SELECT sales.makeby, Count(sales.sellNR) AS CountsellNr, max(sales." & Sprache & ") as VerkaufTxt, sales.sellNR " &
                    "From sales WHERE (sales.del ='')and((sales.saveDate) ='" & Schichtw & "') " &
                    "Group by sales.makeby, sales.sellNR " &
                    "ORDER BY sales.makeby, sales.sellNR"
        FillSalesList()
        Dim SalesListView As DataView = New DataView(SalesListT)
        Dim Schicht As String = StringToDate(Schichtw)
        Dim fntHead As Font = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = GetCaptionPr(PrLayout, "salelist")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)
        Zeile = Schicht
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)
        Dim fntZeile As Font = New Font("Microsoft Sans Serif", x10)
        fontheight = fntZeile.GetHeight(e.Graphics)
        ' Now is converted implicitly to a string, so the print time follows the current culture's
        ' date format.
        Zeile = Now
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 1.5)

        Dim SalesWowCount As Integer = SalesWoView.Count
        Dim p As Integer = 0
        Dim Count As String
        Dim sellNr As String
        Dim VerkaufTxt As String
        Dim Len As String
        Dim SalesListCount As Integer
        Dim ii As Integer
        ' p always equals i here. It indexes the makeby row currently being printed.
        For i As Integer = 0 To SalesWowCount - 1
            fntZeile = New Font("Microsoft Sans Serif", x10)
            fontheight = fntZeile.GetHeight(e.Graphics)
            Sprache = SalesWoView(p).Item("makeby").ToString

            ' Sprache is reused to hold the makeby code. Only B, K, T and F are mapped to
            ' captions. Any other code leaves Zeile with the text it held before, which is the
            ' timestamp for the first group or the previous heading.
            If Sprache = "B" Then
                Zeile = GetCaptionPr(PrLayout, "b1")
            ElseIf Sprache = "K" Then
                Zeile = GetCaptionPr(PrLayout, "k1")
            ElseIf Sprache = "T" Then
                Zeile = GetCaptionPr(PrLayout, "k2")
            ElseIf Sprache = "F" Then
                Zeile = GetCaptionPr(PrLayout, "k3")
            End If

            e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + (fontheight * 1.5)
            ' Narrows the inner view to the current makeby, so ii walks only that code's rows. The
            ' code is quoted as a string literal in the filter.
            SalesListView.RowFilter = "makeby = '" & Sprache & "'"
            SalesListCount = SalesListView.Count
            ii = 0
            For d As Integer = 0 To SalesListCount - 1
                ' The font is disposed and rebuilt at x8 for every row. fontheight therefore holds
                ' the x8 height after the loop, and the half-line gap at the end of a group uses
                ' that height whenever the group has rows.
                fntZeile.Dispose()
                fntZeile = New Font("Microsoft Sans Serif", x8)
                fontheight = fntZeile.GetHeight(e.Graphics)
                Count = SalesListView(ii).Item("CountsellNr").ToString
                sellNr = SalesListView(ii).Item("sellNR").ToString
                VerkaufTxt = SalesListView(ii).Item("VerkaufTxt").ToString

                ' Texts that begin with Fine1 or Fine2, or with one of the three-character
                ' prefixes, are cut down to the part between the prefix and the space before '#'.
                ' Note that the cut always starts at character 4, even for the Fine prefixes,
                ' whose lengths are LenFine1 and LenFine2.
                If Left(VerkaufTxt, LenFine1) = Fine1 Or Left(VerkaufTxt, LenFine2) = Fine2 Or Left(VerkaufTxt, 3) = "LC " Or Left(VerkaufTxt, 3) = "LD " Or Left(VerkaufTxt, 3) = "BD " Or Left(VerkaufTxt, 3) = "BC " Or Left(VerkaufTxt, 3) = "MA " Then
                    ' Example: "LD Anna #12" has '#' at position 9, so Mid(…,1,7) = "LD Anna" and
                    ' Len = 7. Without a '#', InStr returns 0 and Mid is given length -2, which
                    ' throws. Strings.Len is qualified because the local string Len hides the Len
                    ' function.
                    Len = Strings.Len(Mid(VerkaufTxt, 1, InStr(1, VerkaufTxt, "#") - 2))
                    ' Continuing the example, Mid("LD Anna #12", 4, 4) gives "Anna".
                    VerkaufTxt = Mid(VerkaufTxt, 4, Len - 3)
                End If
                ' Only the text before the first '/' is kept, so "Beer/Bier" prints as "Beer".
                If InStr(1, VerkaufTxt, "/") > 0 Then
                    VerkaufTxt = Mid(VerkaufTxt, 1, InStr(1, VerkaufTxt, "/") - 1)
                End If
                ' A row reads, for example, "3 x 101 Anna". Rows are indented 15 units under their
                ' group heading.
                Zeile = Count & " x " & sellNr & " " & VerkaufTxt

                e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin + 15, topMargin)

                topMargin = topMargin + fontheight
                ii = ii + 1
            Next
            p = p + 1
            topMargin = topMargin + (fontheight * 0.5)
        Next
        topMargin = topMargin + (fontheight * 2)

        'Hier die Ladys/Ladyboys
        SQL = "SELECT sales.LadyNr, sales.LadyName " &
        "FROM sales WHERE (((sales.LadyArt)>0) AND ((sales.SaveDate)='" & Schichtw & "') AND (sales.del ='')) GROUP BY sales.LadyNr, sales.LadyName ORDER BY sales.LadyNr"
        ' SalesWoT is filled again, this time with distinct LadyNr and LadyName pairs that have
        ' LadyArt > 0 in the shift. The view is built over the table right after the fill.
        FillSalesWo()
        Dim LadysWoView As DataView = New DataView(SalesWoT)
        ' Counts sales per LadyNr and LadyArt. The DataView created below is filtered per lady
        ' inside the loop.
        SQL = "SELECT sales.LadyNr, Count(sales.LadyArt) AS AnzahlvonLadyArt, sales.LadyArt " &
       "FROM sales WHERE (((sales.SaveDate)='" & Schichtw & "') AND ((sales.LadyArt)>0) AND (sales.del ='')) GROUP BY sales.LadyNr, sales.LadyArt"
        FillSalesList()
        Dim LadysListView As DataView = New DataView(SalesListT)
        ' The whole lady section, heading included, is printed only when at least one lady row
        ' exists.
        If LadysWoView.Count > 0 Then
            fntHead = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            fontheight = fntHead.GetHeight(e.Graphics)
            Zeile = Ladyboy & "`s"
            e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + (fontheight * 1.5)
            SalesWowCount = LadysWoView.Count
            p = 0
            For i As Integer = 0 To SalesWowCount - 1
                fntZeile = New Font("Microsoft Sans Serif", x10)
                fontheight = fntZeile.GetHeight(e.Graphics)
                Zeile = "#" & LadysWoView(p).Item("LadyNr").ToString & " " & LadysWoView(p).Item("LadyName").ToString
                e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)

                topMargin = topMargin + fontheight
                ' LadyNr is quoted as a string in the filter expression.
                LadysListView.RowFilter = "LadyNr = '" & LadysWoView(p).Item("LadyNr").ToString & "'"
                SalesListCount = LadysListView.Count
                ii = 0
                For d As Integer = 0 To SalesListCount - 1
                    ' sellNr is reused here for the LadyArt value and compared with integers
                    ' through implicit conversion. Values 1 to 5 choose the wording. Any other
                    ' value leaves Zeile unchanged from the previous line.
                    sellNr = LadysListView(ii).Item("LadyArt")
                    If sellNr = 1 Then
                        Zeile = LadysListView(ii).Item("AnzahlvonLadyArt").ToString & " x " & Ladyboy & " Drink"
                    ElseIf sellNr = 2 Then
                        Zeile = LadysListView(ii).Item("AnzahlvonLadyArt").ToString & " x " & Ladyboy & " Cocktail"
                    ElseIf sellNr = 3 Then
                        Zeile = LadysListView(ii).Item("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "Fine1")
                    ElseIf sellNr = 4 Then
                        Zeile = LadysListView(ii).Item("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "Fine2")
                    ElseIf sellNr = 5 Then
                        Zeile = LadysListView(ii).Item("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "tab6b")
                    End If

                    ' Lady rows are indented 30 units, under the "#nr name" line drawn at the left
                    ' margin.
                    e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin + 30, topMargin)

                    topMargin = topMargin + fontheight
                    ii = ii + 1
                Next
                topMargin = topMargin + (fontheight * 0.5)
                p = p + 1
            Next
            topMargin = topMargin + (fontheight * 2)
        End If

        fntHead = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        ' The closing caption is always printed, whether or not the lady section appeared.
        Zeile = GetCaptionPr(PrLayout, "EndReport")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)

    End Sub
    ''' <summary>
    ''' Prints a voucher for the pettyCash record whose id is LastNummer. Date, time, cashier and
    ''' text come from that record, but the account, the ID marker and the amount are read from the
    ''' controls of Frm04PettyCash.
    ''' </summary>
    Sub Pet_Printpage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) ' PetCash

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim Weite As Integer = PrWeite * 3.92 - 50
        Dim Breite As Integer = Weite
        Dim Center As Single = (leftMargin + Breite) / 2

        sqlite_cmd = SQLconn1.CreateCommand
        ' LastNummer is concatenated unquoted, so it must be numeric.
        sqlite_cmd.CommandText = "SELECT * " &
        "FROM pettyCash WHERE (((pettyCash.id)=" & LastNummer & "))"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        ' The result of Read is not checked. If no record matches, the sqlR(...) field reads below
        ' throw. The reader stays open until every field has been used.
        sqlR.Read()

        Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim sct As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim fontheight As Single
        Dim Zeile As String

        Dim fntHead As Font = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = GetCaption(idLang, "Pet")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)

        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = "#  " & LastNummer
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)

        fntHead = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        ' StringToDate formats the stored date, and the time is appended as it is stored.
        Zeile = StringToDate(sqlR("date")) & "  " & sqlR("time")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 2)

        Zeile = GetCaption(idLang, "r011") & ": " & sqlR("Cashier")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 2)

        Dim fntZeile As Font = New Font("Microsoft Sans Serif", x10)
        fontheight = fntZeile.GetHeight(e.Graphics)
        Zeile = "------------------------------------------------------------"
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + fontheight
        Zeile = sqlR("text")
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight
        Dim Acc As String = ""
        ' An asterisk follows the account when LblID on the form holds any text.
        If Frm04PettyCash.LblID.Text <> "" Then
            Acc = "*"
        End If
        Zeile = "(" & Frm04PettyCash.TxtAcc.Text & ")" & Acc
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)

        fntZeile = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        fontheight = fntZeile.GetHeight(e.Graphics)

        ' Val takes the leading number of the price text, so "12.5" gives 12.5, which prints as
        ' "12.50" followed by Curr. Curr is part of the format string itself.
        Zeile = Format(Val(Frm04PettyCash.TxtPrice.Text), "#,##0.00 " & Curr)
        ' The amount is right-aligned at Breite and drawn on the same line as the account, because
        ' topMargin is not advanced between the two.
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Breite, topMargin, sf2)
        topMargin = topMargin + fontheight

        Zeile = "------------------------------------------------------------"
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 4)

        ' The reader is closed before its connection, and both are closed only after every field
        ' has been drawn.
        sqlR.Close()
        SQLconn1.Close()

    End Sub
    ''' <summary>
    ''' Prints an attachment form for bill Billnummer. It has a centred owner address, the table,
    ''' server and bill time, the bill total, and labelled blank lines for tip, signatures and
    ''' further details.
    ''' </summary>
    Sub BWK_PrintpagePaper(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim Weite As Integer = PrWeite * 3.92 - 50
        Dim Breite As Integer = Weite
        Dim Center As Single = (leftMargin + Breite) / 2


        Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim sct As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim fontheight As Single
        Dim Zeile As String

        Dim fntHead As Font = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = Owner1

        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)

        Dim fntZeile As Font = New Font("Microsoft Sans Serif", x10)
        fontheight = fntZeile.GetHeight(e.Graphics)
        Zeile = Street
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + fontheight
        ' The postcode is prefixed only when it has at least two characters. For example, plz ""
        ' prints only Ort.
        Zeile = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + fontheight
        Zeile = Telefon
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 2)

        fntHead = New Font("Microsoft Sans Serif", x12)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = GetCaptionPr(PrLayout, "REAanlage") & " " & GetCaptionPr(PrLayout, "REAbewkst")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + fontheight
        Zeile = GetCaptionPr(PrLayout, "Bill_head") & " # " & Billnummer

        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 2)

        Dim Table As String
        Dim Ser1 As String
        Dim billDatTime As String
        sqlite_cmd = SQLconn1.CreateCommand
        ' The rows are grouped by cashier, table and bill time, but only the first group returned
        ' is read. If the bill has no sales rows, the field reads below throw.
        sqlite_cmd.CommandText = "SELECT sales.Cashier, sales.tablename, sales.tablecolor, sales.billDatTime " &
        "FROM sales WHERE (((sales.billnr)=" & Billnummer & ")) GROUP BY sales.Cashier, sales.tablename, sales.tablecolor, sales.billDatTime"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        Table = sqlR("tablename") & " / " & sqlR("tablecolor")
        Ser1 = sqlR("Cashier")
        billDatTime = sqlR("billDatTime")
        sqlR.Close()
        SQLconn1.Close()

        fntZeile = New Font("Microsoft Sans Serif", x10)
        fontheight = fntZeile.GetHeight(e.Graphics)
        If TaxId <> "" Then
            Zeile = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
            e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + fontheight
        End If
        Zeile = GetCaptionPr(PrLayout, "table") & ": " & Table
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight
        Zeile = GetCaptionPr(PrLayout, "serv") & ": " & Ser1
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight
        Zeile = billDatTime
        e.Graphics.DrawString(Zeile, fntZeile, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)

        Dim SumOfSellprice As Double
        ' VatInc 0 or 2 sums the net amount: price less PromPerc, then local and service added on
        ' that discounted price. Any other VatInc also adds VAT on that subtotal.
        If VatInc = 0 Or VatInc = 2 Then
            sqlite_cmd = SQLconn1.CreateCommand
            ' Example: sellprice 100 with PromPerc 10 gives 90. Local 1 adds 0.9 and service 10
            ' adds 9, making 99.9 per row. The other branch then adds 7% VAT to make 106.893,
            ' which prints as 106.89.
            sqlite_cmd.CommandText = "SELECT Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice " &
"FROM sales WHERE (((sales.billNr)=" & Billnummer & "))"
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            ' With no matching rows, Sum returns NULL. Assigning that to the Double then fails.
            SumOfSellprice = sqlR("SumOfsellprice")
        Else
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice " &
"FROM sales WHERE (((sales.billNr)=" & Billnummer & "))"
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            SumOfSellprice = sqlR("SumOfsellprice")
        End If
        ' The reader and connection from whichever branch ran are closed here, before any drawing
        ' that follows.
        sqlR.Close()
        SQLconn1.Close()
        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = GetCaptionPr(PrLayout, "sum")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        Zeile = Format(SumOfSellprice, "#,##0.00 " & Curr)
        ' The total is right-aligned at Breite on the same line as the "sum" caption.
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Breite, topMargin, sf2)
        topMargin = topMargin + (fontheight * 1.5)

        ' fontheight is not recomputed for the x10 font, so the next gap still uses the x12 bold
        ' height.
        fntHead = New Font("Microsoft Sans Serif", x10)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + (fontheight * 1.5)

        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        Zeile = Curr
        ' Curr is placed at a fixed offset of 95 units from the left margin, on the line between
        ' the two rules where an amount can be written.
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin + 95, topMargin)
        topMargin = topMargin + fontheight

        fntHead = New Font("Microsoft Sans Serif", x10)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)
        topMargin = topMargin + fontheight
        Zeile = GetCaptionPr(PrLayout, "REAtip")

        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        Zeile = GetCaptionPr(PrLayout, "REAunterschr") & " " & GetCaptionPr(PrLayout, "serv")
        ' The signature caption is right-aligned on the same line as the tip caption.
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Breite, topMargin, sf2)
        topMargin = topMargin + (fontheight * 2)

        ' From here to the footer, fontheight stays at the x12 bold underline height. Every gap
        ' between the labels and the blank rules below is measured with it, including where the
        ' x10 font is drawn.
        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold Or FontStyle.Underline)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = GetCaptionPr(PrLayout, "REAFirma") & ":"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)

        ' Two blank rules are left under each heading for handwritten entries.
        fntHead = New Font("Microsoft Sans Serif", x10)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight

        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold Or FontStyle.Underline)
        Zeile = GetCaptionPr(PrLayout, "REAanlass") & ":"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        fntHead = New Font("Microsoft Sans Serif", x10)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight

        ' This heading gets four blank rules instead of two.
        fntHead = New Font("Microsoft Sans Serif", x12, FontStyle.Bold Or FontStyle.Underline)
        Zeile = GetCaptionPr(PrLayout, "REAperson") & ":"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        fntHead = New Font("Microsoft Sans Serif", x10)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)
        Zeile = "__________________________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)

        ' A wider gap of three lines comes before the short signature rule.
        topMargin = topMargin + (fontheight * 3)
        Zeile = "____________________"
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + fontheight
        Zeile = GetCaptionPr(PrLayout, "REAunterschr")
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, leftMargin, topMargin)
        topMargin = topMargin + (fontheight * 2)

        ' The footer uses the x8 font and is centred at the bottom of the drawn content.
        fntHead = New Font("Microsoft Sans Serif", x8)
        fontheight = fntHead.GetHeight(e.Graphics)
        Zeile = "Software: " & DistriWWW
        e.Graphics.DrawString(Zeile, fntHead, Brushes.Black, Center, topMargin, sct)


    End Sub
End Module
