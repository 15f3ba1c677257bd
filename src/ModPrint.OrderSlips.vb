' Three PrintPage handlers draw receipt-style slips onto a printer page from module-level state
' and from the SalesT and SalesAnzT tables. That state includes the table name and color, the
' server, the owner text, the language and the paper width. Each handler takes the right edge from
' PrWeite and centers text between it and the left margin. It then draws lines top-down, adding
' the current font's height to a running topMargin after each line. FRUE_Printpage lists filtered
' items with bold headings and wrapped text, PRLady_PrintpagePaper prints a short header block,
' and PRO_Printpage prints earlier and new items with prices and a total. None of them sets
' HasMorePages, so each slip is one page.
Imports System.Drawing.Printing

Partial Module ModPrint

#Region "Order Printing"

    ''' <summary>
    ''' Lists the items of the current table (TBname / TBcolor) whose makeby is 'F' and giveleo is
    ''' 0. It draws a header block and the table line, then one block per row. Each row is either a
    ''' bold heading or a quantity-plus-text entry closed by an underscore rule.
    ''' </summary>
    Public Sub FRUE_Printpage(ByVal sender As Object, _
                    ByVal e As PrintPageEventArgs)

        With e

            ' MarginBounds supplies only the left and top start points; the right edge is computed
            ' from PrWeite, so the layout width follows the configured paper width rather than the
            ' printer's margins.
            Dim leftMargin As Single = .MarginBounds.Left
            Dim topMargin As Single = .MarginBounds.Top

            ' Assigning the Double result to Int32 rounds it: for PrWeite 80 the value is 80 *
            ' 3.92 - 50 = 263.6, stored as 264.
            Dim intWidth As Int32 = PrWeite * 3.92 - 50
            Dim rightMargin As Single = intWidth

            ' --------------------------------------------

            Dim centerMargin As Single = (leftMargin + rightMargin) * 0.5

            Dim sf As New StringFormat With {.Alignment = StringAlignment.Far}
            ' sfc centers each string on the X passed to DrawString, so centered lines are drawn
            ' at centerMargin; with leftMargin 100 and rightMargin 264 that point is 182.
            Dim sfc As New StringFormat With {.Alignment = StringAlignment.Center}

            Dim Schrift As New Font("Microsoft Sans Serif", x10)
            ' lineheight must be recomputed whenever Schrift changes, because every line advance
            ' below uses it; a stale height would make lines overlap or leave gaps.
            Dim lineheight As Single = Schrift.GetHeight(.Graphics)
            Dim stringtoprint As String

            ' --------------------------------------------
            stringtoprint = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k3") & " <"
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
            ' Advancing by two line heights leaves one empty line between the title and the owner
            ' text.
            topMargin = topMargin + lineheight * 2

            stringtoprint = Owner1
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
            topMargin = topMargin + lineheight * 2

            stringtoprint = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight

            ' Now is converted to text using the current culture's date and time format.
            stringtoprint = Now
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight * 2

            ' ------------------------------------------------
            Schrift = New Font("Microsoft Sans Serif", 20)
            ' The table line uses the large font, so its advance uses the new height as well.
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = TBname & " / " & TBcolor
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight

            ' The dash separator is picked by paper width: the short one below 70, the long one
            ' above 100, and the middle one from 70 through 100.
            If PrWeite < 70 Then
                stringtoprint = "-------------------------"
            Else
                If PrWeite > 100 Then
                    stringtoprint = "------------------------------------------------------------"
                Else
                    stringtoprint = "---------------------------------"
                End If
            End If
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)

            topMargin = topMargin + lineheight

            ' ------------------------------------------------

            Dim X1 As Int32, Drows As Int32
            Dim DViewSbefore As New DataView

            ' With Wait set, rows come from SalesT sorted by id and each counts as one item;
            ' otherwise they come from SalesAnzT, whose AnzS column supplies the quantity printed
            ' below.
            If Wait = True Then
                DViewSbefore = New DataView(SalesT) 'Bestellt
                DViewSbefore.Sort = "id"
            Else
                DViewSbefore = New DataView(SalesAnzT) 'Bezahlt
            End If
            ' Restricts the view to the current table and color plus the makeby and giveleo
            ' criteria; the filter is set after the source is chosen, so both branches share it.
            DViewSbefore.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'F' and giveleo = 0"
            ' Drows is fixed here, and the loop reads rows by index X1, which runs from 0 to Drows
            ' - 1 in step with i.
            Drows = DViewSbefore.Count

            If Drows > 0 Then
                X1 = 0
                With DViewSbefore
                    For i As Int32 = 0 To Drows - 1
                        ' A row whose sellNr text equals 100001 is drawn as a bold heading with
                        ' half a line of extra space above it, instead of as an item.
                        If DViewSbefore.Item(X1)("sellNr").ToString = 100001 Then
                            topMargin = topMargin + lineheight * 0.5
                            Schrift = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                            lineheight = Schrift.GetHeight(e.Graphics)

                            If PrLangu = 2 Then
                                stringtoprint = DViewSbefore.Item(X1)("sellTxt").ToString 'Printd
                            Else
                                stringtoprint = DViewSbefore.Item(X1)("sellTxt2").ToString
                            End If
                            ' Only the text before the first slash is kept, so "Soups/Other"
                            ' prints as "Soups"; text without a slash is unchanged.
                            If InStr(1, stringtoprint, "/") > 0 Then stringtoprint = Mid(stringtoprint, 1, InStr(1, stringtoprint, "/") - 1)
                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                            topMargin = topMargin + lineheight

                            ' Switching back to the regular size before the rule makes both the
                            ' underscore line and its advance use the smaller height.
                            Schrift = New Font("Microsoft Sans Serif", x10)
                            lineheight = Schrift.GetHeight(e.Graphics)

                            If PrWeite < 70 Then
                                stringtoprint = "___________________________"
                            Else
                                If PrWeite > 100 Then
                                    stringtoprint = "__________________________________________________"
                                Else
                                    stringtoprint = "______________________________"
                                End If
                            End If
                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                            topMargin = topMargin + lineheight

                        Else
                            ' Item rows print a quantity line at size 16, then the item text in
                            ' x12, then an underscore rule.
                            Schrift = New Font("Microsoft Sans Serif", 16)

                            If Wait = True Then
                                ' SalesT rows carry no quantity here, so each prints as one unit;
                                ' with Wait false, a row with AnzS 3 and sellNr 42 prints "3 x
                                ' 42".
                                stringtoprint = "1 x " & DViewSbefore.Item(X1)("sellNr").ToString 'Printd
                            Else
                                stringtoprint = DViewSbefore.Item(X1)("AnzS").ToString & " x " & DViewSbefore.Item(X1)("sellNr").ToString 'Printd
                            End If
                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                            ' The height is taken after drawing but before advancing, so the
                            ' size-16 quantity line advances by its own height and not by the
                            ' previous font's.
                            lineheight = Schrift.GetHeight(e.Graphics)
                            topMargin = topMargin + lineheight

                            Schrift = New Font("Microsoft Sans Serif", x12)
                            lineheight = Schrift.GetHeight(e.Graphics)

                            ' PrLangu 2 selects the sellTxt column; any other value selects
                            ' sellTxt2.
                            If PrLangu = 2 Then
                                stringtoprint = DViewSbefore.Item(X1)("sellTxt").ToString 'Printd
                            Else
                                stringtoprint = DViewSbefore.Item(X1)("sellTxt2").ToString
                            End If

                            ' Texts longer than Txtlaenge35 are split into up to four lines. Each
                            ' piece ends before the first space found at or after position
                            ' Txtlaenge25, or is cut at Txtlaenge30 characters when no such space
                            ' exists. A remainder shorter than Txtlaenge30 is printed whole and
                            ' ends the split.
                            If Len(stringtoprint) > Txtlaenge35 Then
                                Dim Stringanfang, Print1neu, Print2neu As Int32
                                If InStr(Txtlaenge25, stringtoprint, " ") Then
                                    strTeil1 = Mid(stringtoprint, 1, InStr(Txtlaenge25, stringtoprint, " ") - 1)
                                    Print1neu = Len(strTeil1) + 1
                                Else
                                    strTeil1 = Mid(stringtoprint, 1, Txtlaenge30)
                                    Print1neu = Len(strTeil1) + 1
                                End If
                                ' The rest is taken from the character after the first piece, at
                                ' most 100 characters.
                                strTeilZW = Mid(stringtoprint, Print1neu, 100)
                                e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, leftMargin, topMargin)
                                topMargin = topMargin + lineheight

                                If Len(strTeilZW) < Txtlaenge30 Then
                                    e.Graphics.DrawString(strTeilZW, Schrift, Brushes.Black, leftMargin, topMargin)
                                    topMargin = topMargin + lineheight
                                Else
                                    ' The second piece is cut the same way from the remainder.
                                    ' Print2neu tracks where the third piece starts in the full
                                    ' stringtoprint, because the next remainder is sliced from the
                                    ' original text rather than from strTeilZW.
                                    If InStr(Txtlaenge25, strTeilZW, " ") Then
                                        strTeil2 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                        Print2neu = Print1neu + Len(strTeil2) + 1
                                    Else
                                        strTeil2 = Mid(strTeilZW, 1, Txtlaenge30)
                                        Print2neu = Print1neu + Len(strTeil2)
                                    End If
                                    strTeilZW = Mid(stringtoprint, Print2neu, 100)
                                    e.Graphics.DrawString(strTeil2, Schrift, Brushes.Black, leftMargin, topMargin)
                                    topMargin = topMargin + lineheight

                                    If Len(strTeilZW) < Txtlaenge30 Then
                                        e.Graphics.DrawString(strTeilZW, Schrift, Brushes.Black, leftMargin, topMargin)
                                        topMargin = topMargin + lineheight
                                    Else
                                        ' At this stage a third piece is cut, and whatever remains
                                        ' from Print1neu on is printed as the final line whatever
                                        ' its length, up to 100 characters.
                                        If InStr(Txtlaenge25, strTeilZW, " ") Then
                                            strTeil1 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                            Print1neu = Print2neu + Len(strTeil1) + 1
                                        Else
                                            strTeil1 = Mid(strTeilZW, 1, Txtlaenge30)
                                            Print1neu = Print2neu + Len(strTeil1)
                                        End If
                                        strTeilZW = Mid(stringtoprint, Print1neu, 100)
                                        e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, leftMargin, topMargin)
                                        topMargin = topMargin + lineheight
                                        e.Graphics.DrawString(strTeilZW, Schrift, Brushes.Black, leftMargin, topMargin)
                                        topMargin = topMargin + lineheight
                                    End If
                                End If
                            Else
                                ' Texts within Txtlaenge35 take a single line.
                                e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                                topMargin = topMargin + lineheight
                            End If

                            ' Each item ends with an underscore rule sized by PrWeite, using the
                            ' same 70 and 100 thresholds as the dash separator.
                            If PrWeite < 70 Then
                                stringtoprint = "___________________________"
                            Else
                                If PrWeite > 100 Then
                                    stringtoprint = "__________________________________________________"
                                Else
                                    stringtoprint = "______________________________"
                                End If
                            End If
                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                            topMargin = topMargin + lineheight
                        End If

                        ' X1 advances in step with i, so it always equals i.
                        X1 = X1 + 1
                    Next i
                End With
            End If
        End With

    End Sub

    ''' <summary>
    ''' Prints a compact header. The owner text in bold, the date and time in small type and the
    ''' PrTxt message in bold are centered, and the server line is right-aligned.
    ''' </summary>
    Public Sub PRLady_PrintpagePaper(ByVal sender As Object, _
                      ByVal e As PrintPageEventArgs)

        With e

            Dim leftMargin As Single = .MarginBounds.Left
            Dim topMargin As Single = .MarginBounds.Top

            Dim intWidth As Int32 = PrWeite * 3.92 - 50
            Dim rightMargin As Single = intWidth

            ' --------------------------------------------

            Dim centerMargin As Single = (leftMargin + rightMargin) * 0.5

            Dim sf As New StringFormat With {.Alignment = StringAlignment.Far}
            Dim sfc As New StringFormat With {.Alignment = StringAlignment.Center}

            Dim Schrift As New Font("Microsoft Sans Serif", x12, FontStyle.Bold)
            Dim lineheight As Single = Schrift.GetHeight(.Graphics)
            Dim stringtoprint As String


            ' --------------------------------------------

            stringtoprint = Owner1
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)

            ' Advancing 1.5 line heights after each centered block adds half a line of spacing.
            topMargin = topMargin + lineheight * 1.5

            Schrift = New Font("Microsoft Sans Serif", x8)
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = Now
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)

            topMargin = topMargin + lineheight * 1.5

            ' ---------------------------------------------------
            Schrift = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = PrTxt
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)

            topMargin = topMargin + lineheight * 1.5

            ' ---------------------------------------------------

            Schrift = New Font("Microsoft Sans Serif", x8)
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
            ' With Far alignment the string ends at rightMargin, so the server line sits flush
            ' with the computed right edge instead of starting there.
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, rightMargin, topMargin, sf)
            topMargin = topMargin + lineheight


        End With

    End Sub

    ''' <summary>
    ''' Prints an order slip with the table, server, order number and time. Earlier items (giveleo
    ''' '1') follow unless OnlyNewOrder is 1, then the current items (giveleo '0'), each with its
    ''' price at the right edge. The sum of all listed prices and footer lines close the slip.
    ''' </summary>
    Public Sub PRO_Printpage(ByVal sender As Object, _
                              ByVal e As PrintPageEventArgs)

        With e

            Dim leftMargin As Single = .MarginBounds.Left
            Dim topMargin As Single = .MarginBounds.Top

            Dim intWidth As Int32 = PrWeite * 3.92 - 50
            Dim rightMargin As Single = intWidth

            ' --------------------------------------------

            Dim centerMargin As Single = (leftMargin + rightMargin) * 0.5

            Dim sf As New StringFormat With {.Alignment = StringAlignment.Far}
            Dim sfc As New StringFormat With {.Alignment = StringAlignment.Center}

            Dim Schrift As New Font("Microsoft Sans Serif", x10)
            Dim lineheight As Single = Schrift.GetHeight(.Graphics)
            Dim stringtoprint As String


            ' --------------------------------------------
            ' Orderbon
            stringtoprint = " >" & GetCaptionPr(PrLayout, "orderbon") & " <" 'Orderbon
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
            topMargin = topMargin + lineheight * 2

            stringtoprint = Owner1
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)

            topMargin = topMargin + lineheight * 2

            Schrift = New Font("Microsoft Sans Serif", x12)
            lineheight = Schrift.GetHeight(.Graphics)

            ' The table line is drawn in x12 and followed by a blank line before the smaller
            ' detail lines.
            stringtoprint = TBname & " / " & TBcolor 'Printd
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight * 2

            Schrift = New Font("Microsoft Sans Serif", x10)
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = GetCaptionPr(PrLayout, "serv") & ": " & EPerson 'Printd
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight

            ' The order number is appended after the CapOrd caption with "  # " between them.
            stringtoprint = GetCaptionPr(PrLayout, "CapOrd") & "  # " & OrdNr 'Printd
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight

            stringtoprint = Now
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
            topMargin = topMargin + lineheight * 2
            ' ------------------------------------------------

            Dim X1 As Int32, Drows As Int32
            ' Summe collects prices from both the earlier and the current section, so the printed
            ' total covers every listed item.
            Dim Summe As Double = 0.0
            '-----------------------------------------------------------------bezahlte

            If OnlyNewOrder = 1 Then
            Else
                ' This section is skipped when OnlyNewOrder is 1, so such slips show only the
                ' current items and their total; sellNr below 100001 keeps heading rows out.
                Dim DViewSbefore As New DataView(SalesAnzT)
                DViewSbefore.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001 and giveleo = '1'"
                Drows = DViewSbefore.Count

                If Drows > 0 Then
                    With DViewSbefore
                        ' The obBefore caption is framed by dashes and centered; after the earlier
                        ' list, a matching obNew caption introduces the current items.
                        stringtoprint = "--------" & GetCaptionPr(PrLayout, "obBefore") & "--------"
                        e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
                        topMargin = topMargin + lineheight * 2

                        X1 = 0
                        For i As Int32 = 0 To Drows - 1
                            If PrLangu = 2 Then
                                stringtoprint = DViewSbefore.Item(X1)("AnzS").ToString & " x " & DViewSbefore.Item(X1)("sellTxt").ToString 'Printd
                            Else
                                stringtoprint = DViewSbefore.Item(X1)("AnzS").ToString & " x " & DViewSbefore.Item(X1)("sellTxt2").ToString
                            End If
                            If InStr(1, stringtoprint, "/") > 0 Then stringtoprint = Mid(stringtoprint, 1, InStr(1, stringtoprint, "/") - 1)
                            ' Long lines are wrapped only on narrow paper (rightMargin under 400,
                            ' i.e. PrWeite below about 115). For example, "2 x Grilled chicken
                            ' with rice and salad" has 39 characters, and the first space at or
                            ' after position 17 is at 20. The first line is then "2 x Grilled
                            ' chicken" and the second is six spaces plus " with rice and salad".
                            If Len(stringtoprint) > 28 And rightMargin < 400 Then
                                Dim kkint As Int32
                                If InStr(17, stringtoprint, " ") <> 0 Then
                                    strTeil1 = Left(stringtoprint, InStr(17, stringtoprint, " ") - 1)
                                    kkint = Len(strTeil1) + 1
                                Else
                                    strTeil1 = Left(stringtoprint, 25)
                                    kkint = Len(strTeil1) + 1
                                End If
                                strTeil2 = "      " & Mid(stringtoprint, kkint, 50)
                                e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, leftMargin, topMargin)
                                topMargin = topMargin + lineheight
                                ' After wrapping, topMargin already sits on the second line, so
                                ' the price drawn next lines up with the continuation rather than
                                ' the first line.
                                e.Graphics.DrawString(strTeil2, Schrift, Brushes.Black, leftMargin, topMargin)
                            Else
                                e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                            End If

                            ' The price is formatted with grouping and two decimals and followed
                            ' by Curr; 1234.5 becomes "1,234.50 " plus Curr under a culture with
                            ' comma grouping and a period decimal point.
                            stringtoprint = Format(DViewSbefore.Item(X1)("Summevonsellprice"), "#,##0.00 " & Curr)

                            ' The raw column value is added to the total, not the formatted
                            ' string.
                            Summe = Summe + DViewSbefore.Item(X1)("Summevonsellprice")

                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, rightMargin, topMargin, sf)

                            ' Each item advances 1.5 line heights, leaving half a line between
                            ' items.
                            topMargin = topMargin + (lineheight * 1.5)
                            X1 = X1 + 1
                        Next i
                        topMargin = topMargin + lineheight

                        stringtoprint = "--------" & GetCaptionPr(PrLayout, "obNew") & "--------"
                        e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
                        topMargin = topMargin + lineheight * 2

                    End With
                End If
            End If

            '-----------------------------------------------------------------aktuelle

            Dim DViewSaft As New DataView(SalesAnzT)
            ' The same query as the earlier section but with giveleo '0'; these rows form the
            ' current order.
            DViewSaft.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001 and giveleo = '0'"
            Drows = DViewSaft.Count

            If Drows > 0 Then
                ' Summe is still zero here when the earlier section was skipped, found no rows, or
                ' its prices add up to zero. In that case a dash line opens the list in place of
                ' the obNew caption.
                If Summe = 0.0 Then
                    stringtoprint = "------------------------------------------------------------"
                    .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
                    topMargin = topMargin + lineheight * 2
                End If

                X1 = 0
                With DViewSaft
                    For i As Int32 = 0 To Drows - 1
                        If PrLangu = 2 Then
                            stringtoprint = DViewSaft.Item(X1)("AnzS").ToString & " x " & DViewSaft.Item(X1)("sellTxt").ToString 'Printd
                        Else
                            stringtoprint = DViewSaft.Item(X1)("AnzS").ToString & " x " & DViewSaft.Item(X1)("sellTxt2").ToString
                        End If
                        If InStr(1, stringtoprint, "/") > 0 Then stringtoprint = Mid(stringtoprint, 1, InStr(1, stringtoprint, "/") - 1)
                        If Len(stringtoprint) > 28 And rightMargin < 400 Then
                            Dim kkint As Int32
                            If InStr(17, stringtoprint, " ") <> 0 Then
                                strTeil1 = Left(stringtoprint, InStr(17, stringtoprint, " ") - 1)
                                kkint = Len(strTeil1) + 1
                            Else
                                strTeil1 = Left(stringtoprint, 25)
                                kkint = Len(strTeil1) + 1
                            End If
                            strTeil2 = "      " & Mid(stringtoprint, kkint, 50)
                            e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, leftMargin, topMargin)
                            topMargin = topMargin + lineheight
                            e.Graphics.DrawString(strTeil2, Schrift, Brushes.Black, leftMargin, topMargin)
                        Else
                            e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, leftMargin, topMargin)
                        End If

                        stringtoprint = Format(DViewSaft.Item(X1)("Summevonsellprice"), "#,##0.00 " & Curr)

                        Summe = Summe + DViewSaft.Item(X1)("Summevonsellprice")


                        e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, rightMargin, topMargin, sf)

                        topMargin = topMargin + (lineheight * 1.5)

                        X1 = X1 + 1
                    Next i

                    ' A closing dash line separates the items from the total.
                    stringtoprint = "------------------------------------------------------------"
                    e.Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
                    topMargin = topMargin + lineheight * 2
                End With
            End If
            ' The total is drawn in the larger x12 font, right-aligned at rightMargin; when no
            ' rows matched, it prints a zero sum.
            Schrift = New Font("Microsoft Sans Serif", x12)
            lineheight = Schrift.GetHeight(.Graphics)

            stringtoprint = GetCaptionPr(PrLayout, "sum") & " " & Format(Summe, "#,##0.00 " & Curr)
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, rightMargin, topMargin, sf)
            topMargin = topMargin + lineheight * 2

            Schrift = New Font("Microsoft Sans Serif", x10)
            lineheight = Schrift.GetHeight(.Graphics)

            ' FuO1 and FuO2 are centered footer lines, with 1.5 and then 2 line heights of spacing
            ' after them.
            stringtoprint = FuO1 'Printd
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
            topMargin = topMargin + lineheight * 1.5

            stringtoprint = FuO2 'Printd
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)
            topMargin = topMargin + lineheight * 2

            ' --------------------------------------

            Schrift = New Font("Microsoft Sans Serif", x8)
            lineheight = Schrift.GetHeight(.Graphics)

            ' The last line uses the smallest font, and topMargin is not advanced after it because
            ' nothing follows.
            stringtoprint = "Software: " & DistriWWW
            .Graphics.DrawString(stringtoprint, Schrift, Brushes.Black, centerMargin, topMargin, sfc)


        End With

    End Sub

#End Region

End Module
