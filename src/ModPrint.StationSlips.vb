Partial Module ModPrint

    ''' <summary>
    ''' Prints the bar slip (station 'B', caption key "b1"). PRK_Printpage and PRTK_Printpage repeat
    ''' this body with another caption key, station letter and width, so a layout change has to be
    ''' made in all three. The handler never sets e.HasMorePages, so the job always ends after this
    ''' one page, however many rows match.
    ''' </summary>
    Public Sub PRD_Printpage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' ptop is the running vertical cursor. After each drawn line the current line height is
        ' added to it, so every later line lands below the one before.
        Dim pleft, ptop, pwidth As Single
        Dim strText As String

        pleft = e.MarginBounds.Left
        ptop = e.MarginBounds.Top

        ' Example: PrWeite = 80 gives 313.6, which CInt rounds to 314.
        pwidth = CInt(PrWeite * 3.92)

        ' miMitte is the x position given to the centre-aligned format fmt10. Each centred string
        ' is centred on that single point, not inside a rectangle.
        Dim miMitte As Single
        Dim sf10 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim fmt10 As New StringFormat With {.Alignment = StringAlignment.Center}
        ' font10 is replaced several times on the way down the slip. After each replacement,
        ' height10 has to be read again from the new font, or the spacing keeps the old size.
        Dim font10 As New Font("Microsoft Sans Serif", x10)
        ' GetHeight on the page Graphics returns the line spacing in that Graphics object's units.
        ' That value is what every ptop step below is built from.
        Dim height10 As Single = font10.GetHeight(e.Graphics)

        ' This is the midpoint between 0 and pleft + pwidth, not the middle of the span from pleft
        ' to pleft + pwidth. With pleft = 100 and pwidth = 314 the centred lines sit at x = 207.
        miMitte = (pleft + pwidth) / 2

        ' The station caption is placed between " >" and " <" after the order caption, so the
        ' heading names the bar station between the two markers.
        strText = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "b1") & " <"
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ' Two line heights leave a blank line under the heading, and the same step follows the
        ' owner line.
        ptop += height10 * 2
        strText = Owner1
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ptop += height10 * 2
        ' EPerson, like TBname, TBcolor, Wait, PrLangu and PrWeite, is read from outside the
        ' handler. It has to hold the right value before the print job raises this event.
        strText = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
        ptop += height10
        ' Implicit Date-to-String conversion, so the format follows the current culture.
        strText = Now()
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10 * 2

        ' The 20-point font stays in use for the dashed rule below. Its height also sets the
        ' half-line gap before a course heading in the first row.
        font10 = New Font("Microsoft Sans Serif", 20)
        ' height10 now holds the 20-point height, so the table line and the dashed rule below are
        ' each followed by one large line step.
        height10 = font10.GetHeight(e.Graphics)

        ' Example: TBname "12" and TBcolor "Red" print as "12 / Red" in the 20-point font.
        strText = TBname & " / " & TBcolor
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10

        ' Exactly 70 and exactly 100 both get the middle length. The dash count is fixed text, not
        ' measured against pwidth.
        If PrWeite < 70 Then
            ' Example: PrWeite 58 is below 70, so the shortest dash string is used.
            strText = "-------------------------"
        ElseIf PrWeite > 100 Then
            strText = "------------------------------------------------------------"
        Else
            strText = "---------------------------------"
        End If
        ' The rule is drawn in the 20-point font and centred on miMitte. Its printed length
        ' therefore depends on that font size as well as on the number of dashes.
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)

        ptop += height10


        Dim i, Anz As Integer
        ' The empty DataView created here is replaced in both branches below, so only a view over
        ' SalesT or SalesAnzT is ever filtered.
        Dim Dataview As New DataView
        ' With Wait set, rows come from SalesT in id order and each prints with quantity 1.
        ' Otherwise they come from SalesAnzT with the quantity from AnzS, and with no Sort the
        ' rows keep the table's own order.
        If Wait = True Then
            ' This handler only reads SalesT and SalesAnzT. The Sort and RowFilter it sets belong
            ' to this local view and leave the tables' rows unchanged.
            Dataview = New DataView(SalesT)
            Dataview.Sort = "id"
        Else
            Dataview = New DataView(SalesAnzT)
        End If
        ' Only rows for this table with station 'B' and giveleo = 0 are listed. With none, the
        ' slip ends after the table line and the dashed rule.
        Dataview.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'B' and giveleo = 0"
        ' Anz is the count after the filter. The loop reads the view by position 0 to Anz - 1,
        ' which follows the id sort when Wait is set.
        Anz = Dataview.Count
        If Anz > 0 Then
            For i = 0 To Anz - 1
                ' Row 100001 is a course heading, not an item. The comparison is numeric because a
                ' String is compared with an Integer.
                If Dataview(i)("sellNr").ToString = 100001 Then
                    ' The gap uses the height of whatever font the previous row left behind, so it
                    ' differs after a heading, after an item, or after the table line.
                    ptop += (height10 * 0.5)
                    ' The previous font is disposed before each replacement. Here it can be the
                    ' 20-point font, the x10 font left by a heading, or the x12 font left by an
                    ' item.
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                    ' This bold 16-point height sets the step under the heading text itself.
                    height10 = font10.GetHeight(e.Graphics)
                    ' PrLangu = 2 selects sellTxt; any other value selects sellTxt2.
                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    ' Only the text before the first "/" is shown, so "A/B" prints as "A". Without
                    ' a slash the whole text prints.
                    If InStr(1, strText, "/") > 0 Then
                        strText = Mid(strText, 1, InStr(1, strText, "/") - 1)
                    End If
                    ' Headings start at pleft like items; only the header lines and the dashed
                    ' rule are centred.
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                    ' Back to the x10 font, so the underline below uses the body size.
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", x10)
                    height10 = font10.GetHeight(e.Graphics)
                    ' The underscore rules use the same PrWeite thresholds, 70 and 100, as the
                    ' dashed rule, but with their own three lengths.
                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                Else
                    ' An item row draws three things in turn: a quantity-and-number line in
                    ' 16-point regular, the item text in x12, and an underscore rule.
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16)
                    If Wait = True Then
                        strText = "1 x " & Dataview(i)("sellNr").ToString
                    Else
                        ' Example: AnzS 3 and sellNr 101 print as "3 x 101".
                        strText = Dataview(i)("AnzS").ToString & " x " & Dataview(i)("sellNr").ToString
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ' The height is read after the draw. The draw only needs ptop, so the step
                    ' below still uses the 16-point height.
                    height10 = font10.GetHeight(e.Graphics)
                    ptop += height10

                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", x12)
                    height10 = font10.GetHeight(e.Graphics)

                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    ' Texts up to Txtlaenge35 characters print on one line. Longer ones are split
                    ' into at most four lines, and the fourth prints whatever its length.
                    If Len(strText) > Txtlaenge35 Then
                        ' p30 and p35 are 1-based positions in strText where the next remaining
                        ' piece starts. They are set again for every long text.
                        Dim p30, p35 As Integer
                        ' InStr starting at Txtlaenge25 finds the first space at or after that
                        ' position, and the first line ends just before it. Example: with that
                        ' space at 28, strTeil1 is characters 1 to 27 and p30 is 28, so the
                        ' remainder begins with the space.
                        If InStr(Txtlaenge25, strText, " ") <> 0 Then
                            ' strTeil1, strTeil2 and strTeilZW are not declared in this handler,
                            ' so they keep their values between rows and calls. Each is assigned
                            ' before it is drawn here.
                            strTeil1 = Mid(strText, 1, InStr(Txtlaenge25, strText, " ") - 1)
                            p30 = Len(strTeil1) + 1
                        Else
                            ' With no space from Txtlaenge25 on, the first line is cut at exactly
                            ' Txtlaenge30 characters, and p30 points at the character right after
                            ' the cut.
                            strTeil1 = Mid(strText, 1, Txtlaenge30)
                            p30 = Len(strTeil1) + 1
                        End If
                        ' Mid with length 100 keeps at most 100 characters of the rest.
                        strTeilZW = Mid(strText, p30, 100)
                        e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                        ' A remainder shorter than Txtlaenge30 prints whole and ends the wrap.
                        If Len(strTeilZW) < Txtlaenge30 Then
                            e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                        Else
                            ' The space is searched in strTeilZW, but p35 is added onto p30, which
                            ' makes it a position in strText. The next remainder is cut from
                            ' strText.
                            If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                ' Example: with p30 = 28 and a strTeil2 of 30 characters, p35 is
                                ' 59 when a space was found, which skips that space. After a hard
                                ' cut p35 is 58, the next character.
                                strTeil2 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                p35 = p30 + Len(strTeil2) + 1
                            Else
                                strTeil2 = Mid(strTeilZW, 1, Txtlaenge30)
                                p35 = p30 + Len(strTeil2)
                            End If
                            strTeilZW = Mid(strText, p35, 100)
                            e.Graphics.DrawString(strTeil2, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                            If Len(strTeilZW) < Txtlaenge30 Then
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            Else
                                ' The third piece is split the same way. p30 is reused to mark
                                ' where the fourth piece starts in strText.
                                If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                    strTeil1 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                    p30 = p35 + Len(strTeil1) + 1
                                Else
                                    strTeil1 = Mid(strTeilZW, 1, Txtlaenge30)
                                    p30 = p35 + Len(strTeil1)
                                End If
                                strTeilZW = Mid(strText, p30, 100)
                                e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            End If

                        End If
                    Else
                        ' Texts no longer than Txtlaenge35 print on one x12 line. An empty text
                        ' still moves ptop down by one line.
                        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                    End If

                    ' Drawn in the x12 item font, so this rule can differ in width from the one
                    ' under a course heading, which uses x10.
                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                End If
            Next
        End If
        ' This releases the font left by the last row. When no row matched, that is the 20-point
        ' font.
        font10.Dispose()

    End Sub


    ''' <summary>
    ''' Kitchen slip: station 'K' and caption key "k1". Apart from the width below, the body matches
    ''' PRD_Printpage.
    ''' </summary>
    Public Sub PRK_Printpage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' ptop moves exactly as in the bar slip handler. A layout change here has to keep the
        ' header, heading, item and rule steps in line with the other two slips.
        Dim pleft, ptop, pwidth As Single
        Dim strText As String

        pleft = e.MarginBounds.Left
        ptop = e.MarginBounds.Top

        ' 50 less than the bar slip, so centred lines sit 25 units further left for the same
        ' PrWeite. PrWeite = 80 gives 263.6, rounded to 264.
        pwidth = CInt(PrWeite * 3.92 - 50)

        Dim miMitte As Single
        Dim sf10 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim fmt10 As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim font10 As New Font("Microsoft Sans Serif", x10)
        Dim height10 As Single = font10.GetHeight(e.Graphics)

        ' Example: with pleft = 100 and PrWeite = 80, pwidth 264 puts centred lines at x = 182,
        ' which is 25 less than the 207 of the bar slip.
        miMitte = (pleft + pwidth) / 2

        ' k1 is the caption key for this station's heading, placed between " >" and " <" after the
        ' order caption.
        strText = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k1") & " <"
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ptop += height10 * 2
        strText = Owner1
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ptop += height10 * 2
        strText = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
        ptop += height10
        ' Now is turned into text with the current culture, so the order and form of the printed
        ' date and time follow the machine's regional setting.
        strText = Now()
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10 * 2

        ' From here on, the table line and the dashed rule use the 20-point font and its height.
        font10 = New Font("Microsoft Sans Serif", 20)
        height10 = font10.GetHeight(e.Graphics)

        strText = TBname & " / " & TBcolor
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10

        ' The thresholds 70 and 100 on PrWeite choose one of three fixed dash strings, which is
        ' then centred on miMitte.
        If PrWeite < 70 Then
            strText = "-------------------------"
        ElseIf PrWeite > 100 Then
            strText = "------------------------------------------------------------"
        Else
            strText = "---------------------------------"
        End If
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)

        ptop += height10


        Dim i, Anz As Integer
        Dim Dataview As New DataView
        ' Wait selects the source. SalesT, sorted by id, gives one row per unit; SalesAnzT gives
        ' rows that carry their quantity in AnzS.
        If Wait = True Then
            Dataview = New DataView(SalesT)
            Dataview.Sort = "id"
        Else
            Dataview = New DataView(SalesAnzT)
        End If
        ' Station 'K' only, with the same table and giveleo = 0 conditions as the bar slip.
        Dataview.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'K' and giveleo = 0"
        ' With no matching kitchen rows the loop is skipped, and only the header, the table line
        ' and the rule are printed.
        Anz = Dataview.Count
        If Anz > 0 Then
            For i = 0 To Anz - 1
                ' Course heading row, compared numerically as in PRD_Printpage.
                If Dataview(i)("sellNr").ToString = 100001 Then
                    ' Half a line of the current font is added before the heading. When the
                    ' heading is the first row, that is half the 20-point height.
                    ptop += (height10 * 0.5)
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                    height10 = font10.GetHeight(e.Graphics)
                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    If InStr(1, strText, "/") > 0 Then
                        ' Example: a heading text "Starters/xyz" prints as "Starters".
                        strText = Mid(strText, 1, InStr(1, strText, "/") - 1)
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                    font10.Dispose()
                    ' After the heading, the x10 font is restored, so the rule under it and the
                    ' next row's gap use the smaller size.
                    font10 = New Font("Microsoft Sans Serif", x10)
                    height10 = font10.GetHeight(e.Graphics)
                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                Else
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16)
                    If Wait = True Then
                        ' Under Wait each row stands for one unit, so the quantity is written as 1
                        ' whatever AnzS holds.
                        strText = "1 x " & Dataview(i)("sellNr").ToString
                    Else
                        strText = Dataview(i)("AnzS").ToString & " x " & Dataview(i)("sellNr").ToString
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    height10 = font10.GetHeight(e.Graphics)
                    ptop += height10

                    font10.Dispose()
                    ' The item text uses x12, and height10 is taken from it, so wrapped lines are
                    ' spaced by the text size and not by the 16-point quantity size.
                    font10 = New Font("Microsoft Sans Serif", x12)
                    height10 = font10.GetHeight(e.Graphics)

                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    ' Same four-line wrap as in PRD_Printpage, so the limits and the 100-character
                    ' cap apply here too.
                    If Len(strText) > Txtlaenge35 Then
                        Dim p30, p35 As Integer
                        ' The search for a break starts at Txtlaenge25, so no break falls before
                        ' that position. A first piece cut at a space is therefore at least
                        ' Txtlaenge25 - 1 characters long.
                        If InStr(Txtlaenge25, strText, " ") <> 0 Then
                            strTeil1 = Mid(strText, 1, InStr(Txtlaenge25, strText, " ") - 1)
                            p30 = Len(strTeil1) + 1
                        Else
                            strTeil1 = Mid(strText, 1, Txtlaenge30)
                            p30 = Len(strTeil1) + 1
                        End If
                        strTeilZW = Mid(strText, p30, 100)
                        e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                        ' If the remainder after the first break is shorter than Txtlaenge30, it
                        ' becomes the second and last line, so the item text takes two lines.
                        If Len(strTeilZW) < Txtlaenge30 Then
                            e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                        Else
                            If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                strTeil2 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                p35 = p30 + Len(strTeil2) + 1
                            Else
                                strTeil2 = Mid(strTeilZW, 1, Txtlaenge30)
                                p35 = p30 + Len(strTeil2)
                            End If
                            ' Unlike strTeil2, which was taken from strTeilZW, the new remainder
                            ' is cut from strText at p35. This works because p35 was built on top
                            ' of p30.
                            strTeilZW = Mid(strText, p35, 100)
                            e.Graphics.DrawString(strTeil2, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                            If Len(strTeilZW) < Txtlaenge30 Then
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            Else
                                If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                    strTeil1 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                    p30 = p35 + Len(strTeil1) + 1
                                Else
                                    strTeil1 = Mid(strTeilZW, 1, Txtlaenge30)
                                    p30 = p35 + Len(strTeil1)
                                End If
                                strTeilZW = Mid(strText, p30, 100)
                                e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            End If

                        End If
                    Else
                        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                    End If

                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    ' After the rule, ptop moves down one x12 line, so the next row's quantity
                    ' line starts directly below it.
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                End If
            Next
        End If
        ' The font that the last row left in font10 is released here before the handler returns.
        font10.Dispose()

    End Sub


    ''' <summary>
    ''' Slip for station 'T' with caption key "k2". It has the same width and layout as
    ''' PRK_Printpage.
    ''' </summary>
    Public Sub PRTK_Printpage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' Cursor and width for the station 'T' slip. From header to rows, the flow matches the
        ' kitchen handler line for line.
        Dim pleft, ptop, pwidth As Single
        Dim strText As String

        pleft = e.MarginBounds.Left
        ptop = e.MarginBounds.Top

        ' Example: PrWeite 100 gives 392 - 50 = 342 after CInt.
        pwidth = CInt(PrWeite * 3.92 - 50)

        Dim miMitte As Single
        Dim sf10 As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim fmt10 As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim font10 As New Font("Microsoft Sans Serif", x10)
        Dim height10 As Single = font10.GetHeight(e.Graphics)

        ' Example: with pleft = 100 and pwidth 342, centred lines sit at x = 221.
        miMitte = (pleft + pwidth) / 2

        ' k2 is the caption key for this station's heading.
        strText = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k2") & " <"
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ptop += height10 * 2
        strText = Owner1
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)
        ptop += height10 * 2
        strText = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
        ptop += height10
        strText = Now()
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10 * 2

        ' This replaces the x10 header font. The 20-point size stays in use until the first row
        ' changes the font.
        font10 = New Font("Microsoft Sans Serif", 20)
        height10 = font10.GetHeight(e.Graphics)

        strText = TBname & " / " & TBcolor
        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)

        ptop += height10

        If PrWeite < 70 Then
            strText = "-------------------------"
        ElseIf PrWeite > 100 Then
            strText = "------------------------------------------------------------"
        Else
            strText = "---------------------------------"
        End If
        e.Graphics.DrawString(strText, font10, Brushes.Black, miMitte, ptop, fmt10)

        ptop += height10


        Dim i, Anz As Integer
        Dim Dataview As New DataView
        If Wait = True Then
            Dataview = New DataView(SalesT)
            Dataview.Sort = "id"
        Else
            ' Without Wait the view has no Sort, so lines appear in the order the rows sit in
            ' SalesAnzT.
            Dataview = New DataView(SalesAnzT)
        End If
        ' Station 'T' only, with the same table and giveleo = 0 conditions.
        Dataview.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'T' and giveleo = 0"
        Anz = Dataview.Count
        If Anz > 0 Then
            For i = 0 To Anz - 1
                ' A sellNr that cannot be read as a number makes this comparison throw, because
                ' the text is converted before it is compared with 100001.
                If Dataview(i)("sellNr").ToString = 100001 Then
                    ptop += (height10 * 0.5)
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                    height10 = font10.GetHeight(e.Graphics)
                    ' For PrLangu 1 and 2 this choice agrees with the sales list. For any other
                    ' value, the sales list reads sellTxt while the slips read sellTxt2.
                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    If InStr(1, strText, "/") > 0 Then
                        strText = Mid(strText, 1, InStr(1, strText, "/") - 1)
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", x10)
                    height10 = font10.GetHeight(e.Graphics)
                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                Else
                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", 16)
                    If Wait = True Then
                        strText = "1 x " & Dataview(i)("sellNr").ToString
                    Else
                        strText = Dataview(i)("AnzS").ToString & " x " & Dataview(i)("sellNr").ToString
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    height10 = font10.GetHeight(e.Graphics)
                    ptop += height10

                    font10.Dispose()
                    font10 = New Font("Microsoft Sans Serif", x12)
                    height10 = font10.GetHeight(e.Graphics)

                    If PrLangu = 2 Then
                        strText = Dataview(i)("sellTxt").ToString
                    Else
                        strText = Dataview(i)("sellTxt2").ToString
                    End If
                    ' Same four-line wrap as in PRD_Printpage.
                    If Len(strText) > Txtlaenge35 Then
                        Dim p30, p35 As Integer
                        If InStr(Txtlaenge25, strText, " ") <> 0 Then
                            strTeil1 = Mid(strText, 1, InStr(Txtlaenge25, strText, " ") - 1)
                            p30 = Len(strTeil1) + 1
                        Else
                            ' Example: if Txtlaenge30 were 30 and no space followed Txtlaenge25,
                            ' line one would be characters 1 to 30 and p30 would be 31.
                            strTeil1 = Mid(strText, 1, Txtlaenge30)
                            p30 = Len(strTeil1) + 1
                        End If
                        strTeilZW = Mid(strText, p30, 100)
                        e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                        If Len(strTeilZW) < Txtlaenge30 Then
                            e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                        Else
                            If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                strTeil2 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                p35 = p30 + Len(strTeil2) + 1
                            Else
                                strTeil2 = Mid(strTeilZW, 1, Txtlaenge30)
                                p35 = p30 + Len(strTeil2)
                            End If
                            strTeilZW = Mid(strText, p35, 100)
                            e.Graphics.DrawString(strTeil2, font10, Brushes.Black, pleft, ptop)
                            ptop += height10
                            If Len(strTeilZW) < Txtlaenge30 Then
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            Else
                                If InStr(Txtlaenge25, strTeilZW, " ") <> 0 Then
                                    strTeil1 = Mid(strTeilZW, 1, InStr(Txtlaenge25, strTeilZW, " ") - 1)
                                    p30 = p35 + Len(strTeil1) + 1
                                Else
                                    strTeil1 = Mid(strTeilZW, 1, Txtlaenge30)
                                    p30 = p35 + Len(strTeil1)
                                End If
                                ' Here p30 marks the start of the fourth piece, which takes all
                                ' remaining characters up to 100.
                                strTeilZW = Mid(strText, p30, 100)
                                e.Graphics.DrawString(strTeil1, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                                e.Graphics.DrawString(strTeilZW, font10, Brushes.Black, pleft, ptop)
                                ptop += height10
                            End If

                        End If
                    Else
                        e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                        ptop += height10
                    End If

                    If PrWeite < 70 Then
                        strText = "___________________________"
                    ElseIf PrWeite > 100 Then
                        strText = "__________________________________________________"
                    Else
                        strText = "______________________________"
                    End If
                    e.Graphics.DrawString(strText, font10, Brushes.Black, pleft, ptop)
                    ptop += height10
                End If
            Next
        End If
        ' Each call builds its own fonts, so only the module-level pieces strTeil1, strTeil2 and
        ' strTeilZW carry over to the next slip.
        font10.Dispose()

    End Sub
End Module
