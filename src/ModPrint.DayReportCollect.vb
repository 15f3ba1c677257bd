' Draws a day report onto a print page for the date held in Schichtw, moving a vertical cursor mY
' down after each line. The shared SQL variable is set before each matching Fill call, and the
' tables these calls load are narrowed with DataViews per cashier and per payment type. Two
' per-cashier figures come from parameterized commands on SQLconn1 instead. Amounts roll up from
' subcash (one payment type) into sumCash (one cashier) and then into paywithTotal (all cashiers).
' After the turnover and VAT block and a timestamp footer, the report lists petty cash entries and
' deleted sale rows.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports Microsoft.Reporting.WinForms
Imports System.Management

Partial Module ModPrint

    ''' <summary>
    ''' Doubles every apostrophe so that the value stays inside a single-quoted literal, both in the
    ''' SQL strings and in the DataView RowFilter expressions below. For example, O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function QuoteText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Prints sections in a fixed order: header, per-cashier bills by payment type, grand turnover,
    ''' VAT lines or sum, timestamp, petty cash and deleted rows. Later sections reuse the totals
    ''' built by earlier ones, so the order of the sections matters.
    ''' </summary>
    Public Sub PrintDayEK_PrintpagePaper(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim mX As Single = e.MarginBounds.Left
        Dim mY As Single = e.MarginBounds.Top
        ' The printable width is derived from PrWeite. If PrWeite were 80, then 80 * 3.92 - 50 =
        ' 263.6, which the Integer assignment rounds to 264.
        Dim w As Integer = PrWeite * 3.92 - 50
        Dim myWidth As Single = w
        ' Midpoint between the left margin and myWidth, used with center_format for the dashed
        ' lines and the footer. With mX = 100 and myWidth = 264 it is 182.
        Dim x1 As Single = (mX + myWidth) * 0.5
        ' Amount columns are drawn at x = myWidth with Far alignment, so their text ends at
        ' myWidth instead of starting there.
        Dim right_format = New System.Drawing.StringFormat With {
                                                .Alignment = StringAlignment.Far}
        Dim center_format = New System.Drawing.StringFormat With {
                                                .Alignment = StringAlignment.Center}

        ' subcash holds one payment type's bills, sumCash one cashier's bills and paywithTotal the
        ' whole day. Each is reset once it has been added to the next level.
        Dim sumCash As Double = 0
        Dim subcash As Double = 0
        Dim sumVat As Double = 0
        Dim paywithTotal As Double = 0
        Dim x1data As String = ""
        Dim x2data As String = ""
        Dim daystring As String = ""
        Dim rowid As Integer
        Dim pettyTotal As Double = 0
        Dim Artikeltotal As Double = 0

        ' Petty cash totals per cashier for the day. The quoted Schichtw is compared as text with
        ' SaveDate.
        SQL = "SELECT pettyCash.Cashier, Sum(pettyCash.price) AS Summevonprice " &
              "FROM pettyCash " &
          "WHERE (((pettyCash.SaveDate)='" & QuoteText(CStr(Schichtw)) & "')) " &
          "GROUP BY pettyCash.Cashier"
        FillPetty()
        Dim Fparagraph As New Font("Microsoft Sans Serif", 10)
        Dim hText As Single = Fparagraph.GetHeight(e.Graphics)
        Dim txt As String = Owner1
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
        mY += hText
        txt = Street
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
        mY += hText
        txt = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
        mY += hText
        ' Header line giving the captioned day label, the date part of ZeitW and PrDayZahl.
        txt = GetCaptionPr(PrLayout, "Day") & ".: " & ZeitW.Date & "  # " & PrDayZahl
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
        mY += hText * 2
        ' Nothing earlier in this method fills PrDayCashierT, so it must already hold the cashiers
        ' to report when the page is printed. It is only refilled later, for the petty cash
        ' section.
        Dim dvCasher As New DataView(PrDayCashierT)
        Dim dvPTotal As DataView
        Dim rowcash As Integer = dvCasher.Count
        Dim rowindex As Integer = 0
        ' rowcash counts down to end the loop while rowindex walks up through the rows. An empty
        ' table prints no cashier blocks and leaves paywithTotal at 0.
        Do While rowcash > 0
            Fparagraph.Dispose()
            ' hText is read again after each font change, because the line spacing follows the
            ' current font's height.
            Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = GetCaptionPr(PrLayout, "cashier") & ": " & dvCasher(rowindex)("Cashier").ToString 'cashier
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
            x1data = dvCasher(rowindex)("Cashier").ToString
            mY += hText * 2
            ' For VatInc 0 or 2, each row counts sellin less PromPerc percent, plus local and
            ' service percent of that reduced price. For example, sellin 10 with PromPerc 10 gives
            ' 9, then 9 + 0.45 (local 5) + 0.9 (service 10) = 10.35.
            If VatInc = 0 Or VatInc = 2 Then
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin " &
                                      "From sales " &
                                      "WHERE ((sales.del ='') AND ((sales.saveDate)= '" & QuoteText(CStr(Schichtw)) & "')) " &
                                      "GROUP BY sales.Cashier, sales.paywith, sales.billNr " &
                                      "HAVING (((sales.billNr)>0)) " &
                                      "ORDER BY sales.Cashier, sales.paywith"
                ' Loads one summed row per cashier, payment type and bill, leaving out deleted
                ' rows (del not empty) and bills numbered 0 or below. These queries cover every
                ' cashier; the DataViews below pick out the current one.
                FillPrDay()
                ' Only the paywith values of this result are used, as the list of payment
                ' headings. A payment type whose rows all have billNr 0 still gets a heading, with
                ' no bill lines and a sum of 0.00.
                SQL = "SELECT sales.Cashier, sales.paywith, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin " &
                                      "FROM sales " &
                                      "WHERE ((sales.del ='') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) " &
                                      "GROUP BY sales.Cashier, sales.paywith " &
                                      "ORDER BY sales.Cashier, sales.paywith"
                FillPrDayPayW()
            Else
                ' Other VatInc values add VAT percent on top of the same amount. The 10.35 example
                ' with VAT 19 becomes 10.35 * 1.19 = 12.3165.
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin " &
                                      "From sales " &
                                      "WHERE ((sales.del ='') AND ((sales.saveDate)= '" & QuoteText(CStr(Schichtw)) & "')) " &
                                      "GROUP BY sales.Cashier, sales.paywith, sales.billNr " &
                                      "HAVING (((sales.billNr)>0)) " &
                                      "ORDER BY sales.Cashier, sales.paywith"
                FillPrDay()
                SQL = "SELECT sales.Cashier, sales.paywith, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin " &
                                      "FROM sales " &
                                      "WHERE ((sales.del ='') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) " &
                                      "GROUP BY sales.Cashier, sales.paywith " &
                                      "ORDER BY sales.Cashier, sales.paywith"
                FillPrDayPayW()
            End If
            ' Limits the payment types to the current cashier. x1data is quoted so that a cashier
            ' name containing an apostrophe still parses.
            Dim dvPayWith As New DataView(PrDayPayWT)
            dvPayWith.RowFilter = "Cashier = '" & QuoteText(x1data) & "'"
            Dim dvPay As DataView
            Dim rowpay As Integer = dvPayWith.Count
            Dim rowindex1 As Integer = 0
            ' One pass per payment type. The heading text is kept in daystring so the later "Sum"
            ' line can repeat it.
            Do While rowpay > 0
                Fparagraph.Dispose()
                Fparagraph = New Font("Microsoft Sans Serif", x10)
                hText = Fparagraph.GetHeight(e.Graphics)
                x2data = dvPayWith(rowindex1)("paywith")
                txt = GetPay(x2data)
                daystring = txt
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 30, mY)
                rowindex1 = rowindex1 + 1
                mY += hText

                ' Bills for this cashier and this payment type. PrDayT was already ordered by
                ' cashier and payment type in the query.
                Dim dvl As New DataView(PrDayT)
                dvl.RowFilter = "Cashier = '" & QuoteText(x1data) & "' and paywith = '" & QuoteText(x2data) & "'"
                dvPay = dvl
                rowid = dvPay.Count
                Dim i1 As Integer = 0
                Do While rowid > 0
                    Fparagraph.Dispose()
                    Fparagraph = New Font("Microsoft Sans Serif", x10)
                    hText = Fparagraph.GetHeight(e.Graphics)

                    ' The bill number is padded to eight digits, so 42 prints as # 00000042.
                    txt = "# " & Format(dvPay(i1)("billNr"), "00000000")
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 40, mY)

                    ' Curr is appended inside the format pattern. Under an English culture, 1234.5
                    ' prints as 1,234.50 followed by Curr.
                    txt = Format(dvPay(i1)("SumOfsellin"), "#,##0.00 " & Curr)
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                    mY += hText
                    ' Uses the unformatted column value, so the subtotal is not affected by
                    ' rounding in the printed text.
                    subcash += dvPay(i1)("SumOfsellin")

                    i1 = i1 + 1
                    rowid -= 1
                Loop

                Fparagraph.Dispose()
                Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                hText = Fparagraph.GetHeight(e.Graphics)
                txt = "Sum " & daystring
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 30, mY)
                txt = Format(subcash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY = mY + hText * 1.5
                ' The payment subtotal moves into the cashier total. subcash must be reset here,
                ' or the next payment type would start from this one's sum.
                sumCash = sumCash + subcash
                subcash = 0

                rowpay -= 1
            Loop


            ' Sums this cashier's bills paid with A or x, using the same price formula as the
            ' VatInc choice above. The day and cashier are passed as parameters instead of quoted
            ' text.
            sqlite_cmd = SQLconn1.CreateCommand()
            If VatInc = 0 Or VatInc = 2 Then
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin " &
                                         "FROM sales " &
                                         "WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@day)) " &
                                         "GROUP BY sales.Cashier " &
                                         "HAVING (((sales.Cashier)=@cashier)) " &
                                         "ORDER BY sales.Cashier"
            Else
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin " &
                                         "FROM sales " &
                                         "WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@day)) " &
                                         "GROUP BY sales.Cashier " &
                                         "HAVING (((sales.Cashier)=@cashier)) " &
                                         "ORDER BY sales.Cashier"
            End If
            ' AddWithValue binds @day and @cashier by name to this new command. A fresh command is
            ' created for each query, so parameters do not carry over.
            sqlite_cmd.Parameters.AddWithValue("@day", CStr(Schichtw))
            sqlite_cmd.Parameters.AddWithValue("@cashier", x1data)

            ' The connection stays open across both readers below and is closed once both have
            ' been read.
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader
            ' With GROUP BY and the HAVING on one cashier, there is either one row or none. sumVat
            ' stays 0 when this cashier has no A or x bills.
            sqlR.Read()
            sumVat = 0
            If sqlR.HasRows Then
                sumVat = sqlR("SumOfsellin")
                sqlR.Close()
            Else
                sqlR.Close()
            End If

            sqlite_cmd = SQLconn1.CreateCommand()
            ' Without GROUP BY, SUM always returns one row, holding NULL when no petty cash
            ' exists. The IsDBNull test, not HasRows, therefore decides which block is printed.
            sqlite_cmd.CommandText = "SELECT Sum(pettyCash.price) AS SumPet FROM pettyCash WHERE (((pettyCash.SaveDate)=@day) AND ((pettyCash.Cashier)=@cashier))"
            sqlite_cmd.Parameters.AddWithValue("@day", CStr(Schichtw))
            sqlite_cmd.Parameters.AddWithValue("@cashier", x1data)
            sqlR = sqlite_cmd.ExecuteReader
            sqlR.Read()
            ' With petty cash, prints the cash sum, the petty amount and what remains. Without it,
            ' only the cash total is printed.
            If Not IsDBNull(sqlR("SumPet")) Then
                pettyTotal = sqlR("SumPet")
                sqlR.Close()

                Fparagraph = New Font("Microsoft Sans Serif", x10)
                txt = "Sum Cash"
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                txt = Format(sumVat, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY += hText
                txt = "./. PettyCash"
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                txt = Format(pettyTotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY += hText
                txt = "Rest Cash"
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                ' Remaining cash is the cash sum less petty cash. For example, 500.00 - 35.00
                ' prints as 465.00.
                txt = Format(sumVat - pettyTotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY = mY + hText * 1.5
            Else
                sqlR.Close()
                mY += hText
                txt = "Total Cash"
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                txt = Format(sumVat, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY = mY + hText * 1.5
            End If

            ' Both readers were closed in each branch above, so the connection can be closed here.
            SQLconn1.Close()

            ' The cashier's bill total is sumCash, covering every payment type, not only the cash
            ' sum above. It is drawn underlined.
            txt = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "cashier") & " " & x1data
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
            Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Underline)
            txt = Format(sumCash, "#,##0.00 " & Curr)
            ' The cashier total is added to the day total before sumCash is cleared for the next
            ' cashier.
            paywithTotal = paywithTotal + sumCash
            sumCash = 0
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
            mY += hText
            mY += hText

            rowcash -= 1
            rowindex = rowindex + 1
        Loop
        mY += hText
        Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        hText = Fparagraph.GetHeight(e.Graphics)
        txt = GetCaptionPr(PrLayout, "Bill_Total") + " " + GetCaptionPr(PrLayout, "Bill_Umsatz")
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
        ' From here on, sumVat holds the day total, which the plain sum line in the last Else
        ' branch prints.
        sumVat = paywithTotal
        txt = Format(paywithTotal, "#,##0.00 " & Curr)
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
        mY += hText

        Fparagraph = New Font("Microsoft Sans Serif", x10)
        hText = Fparagraph.GetHeight(e.Graphics)
        ' The VAT block and the sum line are drawn only when UserStatus is above 1. The footer and
        ' the later sections are printed in every case.
        If UserStatus > 1 Then
            ' With VatInc 0, FillVatZ fills VatT and the rates are only shown, without changing
            ' the printed turnover. No separate sum line is drawn in this branch.
            If VatInc = 0 And VatSum > 0 Then
                FillVatZ()
                Dim dvLay As New DataView(VatT)
                rowcash = dvLay.Count
                ' For several rates, a four-column table is drawn: the rate at mX, Net at a
                ' quarter width, STEU at half width and Brut right-aligned at myWidth. With
                ' myWidth 264, the middle columns start at mX + 66 and mX + 132.
                If rowcash > 1 Then
                    Fparagraph = New Font("Microsoft Sans Serif", 10)
                    hText = Fparagraph.GetHeight(e.Graphics)
                    txt = "------------------------------------------------------------"
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                    mY = mY + hText
                    txt = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                    txt = GetCaptionPr(PrLayout, "Bill_Netto") 'Netto"
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + myWidth / 4, mY)
                    txt = GetCaptionPr(PrLayout, "Bill_F5") 'VAT"
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + (myWidth / 4 * 2), mY)
                    txt = GetCaptionPr(PrLayout, "BillBrutto") 'Brutto"
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                    mY = mY + hText

                    rowindex = 0
                    Do While rowcash > 0
                        txt = dvLay(rowindex)("VAT").ToString & " %"
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                        txt = Format(dvLay(rowindex)("Net"), "#,##0.00")
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + (myWidth / 4), mY)
                        txt = Format(dvLay(rowindex)("STEU"), "#,##0.00")
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + (myWidth / 4 * 2), mY)
                        txt = Format(dvLay(rowindex)("Brut"), "#,##0.00")
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)

                        mY = mY + hText
                        rowindex = rowindex + 1
                        rowcash -= 1
                    Loop
                ElseIf VatInc = 0 Then
                    ' A single rate prints one line giving the rate and its STEU. When VatT is
                    ' empty, nothing is printed here.
                    If rowcash = 1 Then
                        Fparagraph = New Font("Microsoft Sans Serif", 10)
                        hText = Fparagraph.GetHeight(e.Graphics)
                        txt = GetCaptionPr(PrLayout, "inclVat") & " " & dvLay(0)("VAT").ToString & " %"
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                        txt = Format(dvLay(0)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                    End If
                End If
            ElseIf VatInc = 1 And VatSum > 0 Then
                FillVatZ()
                Dim dvLay As New DataView(VatT)
                rowcash = dvLay.Count
                rowindex = 0
                If rowcash > 0 Then
                    ' The VatInc 1 queries above already add the VAT to the turnover.
                    sumVat = paywithTotal - VatT.Compute("Sum(STEU)", "")
                    ' With paywithTotal 1,190.00 and one rate whose STEU is 190.00, sumVat starts
                    ' at 1,000.00 and returns to 1,190.00 after this loop.
                    Do While rowcash > 0
                        Fparagraph = New Font("Microsoft Sans Serif", 10)
                        hText = Fparagraph.GetHeight(e.Graphics)
                        txt = dvLay(rowindex)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                        txt = Format(dvLay(rowindex)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                        mY = mY + hText

                        ' sumVat starts as the net of the turnover, set above, and each rate's
                        ' STEU is added to it before the sum is printed.
                        sumVat += dvLay(rowindex)("STEU")
                        rowindex = rowindex + 1
                        rowcash -= 1
                    Loop
                    mY += hText
                    'VatSum
                    Fparagraph = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    hText = Fparagraph.GetHeight(e.Graphics)
                    txt = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                    txt = Format(sumVat, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                Else
                    ' Without VAT rows, the jump skips the sum line and goes straight to the
                    ' footer.
                    GoTo exst
                End If
            Else
                ' Covers VatInc 2, or a VatSum of 0 or below: the day total set at sumVat =
                ' paywithTotal is printed as the sum.
                mY = mY + hText
                Fparagraph = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                hText = Fparagraph.GetHeight(e.Graphics)
                txt = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                txt = Format(sumVat, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
            End If
        End If
' Jump target for the empty-VatT case. The footer and everything after it print on every path.
exst:
        mY = mY + hText
        Fparagraph = New Font("Microsoft Sans Serif", 8)
        hText = Fparagraph.GetHeight(e.Graphics)
        ' The current date and time are centered at x1 in the format of the current culture.
        txt = "------------------- " & Now() & " -------------------"
        e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, x1, mY, center_format)
        mY = mY + hText

        ' Users with UserStatus above 1 see every cashier's petty cash; others see only rows whose
        ' Cashier equals EPerson.
        If UserStatus > 1 Then
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & QuoteText(CStr(Schichtw)) & "')) GROUP BY pettyCash.Cashier"
        Else
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & QuoteText(CStr(Schichtw)) & "')) GROUP BY pettyCash.Cashier HAVING (((pettyCash.Cashier)='" & QuoteText(CStr(EPerson)) & "'))"
        End If
        ' PrDayCashierT is reloaded here, replacing the cashiers used by the bill section with
        ' those who have petty cash for the day.
        FillPrDayCashier()
        Dim dvCashPetty As New DataView(PrDayCashierT)
        ' The whole petty cash section is skipped when no cashier qualifies.
        If dvCashPetty.Count > 0 Then
            pettyTotal = 0
            subcash = 0

            If UserStatus > 1 Then
                ' One query loads all matching entries. The loop below filters PettyT per cashier,
                ' so this Fill must come before the loop.
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & QuoteText(CStr(Schichtw)) & "'))"
            Else
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & QuoteText(CStr(Schichtw)) & "')) and (((pettyCash.Cashier)='" & QuoteText(CStr(EPerson)) & "'))"
            End If
            FillPetty()
            Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = GetCaptionPr(PrLayout, "pet") & ":"
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
            mY = mY + hText * 1.5

            rowcash = dvCashPetty.Count
            rowindex = 0
            ' Lists each cashier's entries with the text, the id and the price. subcash is not
            ' reset per cashier, so it ends as the petty cash total for every listed cashier.
            Do While rowcash > 0
                Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                hText = Fparagraph.GetHeight(e.Graphics)
                txt = GetCaptionPr(PrLayout, "cashier") & ": " & dvCashPetty(rowindex)("Cashier").ToString
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                x1data = dvCashPetty(rowindex)("Cashier").ToString
                mY = mY + hText * 1.5

                Dim dvl As New DataView(PettyT)
                dvl.RowFilter = "Cashier = '" & QuoteText(x1data) & "'"
                dvPTotal = dvl
                rowid = dvPTotal.Count
                Dim i1 As Integer = 0
                Do While rowid > 0
                    Fparagraph = New Font("Microsoft Sans Serif", x10)
                    hText = Fparagraph.GetHeight(e.Graphics)
                    txt = dvPTotal(i1)("text").ToString & " #" & dvPTotal(i1)("id").ToString
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                    ' pettyTotal now holds only the current entry's price, which is printed on its
                    ' line and added to subcash.
                    pettyTotal = dvPTotal(i1)("price")
                    subcash = subcash + pettyTotal

                    txt = Format(pettyTotal, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                    mY = mY + hText
                    i1 = i1 + 1
                    rowid -= 1
                Loop
                mY = mY + hText * 0.5
                pettyTotal = 0
                rowindex = rowindex + 1
                rowcash -= 1
            Loop

            ' The turnover shown is paywithTotal from the bill section, and the captioned net line
            ' below deducts the petty cash from it.
            txt = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 30, mY)
            txt = Format(paywithTotal, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
            mY += hText
            txt = "./. " & GetCaptionPr(PrLayout, "Pet")
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 30, mY)
            txt = Format(subcash, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
            mY = mY + hText * 1.5

            Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = GetCaptionPr(PrLayout, "Bill_Netto") + " " + GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX + 30, mY)
            ' For example, 1,190.00 turnover less 35.00 petty cash prints 1,155.00.
            txt = Format(paywithTotal - subcash, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
            mY += hText

            Fparagraph = New Font("Microsoft Sans Serif", x10)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = "------------------------------------------------------------"
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, x1, mY, center_format)
            mY = mY + hText
        End If

        If UserStatus > 1 Then
            ' This section selects the reverse of the bill queries: rows whose del field is not
            ' empty. The scope by UserStatus and EPerson is the same as for petty cash.
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & QuoteText(CStr(EPerson)) & "')) ORDER BY sales.Cashier"
        End If

        ' Fills PDDelPersonT with the cashiers who have such rows, and the section is skipped when
        ' there are none.
        FillPrDelPerson()
        Dim dvCashDelete As New DataView(PDDelPersonT)
        If dvCashDelete.Count > 0 Then
            Dim total As Double = 0
            Artikeltotal = 0
            If UserStatus > 1 Then
                ' Loads the rows ordered by cashier and time, so each cashier's lines print in
                ' time order after the filter below.
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellin " &
                             "FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) " &
                             "ORDER BY sales.Cashier, sales.time"
            Else
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellin " &
                             "FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & QuoteText(CStr(Schichtw)) & "')) and (((sales.Cashier)='" & QuoteText(CStr(EPerson)) & "')) " &
                             "ORDER BY sales.Cashier, sales.time"
            End If
            FillPrDelArtikel()
            Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = GetCaptionPr(PrLayout, "delBons") & ":"
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
            mY = mY + hText * 1.5

            rowcash = dvCashDelete.Count
            rowindex = 0
            ' For each cashier, prints the name, then time and sellTxt2 per row, then a total.
            Do While rowcash > 0
                txt = dvCashDelete(rowindex)("Cashier").ToString
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                x1data = dvCashDelete(rowindex)("Cashier").ToString
                mY = mY + hText * 1.5

                Dim dvl As New DataView(PDDelArtikelT)
                dvl.RowFilter = "Cashier = '" & QuoteText(x1data) & "'"
                dvPTotal = dvl
                rowid = dvPTotal.Count
                Dim i1 As Integer = 0
                Do While rowid > 0
                    Fparagraph = New Font("Microsoft Sans Serif", x10)
                    hText = Fparagraph.GetHeight(e.Graphics)
                    txt = dvPTotal(i1)("time").ToString & "  " & dvPTotal(i1)("sellTxt2").ToString
                    e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                    ' Adds plain sellin, without the PromPerc, local, service or VAT terms used in
                    ' the bill sums, so this total does not match those amounts.
                    Artikeltotal = Artikeltotal + dvPTotal(i1)("sellin")
                    mY = mY + hText
                    i1 = i1 + 1
                    rowid -= 1
                Loop

                mY = mY + hText * 0.5
                Fparagraph = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                hText = Fparagraph.GetHeight(e.Graphics)
                txt = GetCaptionPr(PrLayout, "Bill_Total")
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, mX, mY)
                txt = Format(Artikeltotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, myWidth, mY, right_format)
                mY = mY + hText * 1.5
                ' Reset per cashier, so each printed total covers only that cashier's rows.
                Artikeltotal = 0

                rowindex = rowindex + 1
                rowcash -= 1
            Loop
            ' A closing dashed line centered at x1 ends the section.
            Fparagraph = New Font("Microsoft Sans Serif", x10)
            hText = Fparagraph.GetHeight(e.Graphics)
            txt = "------------------------------------------------------------"
            e.Graphics.DrawString(txt, Fparagraph, Brushes.Black, x1, mY, center_format)
            mY = mY + hText
        End If
    End Sub

End Module
