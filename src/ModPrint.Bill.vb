' Draws one paper bill from top to bottom as a PrintPage handler. It reads the bill's header row
' from the sales table by Billnummer, and the item and VAT lines from billT and VatT after
' FillBill and FillVat. StartY is the running vertical cursor, and linHoehe is the line height of
' the font most recently chosen; each block draws its lines and then advances StartY. Summe
' carries the item total through discount, service, local tax and, in one VAT mode, added VAT
' before it is printed. When PrintAfterPayment is set, the payment block is printed and the flag
' and amounts are reset for the next print.
Partial Module ModPrint

    Public Sub PRI_PrintpagePaper(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim Summe As Double
        Dim tipAmount As Double
        Dim localTaxAmount As Double
        Dim PromPerc As Double
        Dim localTax As Double
        Dim serviceProz As Double
        Dim billDatTime As String = ""
        Dim tableName As String = ""
        Dim tableColor As String = ""
        Dim cashierName As String = ""
        Dim StartX As Single = e.MarginBounds.Left
        Dim StartY As Single = e.MarginBounds.Top
        ' Usable width in page units, derived from PrWeite; for example PrWeite 80 gives CInt(80 *
        ' 3.92 - 50) = CInt(263.6) = 264, which Bredde then uses as the right edge for all
        ' right-aligned amounts.
        Dim MaxWeite = CInt(PrWeite * 3.92 - 50)
        Dim Bredde As Single = MaxWeite
        ' Midpoint between the left margin and the right edge Bredde; every centred line is drawn
        ' at this x with CenterAlign.
        Dim CenterX As Single = (StartX + Bredde) * 0.5
        ' With Far alignment the string ends at the x passed to DrawString, so drawing at Bredde
        ' lines all amounts up on their right edge.
        Dim RightAlign As New StringFormat() With {.Alignment = StringAlignment.Far}
        Dim CenterAlign As New StringFormat() With {.Alignment = StringAlignment.Center}
        Dim fBase As New Font("Microsoft Sans Serif", x10, FontStyle.Regular)

        Dim linHoehe As Single = fBase.GetHeight(e.Graphics)
        ' Integer copy of the base-font line height, kept because linHoehe is overwritten by the
        ' logo height below; it is used only as the gap under the logo.
        Dim linHoeheInt As Integer = CInt(linHoehe)

        Dim txtOut As String

        Dim strLogo As String = Logo
        Dim logoImage As Image

        ' Without a logo file the header starts directly at the top margin.
        If IO.File.Exists(strLogo) Then
            logoImage = Image.FromFile(strLogo)
            With logoImage
                Dim aspectRatio = .Height / .Width
                Dim imgWidth As Integer = CInt(Bredde)
                ' Height scaled to the same ratio as the width: a 400 x 200 image with Bredde 264
                ' gives 200 / (400 / 264) = 132.
                Dim imgHeight = CInt(.Height / (.Width / imgWidth))
                ' X is always 0 here because imgWidth equals Bredde, so the logo starts at the
                ' page origin rather than at StartX.
                Dim relImgTopLeft = New Point(CInt((Bredde - imgWidth) / 2), CInt(StartY))
                Dim imgRect As New Rectangle(relImgTopLeft.X, relImgTopLeft.Y, imgWidth, CInt(imgWidth * aspectRatio))
                e.Graphics.DrawImage(logoImage, imgRect)
                ' linHoehe temporarily holds the image height; it is recomputed from the heading
                ' font before any text is drawn.
                linHoehe = imgHeight
                ' Text below the logo starts one line of the base font below the bottom of the
                ' scaled image.
                StartY = StartY + linHoehe + linHoeheInt
            End With
            ' Image.FromFile keeps the file open until the image is disposed, so releasing it here
            ' frees the logo file once it has been drawn.
            logoImage.Dispose()

        End If


        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT tablename, tablecolor, billDatTime, Cashier, PromPerc, local, service FROM sales WHERE billNr=@billNr"
        ' The bill number is bound as a parameter rather than concatenated into the SQL text.
        sqlite_cmd.Parameters.AddWithValue("@billNr", Billnummer)

        SQLconn1.Open()
        Try
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            ' If no sales row matches, the percentages stay 0 and the strings stay empty, so the
            ' discount, service and local-tax blocks are skipped and the table line prints only
            ' the separators.
            If (sqlR.HasRows() = True) Then
                PromPerc = sqlR.Item("PromPerc")
                localTax = sqlR.Item("local")
                serviceProz = sqlR.Item("service")
                billDatTime = sqlR.Item("billDatTime").ToString
                tableName = sqlR.Item("tablename").ToString
                tableColor = sqlR.Item("tablecolor").ToString
                cashierName = sqlR.Item("Cashier").ToString
            End If
        Finally
            ' Runs on success and on exceptions alike, so the shared connection is closed again
            ' before any drawing continues.
            If sqlR IsNot Nothing Then sqlR.Close()
            SQLconn1.Close()
        End Try

        'Die Kopfdaten Kunde etc

        fBase = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        ' Each font change is followed by GetHeight, so the spacing that follows matches the font
        ' just drawn.
        linHoehe = fBase.GetHeight(e.Graphics)

        txtOut = Owner1
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe * 1.5

        fBase = New Font("Microsoft Sans Serif", x10)
        linHoehe = fBase.GetHeight(e.Graphics)
        txtOut = Street
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe
        ' The postal code is prefixed only when it has more than one character; "1" or an empty
        ' code prints Ort alone.
        txtOut = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe
        txtOut = Telefon
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe * 2

        fBase = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
        linHoehe = fBase.GetHeight(e.Graphics)
        ' Bill captions come from GetCaptionPr keyed by the printer layout PrLayout, not by the UI
        ' language.
        txtOut = GetCaptionPr(PrLayout, "Bill_head")
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe

        fBase = New Font("Microsoft Sans Serif", x10)
        linHoehe = fBase.GetHeight(e.Graphics)
        ' Pads the number to eight digits: bill 42 prints as "#00000042".
        txtOut = "#" & Format(Billnummer, "00000000")
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe * 3

        ' The tax id line and its spacing are omitted entirely when TaxId is shorter than two
        ' characters.
        If Len(TaxId) > 1 Then
            txtOut = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            StartY = StartY + linHoehe
        End If

        ' Uses the table name and colour read from the sales row above.
        txtOut = GetCaptionPr(PrLayout, "table") & ": " & tableName & " / " & tableColor
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
        StartY = StartY + linHoehe
        txtOut = GetCaptionPr(PrLayout, "serv") & ": " & cashierName
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
        StartY = StartY + linHoehe
        ' Printed exactly as stored in the sales row, without reformatting.
        txtOut = billDatTime
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
        StartY = StartY + linHoehe * 1.5

        ' Fixed-length divider centred on CenterX; its printed width depends on the font, not on
        ' Bredde.
        txtOut = "------------------------------------------------------------"
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe * 1.5

        'Die Artikel und Mengen

        FillBill()
        Dim count As Integer
        ' The view is built over billT after FillBill is called, so it shows whatever rows that
        ' call leaves there.
        Dim billView As DataView = New DataView(billT)
        count = billView.Count
        If count > 0 Then
            With billView
                Dim x As Integer = 0
                ' x and i advance together; x is the row index actually used.
                For i = 0 To count - 1
                    ' PrLangu 2 prints sellTxt, and every other value prints sellTxt2.
                    If PrLangu = 2 Then
                        txtOut = billView(x)("Anz").ToString & " x " & billView(x)("sellTxt").ToString
                    Else
                        txtOut = billView(x)("Anz").ToString & " x " & billView(x)("sellTxt2").ToString
                    End If
                    ' Everything from the first slash on is dropped: "2 x Soup/Suppe" prints as "2
                    ' x Soup".
                    If InStr(1, txtOut, "/") > 0 Then
                        txtOut = Mid(txtOut, 1, InStr(1, txtOut, "/") - 1)
                    End If
                    'for line break:
                    If Len(txtOut) > 28 And Bredde < 400 Then
                        Dim ilen As Integer
                        ' Wrapping applies only on narrow paper (Bredde under 400) to texts over
                        ' 28 characters. "3 x Grilled chicken with rice and salad" (39 characters)
                        ' has its first space at or after position 17 at position 20, so row one
                        ' is "3 x Grilled chicken" and row two starts at that space. With no such
                        ' space, the cut is at 25 characters.
                        If InStr(17, txtOut, " ") Then
                            strTeil1 = Left(txtOut, InStr(17, txtOut, " ") - 1)
                            ilen = Len(strTeil1) + 1
                        Else
                            strTeil1 = Left(txtOut, 25)
                            ilen = Len(strTeil1) + 1
                        End If
                        ' Six spaces indent the continuation; at most 50 characters of the
                        ' remainder are kept and any further text is not printed.
                        strTeil2 = "      " & Mid(txtOut, ilen, 50)
                        e.Graphics.DrawString(strTeil1, fBase, Brushes.Black, StartX, StartY)
                        StartY = StartY + linHoehe
                        e.Graphics.DrawString(strTeil2, fBase, Brushes.Black, StartX, StartY)
                    Else
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                    End If

                    ' On a wrapped item StartY has already moved down, so the price appears beside
                    ' the second row.
                    txtOut = Format(billView(x)("Summevonsellprice"), "#,##0.00 " & Curr)
                    ' Summe is the sum of the item prices and is the base for every later
                    ' percentage.
                    Summe = Summe + billView(x)("Summevonsellprice")
                    e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
                    StartY = StartY + linHoehe
                    x = x + 1
                Next

            End With

            ' The closing divider is drawn only when the bill has items.
            StartY = StartY + linHoehe * 0.5
            txtOut = "------------------------------------------------------------"
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
            StartY = StartY + linHoehe * 1.5
        End If

        ' The discount is a percentage of the item total: Summe 50.00 with PromPerc 10 prints a
        ' subtotal of 50.00 and a discount of 5.00.
        If PromPerc > 0 Then
            fBase = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
            fBase = New Font("Microsoft Sans Serif", x10)
            txtOut = "./. " & GetCaptionPr(PrLayout, "discount") & " " & PromPerc & " %"
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe * PromPerc / 100, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
            ' From here Summe is the discounted amount, 45.00 in the example above.
            Summe = Summe - (Summe * PromPerc / 100)
        End If

        ' A single subtotal is printed before the service and local-tax lines, whichever of them
        ' apply.
        If serviceProz > 0 Or localTax > 0 Then
            fBase = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
        End If

        If serviceProz > 0 Then
            fBase = New Font("Microsoft Sans Serif", x10)
            txtOut = GetCaptionPr(PrLayout, "serv") & " " & serviceProz & " %"
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            ' Service is taken from the discounted Summe, not from the items: 45.00 at 10 % gives
            ' 4.50.
            tipAmount = Summe * serviceProz / 100
            txtOut = Format(tipAmount, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
        End If

        If localTax > 0 Then
            fBase = New Font("Microsoft Sans Serif", x10)
            txtOut = GetCaptionPr(PrLayout, "locTax") & " " & localTax & " %"
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            ' Local tax uses the same base as service, not base plus service: 45.00 at 5 % gives
            ' 2.25.
            localTaxAmount = Summe * localTax / 100
            txtOut = Format(localTaxAmount, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
        End If

        ' Amounts of skipped sections are still 0, so this adds only what was printed: 45.00 +
        ' 4.50 + 2.25 = 51.75.
        Summe = Summe + tipAmount + localTaxAmount

        ' With VatInc 0 the total is printed unchanged and the VAT rows are listed beside it; with
        ' VatInc 1 each VAT amount is added to the total; otherwise, including VatSum 0, only the
        ' total is printed.
        If VatInc = 0 And VatSum > 0 Then
            StartY = StartY + linHoehe * 1.5
            fBase = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe
            FillVat()
            Dim vatView As DataView = New DataView(VatT)
            count = vatView.Count
            ' Several rates get a four-column table; a single rate gets one line, and no VAT rows
            ' print nothing further.
            If count > 1 Then
                fBase = New Font("Microsoft Sans Serif", x10)
                linHoehe = fBase.GetHeight(e.Graphics)
                txtOut = "------------------------------------------------------------"
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
                StartY = StartY + linHoehe
                txtOut = GetCaptionPr(PrLayout, "incl")
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                txtOut = GetCaptionPr(PrLayout, "Bill_Netto")
                ' The columns start at StartX plus one quarter and one half of Bredde; the gross
                ' column is right-aligned at Bredde like every other amount.
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX + Bredde / 4, StartY)
                txtOut = GetCaptionPr(PrLayout, "Bill_F5")
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX + Bredde / 4 * 2, StartY)
                txtOut = GetCaptionPr(PrLayout, "BillBrutto")
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
                StartY = StartY + linHoehe

                With vatView
                    Dim x As Integer = 0
                    For i = 0 To count - 1
                        txtOut = vatView(x)("VAT").ToString & " %"
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                        txtOut = Format(vatView(x)("Net"), "#,##0.00")
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX + Bredde / 4, StartY)
                        txtOut = Format(vatView(x)("STEU"), "#,##0.00")
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX + Bredde / 4 * 2, StartY)
                        txtOut = Format(vatView(x)("Brut"), "#,##0.00")
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
                        StartY = StartY + linHoehe
                        x = x + 1
                    Next

                    txtOut = "------------------------------------------------------------"
                    e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)

                End With
            ElseIf count = 1 Then
                ' With a single VAT rate only its percentage and tax amount are printed, with no
                ' net or gross columns.
                fBase = New Font("Microsoft Sans Serif", x10)
                linHoehe = fBase.GetHeight(e.Graphics)
                txtOut = GetCaptionPr(PrLayout, "inclVat") & " " & vatView(0)("VAT").ToString & " %"
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                txtOut = Format(vatView(0)("STEU"), "#,##0.00 ") & Curr
                e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            End If
        ElseIf VatInc = 1 And VatSum > 0 Then
            ' Here the printed subtotal excludes VAT, and the total below is that subtotal plus
            ' every STEU row.
            fBase = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5
            FillVat()
            Dim vatView As DataView = New DataView(VatT)
            count = vatView.Count
            With vatView
                Dim x As Integer = 0
                If count > 0 Then
                    For i = 0 To count - 1
                        fBase = New Font("Microsoft Sans Serif", x10)
                        linHoehe = fBase.GetHeight(e.Graphics)
                        txtOut = vatView(x)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                        txtOut = Format(vatView(x)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
                        StartY = StartY + linHoehe
                        ' Summe 51.75 with one row of STEU 9.83 gives a printed sum of 61.58.
                        Summe = Summe + vatView(x)("STEU")
                        x = x + 1
                    Next
                    StartY = StartY + linHoehe
                    fBase = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
                    linHoehe = fBase.GetHeight(e.Graphics)
                    txtOut = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
                    txtOut = Format(Summe, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
                End If
            End With
        Else
            ' Neither VAT mode applies, so Summe is printed as the final sum.
            StartY = StartY + linHoehe
            fBase = New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(Summe, "#,##0.00 " & Curr)
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
        End If


        ' The paid amount and change come from cuspay and cusrest; their captions use GetCaption
        ' with idLang instead of the printer layout.
        If PrintAfterPayment = True Then    'Zahlung
            StartY = StartY + linHoehe * 2
            fBase = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
            linHoehe = fBase.GetHeight(e.Graphics)
            txtOut = GetCaption(idLang, "payment")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(cuspay, "#,##0.00 ") & Curr
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            StartY = StartY + linHoehe * 1.5

            txtOut = GetCaption(idLang, "rest")
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, StartX, StartY)
            txtOut = Format(cusrest, "#,##0.00 ") & Curr
            e.Graphics.DrawString(txtOut, fBase, Brushes.Black, Bredde, StartY, RightAlign)
            ' The flag and both amounts are cleared so that a later reprint without a new payment
            ' omits this block.
            PrintAfterPayment = False

            cuspay = 0
            cusrest = 0
        End If

        'the Footer
        StartY = StartY + linHoehe * 2
        ' The footer texts FE1 and FE2 are centred in bold below whichever total block ran.
        fBase = New Font("Microsoft Sans Serif", x10, FontStyle.Bold)
        linHoehe = fBase.GetHeight(e.Graphics)
        txtOut = FE1
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)
        StartY = StartY + linHoehe * 1.5
        txtOut = FE2
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)


        StartY = StartY + linHoehe * 2

        fBase = New Font("Microsoft Sans Serif", x8)
        linHoehe = fBase.GetHeight(e.Graphics)
        ' The last line uses the smallest font and is centred like the header.
        txtOut = "Software: " & DistriWWW
        e.Graphics.DrawString(txtOut, fBase, Brushes.Black, CenterX, StartY, CenterAlign)

    End Sub

End Module
