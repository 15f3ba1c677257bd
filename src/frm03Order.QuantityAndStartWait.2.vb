' Collects an order quantity from an on-screen keypad and turns it into rows of OrderT, alongside
' buttons that each add one fixed status row. Digit buttons append to LblAnz, which holds at most
' two characters. ButXok then adds that many single-unit rows copied from the selected item's
' labels. K2S, K3W, K3S, BarW and BarS each add one zero-priced row whose captions come first in
' Thai and then in the current language. Each adding handler calls GetSchichtw first so Schichtw
' is current for SellDatum, bumps the shared AnzOrder counter per row, sets orderChange and
' redraws the grid with fillGridOrderLeo.
Imports System.Data.SQLite


Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form

#Region "numpad events"
    ''' <summary>
    ''' Every digit handler works the same way: a digit is appended only while LblAnz holds fewer
    ''' than 2 characters, so the quantity tops out at 99. For example, "4" then 5 gives "45", and a
    ''' further 6 leaves "45" unchanged.
    ''' </summary>
    Private Sub x4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x4.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "4"

    End Sub

    Private Sub x5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x5.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "5"

    End Sub

    Private Sub x6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x6.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "6"

    End Sub

    Private Sub x7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x7.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "7"

    End Sub

    Private Sub x8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x8.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "8"

    End Sub

    Private Sub x9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x9.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "9"

    End Sub

    Private Sub x0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x0.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then LblAnz.Text &= "0"

    End Sub

    ''' <summary>
    ''' Backspace for the quantity label. Mid keeps the first Zeichen characters after Zeichen is
    ''' reduced by one, so "45" becomes "4". An empty label is left as it is.
    ''' </summary>
    Private Sub ButRueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRueck.Click

        Zeichen = Len(LblAnz.Text)
        If Zeichen > 0 Then
            Zeichen -= 1
            LblAnz.Text = Mid(LblAnz.Text, 1, Zeichen)
        End If

    End Sub

    ''' <summary>
    ''' Swaps the keypad group back out for GroupBox1 without touching LblAnz.
    ''' </summary>
    Private Sub ButXcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButXcancel.Click

        GroupBoxMal.Visible = False
        GroupBox1.Visible = True

    End Sub

    Private Sub ButXok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButXok.Click
        Dim i As Integer
        Dim AnzForOrderButt As Integer

        ' Must run before the rows are built, because every row copies Schichtw into SellDatum.
        GetSchichtw()
        Me.orderChange = True
        ' Val reads the leading number of the label, so an empty label gives 0. In that case no
        ' rows are added, but the groups are still swapped, the grid redrawn and Bereinigen
        ' called.
        AnzForOrderButt = Val(LblAnz.Text)

        If AnzForOrderButt > 0 Then
            With OrderT
                ' The quantity becomes separate rows with ANZ 1 each, and every row gets its own
                ' OrIdNr from the incremented AnzOrder. For example, AnzOrder 7 and quantity 3
                ' give rows 8, 9 and 10, leaving AnzOrder at 10.
                For i = 0 To AnzForOrderButt - 1
                    AnzOrder += 1

                    OrderR = OrderT.NewRow
                    OrderR("OrIdNr") = AnzOrder
                    OrderR("ANZ") = 1
                    OrderR("SysNr") = SysNr
                    OrderR("servicename") = EPerson
                    OrderR("date") = GetGlobalDate(Now)
                    OrderR("time") = Format$(Now, "HH:mm:ss")
                    OrderR("tablename") = TBname
                    OrderR("tablecolor") = TBcolor

                    ' Both caption texts are cut to their first 100 characters.
                    OrderR("selltxt") = Mid(lblThaiTxt.Text, 1, 100)
                    OrderR("selltxt2") = Mid(lblEngTxt.Text, 1, 100)
                    OrderR("sellNR") = lNr.Text
                    OrderR("makeby") = lblMakeBy.Text
                    OrderR("sellprice") = Lprice.Text
                    OrderR("sellin") = Lpricein.Text
                    ' lblVatNo picks the rate: "1" through "5" map to Vat1 through Vat5, and any
                    ' other value, such as "7", falls through to Vat6.
                    OrderR("VAT") = IIf(lblVatNo.Text = 1, Vat1, IIf(lblVatNo.Text = 2, Vat2, IIf(lblVatNo.Text = 3, Vat3, IIf(lblVatNo.Text = 4, Vat4, IIf(lblVatNo.Text = 5, Vat5, Vat6)))))
                    OrderR("Konto") = LKonto.Text
                    ' An empty label is stored as 0; otherwise the label text is stored as it is.
                    ' LadyNr below follows the same rule.
                    OrderR("LadyArt") = IIf(lblLadyArt.Text = "", 0, lblLadyArt.Text)
                    OrderR("LadyNr") = IIf(lblLadyNr.Text = "", 0, lblLadyNr.Text)
                    OrderR("LadyName") = lblLadyName.Text
                    OrderR("SellDatum") = Schichtw


                    OrderT.Rows.Add(OrderR)
                Next i
            End With
        End If

        GroupBoxMal.Visible = False
        GroupBox1.Visible = True

        ' Grid is redrawn only after all rows are in OrderT, then Bereinigen runs as the last
        ' step.
        fillGridOrderLeo()

        Bereinigen()

    End Sub
