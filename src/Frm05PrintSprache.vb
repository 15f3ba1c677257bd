' Lets an administrator edit the caption texts used on printed bills for the current printer
' layout, and shows them on a sample bill in the preview control PPC1. On load, ShowRechnung reads
' the printer settings row into shared globals and binds a new PrintDocument, whose page is drawn
' by PRI_Printseite, to PPC1. FillFelder then copies the captions for that layout into the text
' boxes. BTsave writes each box back to the PrintSprache column named after the layout, then calls
' FillPrintLangu and ShowRechnung so the preview is rebuilt with the new texts. Timer2 on the
' admin main form is stopped while the form is open and restarted on close only when Addi is True.
Imports System.Drawing.Printing
Public Class Frm05PrintSprache
    ''' <summary>
    ''' Layout name copied from PrLayout in ShowRechnung; Load shows it between asterisks, so
    ''' ShowRechnung has to run before that label is set.
    ''' </summary>
    Dim PL As String

    Private Sub Frm05PrintSprache_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Paired with FormClosed, which starts this timer again only when Addi is True.
        Frm05AdminMain.Timer2.Stop()
        CaptionX(Me)
        Me.Text = Titel

        ' Must run first: it sets PrLayout and PL, which the layout label and FillFelder read.
        ShowRechnung()
        LblLayout.Text = GetCaption(idLang, "layout") & " (" & GetCaption(idLang, "head") & ")"
        LblLayout2.Text = GetCaption(idLang, "layout2") & " (" & GetCaption(idLang, "printerport") & ") "
        LblPrintLang.Text = "*" & PL & "*"
        ' Keeps the label's Y position and places it 5 pixels to the right of LblLayout2, using
        ' LblLayout2's width as it is at this point.
        LblPrintLang.Location = New System.Drawing.Point(LblLayout2.Location.X + LblLayout2.Width + 5, LblPrintLang.Location.Y)
        GroupBox1.Text = GetCaption(idLang, "b003")
        BTsave.Text = GetCaption(idLang, "b002")
        FillFelder()
    End Sub

    ''' <summary>
    ''' Each call builds a new PrintDocument with the PRI_Printseite handler and a 306 x 800 paper
    ''' size, in PaperSize's hundredths of an inch (3.06 by 8 inches), and assigns it to PPC1 so the
    ''' preview draws that document. Because the document is new each time, calling this again after
    ''' a save does not pile up PrintPage handlers on one document.
    ''' </summary>
    Public Sub ShowRechnung()
        Dim setup5 As New PageSetupDialog
        Dim pform1 As New PaperSize With {.Width = 306, .Height = 800}
        Dim Doc1 As New Printing.PrintDocument
        ' Uses the fifth row (index 4) of PrinterT, so the table needs at least five rows;
        ' PrWeite, CutPaper and PrLayout are shared globals filled from that row.
        PrinterR = PrinterT.Rows(4)
        PrWeite = PrinterR("dbpass")
        CutPaper = PrinterR("Cutpaper")
        PrLayout = PrinterR("PriLayout").ToString
        PL = PrLayout

        ' The handler must be attached before the document goes to PPC1, because the preview
        ' renders the page through this handler.
        AddHandler Doc1.PrintPage, AddressOf PRI_Printseite
        PPC1.Document = Doc1
        Doc1.DefaultPageSettings.PaperSize = pform1

        With setup5
            .PrinterSettings = Doc1.PrinterSettings
            Doc1.DefaultPageSettings.PaperSize = pform1
            .PageSettings = Doc1.DefaultPageSettings
            .PageSettings.Margins = New Margins(0, 0, 0, 0)
        End With
    End Sub

    ''' <summary>
    ''' Draws one sample bill. It uses fixed demo values (one item "1 x Coke" at 1.50, a 12 %
    ''' discount, 4 % service and 3.5 % local tax), the shop's global data, and captions from
    ''' GetCaptionPr for PrLayout. TopM is the running vertical cursor. After each line it is
    ''' advanced by a multiple of LineHeight, which is measured again after most font changes.
    ''' </summary>
    Private Sub PRI_Printseite(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim VatI As Integer
        Dim Nettox0 As Double
        Dim SteuerA1 As Double
        Dim SteuerA2 As Double

        Dim PNum2 As String = ""
        Dim Btyp As String = ""
        Dim Kell As String = ""

        Dim LeftM As Single
        Dim TopM As Single
        Dim RightM As Single
        Dim CenterM As Single
        Dim LineHeight As Single   ' Höhe einer Zeile  

        Dim MyString As String

        ' Text is inset 20 units inside the margin bounds; CenterM is the midpoint used for all
        ' centred lines.
        LeftM = e.MarginBounds.Left + 20
        TopM = e.MarginBounds.Top + 20
        RightM = e.MarginBounds.Right - 20
        CenterM = (LeftM + RightM) * 0.5

        ' Despite its name, Far alignment makes a string end at the x it is drawn at, so amounts
        ' and rules drawn at RightM line up on the right edge.
        Dim LeftFormat As New StringFormat
        LeftFormat.Alignment = StringAlignment.Far
        Dim CenterFormat As New StringFormat
        CenterFormat.Alignment = StringAlignment.Center

        Dim printFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        LineHeight = printFont.GetHeight(e.Graphics)

        ' print LOGO 
        Dim Logopic As String = Logo
        ' With no logo file, the header starts at MarginBounds.Top + 20. With a logo, TopM moves
        ' below the image instead.
        If IO.File.Exists(Logopic) Then
            Dim img As Image = Image.FromFile(Logopic)
            Dim objImage As Image = img
            Dim dblProportion As Double = objImage.Height / objImage.Width
            ' Scales the image to the printable width minus 20 and keeps its aspect ratio. For
            ' example, a 600 x 300 image on a 290-wide area gives width 270 and height 300 / (600
            ' / 270) = 135, so TopM becomes 135 + 30 = 165.
            Dim intWidth As Integer = CInt(e.PageSettings.PrintableArea.Width - 20)
            Dim intHeight As Integer = CInt(objImage.Height / (objImage.Width / intWidth))
            Dim pntPosition As New Point(CInt((RightM + 17 - intWidth) / 2), e.PageBounds.Top + 10)
            Dim rctBounds As New Rectangle(pntPosition.X, pntPosition.Y, intWidth, CInt(intWidth * dblProportion))
            e.Graphics.DrawImage(objImage, rctBounds)
            ' objImage refers to the same object as img, so this single Dispose releases the image
            ' file once it has been drawn.
            img.Dispose()
            LineHeight = intHeight
            TopM = LineHeight + 30

        End If

        Dim netto10 As Double
        Dim serv As Double
        Dim LocTax As Double

        ' Fixed sample rates for the preview: netto10 is the discount percentage, LocTax the local
        ' tax and serv the service charge.
        netto10 = 12
        LocTax = 3.5
        serv = 4

        PNum2 = Format(Now(), "dd.MM.yyyy")
        Btyp = "XX"
        Kell = "A"

        Dim Servic = EPerson

        printFont.Dispose()
        printFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        LineHeight = printFont.GetHeight(e.Graphics)
        MyString = Owner1
        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM += (LineHeight * 1.5)

        printFont.Dispose()
        printFont = New Font("Microsoft Sans Serif", 10)
        LineHeight = printFont.GetHeight(e.Graphics)

        MyString = Street
        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM = TopM + LineHeight

        ' The postal code is prefixed only when it is longer than one character; otherwise only
        ' Ort is printed.
        MyString = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM = TopM + LineHeight

        MyString = Telefon
        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM = TopM + LineHeight * 2

        printFont.Dispose()
        printFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        LineHeight = printFont.GetHeight(e.Graphics)

        MyString = GetCaptionPr(PrLayout, "Bill_head")
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, CenterM, TopM, CenterFormat)
        TopM += (LineHeight)

        printFont.Dispose()
        printFont = New Font("Microsoft Sans Serif", 10)

        LineHeight = printFont.GetHeight(e.Graphics)

        ' The "00000000" pattern pads the bill number to eight digits, so 42 prints as #00000042.
        MyString = "#" & Format(Billnummer, "00000000")
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, CenterM, TopM, CenterFormat)
        TopM += (LineHeight * 3)

        ' The tax ID line appears only when TaxId has more than one character; FillFelder disables
        ' the matching box when it has exactly one.
        If Len(TaxId) > 1 Then
            MyString = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
            TopM = TopM + LineHeight
        End If


        MyString = GetCaptionPr(PrLayout, "table") & ": " & Btyp & " / " & Kell
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
        TopM = TopM + LineHeight

        MyString = GetCaptionPr(PrLayout, "serv") & ": " & Servic
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
        TopM = TopM + LineHeight

        MyString = PNum2
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
        TopM = TopM + (LineHeight * 1.5)

        ' Artikel

        MyString = "------------------------------------------------------------"
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
        TopM = TopM + (LineHeight * 1.5)

        MyString = "1 x " & "Coke"
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
        ' Nettox0 starts as the sample item's price and from here on holds the running amount for
        ' the subtotal and total lines.
        Nettox0 = 1.5
        MyString = Format(Nettox0, "#,##0.00 " & Curr)
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
        TopM = TopM + LineHeight

        TopM = TopM + (LineHeight * 0.5)
        MyString = "------------------------------------------------------------"
        e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
        TopM = TopM + (LineHeight * 1.5)


        ' Netto 0
        If netto10 > 0 Then

            ' Discount block. With 1.50 and 12 %, it prints 0.18 as the discount and leaves
            ' Nettox0 at 1.50 - 0.18 = 1.32.
            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            LineHeight = printFont.GetHeight(e.Graphics)

            MyString = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)

            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10)

            MyString = "./. " & GetCaptionPr(PrLayout, "discount") & " " & netto10 & " %"
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0 * netto10 / 100, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)
            Nettox0 = Nettox0 - (Nettox0 * netto10 / 100)

        End If

        ' A second subtotal, now after the discount (1.32 in the sample), is printed only when
        ' there is a service charge or a local tax to add to it.
        If serv > 0 Or LocTax > 0 Then

            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            LineHeight = printFont.GetHeight(e.Graphics)

            MyString = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)


        End If

        If serv > 0 Then
            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10)

            MyString = GetCaptionPr(PrLayout, "serv") & " " & serv & " %"
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
            ' The service charge is taken from the discounted amount: 1.32 * 4 / 100 = 0.0528,
            ' printed as 0.05.
            SteuerA1 = Nettox0 * serv / 100
            MyString = Format(SteuerA1, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)

        End If

        If LocTax > 0 Then
            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10)

            MyString = GetCaptionPr(PrLayout, "locTax") & " " & LocTax & " %"
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            ' The local tax is also based on the discounted amount and not on the amount plus
            ' service: 1.32 * 3.5 / 100 = 0.0462, printed as 0.05.
            SteuerA2 = Nettox0 * LocTax / 100

            MyString = Format(SteuerA2, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)
        End If

        ' SteuerA1 and SteuerA2 stay 0 when their blocks are skipped. In the sample the total is
        ' 1.32 + 0.0528 + 0.0462 = 1.419, printed as 1.42.
        Nettox0 = Nettox0 + SteuerA1 + SteuerA2


        ' Three layouts. With VatInc 0 and VAT present, the total comes first and then the VAT
        ' included in it. With VatInc 1 and VAT present, a subtotal is followed by the VAT
        ' amounts, which are added to form the total. In every other case only the total is
        ' printed.
        If VatInc = 0 And VatSum > 0 Then
            TopM = TopM + (LineHeight * 1.5)

            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            LineHeight = printFont.GetHeight(e.Graphics)

            MyString = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + LineHeight

            ' VatT is read right after FillVat, so the rows used below are those present after
            ' that call.
            FillVat()

            Dim dv = New DataView(VatT)
            Dim itemint = dv.Count

            ' With more than one VAT rate, prints a four-column table: rate at LeftM, net at LeftM
            ' + RightM/4, tax at LeftM + RightM/2, gross right-aligned at RightM. For example,
            ' LeftM 20 and RightM 280 give columns at 20, 90, 160 and 280.
            If itemint > 1 Then
                printFont.Dispose()
                printFont = New Font("Microsoft Sans Serif", 10)
                LineHeight = printFont.GetHeight(e.Graphics)

                MyString = "------------------------------------------------------------"
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
                TopM = TopM + LineHeight

                MyString = GetCaptionPr(PrLayout, "incl")
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
                MyString = GetCaptionPr(PrLayout, "Bill_Netto")
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM + (RightM / 4), TopM)
                MyString = GetCaptionPr(PrLayout, "Bill_F5")
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM + ((RightM / 4) * 2), TopM)
                MyString = GetCaptionPr(PrLayout, "BillBrutto")
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
                TopM = TopM + LineHeight

                VatI = 0
                ' VatI advances in step with i and serves as the row index into the view.
                For i = 0 To (itemint - 1)

                    MyString = dv(VatI).Item("VAT").ToString & " %"
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

                    MyString = Format(dv(VatI).Item("Net"), "#,##0.00")
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM + (RightM / 4), TopM)

                    MyString = Format(dv(VatI).Item("STEU"), "#,##0.00")
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM + ((RightM / 4) * 2), TopM)

                    MyString = Format(dv(VatI).Item("Brut"), "#,##0.00")
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)

                    TopM = TopM + LineHeight
                    VatI = VatI + 1
                Next i

                MyString = "------------------------------------------------------------"
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)

            ElseIf VatInc = 0 Then
                ' The enclosing branch already required VatInc = 0. With exactly one VAT row a
                ' single "incl." line is printed; with no rows nothing about VAT is printed and
                ' control goes to the footer.
                If itemint = 1 Then

                    printFont.Dispose()
                    printFont = New Font("Microsoft Sans Serif", 10)
                    LineHeight = printFont.GetHeight(e.Graphics)
                    MyString = GetCaptionPr(PrLayout, "inclVat") & " " & dv(0).Item("VAT").ToString & " %"
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

                    MyString = Format(dv(0).Item("STEU"), "#,##0.00 ") & Curr
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)

                Else
                    GoTo WEITER
                End If
            End If

        ElseIf VatInc = 1 And VatSum > 0 Then

            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            LineHeight = printFont.GetHeight(e.Graphics)

            MyString = GetCaptionPr(PrLayout, "suBtotal")
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            TopM = TopM + (LineHeight * 1.5)
            ' VatT is read here as well, right after FillVat, before building the VAT lines for
            ' the VatInc = 1 layout.
            FillVat()

            Dim dv = New DataView(VatT)
            Dim itemint = dv.Count

            VatI = 0
            ' When the view has no rows, this layout prints neither VAT lines nor a total.
            If itemint > 0 Then
                For i = 0 To (itemint - 1)
                    printFont.Dispose()
                    printFont = New Font("Microsoft Sans Serif", 10)
                    LineHeight = printFont.GetHeight(e.Graphics)

                    MyString = dv(VatI).Item("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)
                    MyString = Format(dv(VatI).Item("STEU"), "#,##0.00 ") & Curr
                    e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)

                    TopM = TopM + LineHeight
                    ' Each VAT amount is added to the net, so the total is the net plus all taxes:
                    ' for example 1.42 with a STEU of 0.10 gives 1.52.
                    Nettox0 = Nettox0 + dv(VatI).Item("STEU")
                    VatI = VatI + 1
                Next i

                TopM = TopM + LineHeight

                printFont.Dispose()
                printFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                LineHeight = printFont.GetHeight(e.Graphics)

                MyString = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

                MyString = Format(Nettox0, "#,##0.00 " & Curr)
                e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
            End If

        Else

            ' Used when VatSum is not positive or VatInc is neither 0 nor 1: only the total is
            ' printed.
            TopM = TopM + LineHeight
            printFont.Dispose()
            printFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            LineHeight = printFont.GetHeight(e.Graphics)

            MyString = GetCaptionPr(PrLayout, "sum")
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, LeftM, TopM)

            MyString = Format(Nettox0, "#,##0.00 " & Curr)
            e.Graphics.DrawString(MyString, printFont, Brushes.Black, RightM, TopM, LeftFormat)
        End If
