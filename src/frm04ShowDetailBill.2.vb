''' <summary>
''' Shows a preview of one table's open bill and lets the user hand it on to
''' frm04SelectBill.CheckBill, in one of two ways, or cancel. On load it stops a timer on the
''' table-selection form, wires the print document's page handler into the preview control, and sets
''' a narrow, very long paper size. The page handler filters the shared sales table for the current
''' table name and color, draws each item and its price, applies the service and local-tax
''' percentages from the first matching row, and prints the total with a VAT note chosen by VatInc.
''' Closing the form restarts that timer only when Addi is true.
''' </summary>
Public Class frm04ShowDetailBill

    ''' <summary>
    ''' The preview control is given this document, so the preview is drawn by PRI_Printpage.
    ''' </summary>
    Private PRI As New Printing.PrintDocument  'define printable object
    Private Sub frm04ShowDetailBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The timer stays stopped while this form is open; FormClosed restarts it only when Addi
        ' is true.
        frm02SelectTable.Timer2.Stop()
        captionX(Me)

        Me.Text = Titel

        Dim PSD As New PageSetupDialog               'Printing Parameter
        Dim paperSize As Printing.PaperSize = New Printing.PaperSize
        ' PaperSize units are hundredths of an inch, so this is a strip about 4.31 inches wide and
        ' 50 inches long, which lets a long bill fit on a single page.
        paperSize.Width = 431
        paperSize.Height = 5000
        AddHandler PRI.PrintPage, AddressOf PRI_Printpage
        PPC1.Document = PRI
        PRI.DefaultPageSettings.PaperSize = paperSize

        ' The dialog is never shown; this block only copies printer and page settings and sets
        ' zero margins.
        With PSD
            .PrinterSettings = PRI.PrinterSettings 'the choosen printer
            PRI.DefaultPageSettings.PaperSize = paperSize
            .PageSettings = PRI.DefaultPageSettings   'choosen parameter
            .PageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        End With
        PSD = Nothing
        paperSize = Nothing
    End Sub

    Private Sub PRI_Printpage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)

        Dim rText As String


        ' Text is inset 20 units from the margin bounds; prices are right-aligned against SR.
        Dim SL As Single = e.MarginBounds.Left + 20
        Dim ST As Single = e.MarginBounds.Top + 20
        Dim SR As Single = e.MarginBounds.Right - 20
        Dim SC As Single = (SL + SR) / 2

        Dim fntSnull As New StringFormat
        fntSnull.Alignment = StringAlignment.Far
        Dim FSc As New StringFormat
        FSc.Alignment = StringAlignment.Center
        Dim Svat, ServAmount, tax, Sserv, Stax As Double
        Dim mydataviewKol As New DataView(SalesT)
        mydataviewKol.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001"


        ' Service and tax percentages come from the first matching row only; with no rows both
        ' stay 0 and their lines are skipped.
        If mydataviewKol.Count > 0 Then
            Stax = mydataviewKol(0).Item("local")
            Sserv = mydataviewKol(0).Item("service")
        End If
        Dim fontP As New Font("Microsoft Sans Serif", 12)
        Dim Height As Single = fontP.GetHeight(e.Graphics)

        rText = getCaptionPr(PrLayout, "table") & ": " & TBname & " / " & TBcolor
        e.Graphics.DrawString(rText, fontP, Brushes.Black, SL, ST)
        ST += Height
        rText = getCaptionPr(PrLayout, "serv") & ": " & If(mydataviewKol.Count > 0, mydataviewKol(0).Item("servicename").ToString, "")
        e.Graphics.DrawString(rText, fontP, Brushes.Black, SL, ST)
        ST += Height * 2


        Dim nn As Integer = mydataviewKol.Count


        If nn > 0 Then
            With mydataviewKol
                For kk As Integer = 0 To nn - 1
                    If idLang = "th" Then
                        rText = mydataviewKol(kk).Item("selltxt").ToString

                    Else
                        rText = mydataviewKol(kk).Item("selltxt2").ToString
                    End If
                    ' Item text is cut at the first slash, so "Soup/large" prints as "Soup".
                    If InStr(1, rText, "/") > 0 Then rText = Mid(rText, 1, InStr(1, rText, "/") - 1)


                    e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 20, ST)
                    rText = Format(mydataviewKol(kk).Item("sellprice"), "#,##0.00 " & Curr)
                    ' Svat collects the raw item prices as the subtotal before any surcharge.
                    Svat += mydataviewKol(kk).Item("sellprice")

                    e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)

                    ST += Height
                Next
            End With

            ST += 2 * Height
            ' The subtotal line is printed only when a service or tax line follows it.
            If Sserv > 0 Or Stax > 0 Then
                rText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
                rText = Format(Svat, "#,##0.00 " & Curr)
                e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)

                ST += Height * 1.5
            End If
        End If
        If Sserv > 0 Then
            rText = getCaptionPr(PrLayout, "serv") & " " & CStr(Sserv) & " %"
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
            ' Service and tax are both taken from the subtotal, not compounded. For example, a
            ' subtotal of 1,000 with 10 % service and 7 % tax gives 100 and 70, for a total of
            ' 1,170.
            ServAmount = Svat * Sserv / 100
            rText = Format(ServAmount, "#,##0.00 " & Curr)
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)

            ST += Height * 1.5
        End If
        If Stax > 0 Then
            rText = getCaptionPr(PrLayout, "locTax") & " " & CStr(Stax) & " %"
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
            tax = Svat * Stax / 100
            rText = Format(tax, "#,##0.00 " & Curr)
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)

            ST += Height * 2
        End If

        Svat = Svat + ServAmount + tax
        ' VatInc selects the footer: 0 adds the "inclVat" caption, 1 adds "+" and the "Bill_F5"
        ' caption, and 2 prints the total alone. Any other value prints no total.
        If VatInc = 0 Then
            rText = getCaptionPr(PrLayout, "Bill_Total")
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
            rText = Format(Svat, "#,##0.00 " & Curr)
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)
            ST += Height
            rText = getCaptionPr(PrLayout, "inclVat")
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
        ElseIf VatInc = 1 Then
            rText = getCaptionPr(PrLayout, "Bill_Total")
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
            rText = Format(Svat, "#,##0.00 " & Curr)
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)
            ST += Height
            rText = "+ " & getCaptionPr(PrLayout, "Bill_F5")
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
        ElseIf VatInc = 2 Then
            rText = getCaptionPr(PrLayout, "Bill_Total")
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SL + 40, ST)
            rText = Format(Svat, "#,##0.00 " & Curr)
            e.Graphics.DrawString(rText, fontP, Brushes.Black, SR, ST, fntSnull)
        End If
        ' The font and formats are created anew on each page call, so they are disposed here.
        fontP.Dispose()
        fntSnull.Dispose()
        FSc.Dispose()
    End Sub

    Private Sub BtPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrint.Click
        ' The form is hidden before CheckBill runs and closed after it returns.
        Me.Visible = False
        frm04SelectBill.CheckBill()
        Me.Close()
    End Sub

    Private Sub BtPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrintScreen.Click
        Me.Visible = False
        ' Setting Schalter before the same CheckBill call is the only difference from BtPrint.
        Schalter = True
        frm04SelectBill.CheckBill()
        Me.Close()
    End Sub

 
    Private Sub BtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This pairs with the timer stop in Load.
    ''' </summary>
    Private Sub frm04ShowDetailBill_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then
            frm02SelectTable.Timer2.Start()
        End If

    End Sub
End Class
