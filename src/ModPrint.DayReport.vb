' Prints a day report for the shift held in Schichtw. The whole report is drawn in one PrintPage
' call, and a running PosY moves down after each line. Each step puts a query into the shared SQL
' string, calls a Fill method, and then reads the matching table (PettyT, PrDayT, PrDayPayWT,
' VatT, PrDayCashierT, PDDelPersonT, PDDelArtikelT) through a filtered DataView. The sections are:
' turnover per cashier by payment type and bill, with cash and petty-cash lines; grand total and
' VAT lines; petty-cash entries; and deleted sales items. PettyT and PrDayCashierT are refilled
' with different queries partway through, so each section must read them before the next refill.
Partial Module ModPrint


    ''' <summary>
    ''' Text starts at PosX or the left margin. Amounts end at x = n1 through sf1, and rules are
    ''' centred on PosMid through sf2. SumNetto gathers one cashier's subtotals and SumCashier the
    ''' day's turnover. SumDay is reused in turn as the subtotal for a payment type, for petty cash
    ''' and for deleted items.
    ''' </summary>
    Public Sub PRDay_PrintpagePaper(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        Dim myfont As Font
        Dim myheight As Single

        Dim I, n1, n2, n3, n4, n5, n6, n7 As Integer
        Dim PosX, PosY, PosMid As Single
        Dim loeschen1 As String


        PosX = e.MarginBounds.Left
        PosY = e.MarginBounds.Top

        ' n1 is an Integer, so the Double result is rounded. For example, PrWeite 80 gives 80 ×
        ' 3.92 − 50 = 263.6, stored as 264. With a left margin of 100, PosMid is then (100 + 264)
        ' × 0.5 = 182.
        n1 = (PrWeite * 3.92) - 50
        PosMid = (PosX + n1) * 0.5

        ' Far alignment makes a string drawn at x = n1 end there, so the amounts of all sections
        ' line up on the right. Center alignment centres a string on the given x.
        Dim sf1 As New StringFormat()
        sf1.Alignment = StringAlignment.Far
        Dim sf2 As New StringFormat()
        sf2.Alignment = StringAlignment.Center

        Dim SumCash As Double = 0 ' Summe Einnahmen bar
        ' SumDay is a running subtotal that each block clears after drawing it. SumPet is a
        ' petty-cash amount, first per cashier and later per entry.
        Dim SumDay As Double = 0
        Dim SumCashier As Double = 0
        Dim SumNetto As Double = 0
        Dim SumPet As Double = 0
        Dim Cashier, paywith, pay1 As String

        Cashier = "" : paywith = "" : pay1 = ""

        ' This query gives one row per cashier, holding the total petty cash for the shift. PettyT
        ' must keep these sums while the cashier loop runs, because Summevonprice is read there
        ' and the table is refilled with single entries further down. Doubling the quotes keeps a
        ' quote in Schichtw inside the SQL literal.
        SQL = "SELECT pettyCash.Cashier, Sum(pettyCash.price) AS Summevonprice FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY pettyCash.Cashier"
        FillPetty()

        myfont = New Font("Microsoft Sans Serif", 10)
        myheight = myfont.GetHeight(e.Graphics)
        loeschen1 = Owner1
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
        PosY = PosY + myheight

        loeschen1 = Street
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
        PosY = PosY + myheight

        ' The postcode is printed only when it is longer than one character; otherwise the line
        ' holds just the town.
        loeschen1 = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
        PosY = PosY + myheight

        loeschen1 = GetCaptionPr(PrLayout, "Day") & ": " & ZeitW.Date & "  # " & PrDayZahl
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
        PosY = PosY + myheight * 2

        ' This loop walks whatever PrDayCashierT holds when printing starts. This handler refills
        ' that table only later, for the petty-cash section. n3 indexes the view in step with I.
        Dim cashierView As New DataView(PrDayCashierT)

        n4 = cashierView.Count
        n3 = 0


        For I = 0 To n4 - 1

            myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            myheight = myfont.GetHeight(e.Graphics)
            loeschen1 = GetCaptionPr(PrLayout, "cashier") & ": " & cashierView(n3)("Cashier").ToString
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
            Cashier = cashierView(n3)("Cashier").ToString
            PosY = PosY + (myheight * 2)


            ' Both query pairs sum the price after the promotion, plus the local and service
            ' surcharges, each a percentage of the discounted price. For example, sellprice 10,
            ' PromPerc 10, local 5 and service 10 give 9 + 0.45 + 0.9 = 10.35. The Else branch is
            ' taken for any VatInc other than 0 or 2 and also multiplies by 1 + VAT/100, so with
            ' VAT 7 the same line counts 11.0745.
            If VatInc = 0 Or VatInc = 2 Then
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales " & _
                      "WHERE (((sales.del ='')) AND ((sales.saveDate)= '" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                ' PrDayT gets one row per cashier, payment type and bill with billNr above 0.
                ' These queries do not depend on the current cashier, so every pass refills the
                ' same rows and the DataViews below do the split per cashier.
                FillPrDay()

                SQL = "SELECT sales.Cashier, sales.paywith, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice " & _
                   "FROM sales WHERE (((sales.del ='')) AND ((sales.saveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                ' PrDayPayWT has no billNr condition. A payment type whose bills all have billNr 0
                ' or less still gets a heading, then no bill lines and a subtotal of 0.
                FillPrDayPayW()
            Else

                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales " & _
                      "WHERE (((sales.del ='')) AND ((sales.saveDate)= '" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                FillPrDay()

                SQL = "SELECT sales.Cashier, sales.paywith, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice " & _
                      "FROM sales WHERE (((sales.del ='')) AND ((sales.saveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                FillPrDayPayW()
            End If
            Dim payView As New DataView(PrDayPayWT)
            ' DataView filter expressions also read a doubled quote as one literal quote, so a
            ' cashier name containing a quote still matches.
            payView.RowFilter = "Cashier = '" & Replace(Cashier, "'", "''") & "'"

            n5 = payView.Count
            n6 = 0

            ' Each payment type of this cashier gets one block: a heading from GetPay, one line
            ' per bill, then a bold subtotal. n6 indexes payView in step with J.
            For J As Integer = 0 To n5 - 1

                myfont = New Font("Microsoft Sans Serif", x10)
                myheight = myfont.GetHeight(e.Graphics)
                paywith = payView(n6)("paywith")
                loeschen1 = GetPay(paywith)
                pay1 = loeschen1
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX + 30, PosY)

                n6 = n6 + 1
                PosY = PosY + (myheight)

                Dim viewr As New DataView(PrDayT)
                ' Bills are matched on both cashier and payment type, so each PrDayT row of this
                ' cashier is listed under its own payment-type heading and no other.
                viewr.RowFilter = "Cashier = '" & Replace(Cashier, "'", "''") & "' and paywith = '" & Replace(paywith, "'", "''") & "'"

                n2 = viewr.Count
                n7 = 0
                For n As Integer = 0 To n2 - 1

                    myfont = New Font("Microsoft Sans Serif", x10)
                    myheight = myfont.GetHeight(e.Graphics)
                    ' billNr is padded to eight digits, so 42 prints as # 00000042.
                    loeschen1 = "# " & Format(viewr(n7)("billNr"), "00000000")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX + 40, PosY)
                    loeschen1 = Format(viewr(n7)("SumOfsellprice"), "#,##0.00 " & Curr)
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                    PosY = PosY + (myheight)
                    ' SumDay gathers this payment type's bills only. After the subtotal is drawn,
                    ' it is added to SumNetto and cleared, so the next payment type starts from 0.
                    SumDay = SumDay + viewr(n7)("SumOfsellprice")
                    n7 = n7 + 1
                Next

                myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                myheight = myfont.GetHeight(e.Graphics)
                loeschen1 = "Sum " & pay1
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX + 30, PosY)
                loeschen1 = Format(SumDay, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + (myheight * 1.5)

                SumNetto = SumNetto + SumDay
                SumDay = 0
            Next


            ' Cash takings for this cashier are bills paid with paywith 'A' or 'x', with billNr
            ' above 0 and not deleted. They use the same price formula as above, with VAT added in
            ' the Else branch. Shift and cashier are passed as parameters on a fresh command.
            sqlite_cmd = SQLconn1.CreateCommand()
            If VatInc = 0 Or VatInc = 2 Then
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice " & _
              "FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND ((sales.del ='')) AND ((sales.saveDate)=@saveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@cashier)) ORDER BY sales.Cashier"
            Else
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice " & _
                "FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@saveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@cashier)) ORDER BY sales.Cashier"
            End If
            sqlite_cmd.Parameters.AddWithValue("@saveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@cashier", Cashier)
            ' SumCash is reset for each cashier and stays 0 when the query returns no row, as for
            ' a cashier with no 'A' or 'x' bills.
            SumCash = 0
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            ' The single grouped row is read first. HasRows then decides whether SumOfsellprice is
            ' taken from it.
            sqlR.Read()
            If sqlR.HasRows = True Then
                SumCash = sqlR("SumOfsellprice")
                sqlR.Close()
            End If
            SQLconn1.Close()

            ' PettyT still holds the per-cashier sums from the query at the top, so the first
            ' match is this cashier's whole petty-cash total.
            Dim pettyView As New DataView(PettyT)
            pettyView.RowFilter = "Cashier = '" & Replace(Cashier, "'", "''") & "'"
            ' With petty cash, the block shows cash, the deduction and the remainder: 500.00 and
            ' 120.00 give Rest Cash 380.00. Without petty cash, one Total Cash line follows a
            ' blank step.
            If pettyView.Count > 0 Then
                SumPet = pettyView(0)("Summevonprice")
                myfont = New Font("Microsoft Sans Serif", x10)
                loeschen1 = "Sum Cash"
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                loeschen1 = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + myheight
                loeschen1 = "./. PettyCash"
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                loeschen1 = Format(SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + myheight
                loeschen1 = "Rest Cash"
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                loeschen1 = Format(SumCash - SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + (myheight * 1.5)
            Else
                PosY = PosY + myheight
                loeschen1 = "Total Cash"
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                loeschen1 = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + (myheight * 1.5)
            End If

            SQLconn1.Close()


            ' This is the cashier total. SumNetto holds only this cashier's payment-type
            ' subtotals, is added to SumCashier, and is cleared so the next cashier starts from 0.
            loeschen1 = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "cashier") & " " & Cashier
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
            myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Underline)
            loeschen1 = Format(SumNetto, "#,##0.00 " & Curr)
            SumCashier = SumCashier + SumNetto
            SumNetto = 0
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
            PosY = PosY + myheight
            PosY = PosY + myheight

            n3 = n3 + 1

        Next 'cashier

        PosY = PosY + myheight

        myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        myheight = myfont.GetHeight(e.Graphics)
        ' The grand total is SumCashier, the sum of every cashier total printed above.
        loeschen1 = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
        ' SumVatIn starts at the day's turnover. Only the VatInc = 1 branch changes it: it starts
        ' again from the net and adds each rate's STEU back; every other path prints it unchanged.
        Dim SumVatIn As Double = SumCashier
        loeschen1 = Format(SumCashier, "#,##0.00 " & Curr)
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
        PosY = PosY + myheight


        myfont = New Font("Microsoft Sans Serif", x8)
        myheight = myfont.GetHeight(e.Graphics)

        ' VAT and sum lines appear only for UserStatus above 1. VatInc and VatSum choose between a
        ' rate table, a single rate line, a VAT breakdown with a sum, or a plain sum.
        If UserStatus > 1 Then
            If VatInc = 0 And VatSum > 0 Then

                ' VatT is read right after FillVatZ, through its columns VAT, Net, STEU and Brut.
                FillVatZ()
                Dim vatView As New DataView(VatT)
                n2 = vatView.Count

                ' Several rates get a four-column table. The second and third columns start a
                ' quarter and a half of n1 from the margin, and the gross amount ends at n1. With
                ' n1 = 264 the middle columns start 66 and 132 units right of the margin.
                If n2 > 1 Then

                    myfont = New Font("Microsoft Sans Serif", 10)
                    myheight = myfont.GetHeight(e.Graphics)

                    loeschen1 = "------------------------------------------------------------"
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                    PosY = PosY + myheight

                    loeschen1 = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                    loeschen1 = GetCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + (n1 / 4), PosY)
                    loeschen1 = GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + ((n1 / 4) * 2), PosY)
                    loeschen1 = GetCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                    PosY = PosY + myheight


                    n4 = 0
                    For h As Integer = 0 To n2 - 1
                        loeschen1 = vatView(n4)("VAT").ToString & " %"
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                        loeschen1 = Format(vatView(n4)("Net"), "#,##0.00")
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + (n1 / 4), PosY)
                        loeschen1 = Format(vatView(n4)("STEU"), "#,##0.00")
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + ((n1 / 4) * 2), PosY)
                        loeschen1 = Format(vatView(n4)("Brut"), "#,##0.00")
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                        PosY = PosY + myheight
                        n4 = n4 + 1
                    Next
                ElseIf VatInc = 0 Then

                    If n2 = 1 Then
                        myfont = New Font("Microsoft Sans Serif", 10)
                        myheight = myfont.GetHeight(e.Graphics)
                        loeschen1 = GetCaptionPr(PrLayout, "inclVat") & " " & vatView(0)("VAT").ToString & " %"
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                        loeschen1 = Format(vatView(0)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                    End If

                End If
            ElseIf VatInc = 1 And VatSum > 0 Then

                FillVatZ()
                Dim vatView As New DataView(VatT)
                n2 = vatView.Count
                n4 = 0

                ' With VatInc 1 and an empty VatT, this section prints nothing, not even the sum.
                If n2 > 0 Then
                    ' The VatInc 1 queries above already add the VAT to the turnover.
                    SumVatIn = SumCashier - VatT.Compute("Sum(STEU)", "")
                    ' For example, SumCashier 1070 with STEU rows 50 and 20 gives 1000 before the
                    ' loop, then 1050 and 1070. The printed sum therefore matches the turnover,
                    ' while each rate's VAT gets its own line.
                    For n As Integer = 0 To n2 - 1

                        myfont = New Font("Microsoft Sans Serif", 10)
                        myheight = myfont.GetHeight(e.Graphics)

                        loeschen1 = vatView(n4)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                        loeschen1 = Format(vatView(n4)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                        PosY = PosY + myheight
                        SumVatIn = SumVatIn + vatView(n4)("STEU")

                        n4 = n4 + 1
                    Next
                    PosY = PosY + myheight
                    myfont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    myheight = myfont.GetHeight(e.Graphics)
                    loeschen1 = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                    loeschen1 = Format(SumVatIn, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                End If
            Else
                ' This branch is reached for VatInc other than 0 and 1, or when VatSum is not
                ' above 0. It prints only the plain sum, which is SumCashier here.
                PosY = PosY + myheight
                myfont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                myheight = myfont.GetHeight(e.Graphics)
                loeschen1 = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                loeschen1 = Format(SumVatIn, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
            End If

        End If
        PosY = PosY + myheight

        myfont = New Font("Microsoft Sans Serif", 8)
        myheight = myfont.GetHeight(e.Graphics)
        ' The closing rule carries the current date and time, centred on PosMid through sf2.
        loeschen1 = "------------------- " & Now & " -------------------"
        e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosMid, PosY, sf2)
        PosY = PosY + myheight


        'pettycash
        If UserStatus > 1 Then
            ' For UserStatus 1 or less, the HAVING clause limits the petty-cash list to EPerson's
            ' own entries.
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY pettyCash.Cashier"
        Else
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY pettyCash.Cashier HAVING (((pettyCash.Cashier)='" & Replace(EPerson, "'", "''") & "'))"
        End If
        ' This refills PrDayCashierT, the table the sales loop walked, with the cashiers who have
        ' petty cash. The whole section is skipped when there are none.
        FillPrDayCashier()
        Dim vatView1 As New DataView(PrDayCashierT)

        If vatView1.Count > 0 Then
            SumPet = 0
            SumDay = 0

            If UserStatus > 1 Then
                ' PettyT is now refilled with single entries (text, id, price) in place of the
                ' per-cashier sums read earlier.
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Replace(Schichtw, "'", "''") & "'))"
            Else
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) and (((pettyCash.Cashier)='" & Replace(EPerson, "'", "''") & "'))"
            End If

            FillPetty()

            myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            myheight = myfont.GetHeight(e.Graphics)

            loeschen1 = GetCaptionPr(PrLayout, "pet") & ":"
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)

            PosY = PosY + (myheight * 1.5)


            n4 = vatView1.Count
            n3 = 0
            ' Each cashier gets a bold heading followed by one line per petty-cash entry, showing
            ' its text, its id and its price.
            For I = 0 To n4 - 1

                myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                myheight = myfont.GetHeight(e.Graphics)
                loeschen1 = GetCaptionPr(PrLayout, "cashier") & ": " & vatView1(n3)("Cashier").ToString
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                Cashier = vatView1(n3)("Cashier").ToString
                PosY = PosY + (myheight * 1.5)


                Dim viewr As New DataView(PettyT)
                viewr.RowFilter = "Cashier = '" & Replace(Cashier, "'", "''") & "'"
                n2 = viewr.Count
                n7 = 0
                For n As Integer = 0 To n2 - 1

                    myfont = New Font("Microsoft Sans Serif", x10)
                    myheight = myfont.GetHeight(e.Graphics)
                    loeschen1 = viewr(n7)("text").ToString & " #" & viewr(n7)("id").ToString
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                    ' SumPet holds only the current entry. SumDay runs across all cashiers of this
                    ' section and is never reset between them, so it ends as the section's
                    ' petty-cash total.
                    SumPet = viewr(n7)("price")
                    SumDay = SumDay + SumPet
                    loeschen1 = Format(SumPet, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                    PosY = PosY + (myheight)
                    n7 = n7 + 1
                Next
                PosY = PosY + (myheight * 0.5)
                SumPet = 0
                n3 = n3 + 1
            Next 'cashier

            ' These three lines show turnover, petty cash and their difference. SumCashier comes
            ' from the sales section and SumDay from the loop above, so 1500.00 and 200.00 print
            ' 1300.00 on the net line.
            loeschen1 = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + 30, PosY)
            loeschen1 = Format(SumCashier, "#,##0.00 " & Curr)
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
            PosY = PosY + myheight

            loeschen1 = "./. " & GetCaptionPr(PrLayout, "Pet")
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + 30, PosY)
            loeschen1 = Format(SumDay, "#,##0.00 " & Curr)
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
            PosY = PosY + (myheight * 1.5)

            myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            myheight = myfont.GetHeight(e.Graphics)
            loeschen1 = GetCaptionPr(PrLayout, "Bill_Netto") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left + 30, PosY)
            loeschen1 = Format(SumCashier - SumDay, "#,##0.00 " & Curr)
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
            PosY = PosY + myheight

            myfont = New Font("Microsoft Sans Serif", x10)
            myheight = myfont.GetHeight(e.Graphics)
            loeschen1 = "------------------------------------------------------------"
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosMid, PosY, sf2)
            PosY = PosY + myheight


        End If



        'Loeschdelbon
        If UserStatus > 1 Then
            ' Deleted items are sales rows whose del is not empty, the rows that every turnover
            ' query above leaves out. For UserStatus 1 or less, the list is again limited to
            ' EPerson.
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & Replace(EPerson, "'", "''") & "')) ORDER BY sales.Cashier"
        End If
        FillPrDelPerson()
        Dim view1 As New DataView(PDDelPersonT)

        If view1.Count > 0 Then
            Dim SumDelBon As Double = 0
            SumDay = 0

            If UserStatus > 1 Then
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellprice FROM sales WHERE (((sales.del)  <> '') AND ((sales.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) ORDER BY sales.Cashier, sales.time"
            Else
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellprice FROM sales WHERE (((sales.del)  <> '') AND ((sales.SaveDate)='" & Replace(Schichtw, "'", "''") & "')) and (((sales.Cashier)='" & Replace(EPerson, "'", "''") & "')) ORDER BY sales.Cashier, sales.time"
            End If

            ' PDDelArtikelT is ordered by cashier and then by time, so each cashier's lines below
            ' come out in time order.
            FillPrDelArtikel()

            myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            myheight = myfont.GetHeight(e.Graphics)

            loeschen1 = GetCaptionPr(PrLayout, "delBons") & ":"
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)

            PosY = PosY + (myheight * 1.5)

            n4 = view1.Count
            n3 = 0
            For n As Integer = 0 To n4 - 1

                ' The cashier heading is drawn with the bold x10 font, set before the loop on the
                ' first pass and at the end of the previous pass after that.
                loeschen1 = view1(n3)("Cashier").ToString
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                Cashier = view1(n3)("Cashier").ToString
                PosY = PosY + (myheight * 1.5)

                Dim viewr As New DataView(PDDelArtikelT)
                viewr.RowFilter = "Cashier = '" & Replace(Cashier, "'", "''") & "'"
                n2 = viewr.Count
                n7 = 0
                For h As Integer = 0 To n2 - 1
                    myfont = New Font("Microsoft Sans Serif", x8)
                    myheight = myfont.GetHeight(e.Graphics)
                    ' Each deleted item prints only its time and sellTxt2 in the smaller x8 font.
                    ' No amount is printed per line.
                    loeschen1 = viewr(n7)("time").ToString & "  " & viewr(n7)("sellTxt2").ToString
                    e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, e.MarginBounds.Left, PosY)
                    ' This total adds the raw sellprice, without the promotion, local, service or
                    ' VAT terms used in the turnover queries. SumDay is cleared after each
                    ' cashier's total.
                    SumDay = SumDay + viewr(n7)("sellprice")
                    PosY = PosY + (myheight)
                    n7 = n7 + 1
                Next

                PosY = PosY + (myheight * 0.5)

                myfont = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
                myheight = myfont.GetHeight(e.Graphics)
                loeschen1 = GetCaptionPr(PrLayout, "Bill_Total")
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosX, PosY)
                loeschen1 = Format(SumDay, "#,##0.00 " & Curr)
                e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, n1, PosY, sf1)
                PosY = PosY + (myheight * 1.5)

                SumDay = 0

                n3 = n3 + 1
            Next

            ' The section closes with a rule centred on PosMid, and PosY moves one line further
            ' down.
            myfont = New Font("Microsoft Sans Serif", x10)
            myheight = myfont.GetHeight(e.Graphics)
            loeschen1 = "------------------------------------------------------------"
            e.Graphics.DrawString(loeschen1, myfont, System.Drawing.Brushes.Black, PosMid, PosY, sf2)
            PosY = PosY + myheight

        End If 'delperson


    End Sub
End Module
