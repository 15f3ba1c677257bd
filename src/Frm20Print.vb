Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.IO

Public Class Frm20Print
    ''' <summary>
    ''' Scratch strings shared by the line-wrapping code of several handlers. strTeil1 and strTeil2
    ''' hold the pieces being drawn, and strTeilZW holds the remainder still to be split. They are
    ''' overwritten for every wrapped item, so no value carries meaning from one row or handler to
    ''' the next.
    ''' </summary>
    Dim strTeil1 As String
    Dim strTeil2 As String
    Dim strTeilZW As String
    ''' <summary>
    ''' One PrintDocument per layout. Load attaches a PrintPage handler only to the document named
    ''' by PRwas, so the other eleven documents draw nothing while this form lives.
    ''' </summary>
    Dim PRD As New PrintDocument
    Dim PRK As New PrintDocument
    Dim PRTK As New PrintDocument
    Dim FRUE As New PrintDocument
    Dim PRI As New PrintDocument
    Dim PRO As New PrintDocument
    Dim PRDay As New PrintDocument
    Dim PrintDayEK As New PrintDocument
    Dim PrVKB As New PrintDocument
    Dim Pet As New PrintDocument
    Dim BWK As New PrintDocument
    Dim PRLady As New PrintDocument

    ''' <summary>
    ''' Chooses the layout from PRwas. Each branch repeats the same steps for its own document:
    ''' subscribe the handler, assign the document to PPC1, set the paper and zero the margins. A
    ''' PRwas value matching none of the twelve names wires no handler and gives PPC1 no new
    ''' document.
    ''' </summary>
    Private Sub Frm20Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaptionX(Me)

        Me.Text = "Print on Screen"

        ' The PageSetupDialog is not displayed anywhere here. It only serves as a holder whose
        ' PageSettings property ends up pointing at the chosen document's DefaultPageSettings.
        Dim PSeite As System.Windows.Forms.PageSetupDialog = New System.Windows.Forms.PageSetupDialog
        ' PaperSize dimensions are in hundredths of an inch. A width of 306 is about 3.06 in
        ' (roughly 78 mm), and a height of 9000 is 90 in, tall enough for a long slip to fit on
        ' one page. With zero margins, MarginBounds spans 0 to 306 across, so the handlers get
        ' MyLeft 20, MyRight 286 and MyCenter 153.
        Dim MyPaper As New System.Drawing.Printing.PaperSize
        MyPaper.Width = 306
        MyPaper.Height = 9000

        ' Branch for the slip filtered on makeby 'T' with the k2 caption in its title.
        If PRwas = "PRTK" Then
            ' AddHandler runs every time Load executes. Because the documents are instance fields,
            ' each new form instance subscribes exactly one handler to its own fresh document.
            AddHandler PRTK.PrintPage, AddressOf PRTK_Printpage
            PPC1.Document = PRTK
            PRTK.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRTK.PrinterSettings
                PRTK.DefaultPageSettings.PaperSize = MyPaper
                ' PageSettings is a reference type, so the dialog now holds the document's own
                ' DefaultPageSettings object. Setting Margins through it on the next line
                ' therefore changes the document's margins directly.
                .PageSettings = PRTK.DefaultPageSettings
                ' Zero margins make MarginBounds equal to the full paper. The 20-unit insets
                ' computed in each handler are then the only white border on the slip.
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRD" Then
            ' Branch for the slip of makeby 'B' rows, titled with the b1 caption.
            AddHandler PRD.PrintPage, AddressOf PRD_Printpage
            PPC1.Document = PRD
            PRD.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRD.PrinterSettings
                PRD.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRD.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRK" Then
            ' Branch for the slip of makeby 'K' rows, titled with the k1 caption.
            AddHandler PRK.PrintPage, AddressOf PRK_Printpage
            PPC1.Document = PRK
            PRK.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRK.PrinterSettings
                PRK.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRK.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "FRUE" Then
            ' Branch for the slip of makeby 'F' rows, titled with the k3 caption; its quantity
            ' lines are right-aligned.
            AddHandler FRUE.PrintPage, AddressOf FRUE_Printpage
            PPC1.Document = FRUE
            FRUE.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = FRUE.PrinterSettings
                FRUE.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = FRUE.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRLady" Then
            ' Branch for the short slip that prints Owner1, the time, PrTxt and the service
            ' person, with no item rows.
            AddHandler PRLady.PrintPage, AddressOf PRLady_Printpage
            PPC1.Document = PRLady
            PRLady.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRLady.PrinterSettings
                PRLady.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRLady.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRO" Then
            ' Branch for the order bon: earlier and new items of the current table with prices and
            ' a total.
            AddHandler PRO.PrintPage, AddressOf PRO_Printpage
            PPC1.Document = PRO
            PRO.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRO.PrinterSettings
                PRO.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRO.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRI" Then
            ' Branch for the full bill of Billnummer, with optional logo, surcharges, VAT and
            ' payment lines.
            AddHandler PRI.PrintPage, AddressOf PRI_Printpage
            PPC1.Document = PRI
            PRI.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRI.PrinterSettings
                PRI.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRI.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PRDay" Then
            ' Branch for the day report per cashier and payment type, computed from sellprice.
            AddHandler PRDay.PrintPage, AddressOf PRDay_Printpage
            PPC1.Document = PRDay
            PRDay.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PRDay.PrinterSettings
                PRDay.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PRDay.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PrintDayEK" Then
            ' Branch for the same day report computed from the sellin column instead of sellprice.
            AddHandler PrintDayEK.PrintPage, AddressOf PrintDayEK_Printpage
            PPC1.Document = PrintDayEK
            PrintDayEK.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PrintDayEK.PrinterSettings
                PrintDayEK.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PrintDayEK.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "PrVKB" Then
            ' Branch for the sales list grouped by makeby, with the LadyArt counts.
            AddHandler PrVKB.PrintPage, AddressOf PrVKB_Printpage
            PPC1.Document = PrVKB
            PrVKB.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = PrVKB.PrinterSettings
                PrVKB.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = PrVKB.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "Pet" Then
            ' Branch for the petty-cash voucher of entry LastNummer.
            AddHandler Pet.PrintPage, AddressOf Pet_Printpage
            PPC1.Document = Pet
            Pet.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = Pet.PrinterSettings
                Pet.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = Pet.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        ElseIf PRwas = "BWK" Then
            ' Branch for the form of Billnummer with a total and blank lines to fill in by hand.
            AddHandler BWK.PrintPage, AddressOf BWK_Printpage
            PPC1.Document = BWK
            BWK.DefaultPageSettings.PaperSize = MyPaper
            With PSeite
                .PrinterSettings = BWK.PrinterSettings
                BWK.DefaultPageSettings.PaperSize = MyPaper
                .PageSettings = BWK.DefaultPageSettings
                .PageSettings.Margins = New Margins(0, 0, 0, 0)
            End With
        End If
        ' Only the local reference is cleared. The chosen document keeps the PageSettings object,
        ' with its paper and zero margins, that the dialog pointed to.
        PSeite = Nothing

    End Sub
    ''' <summary>
    ''' Prints the slip for makeby 'B' rows of the current table (TBname and TBcolor) whose giveleo
    ''' is 0. The header has the CapOrd and b1 captions, Owner1, the service person EPerson, the
    ''' current time, and the table and colour in 20 pt. Each row then prints either as a bold
    ''' heading (sellNr 100001) or as a quantity line plus a wrapped item text, and every row is
    ''' closed by an underscore rule.
    ''' </summary>
    Private Sub PRD_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' 20-unit inset from each margin. With the zero margins set in Load, this gives MyLeft 20,
        ' MyRight 286 and MyCenter 153 on the 306-wide paper.
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        ' Far alignment makes text end at the x passed to DrawString. It is used for prices and
        ' rules anchored at MyRight, so their right edges line up whatever their length.
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        ' Center alignment centres the text on the x passed. It is used with MyCenter for titles
        ' and the owner line.
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        ' GetHeight with the page Graphics gives the line spacing in page units. Every MyTop step
        ' below is a multiple of the current font's height, so the height is re-read whenever a
        ' new MyFont is chosen.
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' The title is the CapOrd caption followed by the b1 caption between ' >' and ' <'. The
        ' captions come from GetCaptionPr for the print layout PrLayout.
        Mytext = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "b1") & " <"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' Now is turned into text with the current culture's default date and time format, so the
        ' slip shows the time of rendering.
        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 20, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The table name and colour together identify the table. The same pair filters the data
        ' rows further down.
        Mytext = TBname & " / " & TBcolor
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' The dashed rule is right-aligned at MyRight in the 20 pt font. If it is wider than the
        ' slip, it is cut off on the left rather than the right.
        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        Dim dv As New DataView
        Dim CountRows As Integer
        Dim i As Integer

        ' With Wait set, rows come from SalesT sorted by id, and each prints with quantity 1.
        ' Otherwise SalesAnzT supplies rows that carry an AnzS count. Either table must offer the
        ' columns used by the filter and the loop.
        If Wait = True Then
            dv = New DataView(SalesT)
            dv.Sort = "id"
        Else
            dv = New DataView(SalesAnzT)
        End If
        ' The filter keeps only this table's rows for makeby 'B' with giveleo 0. TBname and
        ' TBcolor are placed between single quotes in the expression.
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'B' and giveleo = 0"
        CountRows = dv.Count

        ' With no matching rows, nothing is drawn below the header and the dashed rule.
        If CountRows > 0 Then
            i = 0
            With dv
                ' ix only counts the passes. i is the row index actually used, and it advances in
                ' step with ix at the end of each pass.
                For ix As Integer = 0 To CountRows - 1
                    ' sellNr is turned into a string and compared with the number 100001, with
                    ' Visual Basic converting one side for the comparison. Only rows whose sellNr
                    ' equals 100001 take this bold heading layout.
                    If dv.Item(i)("sellNr").ToString = 100001 Then
                        ' The half-line gap uses the height of the font in effect before the
                        ' switch to 16 pt bold. The space above a heading therefore depends on how
                        ' the previous row ended.
                        MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                        ' PrLangu 2 selects sellTxt; any other value selects sellTxt2.
                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If
                        ' The text is cut before the first '/', so 'Soups/Salads' prints as
                        ' 'Soups'. With no '/', InStr returns 0 and the text stays whole.
                        If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher

                        ' The font returns to 10 pt for the underscore rule, so the next row
                        ' starts from a known height.
                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    Else
                        ' The quantity line is in 16 pt and shows the sellNr, not the item text.
                        ' It reads '1 x 123' when rows come from SalesT, or '3 x 123' with the
                        ' AnzS count when they come from SalesAnzT.
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Regular)
                        If Wait = True Then
                            Mytext = "1 x " & dv.Item(i)("sellNr").ToString
                        Else
                            Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellNr").ToString
                        End If
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        ' The 16 pt height is read after drawing. The draw uses the font directly;
                        ' the height is only needed for the advance that follows.
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If

                        ' Texts over 35 characters are split into up to four lines of about 25 to
                        ' 30 characters. Shorter texts print on one line.
                        If Len(Mytext) > 35 Then
                            Dim posi As Integer
                            ' InStr returns the 1-based position of the first space at or after
                            ' character 25, or 0 if there is none; a nonzero result counts as
                            ' True. With a space at 28, strTeil1 is characters 1-27 and posi
                            ' becomes 28, so the second piece starts at that space.
                            If InStr(25, Mytext, " ") Then
                                strTeil1 = Mid(Mytext, 1, (InStr(25, Mytext, " ") - 1))
                                posi = Len(strTeil1) + 1
                            Else
                                ' With no space from position 25 on, the first line is a hard cut
                                ' of 30 characters, and the rest starts at character 31.
                                strTeil1 = Mid(Mytext, 1, 30)
                                posi = Len(strTeil1) + 1
                            End If
                            ' Mid caps the remainder at 100 characters; anything beyond that is
                            ' not printed.
                            strTeilZW = Mid(Mytext, posi, 100)
                            e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                            ' A remainder under 30 characters fits on the second line, and
                            ' wrapping ends here. Example: a 50-character text with a space at 31
                            ' prints characters 1-30, then the 20 characters that start with that
                            ' space.
                            If Len(strTeilZW) < 30 Then
                                e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                            Else
                                Dim posi2 As Integer

                                ' The remainder is split the same way, but posi2 is a position in
                                ' the original Mytext. Example: posi 28, and the space in
                                ' strTeilZW at 27 gives a 26-character strTeil2, so posi2 = 28 +
                                ' 26 + 1 = 55, the character after that space in Mytext.
                                If InStr(25, strTeilZW, " ") Then
                                    strTeil2 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                    posi2 = posi + Len(strTeil2) + 1
                                Else
                                    strTeil2 = Mid(strTeilZW, 1, 30)
                                    ' Without a space, the cut is 30 characters and no separator
                                    ' is skipped, so posi2 = posi + 30.
                                    posi2 = posi + Len(strTeil2)
                                End If
                                ' The remainder is taken from Mytext, not from strTeilZW, which is
                                ' why posi2 has to be an absolute position in the full text.
                                strTeilZW = Mid(Mytext, posi2, 100)

                                e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                                If Len(strTeilZW) < 30 Then
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                Else
                                    ' The third split reuses strTeil1 and posi. Whatever follows
                                    ' prints as the fourth and last line with no length check,
                                    ' capped by Mid at 100 characters.
                                    If InStr(25, strTeilZW, " ") Then
                                        strTeil1 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                        posi = posi2 + Len(strTeil1) + 1
                                    Else
                                        strTeil1 = Mid(strTeilZW, 1, 30)
                                        posi = posi2 + Len(strTeil1)
                                    End If
                                    strTeilZW = Mid(Mytext, posi, 100)

                                    e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                        End If

                        ' Each item ends with an underscore rule right-aligned at MyRight in the
                        ' 12 pt font, and that font's height also sets the gap before the next
                        ' row.
                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    End If
                    ' i advances on both branches because it indexes the row for the next pass.
                    i += 1
                Next ix
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same layout, wrapping thresholds and heading rule as the 'B' slip, but for makeby 'K' rows
    ''' with the k1 caption in the title. A change to the wrapping here usually has to be repeated
    ''' in the other three slip handlers to keep them alike.
    ''' </summary>
    Private Sub PRK_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' Title is the CapOrd caption plus the k1 caption, which the sales list also uses for
        ' makeby 'K'.
        Mytext = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k1") & " <"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 20, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = TBname & " / " & TBcolor
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        Dim dv As New DataView
        Dim CountRows As Integer
        Dim i As Integer

        ' Wait picks the source table exactly as in the 'B' slip. With Wait set, every item line
        ' shows quantity 1, because SalesT rows carry no count here.
        If Wait = True Then
            dv = New DataView(SalesT)
            dv.Sort = "id"
        Else
            dv = New DataView(SalesAnzT)
        End If
        ' Only makeby 'K' rows of this table with giveleo 0 pass the filter.
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'K' and giveleo = 0"
        CountRows = dv.Count

        If CountRows > 0 Then
            i = 0
            With dv
                For ix As Integer = 0 To CountRows - 1
                    If dv.Item(i)("sellNr").ToString = 100001 Then
                        MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If
                        If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    Else
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Regular)
                        If Wait = True Then
                            Mytext = "1 x " & dv.Item(i)("sellNr").ToString
                        Else
                            Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellNr").ToString
                        End If
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If

                        ' Same split as in the 'B' slip: a 40-character text with its first space
                        ' from position 25 at 28 prints characters 1-27, then the 13 characters
                        ' starting at that space on a second line.
                        If Len(Mytext) > 35 Then
                            Dim posi As Integer
                            If InStr(25, Mytext, " ") Then
                                strTeil1 = Mid(Mytext, 1, (InStr(25, Mytext, " ") - 1))
                                posi = Len(strTeil1) + 1
                            Else
                                strTeil1 = Mid(Mytext, 1, 30)
                                posi = Len(strTeil1) + 1
                            End If
                            strTeilZW = Mid(Mytext, posi, 100)
                            e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                            If Len(strTeilZW) < 30 Then
                                e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                            Else
                                Dim posi2 As Integer

                                If InStr(25, strTeilZW, " ") Then
                                    strTeil2 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                    posi2 = posi + Len(strTeil2) + 1
                                Else
                                    strTeil2 = Mid(strTeilZW, 1, 30)
                                    posi2 = posi + Len(strTeil2)
                                End If
                                strTeilZW = Mid(Mytext, posi2, 100)

                                e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                                If Len(strTeilZW) < 30 Then
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                Else
                                    If InStr(25, strTeilZW, " ") Then
                                        strTeil1 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                        posi = posi2 + Len(strTeil1) + 1
                                    Else
                                        strTeil1 = Mid(strTeilZW, 1, 30)
                                        posi = posi2 + Len(strTeil1)
                                    End If
                                    strTeilZW = Mid(Mytext, posi, 100)

                                    e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                        End If

                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    End If
                    i += 1
                Next ix
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same layout and wrapping as the 'B' slip, for makeby 'T' rows with the k2 caption in the
    ''' title.
    ''' </summary>
    Private Sub PRTK_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' The k2 caption here matches the caption the sales list prints for makeby 'T'.
        Mytext = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k2") & " <"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 20, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = TBname & " / " & TBcolor
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        Dim dv As New DataView
        Dim CountRows As Integer
        Dim i As Integer

        If Wait = True Then
            dv = New DataView(SalesT)
            dv.Sort = "id"
        Else
            dv = New DataView(SalesAnzT)
        End If
        ' Only makeby 'T' rows of this table with giveleo 0 pass the filter.
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'T' and giveleo = 0"
        CountRows = dv.Count

        If CountRows > 0 Then
            i = 0
            With dv
                For ix As Integer = 0 To CountRows - 1
                    If dv.Item(i)("sellNr").ToString = 100001 Then
                        MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If
                        If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    Else
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Regular)
                        If Wait = True Then
                            Mytext = "1 x " & dv.Item(i)("sellNr").ToString
                        Else
                            Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellNr").ToString
                        End If
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If

                        ' Edge case of the split: a 90-character text without spaces prints
                        ' characters 1-30, 31-60 and 61-90. It then draws an empty fourth line,
                        ' because Mid from position 91 returns an empty string, and MyTop still
                        ' advances for it.
                        If Len(Mytext) > 35 Then
                            Dim posi As Integer
                            If InStr(25, Mytext, " ") Then
                                strTeil1 = Mid(Mytext, 1, (InStr(25, Mytext, " ") - 1))
                                posi = Len(strTeil1) + 1
                            Else
                                strTeil1 = Mid(Mytext, 1, 30)
                                posi = Len(strTeil1) + 1
                            End If
                            strTeilZW = Mid(Mytext, posi, 100)
                            e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                            If Len(strTeilZW) < 30 Then
                                e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                            Else
                                Dim posi2 As Integer

                                If InStr(25, strTeilZW, " ") Then
                                    strTeil2 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                    posi2 = posi + Len(strTeil2) + 1
                                Else
                                    strTeil2 = Mid(strTeilZW, 1, 30)
                                    posi2 = posi + Len(strTeil2)
                                End If
                                strTeilZW = Mid(Mytext, posi2, 100)

                                e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                                If Len(strTeilZW) < 30 Then
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                Else
                                    If InStr(25, strTeilZW, " ") Then
                                        strTeil1 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                        posi = posi2 + Len(strTeil1) + 1
                                    Else
                                        strTeil1 = Mid(strTeilZW, 1, 30)
                                        posi = posi2 + Len(strTeil1)
                                    End If
                                    strTeilZW = Mid(Mytext, posi, 100)

                                    e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                        End If

                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    End If
                    i += 1
                Next ix
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same data selection and wrapping as the 'B' slip, for makeby 'F' rows with the k3 caption.
    ''' The layout differs in two places: the rule under a heading row starts at MyLeft, and the
    ''' quantity line is right-aligned at MyRight.
    ''' </summary>
    Private Sub FRUE_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Mytext = GetCaptionPr(PrLayout, "CapOrd") & " >" & GetCaptionPr(PrLayout, "k3") & " <"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 20, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = TBname & " / " & TBcolor
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        Dim dv As New DataView
        Dim CountRows As Integer
        Dim i As Integer

        If Wait = True Then
            dv = New DataView(SalesT)
            dv.Sort = "id"
        Else
            dv = New DataView(SalesAnzT)
        End If
        ' Only makeby 'F' rows of this table with giveleo 0 pass the filter.
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and makeby = 'F' and giveleo = 0"
        CountRows = dv.Count

        If CountRows > 0 Then
            i = 0
            With dv
                For ix As Integer = 0 To CountRows - 1
                    If dv.Item(i)("sellNr").ToString = 100001 Then
                        MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Bold)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If
                        If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = "______________________________________________________"
                        ' This rule is drawn from MyLeft without an alignment format, unlike the
                        ' other slips, which right-align it at MyRight.
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher
                    Else
                        MyFont = New Font("Microsoft Sans Serif", 16, FontStyle.Regular)
                        If Wait = True Then
                            Mytext = "1 x " & dv.Item(i)("sellNr").ToString
                        Else
                            Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellNr").ToString
                        End If
                        ' The quantity line is right-aligned at MyRight with the Far format, so '2
                        ' x 123' ends at the right inset.
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        MyTop += MyFontHeight 'höher

                        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        If PrLangu = 2 Then
                            Mytext = dv.Item(i)("sellTxt").ToString
                        Else
                            Mytext = dv.Item(i)("sellTxt2").ToString
                        End If

                        If Len(Mytext) > 35 Then
                            Dim posi As Integer
                            If InStr(25, Mytext, " ") Then
                                strTeil1 = Mid(Mytext, 1, (InStr(25, Mytext, " ") - 1))
                                posi = Len(strTeil1) + 1
                            Else
                                strTeil1 = Mid(Mytext, 1, 30)
                                posi = Len(strTeil1) + 1
                            End If
                            strTeilZW = Mid(Mytext, posi, 100)
                            e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                            If Len(strTeilZW) < 30 Then
                                e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                            Else
                                Dim posi2 As Integer

                                If InStr(25, strTeilZW, " ") Then
                                    strTeil2 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                    posi2 = posi + Len(strTeil2) + 1
                                Else
                                    strTeil2 = Mid(strTeilZW, 1, 30)
                                    posi2 = posi + Len(strTeil2)
                                End If
                                strTeilZW = Mid(Mytext, posi2, 100)

                                e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                                MyTop += MyFontHeight 'höher
                                If Len(strTeilZW) < 30 Then
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                Else
                                    If InStr(25, strTeilZW, " ") Then
                                        strTeil1 = Mid(strTeilZW, 1, (InStr(25, strTeilZW, " ") - 1))
                                        posi = posi2 + Len(strTeil1) + 1
                                    Else
                                        strTeil1 = Mid(strTeilZW, 1, 30)
                                        posi = posi2 + Len(strTeil1)
                                    End If
                                    strTeilZW = Mid(Mytext, posi, 100)

                                    e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                    e.Graphics.DrawString(strTeilZW, MyFont, Brushes.Black, MyLeft, MyTop)
                                    MyTop += MyFontHeight 'höher
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            MyTop += MyFontHeight 'höher
                        End If

                        Mytext = "______________________________________________________"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                    End If
                    i += 1
                Next ix
            End With
        End If
    End Sub
    ''' <summary>
    ''' Short slip with no data rows: Owner1 in 12 pt bold, the time in 8 pt and PrTxt in 9 pt bold,
    ''' all centred, then the service person right-aligned. Each line advances by 1.5 times its font
    ''' height, except the last.
    ''' </summary>
    Private Sub PRLady_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        ' The font drops to 8 pt for the timestamp, so the next 1.5-line step is measured in the
        ' smaller height.
        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' PrTxt must hold the slip text by the time this page renders; it is read here only once.
        Mytext = PrTxt
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        ' The service line is right-aligned at MyRight. It is the last thing drawn, so its advance
        ' has no visible effect.
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

    End Sub
    ''' <summary>
    ''' Prints the order bon for the current table. The header carries order number OrdNr. Unless
    ''' OnlyNewOrder is 1, the earlier items (giveleo '1') print under the obBefore caption,
    ''' followed by the new items (giveleo '0'), each with its price. A total over both groups and
    ''' the footer lines FuO1 and FuO2 close the bon.
    ''' </summary>
    Private Sub PRO_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' The title is only ' >', the orderbon caption and ' <', with no CapOrd prefix, unlike the
        ' makeby slips.
        Mytext = " >" & GetCaptionPr(PrLayout, "orderbon") & " <"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = TBname & " / " & TBcolor
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += (MyFontHeight * 2) 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & EPerson
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' OrdNr is appended as it stands, without the zero padding used for the bill number.
        Mytext = GetCaptionPr(PrLayout, "CapOrd") & "  # " & OrdNr
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += (MyFontHeight * 2) 'höher

        Dim dv As DataView
        Dim CountRows As Integer
        Dim i As Integer
        ' SumPrice adds up both sections and also acts as a flag further down: zero means no
        ' earlier-section amount was added.
        Dim SumPrice As Double = 0

        ' OnlyNewOrder 1 skips the earlier section entirely, leaving SumPrice at 0.
        If OnlyNewOrder = 1 Then
            GoTo startorder
        End If
        dv = New DataView(SalesAnzT)
        ' sellNr < 100001 leaves out rows numbered 100001 and above, so heading rows never appear
        ' on the bon. giveleo '1' selects the earlier section.
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001 and giveleo = '1'"
        CountRows = dv.Count

        If CountRows > 0 Then
            With dv
                Mytext = "--------" & GetCaptionPr(PrLayout, "obBefore") & "--------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
                MyTop += (MyFontHeight * 2)
                i = 0
                For ix As Integer = 0 To CountRows - 1
                    If PrLangu = 2 Then
                        Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellTxt").ToString
                    Else
                        Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellTxt2").ToString
                    End If
                    ' The cut at the first '/' keeps the quantity prefix but drops everything
                    ' after the slash: '2 x Soups/Salads' becomes '2 x Soups'.
                    If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                    ' Items over 28 characters wrap once. '2 x Spaghetti Carbonara with bacon' (34
                    ' characters) finds a space at 24 and prints '2 x Spaghetti Carbonara', then
                    ' six spaces plus ' with bacon' on the next line. With no space from position
                    ' 17, the cut falls after 25 characters.
                    If Len(Mytext) > 28 Then
                        Dim posi As Integer
                        If InStr(17, Mytext, " ") Then
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, (InStr(17, Mytext, " ") - 1))
                            posi = Len(strTeil1) + 1
                        Else
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, 25)
                            posi = Len(strTeil1) + 1
                        End If
                        ' The second line is indented by six spaces and capped at 50 characters;
                        ' there is no third line.
                        strTeil2 = "      " & Microsoft.VisualBasic.Mid(Mytext, posi, 50)
                        e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher
                        e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                    Else
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    End If

                    ' Format gives group separators and two decimals, then a space and Curr:
                    ' 1234.5 prints as 1,234.50 followed by the currency text. The price shares
                    ' the baseline of the last text line, which for wrapped items is the indented
                    ' second line.
                    Mytext = Format(dv.Item(i)("Summevonsellprice"), "#,##0.00 " & Curr)
                    ' Adds the row amount to the running total that the sum line prints at the
                    ' end.
                    SumPrice = SumPrice + dv.Item(i)("Summevonsellprice")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    ' Items are separated by 1.5 line heights, measured from the last text line of
                    ' the item.
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher
                    i = i + 1
                Next
                ' A blank line and the obNew caption divide the earlier items from the new ones;
                ' this appears only when earlier items were printed.
                MyTop += MyFontHeight
                Mytext = "--------" & GetCaptionPr(PrLayout, "obNew") & "--------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
                MyTop += (MyFontHeight * 2)
            End With
        End If