' Every branch ends here, including the jump taken when the VatInc = 0 layout has no VAT rows.
WEITER:

        TopM = TopM + LineHeight * 2

        printFont.Dispose()
        printFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        LineHeight = printFont.GetHeight(e.Graphics)

        ' The two footer lines FE1 and FE2 are centred in dark red, in 10 pt bold.
        MyString = FE1

        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM = TopM + (LineHeight * 1.5)

        MyString = FE2

        e.Graphics.DrawString(MyString, printFont, Brushes.DarkRed, CenterM, TopM, CenterFormat)
        TopM = TopM + LineHeight * 2



        printFont.Dispose()
        e.Graphics.Dispose()

    End Sub

    ''' <summary>
    ''' Fills each box with the caption stored for the current PrLayout. The inclVat box is filled
    ''' and shown only when VatInc is 0, which is the same condition BTsave uses to require and
    ''' store it.
    ''' </summary>
    Sub FillFelder()
        TBInvRec.Text = GetCaptionPr(PrLayout, "Bill_head")
        TBTaxID.Text = GetCaptionPr(PrLayout, "Bill_TaxID")
        ' A TaxId of exactly one character disables the tax ID box; the preview also skips the tax
        ' ID line in that case.
        If Len(TaxId) = 1 Then
            TBTaxID.Enabled = False
        End If
        TBTabelNo.Text = GetCaptionPr(PrLayout, "table")
        TBsuBtotal.Text = GetCaptionPr(PrLayout, "suBtotal")
        TBDiscount.Text = GetCaptionPr(PrLayout, "discount")
        TBLocTax.Text = GetCaptionPr(PrLayout, "locTax")
        TBexclVat.Text = GetCaptionPr(PrLayout, "Bill_F5")
        If VatInc = 0 Then
            TBinclVat.Text = GetCaptionPr(PrLayout, "inclVat")
            TBinclVat.Visible = True
        End If
        TBtotal.Text = GetCaptionPr(PrLayout, "sum")
    End Sub

    ''' <summary>
    ''' Each LostFocus handler swaps apostrophes for backticks, so a caption left in any box carries
    ''' no single quote into the save.
    ''' </summary>
    Private Sub TBInvRec_LostFocus(sender As Object, e As System.EventArgs) Handles TBInvRec.LostFocus
        TBInvRec.Text = Replace(TBInvRec.Text, "'", "`")
    End Sub

    Private Sub TBTaxID_LostFocus(sender As Object, e As System.EventArgs) Handles TBTaxID.LostFocus
        TBTaxID.Text = Replace(TBTaxID.Text, "'", "`")
    End Sub

    Private Sub TBTabelNo_LostFocus(sender As Object, e As System.EventArgs) Handles TBTabelNo.LostFocus
        TBTabelNo.Text = Replace(TBTabelNo.Text, "'", "`")
    End Sub

    Private Sub TBsuBtotal_LostFocus(sender As Object, e As System.EventArgs) Handles TBsuBtotal.LostFocus
        TBsuBtotal.Text = Replace(TBsuBtotal.Text, "'", "`")
    End Sub

    Private Sub TBDiscount_LostFocus(sender As Object, e As System.EventArgs) Handles TBDiscount.LostFocus
        TBDiscount.Text = Replace(TBDiscount.Text, "'", "`")
    End Sub

    Private Sub TBLocTax_LostFocus(sender As Object, e As System.EventArgs) Handles TBLocTax.LostFocus
        TBLocTax.Text = Replace(TBLocTax.Text, "'", "`")
    End Sub

    Private Sub TBexclVat_LostFocus(sender As Object, e As System.EventArgs) Handles TBexclVat.LostFocus
        TBexclVat.Text = Replace(TBexclVat.Text, "'", "`")
    End Sub

    Private Sub TBtotal_LostFocus(sender As Object, e As System.EventArgs) Handles TBtotal.LostFocus
        TBtotal.Text = Replace(TBtotal.Text, "'", "`")
    End Sub

    Private Sub TBinclVat_LostFocus(sender As Object, e As System.EventArgs) Handles TBinclVat.LostFocus
        TBinclVat.Text = Replace(TBinclVat.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Checks the boxes top to bottom. The first empty one gets focus and nothing is saved, so
    ''' every UPDATE below runs only when all required boxes have text.
    ''' </summary>
    Private Sub BTsave_Click(sender As Object, e As System.EventArgs) Handles BTsave.Click
        If TBInvRec.Text = "" Then
            TBInvRec.Focus()
            Exit Sub
        ElseIf TBTaxID.Text = "" Then
            TBTaxID.Focus()
            Exit Sub
        ElseIf TBTabelNo.Text = "" Then
            TBTabelNo.Focus()
            Exit Sub
        ElseIf TBsuBtotal.Text = "" Then
            TBsuBtotal.Focus()
            Exit Sub
        ElseIf TBDiscount.Text = "" Then
            TBDiscount.Focus()
            Exit Sub
        ElseIf TBLocTax.Text = "" Then
            TBLocTax.Focus()
            Exit Sub
        ElseIf TBexclVat.Text = "" Then
            TBexclVat.Focus()
            Exit Sub
        ElseIf TBtotal.Text = "" Then
            TBtotal.Focus()
            Exit Sub
        ElseIf VatInc = 0 And TBinclVat.Text = "" Then
            TBinclVat.Focus()
            Exit Sub
        End If

        ' The column is the layout name itself, so layout X updates PrintSprache.X; only the
        ' caption value travels as a parameter.
        Dim Spalte = "PrintSprache." & PrLayout

        ' Opened before Try, so a failed Open never reaches the Finally block. Once open, the
        ' connection is closed even if an UPDATE throws.
        conn3.Open()
        Try
        cmd.Parameters.Clear()
        ' One @Wert parameter is reused for every statement; only its Value and the CommandText
        ' change between executions.
        Dim Wert = cmd.CreateParameter()
        Wert.ParameterName = "@Wert"
        cmd.Parameters.Add(Wert)

        cmd.Connection = conn3
        Wert.Value = TBInvRec.Text
        ' Each UPDATE changes the row whose id is the caption key for that box, in the column of
        ' the current layout.
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'Bill_Head'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBTaxID.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'Bill_TaxID'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBTabelNo.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'table'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBsuBtotal.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'suBtotal'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBDiscount.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'discount'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBLocTax.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'locTax'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBexclVat.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
           & " WHERE(((PrintSprache.id) = 'Bill_F5'))"
        cmd.ExecuteNonQuery()
        cmd.Connection = conn3
        Wert.Value = TBtotal.Text
        cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
       & " WHERE(((PrintSprache.id) = 'sum'))"
        cmd.ExecuteNonQuery()

        ' The inclVat caption is written only for the VatInc = 0 layout, where its box is visible.
        If VatInc = 0 Then
            cmd.Connection = conn3
            Wert.Value = TBinclVat.Text
            cmd.CommandText = "UPDATE PrintSprache SET  " & Spalte & " = @Wert" _
    & " WHERE(((PrintSprache.id) = 'inclVat'))"
            cmd.ExecuteNonQuery()
        End If

        Finally
            ' Clearing the shared command's parameters leaves no @Wert behind for later users of
            ' cmd, whether or not the updates succeeded.
            cmd.Parameters.Clear()
            conn3.Close()
        End Try
        ' Runs only when every UPDATE succeeded. The captions are loaded again and the preview is
        ' rebuilt so it shows the saved texts.
        FillPrintLangu()
        ShowRechnung()

    End Sub

    Private Sub ButClose_Click(sender As Object, e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub Frm05PrintSprache_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Restarts the timer stopped in Load, but only when Addi is True.
        If Addi = True Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