#End Region

    Private Sub K2S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K2S.Click
        ' getCaption reads idLang, so the current language is saved here. selltxt is filled with
        ' idLang switched to "th", and idLang is restored before selltxt2. FillLangu is called
        ' after each switch, both before the captions are read and after restoring.
        Dim curLang As String = idLang
        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format$(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "t") & "/" & getCaption(idLang, "s")
        ' basic stuff done
        idLang = curLang
        FillLangu()

        OrderR("selltxt2") = getCaption(idLang, "t") & "/" & getCaption(idLang, "s")

        ' Status rows all use sellNR 100001 with price, cost, VAT and Konto at 0, so they add
        ' nothing to the amounts. Only makeby and the caption keys differ between the five
        ' buttons; here makeby is "T".
        OrderR("sellNR") = 100001
        OrderR("makeby") = "T"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0
        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        ' Wait is set before the row is added, and CloseStartWait is called only after the grid
        ' has been redrawn.
        Wait = True
        OrderT.Rows.Add(OrderR)

        fillGridOrderLeo()
        CloseStartWait()
    End Sub
    ''' <summary>
    ''' Same sequence as K2S, with caption keys "01Wait" and "s3" and makeby "F".
    ''' </summary>
    Private Sub K3W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K3W.Click
        Dim curLang As String = idLang
        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format$(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor

        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "s3")
        ' basic stuff done
        idLang = curLang
        FillLangu()

        OrderR("selltxt2") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "s3")

        OrderR("sellNR") = 100001
        OrderR("makeby") = "F"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0
        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)

        fillGridOrderLeo()
        CloseStartWait()
    End Sub
    ''' <summary>
    ''' Same sequence as K2S, with caption keys "t" and "s3" and makeby "F".
    ''' </summary>
    Private Sub K3S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K3S.Click
        Dim curLang As String = idLang
        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format$(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor

        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "t") & "/" & getCaption(idLang, "s3")
        ' basic stuff done
        idLang = curLang
        FillLangu()

        OrderR("selltxt2") = getCaption(idLang, "t") & "/" & getCaption(idLang, "s3")

        OrderR("sellNR") = 100001
        OrderR("makeby") = "F"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0
        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)

        fillGridOrderLeo()
        CloseStartWait()
    End Sub
    ''' <summary>
    ''' Same sequence as K2S, with caption keys "01Wait" and "PRD" and makeby "B".
    ''' </summary>
    Private Sub BarW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarW.Click
        Dim curLang As String = idLang
        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format$(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "PRD")
        ' basic stuff done
        idLang = curLang
        FillLangu()
        OrderR("selltxt2") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "PRD")
        OrderR("sellNR") = 100001
        OrderR("makeby") = "B"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0
        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)

        fillGridOrderLeo()
        CloseStartWait()
    End Sub
    ''' <summary>
    ''' Same sequence as K2S, with caption keys "t" and "PRD" and makeby "B".
    ''' </summary>
    Private Sub BarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarS.Click
        Dim curLang As String = idLang
        GetSchichtw()
        orderChange = True
        AnzOrder += 1

        OrderR = OrderT.NewRow
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format$(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "t") & "/" & getCaption(idLang, "PRD")
        ' basic stuff done
        idLang = curLang
        FillLangu()
        OrderR("selltxt2") = getCaption(idLang, "t") & "/" & getCaption(idLang, "PRD")
        OrderR("sellNR") = 100001
        OrderR("makeby") = "B"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0
        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)

        fillGridOrderLeo()
        CloseStartWait()
    End Sub
    ''' <summary>
    ''' When Addi is set, restarts Timer2 on frm02SelectTable as this form closes.
    ''' </summary>
    Private Sub frm03Order_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        If Addi Then frm02SelectTable.Timer2.Start()


    End Sub
End Class
