' Shows a bill for the current table as a print preview and lets the user print it or cancel. Load
' stops Frm02SelectTable.Timer2, sets up a narrow, very tall page and attaches PRI_Printpage,
' which draws the table's matching SalesT rows with subtotal, service, tax and total. Both print
' buttons hide the form, call Frm04SelectBill.CheckBill and close it. On close, Timer2 is
' restarted only when Addi is True.
Option Explicit On
Public Class Frm04ShowDetailBill
    Dim PRI As New Drawing.Printing.PrintDocument

    Private Sub Frm04ShowDetailBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Frm02SelectTable.Timer2.Stop()
        CaptionX(Me)
        Me.Text = Titel


        Dim ThisDoc As Drawing.Printing.PrintDocument
        Dim Setting As PageSetupDialog = New PageSetupDialog()
        Dim PaperX As Drawing.Printing.PaperSize = New Drawing.Printing.PaperSize()
        ' PaperSize units are hundredths of an inch, so the page is about 4.31 inches wide and 50
        ' inches tall. The whole bill is drawn on one page, because PRI_Printpage never sets
        ' HasMorePages.
        PaperX.Width = 431
        PaperX.Height = 5000

        AddHandler PRI.PrintPage, AddressOf Me.PRI_Printpage
        ' The preview control renders PRI, which raises PrintPage, so the handler must be attached
        ' before this assignment.
        PPC1.Document = PRI
        ThisDoc = PRI
        ThisDoc.DefaultPageSettings.PaperSize = PaperX
        With Setting
            .PrinterSettings = ThisDoc.PrinterSettings
            ThisDoc.DefaultPageSettings.PaperSize = PaperX
            .PageSettings = ThisDoc.DefaultPageSettings
            .PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        End With


    End Sub

    Private Sub PRI_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim SubTot, ServAmount, VatAmount, Serv, Vat As Double
        ' All text sits 20 units inside the page margins, and right-aligned amounts end at RightM.
        Dim LeftM As Single = e.MarginBounds.Left + 20
        Dim YPos As Single = e.MarginBounds.Top + 20
        Dim RightM As Single = e.MarginBounds.Right - 20
        Dim CenterM As Single = (LeftM + RightM) * 0.5
        Dim SF_Right As New Drawing.StringFormat
        Dim SF_Center As New Drawing.StringFormat
        SF_Right.Alignment = Drawing.StringAlignment.Far
        SF_Center.Alignment = Drawing.StringAlignment.Center

        Dim SalesDV As New DataView(SalesT)

        ' Only rows for this table name and colour with sellNr below 100001 are drawn and summed.
        SalesDV.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr < 100001"
        Dim DVx As DataView = SalesDV
        ' The service and tax rates come from the first matching row only, so at least one row
        ' must match, or this index fails before the Count check below.
        Vat = DVx(0).Item("local")
        Serv = DVx(0).Item("service")
        Dim FontX As Font = New Font("Microsoft Sans Serif", 12)
        Dim LineH As Single = FontX.GetHeight(e.Graphics)
        Dim XTxt As String
        XTxt = GetCaptionPr(PrLayout, "table") & ": " & TBname & " / " & TBcolor
        e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM, YPos)
        YPos = YPos + LineH
        XTxt = GetCaptionPr(PrLayout, "serv") & ": " & DVx.Item(0)("servicename").ToString
        e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM, YPos)
        ' Leaves one empty line between the header and the item list.
        YPos = YPos + LineH * 2
        Dim intX As Integer = DVx.Count
        Dim XR As Integer
        With DVx
            If intX > 0 Then
                XR = 0
                For i As Integer = 0 To intX - 1
                    ' Thai ("th") uses sellTxt, and every other language uses sellTxt2.
                    If idLang = "th" Then
                        XTxt = DVx.Item(XR).Item("sellTxt").ToString
                    Else
                        XTxt = DVx.Item(XR).Item("sellTxt2").ToString
                    End If
                    ' Keeps only the text before the first slash, so "Soup/extra" prints as
                    ' "Soup".
                    If InStr(1, XTxt, "/") > 0 Then XTxt = Mid$(XTxt, 1, InStr(1, XTxt, "/") - 1)

                    e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 20, YPos)
                    ' The currency text follows the number, so 1234.5 becomes "1,234.50 " followed
                    ' by Curr.
                    XTxt = Format(DVx.Item(XR).Item("sellprice"), "#,##0.00 " & Curr)
                    SubTot = SubTot + DVx.Item(XR).Item("sellprice")
                    e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                    YPos = YPos + LineH
                    XR = XR + 1
                Next
                YPos = YPos + LineH * 2
                ' The subtotal line is printed only when a service or tax rate is positive;
                ' otherwise the total alone is enough.
                If Not Serv > 0 And Not Vat > 0 Then
                Else
                    XTxt = GetCaptionPr(PrLayout, "suBtotal")
                    e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                    XTxt = Format(SubTot, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                    YPos = YPos + LineH * 1.5
                End If
            End If
            If Serv > 0 Then
                XTxt = GetCaptionPr(PrLayout, "serv") & " " & Serv & " %"
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                ' Service is a percentage of the item sum, so SubTot 200 with Serv 10 gives 20.
                ServAmount = SubTot * Serv / 100
                XTxt = Format(ServAmount, "#,##0.00 " & Curr)
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                YPos = YPos + LineH * 1.5
            End If
            If Vat > 0 Then
                XTxt = GetCaptionPr(PrLayout, "locTax") & " " & Vat & " %"
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                ' Tax is taken from the item sum before service is added, so 200 at 7 gives 14,
                ' not 15.40.
                VatAmount = SubTot * Vat / 100
                XTxt = Format(VatAmount, "#,##0.00 " & Curr)
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                YPos = YPos + LineH * 2
            End If
            ' With the numbers above, the total is 200 + 20 + 14 = 234.
            SubTot = SubTot + ServAmount + VatAmount
            ' VatInc selects the closing lines: 0 adds the inclVat caption, 1 adds "+ " and the
            ' Bill_F5 caption, and 2 prints the total alone. Any other value prints no total.
            If VatInc = 0 Then
                XTxt = GetCaptionPr(PrLayout, "Bill_Total")
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                XTxt = Format(SubTot, "#,##0.00 " & Curr)
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                YPos = YPos + LineH
                XTxt = GetCaptionPr(PrLayout, "inclVat")
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
            ElseIf VatInc = 1 Then
                XTxt = GetCaptionPr(PrLayout, "Bill_Total")
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                XTxt = Format(SubTot, "#,##0.00 " & Curr)
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
                YPos = YPos + LineH
                XTxt = "+ " & GetCaptionPr(PrLayout, "Bill_F5")
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
            ElseIf VatInc = 2 Then
                XTxt = GetCaptionPr(PrLayout, "Bill_Total")
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, LeftM + 40, YPos)
                XTxt = Format(SubTot, "#,##0.00 " & Curr)
                e.Graphics.DrawString(XTxt, FontX, Brushes.Black, RightM, YPos, SF_Right)
            End If
        End With
        ' These GDI objects are created on every PrintPage call, so they are released here.
        FontX.Dispose()
        SF_Right.Dispose()
        SF_Center.Dispose()
    End Sub

    Private Sub BtPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrint.Click
        ' The form is hidden before CheckBill runs and is closed only after it returns.
        Me.Visible = False
        Frm04SelectBill.CheckBill()
        Me.Close()
    End Sub

    Private Sub BtPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrintScreen.Click
        Me.Visible = False
        ' Setting Schalter to True before CheckBill is the only difference from BtPrint_Click.
        Schalter = True
        Frm04SelectBill.CheckBill()
        Me.Close()

    End Sub

    Private Sub BtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancel.Click
        Me.Close()
    End Sub

    Private Sub Frm04ShowDetailBill_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Load stopped Timer2 unconditionally, but it is restarted only when Addi is True.
        If Addi = True Then
            Frm02SelectTable.Timer2.Start()
        End If
    End Sub
End Class