' Reached directly when OnlyNewOrder is 1, and by fall-through otherwise.
startorder:
        dv = New DataView(SalesAnzT)
        dv.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001 and giveleo = '0'"
        CountRows = dv.Count

        If CountRows > 0 Then
            ' The dashed rule before the new items appears only while SumPrice is still 0, that
            ' is, when no earlier item added an amount. Otherwise the obNew caption already
            ' separates the groups.
            If SumPrice = 0 Then
                Mytext = "------------------------------------------------------------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 2)
            End If

            With dv
                i = 0
                For ix As Integer = 0 To CountRows - 1
                    If PrLangu = 2 Then
                        Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellTxt").ToString
                    Else
                        Mytext = dv.Item(i)("AnzS").ToString & " x " & dv.Item(i)("sellTxt2").ToString
                    End If
                    If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))

                    If Len(Mytext) > 28 Then
                        Dim posi As Integer
                        If InStr(17, Mytext, " ") Then
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, (InStr(17, Mytext, " ") - 1))
                            posi = Len(strTeil1) + 1
                        Else
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, 25)
                            posi = Len(strTeil1) + 1
                        End If
                        strTeil2 = "      " & Microsoft.VisualBasic.Mid(Mytext, posi, 50)
                        e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher
                        e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                    Else
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    End If

                    Mytext = Format(dv.Item(i)("Summevonsellprice"), "#,##0.00 " & Curr)
                    SumPrice = SumPrice + dv.Item(i)("Summevonsellprice")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher
                    i = i + 1
                Next

                Mytext = "------------------------------------------------------------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 2)
            End With
        End If

        ' The total line is in 12 pt, right-aligned: a SumPrice of 45.5 prints as the sum caption,
        ' a space, then 45.50 and Curr.
        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "sum") & " " & Format(SumPrice, "#,##0.00 " & Curr)
        'number format: http://www.vbforums.com/showthread.php?t=405927
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += (MyFontHeight * 2) 'höher
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' FuO1 and FuO2 are two centred footer lines taken from shared variables.
        Mytext = FuO1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher
        Mytext = FuO2
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 3 'höher
    End Sub
    ''' <summary>
    ''' Prints the customer bill for Billnummer: an optional logo, the business address, the bill
    ''' number, and the table, cashier and time read from the sales table. The lines from billT
    ''' follow. Then come discount, service charge, local tax, VAT and total, where each step builds
    ''' on the Sum left by the step before. A payment block and two footer lines close the bill.
    ''' </summary>
    Private Sub PRI_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Sum carries the running amount through the method: the lines total, then the amount
        ' after discount, then that plus service and local tax, and with VatInc 1 also plus VAT.
        Dim Sum As Double
        Dim Disc As Double
        Dim Serv As Double
        Dim Loct As Double
        Dim Disc1 As Double
        Dim percD As Double
        Dim percS As Double
        Dim percL As Double
        Dim datU As String = ""
        Dim Table As String = ""
        Dim Color As String = ""
        Dim Cash As String = ""

        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The logo prints only when a file exists at the Logo path; otherwise text starts at the
        ' normal top inset.
        If File.Exists(Logo) Then
            'Weite anpassen
            Dim MyImage As Image = Image.FromFile(Logo)
            ' Import the picture.
            Dim MyImage2 As Image = MyImage
            ' k is the height-to-width ratio used for the drawn rectangle, and h is the same
            ' scaled height computed another way. Example: a 600x300 image on a 306-wide printable
            ' area gives w = 286, k = 0.5, a 286 by 143 rectangle, h = 143, and text starting at
            ' MyTop = 173.
            Dim k As Double = MyImage2.Height / MyImage2.Width
            Dim w As Integer = e.PageSettings.PrintableArea.Width - 20
            Dim h As Integer = MyImage2.Height / (MyImage2.Width / w)
            ' X centres the image using MyRight + 17 as the width reference. With MyRight 286 and
            ' w 286 this is (303 - 286) / 2 = 8.5, which becomes 8 when rounded to an integer for
            ' the Point.
            Dim MyLocation As New Point(((MyRight + 17 - w) / 2), e.PageBounds.Top + 10)

            Dim MyRectangle As New Rectangle(MyLocation.X, MyLocation.Y, w, w * k)
            ' Draw the shape.
            e.Graphics.DrawImage(MyImage2, MyRectangle)
            ' MyImage2 is the same object as MyImage, so this single Dispose releases the image
            ' and the file that Image.FromFile keeps open.
            MyImage.Dispose()
            ' MyFontHeight temporarily holds the image height so that text starts 30 units below
            ' it. It is reset from a font before it is next used for spacing.
            MyFontHeight = h
            MyTop = MyFontHeight + 30
        End If

        ' Parameterised query for the bill header. Only the first returned row is read, so the
        ' percentages, table, date and cashier all come from that row.
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT sales.tablename, sales.tablecolor, sales.billDatTime, sales.Cashier, sales.PromPerc, sales.[local], sales.service FROM sales WHERE (((sales.billNr)=@BillNr))"
        sqlite_cmd.Parameters.AddWithValue("@BillNr", Billnummer)

        SQLconn1.Open()
        ' If the query throws, the connection is closed and the page ends with whatever was
        ' already drawn, possibly just the logo.
        Try
            sqlR = sqlite_cmd.ExecuteReader()
        Catch ex As Exception
            SQLconn1.Close()
            Exit Sub
        End Try
        sqlR.Read()
        ' Without a row, percD, percL and percS stay 0 and the text fields stay empty, so no
        ' discount or surcharge lines print.
        If sqlR.HasRows Then
            ' PromPerc, local and service are the percentages behind the discount, local-tax and
            ' service lines printed below.
            percD = sqlR("PromPerc")
            percL = sqlR("local")
            percS = sqlR("service")
            datU = sqlR("billDatTime").ToString()
            Table = sqlR("tablename").ToString()
            Color = sqlR("tablecolor").ToString()
            Cash = sqlR("Cashier").ToString()
            sqlR.Close()
        End If
        SQLconn1.Close()

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = Street
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        ' IIf evaluates both arms. The postcode is shown only when it is longer than one
        ' character; otherwise just Ort prints.
        Mytext = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        Mytext = Telefon
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "Bill_head")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The bill number is padded to eight digits: 42 prints as #00000042.
        Mytext = "#" & Format(Billnummer, "00000000")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 3 'höher

        ' The tax id line appears only when TaxId is longer than one character.
        If Len(TaxId) > 1 Then
            Mytext = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop += MyFontHeight 'höher
        End If

        Mytext = GetCaptionPr(PrLayout, "table") & ": " & Table & " / " & Color
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher
        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & Cash
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher
        Mytext = datU
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 1.5 'höher
        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight * 1.5 'höher

        ' FillBill is called before billT is read. billT then supplies the bill lines with Anz,
        ' sellTxt or sellTxt2, and Summevonsellprice.
        Call FillBill()

        Dim dv As DataView
        dv = New DataView(billT)
        Dim iMax As Double = dv.Count
        Dim I As Double

        If iMax > 0 Then

            With dv
                I = 0
                For ix As Double = 0 To iMax - 1
                    If PrLangu = 2 Then
                        Mytext = dv.Item(I)("Anz").ToString & " x " & dv.Item(I)("sellTxt").ToString
                    Else
                        Mytext = dv.Item(I)("Anz").ToString & " x " & dv.Item(I)("sellTxt2").ToString
                    End If
                    If InStr(1, Mytext, "/") > 0 Then Mytext = Mid(Mytext, 1, (InStr(1, Mytext, "/") - 1))
                    ' Wraps like the order bon: over 28 characters, it breaks at the first space
                    ' from position 17, or else after 25 characters, and indents the second line
                    ' by six spaces.
                    If Len(Mytext) > 28 Then
                        Dim posi As Integer
                        If InStr(17, Mytext, " ") Then
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, (InStr(17, Mytext, " ") - 1))
                            posi = Len(strTeil1) + 1
                        Else
                            strTeil1 = Microsoft.VisualBasic.Left(Mytext, 25)
                            posi = Len(strTeil1) + 1
                        End If
                        strTeil2 = "      " & Microsoft.VisualBasic.Mid(Mytext, posi, 50)
                        e.Graphics.DrawString(strTeil1, MyFont, Brushes.Black, MyLeft, MyTop)
                        MyTop += MyFontHeight 'höher
                        e.Graphics.DrawString(strTeil2, MyFont, Brushes.Black, MyLeft, MyTop)
                    Else
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    End If
                    Mytext = Format(dv.Item(I)("Summevonsellprice"), "#,##0.00 " & Curr)
                    ' Sum becomes the lines total from which the discount, service and tax steps
                    ' below start.
                    Sum += dv.Item(I)("Summevonsellprice")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight 'höher

                    I += 1
                Next
            End With

            ' The half-line gap and the dashed rule close the item list only when the bill had at
            ' least one line.
            MyTop += (MyFontHeight * 0.5) 'höher
            Mytext = "------------------------------------------------------------"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher
        End If

        ' Discount step: with Sum 200 and percD 10, the subtotal prints 200.00, the discount line
        ' prints 20.00, and Sum becomes 180.
        If percD > 0 Then
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            ' './.' precedes the caption as a minus marker, and percD prints as stored, followed
            ' by ' %'.
            Mytext = "./. " & GetCaptionPr(PrLayout, "discount") & " " & percD & " %"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum * percD / 100, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher

            Sum = Sum - (Sum * percD / 100)
        End If

        ' A second subtotal prints once if either surcharge applies. It shows the amount after any
        ' discount.
        If percS > 0 Or percL > 0 Then
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher
        End If

        If percS > 0 Then
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Mytext = GetCaptionPr(PrLayout, "serv") & " " & percS & " %"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            ' Service is charged on the Sum after discount: with Sum 180 and percS 5, Serv is 9.
            Serv = Sum * percS / 100
            Mytext = Format(Serv, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher

        End If

        If percL > 0 Then
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Mytext = GetCaptionPr(PrLayout, "locTax") & " " & percL & " %"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            ' Local tax is also based on the Sum after discount, not on Sum plus service: with 180
            ' and percL 7, Loct is 12.60.
            Loct = Sum * percL / 100
            Mytext = Format(Loct, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher

        End If

        ' Both surcharges are added only after both are computed, so 180 + 9 + 12.60 gives 201.60.
        ' Serv and Loct stay 0 when their percentage is not positive.
        Sum = Sum + Serv + Loct

        ' VatInc 0 with VatSum positive: the total prints first, and the VAT rows only show the
        ' tax contained in it; nothing is added to Sum.
        If VatInc = 0 And VatSum > 0 Then
            MyTop += MyFontHeight * 1.5 'höher
            MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight 'höher
            ' FillVat is called before VatT is read. VatT gives rows with VAT rate, Net, STEU and
            ' Brut columns.
            Call FillVat()
            Dim dvVat As DataView
            dvVat = New DataView(VatT)
            iMax = dvVat.Count

            ' Several rates print a four-column table. With MyLeft 20 and MyRight 286, the columns
            ' start at 20, 91.5 and 163, and the gross column is right-aligned at 286.
            If iMax > 1 Then
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                Mytext = "------------------------------------------------------------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher

                Mytext = GetCaptionPr(PrLayout, "incl")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = GetCaptionPr(PrLayout, "Bill_Netto")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                Mytext = GetCaptionPr(PrLayout, "Bill_F5")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                Mytext = GetCaptionPr(PrLayout, "BillBrutto")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher

                I = 0
                For ix As Double = 0 To iMax - 1
                    Mytext = dvVat.Item(I)("VAT").ToString & " %"
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(dvVat.Item(I)("Net"), "#,##0.00")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                    Mytext = Format(dvVat.Item(I)("STEU"), "#,##0.00")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                    Mytext = Format(dvVat.Item(I)("Brut"), "#,##0.00")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight 'höher

                    I += 1
                Next
                Mytext = "------------------------------------------------------------"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            ElseIf VatInc = 0 Then
                If iMax = 1 Then
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "inclVat") & " " & dvVat.Item(0)("VAT").ToString & " %"
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(dvVat.Item(0)("STEU"), "#,##0.00 ") & Curr
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                Else
                    GoTo closingbill
                End If
            End If
        ElseIf VatInc = 1 And VatSum > 0 Then
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher

            Call FillVat()
            Dim dvVat As DataView
            dvVat = New DataView(VatT)
            iMax = dvVat.Count
            I = 0
            ' With no VatT rows, neither the tax lines nor the final sum line print in this
            ' branch.
            If iMax > 0 Then
                For ix As Double = 0 To iMax - 1
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = dvVat.Item(I)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(dvVat.Item(I)("STEU"), "#,##0.00 ") & Curr
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight 'höher
                    Sum = Sum + dvVat.Item(I)("STEU")

                    I += 1
                Next
                MyTop += MyFontHeight 'höher

                MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                Mytext = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(Sum, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            End If
        Else
            ' Every other case, such as VatSum not positive or VatInc other than 0 or 1, prints
            ' just the total after surcharges, with no VAT lines.
            MyTop += MyFontHeight 'höher
            MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(Sum, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        End If

' The payment block prints only when PrintAfterPayment is set. The flag and both amounts are then
' reset, so any later rendering of this page leaves the block out.
closingbill:
        If PrintAfterPayment = True Then
            MyTop += (MyFontHeight * 2)
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            ' These two captions come from GetCaption with idLang, unlike the rest of the bill,
            ' which uses GetCaptionPr with PrLayout.
            Mytext = GetCaption(idLang, "payment")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(cuspay, "#,##0.00 ") & Curr
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight * 1.5 'höher
            Mytext = GetCaption(idLang, "rest")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            Mytext = Format(cusrest, "#,##0.00 ") & Curr
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            PrintAfterPayment = False
            cuspay = 0
            cusrest = 0
        End If

        MyTop += (MyFontHeight * 2)
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' FE1 and FE2 are two centred dark-red footer lines, set in 10 pt bold.
        Mytext = FE1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher
        Mytext = FE2
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        ' Nothing may draw on e.Graphics after this call, so any new bill content must go above
        ' it.
        e.Graphics.Dispose()


    End Sub
    ''' <summary>
    ''' Prints the day report for the shift date Schichtw. For each cashier it lists every payment
    ''' type with its bills and subtotal, then the cash figure less any petty cash, then the cashier
    ''' total. The grand turnover follows, then a VAT summary for UserStatus above 1, a petty-cash
    ''' list and a list of deleted items. Amounts are computed in SQL from sellprice with discount,
    ''' local tax and service applied, and with VAT added when VatInc is 1.
    ''' </summary>
    Private Sub PRDay_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim SumDay As Double = 0
        Dim SumCash As Double = 0
        Dim SumTotal As Double = 0
        Dim SumPerson As Double = 0
        Dim SumPet As Double = 0
        Dim CashierN As String = ""
        Dim paywith As String = ""
        Dim PayName As String = ""

        ' The grouped petty-cash query runs first. The petty-cash section near the end assigns a
        ' detail query and calls FillPetty again before it reads PettyT.
        SQL = "SELECT pettyCash.Cashier, Sum(pettyCash.price) AS Summevonprice FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier"
        Call FillPetty()

        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Dim Mytext As String

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Street
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' ZeitW.Date drops the time part, and PrDayZahl is appended after '#'.
        Mytext = GetCaptionPr(PrLayout, "Day") & ": " & ZeitW.Date & "  #" & " " & PrDayZahl
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += (MyFontHeight * 2) 'höher

        Dim dv As DataView
        ' Loops over the rows of PrDayCashierT as they stand when the page starts. Later the
        ' method calls FillPrDayCashier and reads the same table again for the petty-cash section.
        dv = New DataView(PrDayCashierT)
        Dim iMax As Integer = dv.Count
        Dim I As Integer
        Dim Sum As Double

        Dim drw1, drw3 As DataView
        I = 0
        For ix As Integer = 0 To iMax - 1
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "cashier") & ": " & dv.Item(I)("Cashier").ToString
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            CashierN = dv.Item(I)("Cashier").ToString
            MyTop += (MyFontHeight * 2) 'höher

            ' Both queries cover all cashiers of the shift and only rows with an empty del; the
            ' per-cashier row filters below narrow them. Each row's amount is the discounted price
            ' plus local tax and service on that price. Example: sellprice 100 with PromPerc 10,
            ' local 7 and service 5 gives 90 + 6.30 + 4.50 = 100.80.
            If VatInc = 0 Or VatInc = 2 Then
                ' FillPrDay gets sums per cashier, payment type and bill, for bills numbered above
                ' 0. FillPrDayPayW right after it gets sums per cashier and payment type only.
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales WHERE ((sales.del ='') AND ((sales.saveDate)= '" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDay()
                SQL = "SELECT sales.Cashier, sales.paywith, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDayPayW()
            Else 'VatInc = 1
                ' VatInc 1 adds VAT on the same amount: 100.80 with VAT 7 becomes 107.856. VatInc
                ' 0 and 2 both use the pair without VAT.
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales WHERE ((sales.del ='') AND ((sales.saveDate)= '" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDay()
                SQL = "SELECT sales.Cashier, sales.paywith, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDayPayW()
            End If
            drw3 = New DataView(PrDayPayWT)
            ' Keeps only the payment types of the current cashier.
            drw3.RowFilter = "Cashier = '" & CashierN & "'"
            Dim j As Integer = drw3.Count
            Dim k As Integer = 0

            For jx As Integer = 0 To j - 1
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                ' GetPay turns the stored paywith value into the printed payment name, which is
                ' kept for the subtotal line below.
                paywith = drw3.Item(k)("paywith")
                Mytext = GetPay(paywith)
                PayName = Mytext
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 20, MyTop)
                k += 1
                MyTop += MyFontHeight 'höher

                Dim drw2 As DataView
                drw2 = New DataView(PrDayT)
                ' Selects the bills of this cashier and payment type. Each prints as '# 00000042',
                ' indented 70 units, with its amount right-aligned.
                drw2.RowFilter = "Cashier = '" & CashierN & "' and paywith = '" & paywith & "'"
                Dim ZahlTage As Integer = drw2.Count
                Dim Tag As Integer = 0
                For ax As Integer = 0 To ZahlTage - 1

                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = "# " & Format(drw2.Item(Tag)("billNr"), "00000000")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 70, MyTop)
                    Mytext = Format(drw2.Item(Tag)("SumOfsellprice"), "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight
                    ' SumPerson totals one payment type. It is added to SumDay and reset after the
                    ' subtotal line.
                    SumPerson += drw2.Item(Tag)("SumOfsellprice")

                    Tag += 1
                Next
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                Mytext = "Sum " & PayName
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 50, MyTop)


                Mytext = Format(SumPerson, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
                SumDay += SumPerson
                SumPerson = 0

            Next

            sqlite_cmd = SQLconn1.CreateCommand

            If VatInc = 0 Or VatInc = 2 Then
                ' Cash figure: the same amount formula, but only for rows whose paywith is 'A' or
                ' 'x', bills above 0 and an empty del, for this cashier through the @Cashier
                ' parameter.
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@SaveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@Cashier)) ORDER BY sales.Cashier"
            Else 'VatInc = 1
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@SaveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@Cashier)) ORDER BY sales.Cashier"
            End If
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", CashierN)
            ' Reset so that a cashier without matching rows shows 0 instead of the previous
            ' cashier's figure.
            SumCash = 0
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If sqlR.HasRows Then
                SumCash = sqlR("SumOfsellprice")
                sqlR.Close()
            End If

            sqlite_cmd = SQLconn1.CreateCommand
            ' SUM over no petty-cash rows yields NULL, which IsDBNull detects. That case prints
            ' only a Total Cash line.
            sqlite_cmd.CommandText = "SELECT Sum(pettyCash.price) AS SumPet FROM pettyCash WHERE (((pettyCash.SaveDate)=@SaveDate) AND ((pettyCash.Cashier)=@Cashier))"
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", CashierN)
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            Dim IsMt As Boolean = IsDBNull(sqlR("SumPet"))
            ' With petty cash, three lines print, with amounts right-aligned 50 units in from
            ' MyRight. Example: cash 500, petty cash 120, rest 380.
            If IsMt = False Then
                SumPet = sqlR("SumPet")
                sqlR.Close()
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                Mytext = "Sum Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher
                Mytext = "./. PettyCash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher
                Mytext = "Rest Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash - SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
            Else
                sqlR.Close()
                MyTop += MyFontHeight
                Mytext = "Total Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
            End If

            SQLconn1.Close()

            ' The cashier total is SumDay, the sum of that cashier's payment-type subtotals,
            ' printed underlined. It is added to SumTotal and reset for the next cashier.
            Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "cashier") & " " & CashierN
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)

            ' Only the style changes to underline. The 10 pt height already in MyFontHeight still
            ' applies to the two line steps that follow.
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Underline)

            Mytext = Format(SumDay, "#,##0.00 " & Curr)
            SumTotal += SumDay
            SumDay = 0
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            MyTop += MyFontHeight
            I += 1
        Next
        MyTop += MyFontHeight 'höher
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        ' Sum starts as the grand turnover; the VAT branch below may rework it before printing.
        Sum = SumTotal
        Mytext = Format(SumTotal, "#,##0.00 " & Curr)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight

        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' The VAT summary and its sum line print only for users with UserStatus above 1.
        If UserStatus > 1 Then
            If VatInc = 0 And VatSum > 0 Then
                ' FillVatZ is called before VatT is read. The rates table then prints the same way
                ' as on the bill.
                Call FillVatZ()
                Dim dv0 As DataView
                dv0 = New DataView(VatT)
                Dim iMax0 As Integer = dv0.Count
                If iMax0 > 1 Then
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = "------------------------------------------------------------"
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight

                    Mytext = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = GetCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                    Mytext = GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                    Mytext = GetCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight 'höher

                    I = 0
                    For ix As Integer = 0 To iMax0 - 1
                        Mytext = dv0.Item(I)("VAT").ToString & " %"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(I)("Net"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                        Mytext = Format(dv0.Item(I)("STEU"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                        Mytext = Format(dv0.Item(I)("Brut"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher

                        I += 1
                    Next
                ElseIf VatInc = 0 Then
                    If iMax0 = 1 Then
                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = GetCaptionPr(PrLayout, "inclVat") & " " & dv0.Item(0)("VAT").ToString & " %"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(0)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    Else
                        ' With no VAT rows, the method jumps past the remaining VAT lines to the
                        ' closing timestamp.
                        GoTo closingpageday
                    End If
                End If
            ElseIf VatInc = 1 And VatSum > 0 Then
                Call FillVatZ()
                Dim dv0 As DataView
                dv0 = New DataView(VatT)
                Dim iMax0 As Integer = dv0.Count
                I = 0
                If iMax0 > 0 Then
                    ' Compute sums STEU over all VatT rows. Sum first drops the VAT, then the loop
                    ' adds each rate back, so with SumTotal 1070 and STEU totalling 70 it goes to
                    ' 1000 and returns to 1070.
                    Sum = SumTotal - VatT.Compute("Sum(STEU)", "") 'VAT already in the turnover
                    For ix As Integer = 0 To iMax0 - 1
                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = dv0.Item(I)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(I)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                        Sum = Sum + dv0.Item(I)("STEU")

                        I += 1
                    Next
                    MyTop += MyFontHeight 'höher

                    MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(Sum, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                End If
            Else
                ' In all other cases the grand turnover prints again, in 12 pt bold, as the sum.
                MyTop += MyFontHeight 'höher
                MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                Mytext = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(Sum, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            End If

        End If
' Reached by fall-through or from the jump taken when there are no VAT rows.
closingpageday:
        MyTop += MyFontHeight
        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The timestamp line is centred between dashes in 8 pt and marks the end of the turnover
        ' part.
        Mytext = "------------------- " & Now & " -------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        ' Users with UserStatus above 1 see every cashier's petty cash. Others see only entries
        ' under their own EPerson name, through HAVING on the grouped query and WHERE on the
        ' detail query.
        If UserStatus > 1 Then
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier"
        Else
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier HAVING (((pettyCash.Cashier)='" & EPerson & "'))"
        End If
        Call FillPrDayCashier()
        drw1 = New DataView(PrDayCashierT)
        Dim uMax As Integer = drw1.Count

        If uMax > 0 Then
            ' SumPerson here totals the petty cash of all listed cashiers; it is not reset between
            ' cashiers.
            SumPet = 0
            SumPerson = 0

            If UserStatus > 1 Then
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "'))"
            Else
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) and (((pettyCash.Cashier)='" & EPerson & "'))"
            End If
            Call FillPetty()

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "pet") & ":"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher

            Dim posPer As Integer = 0
            With drw1
                For ix As Integer = 0 To uMax - 1
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "cashier") & ": " & drw1.Item(posPer)("Cashier").ToString
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    CashierN = drw1.Item(posPer)("Cashier").ToString
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher

                    Dim drw As New DataView
                    drw = New DataView(PettyT)
                    drw.RowFilter = "Cashier = '" & CashierN & "'"
                    Dim jMax As Integer = drw.Count
                    Dim k As Integer = 0

                    With drw
                        For jx As Integer = 0 To jMax - 1
                            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                            Mytext = drw.Item(k)("text").ToString & " #" & drw.Item(k)("id").ToString
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            ' SumPet holds only the current entry's price during this loop.
                            SumPet = drw.Item(k)("price")
                            SumPerson = SumPerson + SumPet
                            Mytext = Format(SumPet, "#,##0.00 " & Curr)
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                            MyTop += MyFontHeight 'höher

                            k += 1
                        Next jx
                    End With
                    MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                    SumPet = 0

                    posPer += 1
                Next
            End With

            ' The summary lines show turnover SumTotal, the petty cash deducted, and the
            ' difference in bold: 1500 turnover and 200 petty cash give 1300.
            Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumTotal, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            Mytext = "./. " & GetCaptionPr(PrLayout, "Pet")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumPerson, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "Bill_Netto") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumTotal - SumPerson, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = "------------------------------------------------------------"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight 'höher
        End If

        ' Deleted items are rows whose del is not empty, grouped by cashier. The same UserStatus
        ' rule limits other users to their own name.
        If UserStatus > 1 Then
            SQL = "SELECT sales.Cashier FROM sales WHERE del <> '' AND SaveDate='" & Schichtw & "' GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.SaveDate)='" & Schichtw & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & EPerson & "')) ORDER BY sales.Cashier"
        End If
        Call FillPrDelPerson()
        Dim Del2 As DataView
        Del2 = New DataView(PDDelPersonT)
        Dim Del2Max As Integer = Del2.Count

        If Del2Max > 0 Then
            Dim SumPDel As Double = 0
            SumPerson = 0

            If UserStatus > 1 Then
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellprice FROM sales WHERE (((sales.del) <> '') AND ((sales.SaveDate)='" & Schichtw & "')) ORDER BY sales.Cashier, sales.time"
            Else
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellprice FROM sales WHERE (((sales.del) <> '') AND ((sales.SaveDate)='" & Schichtw & "')) and (((sales.Cashier)='" & EPerson & "')) ORDER BY sales.Cashier, sales.time"
            End If
            Call FillPrDelArtikel()

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "delBons") & ":"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher

            Dim posPer As Integer = 0
            With Del2
                For ix As Integer = 0 To Del2Max - 1
                    Mytext = Del2.Item(posPer)("Cashier").ToString
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    CashierN = Del2.Item(posPer)("Cashier").ToString
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher

                    Dim drw As New DataView
                    drw = New DataView(PDDelArtikelT)
                    drw.RowFilter = "Cashier = '" & CashierN & "'"
                    Dim jMax As Integer = drw.Count
                    Dim k As Integer = 0

                    With drw
                        For jx As Integer = 0 To jMax - 1
                            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                            ' Each deleted item prints its time and sellTxt2. Its price is only
                            ' added to the cashier's sum, not printed.
                            Mytext = drw.Item(k)("time").ToString & "  " & drw.Item(k)("sellTxt2").ToString
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            SumPerson = SumPerson + drw.Item(k)("sellprice")
                            MyTop += MyFontHeight 'höher

                            k += 1
                        Next jx
                    End With
                    MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    ' Per-cashier total of sellprice over that cashier's deleted items; SumPerson
                    ' is reset afterwards.
                    Mytext = GetCaptionPr(PrLayout, "Bill_Total")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(SumPerson, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher
                    SumPerson = 0

                    posPer += 1
                Next
            End With

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = "------------------------------------------------------------"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight 'höher
        End If
    End Sub
    ''' <summary>
    ''' Same sections and layout as the sellprice day report, but every amount comes from the sellin
    ''' column instead: bill sums, payment subtotals, the cash figure and the deleted-item totals.
    ''' The day caption is followed by '.: ', and deleted items print in 8 pt.
    ''' </summary>
    Private Sub PrintDayEK_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim SumDay As Double = 0
        Dim SumCash As Double = 0
        Dim SumTotal As Double = 0
        Dim SumPerson As Double = 0
        Dim SumPet As Double = 0
        Dim CashierN As String = ""
        Dim paywith As String = ""
        Dim PayName As String = ""

        SQL = "SELECT pettyCash.Cashier, Sum(pettyCash.price) AS Summevonprice FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier"
        Call FillPetty()

        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Dim Mytext As String

        Mytext = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = Street
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Mytext = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' Same header line as the sellprice report, but with '.: ' after the Day caption.
        Mytext = GetCaptionPr(PrLayout, "Day") & ".: " & ZeitW.Date & "  #" & " " & PrDayZahl
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += (MyFontHeight * 2) 'höher

        Dim dv As DataView
        dv = New DataView(PrDayCashierT)
        Dim iMax As Integer = dv.Count
        Dim I As Integer
        Dim Sum As Double

        Dim drw1, drw3 As DataView
        I = 0
        For ix As Integer = 0 To iMax - 1
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "cashier") & ": " & dv.Item(I)("Cashier").ToString
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            CashierN = dv.Item(I)("Cashier").ToString
            MyTop += (MyFontHeight * 2) 'höher

            If VatInc = 0 Or VatInc = 2 Then
                ' Same formula applied to sellin: sellin 40 with PromPerc 10, local 7 and service
                ' 5 gives 36 + 2.52 + 1.80 = 40.32.
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin From sales WHERE ((sales.del ='') AND ((sales.saveDate)= '" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDay()
                SQL = "SELECT sales.Cashier, sales.paywith, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDayPayW()
            Else 'VatInc = 1
                ' VatInc 1 adds VAT on top: 40.32 with VAT 7 becomes 43.1424.
                SQL = "SELECT sales.Cashier, sales.paywith, sales.billNr, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin From sales WHERE ((sales.del ='') AND ((sales.saveDate)= '" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith, sales.billNr HAVING (((sales.billNr)>0)) ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDay()
                SQL = "SELECT sales.Cashier, sales.paywith, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier, sales.paywith ORDER BY sales.Cashier, sales.paywith"
                Call FillPrDayPayW()
            End If
            drw3 = New DataView(PrDayPayWT)
            drw3.RowFilter = "Cashier = '" & CashierN & "'"
            Dim j As Integer = drw3.Count
            Dim k As Integer = 0

            For jx As Integer = 0 To j - 1
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                paywith = drw3.Item(k)("paywith")
                Mytext = GetPay(paywith)
                PayName = Mytext
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 20, MyTop)
                k += 1
                MyTop += MyFontHeight 'höher

                Dim drw2 As DataView
                drw2 = New DataView(PrDayT)
                ' paywith is put in quotes in the filter, so it is compared as text against the
                ' paywith column.
                drw2.RowFilter = "Cashier = '" & CashierN & "' and paywith = '" & paywith & "'"
                Dim ZahlTage As Integer = drw2.Count
                Dim Tag As Integer = 0
                For ax As Integer = 0 To ZahlTage - 1

                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = "# " & Format(drw2.Item(Tag)("billNr"), "00000000")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 70, MyTop)
                    Mytext = Format(drw2.Item(Tag)("SumOfsellin"), "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight
                    SumPerson += drw2.Item(Tag)("SumOfsellin")

                    Tag += 1
                Next
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                Mytext = "Sum " & PayName
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 50, MyTop)


                Mytext = Format(SumPerson, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
                SumDay += SumPerson
                SumPerson = 0

            Next

            sqlite_cmd = SQLconn1.CreateCommand

            If VatInc = 0 Or VatInc = 2 Then
                ' Cash figure on sellin for paywith 'A' or 'x'. The petty cash is then deducted
                ' from this sellin-based figure.
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100))) AS SumOfsellin FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@SaveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@Cashier)) ORDER BY sales.Cashier"
            Else 'VatInc = 1
                sqlite_cmd.CommandText = "SELECT sales.Cashier, Sum(((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))+((((sales.sellin-((sales.sellin*PromPerc)/100)))+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(local)/100)+(((sales.sellin-((sales.sellin*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellin FROM sales WHERE (((sales.paywith)='A' Or (sales.paywith)='x') AND ((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@SaveDate)) GROUP BY sales.Cashier HAVING (((sales.Cashier)=@Cashier)) ORDER BY sales.Cashier"
            End If
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", CashierN)
            SumCash = 0
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If sqlR.HasRows Then
                SumCash = sqlR("SumOfsellin")
                sqlR.Close()
            End If

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT Sum(pettyCash.price) AS SumPet FROM pettyCash WHERE (((pettyCash.SaveDate)=@SaveDate) AND ((pettyCash.Cashier)=@Cashier))"
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", CashierN)
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            ' A NULL petty-cash sum means this cashier had no entries, so only Total Cash prints.
            Dim IsMt As Boolean = IsDBNull(sqlR("SumPet"))
            If IsMt = False Then
                SumPet = sqlR("SumPet")
                sqlR.Close()
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                Mytext = "Sum Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher
                Mytext = "./. PettyCash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += MyFontHeight 'höher
                Mytext = "Rest Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash - SumPet, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
            Else
                sqlR.Close()
                MyTop += MyFontHeight
                Mytext = "Total Cash"
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(SumCash, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight - 50, MyTop, MyStringFormatPrice)
                MyTop += (MyFontHeight * 1.5) 'höher
            End If

            SQLconn1.Close()

            Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "cashier") & " " & CashierN
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Underline)

            Mytext = Format(SumDay, "#,##0.00 " & Curr)
            SumTotal += SumDay
            SumDay = 0
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            MyTop += MyFontHeight
            I += 1
        Next
        MyTop += MyFontHeight 'höher
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        Sum = SumTotal
        Mytext = Format(SumTotal, "#,##0.00 " & Curr)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight

        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

        If UserStatus > 1 Then
            If VatInc = 0 And VatSum > 0 Then
                Call FillVatZ()
                Dim dv0 As DataView
                dv0 = New DataView(VatT)
                Dim iMax0 As Integer = dv0.Count
                If iMax0 > 1 Then
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = "------------------------------------------------------------"
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight

                    Mytext = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = GetCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                    Mytext = GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                    Mytext = GetCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop += MyFontHeight 'höher

                    I = 0
                    For ix As Integer = 0 To iMax0 - 1
                        Mytext = dv0.Item(I)("VAT").ToString & " %"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(I)("Net"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4), MyTop)
                        Mytext = Format(dv0.Item(I)("STEU"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + (MyRight / 4 * 2), MyTop)
                        Mytext = Format(dv0.Item(I)("Brut"), "#,##0.00")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher

                        I += 1
                    Next
                ElseIf VatInc = 0 Then
                    If iMax0 = 1 Then
                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = GetCaptionPr(PrLayout, "inclVat") & " " & dv0.Item(0)("VAT").ToString & " %"
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(0)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    Else
                        GoTo closingpageday
                    End If
                End If
            ElseIf VatInc = 1 And VatSum > 0 Then
                Call FillVatZ()
                Dim dv0 As DataView
                dv0 = New DataView(VatT)
                Dim iMax0 As Integer = dv0.Count
                I = 0
                If iMax0 > 0 Then
                    ' Same VAT rework as in the sellprice report: STEU is taken out of SumTotal
                    ' and added back per rate, so the printed sum equals SumTotal.
                    Sum = SumTotal - VatT.Compute("Sum(STEU)", "") 'VAT already in the turnover
                    For ix As Integer = 0 To iMax0 - 1
                        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                        Mytext = dv0.Item(I)("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                        Mytext = Format(dv0.Item(I)("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                        MyTop += MyFontHeight 'höher
                        Sum = Sum + dv0.Item(I)("STEU")

                        I += 1
                    Next
                    MyTop += MyFontHeight 'höher

                    MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(Sum, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                End If
            Else
                MyTop += MyFontHeight 'höher
                MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                Mytext = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                Mytext = Format(Sum, "#,##0.00 " & Curr)
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            End If

        End If

' Reached by fall-through or from the jump taken when there are no VAT rows.
closingpageday:

        MyTop += MyFontHeight
        MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = "------------------- " & Now & " -------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        ' Same visibility rule for petty cash: UserStatus above 1 lists every cashier, otherwise
        ' only EPerson.
        If UserStatus > 1 Then
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier"
        Else
            SQL = "SELECT pettyCash.Cashier FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) GROUP BY pettyCash.Cashier HAVING (((pettyCash.Cashier)='" & EPerson & "'))"
        End If
        Call FillPrDayCashier()
        drw1 = New DataView(PrDayCashierT)
        Dim uMax As Integer = drw1.Count

        If uMax > 0 Then
            SumPet = 0
            SumPerson = 0

            If UserStatus > 1 Then
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "'))"
            Else
                SQL = "SELECT pettyCash.Cashier, pettyCash.text, pettyCash.id, pettyCash.price FROM pettyCash WHERE (((pettyCash.SaveDate)='" & Schichtw & "')) and (((pettyCash.Cashier)='" & EPerson & "'))"
            End If
            Call FillPetty()

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "pet") & ":"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher

            Dim posPer As Integer = 0
            With drw1
                For ix As Integer = 0 To uMax - 1
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "cashier") & ": " & drw1.Item(posPer)("Cashier").ToString
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    CashierN = drw1.Item(posPer)("Cashier").ToString
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher

                    Dim drw As New DataView
                    drw = New DataView(PettyT)
                    drw.RowFilter = "Cashier = '" & CashierN & "'"
                    Dim jMax As Integer = drw.Count
                    Dim k As Integer = 0

                    With drw
                        For jx As Integer = 0 To jMax - 1
                            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                            Mytext = drw.Item(k)("text").ToString & " #" & drw.Item(k)("id").ToString
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            SumPet = drw.Item(k)("price")
                            SumPerson = SumPerson + SumPet
                            Mytext = Format(SumPet, "#,##0.00 " & Curr)
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                            MyTop += MyFontHeight 'höher

                            k += 1
                        Next jx
                    End With
                    MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                    SumPet = 0

                    posPer += 1
                Next
            End With

            Mytext = GetCaptionPr(PrLayout, "Bill_Total") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumTotal, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            Mytext = "./. " & GetCaptionPr(PrLayout, "Pet")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumPerson, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "Bill_Netto") & " " & GetCaptionPr(PrLayout, "Bill_Umsatz")
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 30, MyTop)
            Mytext = Format(SumTotal - SumPerson, "#,##0.00 " & Curr)
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = "------------------------------------------------------------"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight 'höher
        End If

        'Delblons
        If UserStatus > 1 Then
            ' Deleted items grouped by cashier, limited to EPerson for users with UserStatus 1 or
            ' below.
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier ORDER BY sales.Cashier"
        Else
            SQL = "SELECT sales.Cashier FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & Schichtw & "')) GROUP BY sales.Cashier HAVING (((sales.Cashier)='" & EPerson & "')) ORDER BY sales.Cashier"
        End If
        Call FillPrDelPerson()
        Dim Del2 As DataView
        Del2 = New DataView(PDDelPersonT)
        Dim Del2Max As Integer = Del2.Count

        If Del2Max > 0 Then
            Dim SumPDel As Double = 0
            SumPerson = 0

            If UserStatus > 1 Then
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellin FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & Schichtw & "')) ORDER BY sales.Cashier, sales.time"
            Else
                SQL = "SELECT sales.Cashier, sales.time, sales.sellTxt2, sales.sellin FROM sales WHERE (((sales.del)  <> '') AND ((sales.saveDate)='" & Schichtw & "')) and (((sales.Cashier)='" & EPerson & "')) ORDER BY sales.Cashier, sales.time"
            End If
            Call FillPrDelArtikel()

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = GetCaptionPr(PrLayout, "delBons") & ":"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop = MyTop + (MyFontHeight * 1.5) 'höher

            Dim posPer As Integer = 0
            With Del2
                For ix As Integer = 0 To Del2Max - 1
                    Mytext = Del2.Item(posPer)("Cashier").ToString
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    CashierN = Del2.Item(posPer)("Cashier").ToString
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher

                    Dim drw As New DataView
                    drw = New DataView(PDDelArtikelT)
                    drw.RowFilter = "Cashier = '" & CashierN & "'"
                    Dim jMax As Integer = drw.Count
                    Dim k As Integer = 0

                    With drw
                        For jx As Integer = 0 To jMax - 1
                            ' Deleted items print in 8 pt here. The bold 10 pt font is set again
                            ' before each cashier total.
                            MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

                            Mytext = drw.Item(k)("time").ToString & "  " & drw.Item(k)("sellTxt2").ToString
                            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                            ' Totals sellin, not sellprice, over the cashier's deleted items.
                            SumPerson = SumPerson + drw.Item(k)("sellin")
                            MyTop += MyFontHeight 'höher

                            k += 1
                        Next jx
                    End With
                    MyTop = MyTop + (MyFontHeight * 0.5) 'höher
                    MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Mytext = GetCaptionPr(PrLayout, "Bill_Total")
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                    Mytext = Format(SumPerson, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
                    MyTop = MyTop + (MyFontHeight * 1.5) 'höher
                    SumPerson = 0

                    posPer += 1
                Next
            End With

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            Mytext = "------------------------------------------------------------"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
            MyTop += MyFontHeight 'höher
        End If
    End Sub
    ''' <summary>
    ''' Prints the sales list for the shift. For each makeby group it gives a count per sellNR with
    ''' one text. If any sales carry a LadyArt above 0, it adds counts per LadyNr and LadyArt, then
    ''' a closing caption.
    ''' </summary>
    Private Sub PrVKB_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center

        Dim PrSalesTable As String

        ' PrLangu 1 picks sellTxt2, and any other value picks sellTxt. The chosen column name is
        ' inserted into the list query below.
        If PrLangu = 1 Then
            PrSalesTable = "sellTxt2"
        Else
            PrSalesTable = "sellTxt"
        End If

        SQL = "SELECT sales.makeby FROM sales WHERE ((sales.del ='') AND ((sales.saveDate)=" & Schichtw & ")) GROUP BY sales.makeby ORDER BY sales.makeby"
        ' SalesWoT is read right after FillSalesWo and gives one row per makeby value among the
        ' shift's sales with an empty del.
        Call FillSalesWo()
        Dim wo, Nr, Name, Vt As String
        Dim MaxNr, NrNr As Integer
        Dim dv As DataView
        dv = New DataView(SalesWoT)
        ' Per makeby and sellNR, the query counts the rows and takes the max of the chosen text
        ' column as the one text shown.
        SQL = "SELECT sales.makeby, Count(sales.sellNR) AS CountsellNr, max(sales." & PrSalesTable & ") as VerkaufTxt, sales.sellNR From sales WHERE (sales.del ='')and((sales.saveDate) =" & Schichtw & ") Group by sales.makeby, sales.sellNR ORDER BY sales.makeby, sales.sellNR"
        Call FillSalesList()
        Dim dv1 As DataView
        dv1 = New DataView(SalesListT)

        Dim RepD As String

        ' RepD is the shift date as text from StringToDate, printed under the heading.
        RepD = StringToDate(Schichtw)

        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Dim HeadBill As String = GetCaptionPr(PrLayout, "salelist")
        e.Graphics.DrawString(HeadBill, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher
        Dim Mytext As String = RepD
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = Now
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 1.5 'höher

        MaxNr = dv.Count
        NrNr = 0
        For ix As Integer = 0 To MaxNr - 1
            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            wo = dv.Item(NrNr)("makeby").ToString
            ' Maps makeby to the captions used in the slip titles: B to b1, K to k1, T to k2, F to
            ' k3.
            If wo = "B" Then
                Mytext = GetCaptionPr(PrLayout, "b1")
            ElseIf wo = "K" Then
                Mytext = GetCaptionPr(PrLayout, "k1")
            ElseIf wo = "T" Then
                Mytext = GetCaptionPr(PrLayout, "k2")
            ElseIf wo = "F" Then
                Mytext = GetCaptionPr(PrLayout, "k3")
            End If
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop += MyFontHeight * 1.5 'höher
            ' dv1 is reused with a new RowFilter for each group, so it lists only that makeby's
            ' rows.
            dv1.RowFilter = "makeby = '" & wo & "'"
            Dim BonMax As Integer = dv1.Count
            Dim BonZeile As Integer = 0

            With dv1
                For BonIx As Integer = 0 To BonMax - 1
                    MyFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
                    MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                    Nr = dv1.Item(BonZeile)("CountsellNr").ToString
                    Name = dv1.Item(BonZeile)("sellNR").ToString
                    Vt = dv1.Item(BonZeile)("VerkaufTxt").ToString
                    ' Texts starting with the Fine1 or Fine2 prefix, compared over LenFine1 and
                    ' LenFine2 characters, or with one of five three-letter prefixes are
                    ' shortened.
                    If Microsoft.VisualBasic.Left(Vt, LenFine1) = Fine1 Or Microsoft.VisualBasic.Left(Vt, LenFine2) = Fine2 Or Microsoft.VisualBasic.Left(Vt, 3) = "LC " Or Microsoft.VisualBasic.Left(Vt, 3) = "LD " Or Microsoft.VisualBasic.Left(Vt, 3) = "BD " Or Microsoft.VisualBasic.Left(Vt, 3) = "BC " Or Microsoft.VisualBasic.Left(Vt, 3) = "MA " Then
                        ' The cut drops the first three characters and everything from the
                        ' character before '#' on. 'LC Drink #12' has '#' at 10, so xVt is 8 and
                        ' Mid(Vt, 4, 5) gives 'Drink'. The branch relies on Vt containing a '#'
                        ' after the prefix.
                        Dim xVt As String = Len((Mid(Vt, 1, (InStr(1, Vt, "#") - 2))))
                        Vt = Mid(Vt, 4, (xVt - 3))
                    End If

                    ' The text is then cut at '/', as in the other layouts.
                    If InStr(1, Vt, "/") > 0 Then Vt = Mid(Vt, 1, (InStr(1, Vt, "/") - 1))
                    ' Each line reads count, sellNR and text, such as '3 x 112 Drink', indented 15
                    ' units in 8 pt.
                    Mytext = Nr & " x " & Name & " " & Vt
                    e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 15, MyTop)
                    MyTop += MyFontHeight 'höher
                    BonZeile += 1
                Next
            End With
            NrNr += 1
            MyTop += (MyFontHeight * 0.5)

        Next

        MyTop += MyFontHeight * 2 'höher

        'Ladies
        SQL = "SELECT sales.LadyNr, sales.LadyName FROM sales WHERE (((sales.LadyArt)>0) AND ((sales.SaveDate)='" & Schichtw & "') AND (sales.del ='')) GROUP BY sales.LadyNr, sales.LadyName ORDER BY sales.LadyNr"
        ' This section refills SalesWoT and SalesListT, which the makeby section above also reads,
        ' so that section must be finished before these calls.
        Call FillSalesWo()
        Dim dw As DataView
        dw = New DataView(SalesWoT)
        ' Counts the rows per LadyNr and LadyArt among the shift's sales with LadyArt above 0 and
        ' an empty del.
        SQL = "SELECT sales.LadyNr, Count(sales.LadyArt) AS AnzahlvonLadyArt, sales.LadyArt FROM sales WHERE (((sales.SaveDate)='" & Schichtw & "') AND ((sales.LadyArt)>0) AND (sales.del ='')) GROUP BY sales.LadyNr, sales.LadyArt"
        Call FillSalesList()
        Dim dw1 As DataView
        dw1 = New DataView(SalesListT)
        ' The whole section, heading included, is skipped when no sale of the shift has a LadyArt
        ' above 0.
        If dw.Count > 0 Then

            MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
            ' The heading is the Ladyboy text followed by the characters "`s".
            Mytext = Ladyboy & "`s"
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop += MyFontHeight * 1.5 'höher

            wo = ""
            Nr = ""
            Name = ""

            Vt = ""
            MaxNr = dw.Count
            NrNr = 0


            For ix As Integer = 0 To MaxNr - 1
                MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
                Nr = dw.Item(NrNr)("LadyNr").ToString
                Name = dw.Item(NrNr)("LadyName").ToString
                Mytext = "#" & Nr & " " & Name
                e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
                MyTop += MyFontHeight 'höher
                ' LadyNr is put in quotes in the filter, so it is compared as text.
                dw1.RowFilter = "LadyNr = '" & dw.Item(NrNr)("LadyNr").ToString & "'"
                Dim BonMax As Integer = dw1.Count
                Dim BonZeile As Integer = 0
                Vt = ""
                With dw1
                    For BonIx As Integer = 0 To BonMax - 1
                        Vt = dw1.Item(BonZeile)("LadyArt")
                        ' LadyArt 1 and 2 print with the Ladyboy text plus ' Drink' or '
                        ' Cocktail'; 3, 4 and 5 use the Fine1, Fine2 and tab6b captions.
                        If Vt = 1 Then
                            Mytext = dw1.Item(BonZeile)("AnzahlvonLadyArt").ToString & " x " & Ladyboy & " Drink"
                        ElseIf Vt = 2 Then
                            Mytext = dw1.Item(BonZeile)("AnzahlvonLadyArt").ToString & " x " & Ladyboy & " Cocktail"
                        ElseIf Vt = 3 Then
                            Mytext = dw1.Item(BonZeile)("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "Fine1")
                        ElseIf Vt = 4 Then
                            Mytext = dw1.Item(BonZeile)("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "Fine2")
                        ElseIf Vt = 5 Then
                            Mytext = dw1.Item(BonZeile)("AnzahlvonLadyArt").ToString & " x " & GetCaptionPr(PrLayout, "tab6b")
                        End If
                        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 20, MyTop)
                        MyTop += MyFontHeight 'höher
                        BonZeile += 1
                    Next
                End With
                NrNr += 1
                MyTop += (MyFontHeight * 0.5)

            Next
            MyTop += MyFontHeight * 2 'höher
        End If

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The EndReport caption closes the list after both sections.
        Mytext = GetCaptionPr(PrLayout, "EndReport")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
    End Sub
    ''' <summary>
    ''' Prints the voucher for petty-cash entry LastNummer. The header comes from the database row,
    ''' and the account and amount come from the Frm04PettyCash form.
    ''' </summary>
    Private Sub Pet_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center

        ' Reads the petty-cash row whose id is LastNummer. The reader stays open while the page is
        ' drawn from it and is closed only at the end of the method, together with the connection.
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT * FROM pettyCash WHERE (((pettyCash.id)=@Id))"
        sqlite_cmd.Parameters.AddWithValue("@Id", LastNummer)
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()

        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center

        Dim Mytext As String
        Dim MyFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Mytext = GetCaption(idLang, "Pet")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher
        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = "#  " & LastNummer
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' StringToDate formats the stored date. Date and time come from the row, not from Now, so
        ' the voucher shows the time the entry was made.
        Mytext = StringToDate(sqlR("date")) & "  " & sqlR("time")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher
        Mytext = GetCaption(idLang, "r011") & ": " & sqlR("Cashier")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = "------------------------------------------------------------"

        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        ' The entry text comes from the database row, but the account and amount below come from
        ' controls on Frm04PettyCash. That form's fields must still hold the same entry when this
        ' page renders.
        Mytext = sqlR("text")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        Dim wie As String = ""
        ' An asterisk follows the account when LblID on Frm04PettyCash is not empty.
        If Frm04PettyCash.LblID.Text <> "" Then wie = "*"
        Mytext = "(" & Frm04PettyCash.TxtAcc.Text & ")" & wie
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' Val reads the price text with '.' as the decimal separator whatever the culture, and
        ' stops at the first character it cannot read. '12.50' gives 12.5, printed as 12.50 and
        ' Curr, while '12,50' gives 12.
        Mytext = Format(Val(Frm04PettyCash.TxtPrice.Text), "#,##0.00 " & Curr)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight 'höher

        Mytext = "------------------------------------------------------------"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight * 4 'höher
        ' The reader and connection are closed only here, after every value from the row has been
        ' used.
        sqlR.Close()
        SQLconn1.Close()
    End Sub
    ''' <summary>
    ''' Prints a form for Billnummer: the business header, the REA captions, the bill number, the
    ''' table, cashier and bill time from the sales table, and the bill total computed in SQL. Below
    ''' that come a currency box, a tip and signature line, and three captioned blocks of blank
    ''' underscore lines to fill in by hand.
    ''' </summary>
    Private Sub BWK_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim MyLeft As Single = e.MarginBounds.Left + 20 'Margins
        Dim MyTop As Single = e.MarginBounds.Top + 20 'Margins
        Dim MyRight As Single = e.MarginBounds.Right - 20 'Margins
        Dim MyCenter As Single = (MyLeft + MyRight) * 0.5 'Center
        Dim strAny As String
        Dim strT As String
        Dim strTab As String
        Dim MySum As Double

        Dim MyStringFormatPrice As StringFormat
        MyStringFormatPrice = New StringFormat
        MyStringFormatPrice.Alignment = StringAlignment.Far
        Dim CenterFormat As StringFormat
        CenterFormat = New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        Dim MyFont As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Dim MyFontHeight As Single = MyFont.GetHeight(e.Graphics) 'as Fontheight

        Dim Mytext As String = Owner1
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = Street
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        Mytext = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        Mytext = Telefon
        e.Graphics.DrawString(Mytext, MyFont, Brushes.DarkRed, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher


        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        ' The heading joins the REAanlage and REAbewkst captions with a space.
        Mytext = GetCaptionPr(PrLayout, "REAanlage") & " " & GetCaptionPr(PrLayout, "REAbewkst")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        Mytext = GetCaptionPr(PrLayout, "Bill_head") & " # " & Billnummer
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 2 'höher

        ' Grouped query for the bill's header fields. Only the first row is read, and its values
        ' are used as strings.
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT sales.Cashier, sales.tablename, sales.tablecolor, sales.billDatTime FROM sales WHERE (((sales.billnr)=@BillNr)) GROUP BY sales.Cashier, sales.tablename, sales.tablecolor, sales.billDatTime"
        sqlite_cmd.Parameters.AddWithValue("@BillNr", Billnummer)
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()

        strT = sqlR("tablename") & " / " & sqlR("tablecolor")
        strAny = sqlR("Cashier")
        strTab = sqlR("billDatTime")
        sqlR.Close()
        SQLconn1.Close()

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight

        ' The tax id line prints whenever TaxId is not empty.
        If TaxId <> "" Then
            Mytext = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
            e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
            MyTop += MyFontHeight 'höher
        End If

        Mytext = GetCaptionPr(PrLayout, "table") & ": " & strT
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher
        Mytext = GetCaptionPr(PrLayout, "serv") & ": " & strAny
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher
        Mytext = strTab
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher


        ' The bill total uses the same per-row formula as the day report, filtered only by billNr.
        ' VatInc 1 adds VAT per row: sellprice 100 with service 10 and no discount or local tax
        ' gives 110, or 117.70 with VAT 7.
        If VatInc = 0 Or VatInc = 2 Then
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice FROM sales WHERE (((sales.billNr)=@BillNr))"
            sqlite_cmd.Parameters.AddWithValue("@BillNr", Billnummer)
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            MySum = sqlR("SumOfsellprice")
            sqlR.Close()
            SQLconn1.Close()
        Else
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice FROM sales WHERE (((sales.billNr)=@BillNr))"
            sqlite_cmd.Parameters.AddWithValue("@BillNr", Billnummer)
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            MySum = sqlR("SumOfsellprice")
            sqlR.Close()
            SQLconn1.Close()
        End If

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "sum")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)

        Mytext = Format(MySum, "#,##0.00 " & Curr)
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight * 1.5 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight * 1.5 'höher

        ' Curr is drawn in bold at MyLeft + 95 between two rules, leaving room to write an amount.
        ' The step after it uses the 12 pt height read earlier, because MyFontHeight is not read
        ' again here.
        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        Mytext = Curr
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft + 95, MyTop)
        MyTop += MyFontHeight 'höher
        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyCenter, MyTop, CenterFormat)
        MyTop += MyFontHeight 'höher

        ' The REAtip caption goes on the left, and the signature caption plus the serv caption are
        ' right-aligned on the same line.
        Mytext = GetCaptionPr(PrLayout, "REAtip")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        Mytext = GetCaptionPr(PrLayout, "REAunterschr") & " " & GetCaptionPr(PrLayout, "serv")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyRight, MyTop, MyStringFormatPrice)
        MyTop += MyFontHeight * 2 'höher

        ' Each underlined bold caption is followed by blank underscore lines to be filled in by
        ' hand. The gaps use the 12 pt height read here, because the 10 pt font set for the lines
        ' does not update MyFontHeight.
        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
        MyFontHeight = MyFont.GetHeight(e.Graphics) 'as Fontheight
        Mytext = GetCaptionPr(PrLayout, "REAFirma") & ":"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
        Mytext = GetCaptionPr(PrLayout, "REAanlass") & ":"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        MyFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold Or FontStyle.Underline)
        Mytext = GetCaptionPr(PrLayout, "REAperson") & ":"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher

        MyFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 3 'höher
        Mytext = "______________________________________________________"
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight 'höher

        ' The signature caption sits under the last blank line and ends the form.
        Mytext = GetCaptionPr(PrLayout, "REAunterschr")
        e.Graphics.DrawString(Mytext, MyFont, Brushes.Black, MyLeft, MyTop)
        MyTop += MyFontHeight * 2 'höher
    End Sub

    ''' <summary>
    ''' Closes the preview form.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
