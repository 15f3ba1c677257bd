' A partial order form that turns a chosen menu item into an order line, with extra paths for lady
' or boy drinks, fines, a price-change panel and zero-price "wait/start" rows for kitchen and
' service. A grid click stores the item number and shows GroupBox1. The drink and fine buttons set
' the price and the prefix in lblXX. BarOrder then splits the item text at "/", opens
' frm03LadyBoys to pick a person and writes the result into lOrder, and AddNewOrder commits it.
' PictureBox2 opens the GroupBox2 panel, whose buttons add a row straight to OrderT, and
' CloseStartWait restores the controls it hid. Hidden labels on the form act as scratch state
' shared by all of these handlers.
Imports System.Data.Odbc
Imports System.IO.Ports
Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the first cell of the current row into Nummer for ClickZahl, then swaps the tab view
    ''' for the order panel. clearSelect is set even when the grid is empty.
    ''' </summary>
    Private Sub DGVtab3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab3.CellContentClick
        clearSelect = True
        If DGVtab3.Rows.Count > 0 Then
            Nummer = DGVtab3.CurrentRow.Cells(0).Value.ToString()
            ClickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            ' The start/wait entry point is shown only when WaitStart is set.
            If WaitStart Then
                PictureBox2.Visible = True
                lblWaitStart.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the DGVtab3 handler, for DGVtab4.
    ''' </summary>
    Private Sub DGVtab4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab4.CellContentClick
        clearSelect = True
        If DGVtab4.Rows.Count > 0 Then
            Nummer = DGVtab4.CurrentRow.Cells(0).Value.ToString()
            ClickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                lblWaitStart.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the DGVtab3 handler, for DGVtab5.
    ''' </summary>
    Private Sub DGVtab5_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab5.CellContentClick
        clearSelect = True
        If DGVtab5.Rows.Count > 0 Then
            Nummer = DGVtab5.CurrentRow.Cells(0).Value.ToString()
            ClickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                lblWaitStart.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the DGVtab3 handler, for DGVtab6.
    ''' </summary>
    Private Sub DGVtab6_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab6.CellContentClick
        clearSelect = True
        If DGVtab6.Rows.Count > 0 Then
            Nummer = DGVtab6.CurrentRow.Cells(0).Value.ToString()
            ClickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                lblWaitStart.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the Lady1 surcharge on top of the current item price, so the drink is billed together
    ''' with that item.
    ''' </summary>
    Private Sub butPerDrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPerDrink.Click
        ' While the quantity pad (GroupBoxMal) is open, every order button here is ignored.
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If

        ' A drink can only be added to a plain item. An empty order, a fine, or a line whose
        ' prefix ("LC ", "LD ", "BD ", "BC ") matches what BarOrder writes is rejected, so
        ' surcharges cannot stack.
        If lOrder.Text = "" Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine1) = Fine1 Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine2) = Fine2 Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LC " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If

        Dim newPrice1 As Double

        newPrice1 = (Convert.ToDouble(Lprice.Text)) + Lady1
        ShowPrice.Text = Format(newPrice1, "##,##0.00 " & Curr)
        Lprice.Text = newPrice1.ToString

        ' The two-letter prefix depends on Ladyboy. BarOrder later puts it at the start of the
        ' order text.
        If Ladyboy = "Lady" Then
            lblXX.Text = "LD"
        Else
            lblXX.Text = "BD"
        End If
        lblLadyArt.Text = 1

        BarOrder()

        ' If the selection dialog closed without a name, no order is added.
        If lblLadyName.Text = "" Then
            Exit Sub
        End If

        lblLadyAnz.Text = 1
        AddNewOrder()

    End Sub
    ''' <summary>
    ''' Unlike butPerDrink, this sets the price to Lady1 instead of adding to it.
    ''' </summary>
    Private Sub butLD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLD1.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If
        If lOrder.Text = "" Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine1) = Fine1 Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine2) = Fine2 Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LC " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If
        ' Refused when the item already costs more than Lady1. For example, Lprice 150 against
        ' Lady1 120 exits.
        If Convert.ToDouble(Lprice.Text) > Lady1 Then
            Exit Sub
        End If

        Dim newPrice1 As Double


        newPrice1 = Lady1


        ShowPrice.Text = Format(newPrice1, "##,##0.00 " & Curr)
        Lprice.Text = newPrice1.ToString

        If Ladyboy = "Lady" Then
            lblXX.Text = "LD"
        Else
            lblXX.Text = "BD"
        End If
        lblLadyArt.Text = 1

        BarOrder()


        lblLadyAnz.Text = 1
        AddNewOrder()


    End Sub

    ''' <summary>
    ''' Same as butLD1 but uses Lady2 and LadyArt 2. It is refused when the current price is above
    ''' Lady2.
    ''' </summary>
    Private Sub butLD2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLD2.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If

        If lOrder.Text = "" Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine1) = Fine1 Or Microsoft.VisualBasic.Left(lOrder.Text, LenFine2) = Fine2 Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LC " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "LD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BD " Or Microsoft.VisualBasic.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If
        If Convert.ToDouble(Lprice.Text) > Lady2 Then
            Exit Sub
        End If


        Dim newPrice1 As Double


        newPrice1 = Lady2


        ShowPrice.Text = Format(newPrice1, "##,##0.00 " & Curr)
        Lprice.Text = newPrice1.ToString

        If Ladyboy = "Lady" Then
            lblXX.Text = "LD"
        Else
            lblXX.Text = "BD"
        End If
        lblLadyArt.Text = 2

        BarOrder()


        lblLadyAnz.Text = 1
        AddNewOrder()


    End Sub

    ''' <summary>
    ''' Builds a fine order from scratch. Bereinigen clears the form first, then fixed values are
    ''' set: id 20010, price BarFine1, cost 0, LadyArt 3, made by "B", account "8080" and VAT code
    ''' 1.
    ''' </summary>
    Private Sub ButFin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFin1.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If

        Bereinigen()
        idFood.Text = 20010
        lNr.Text = 20010
        Lprice.Text = BarFine1
        ShowPrice.Text = Format(BarFine1, "##,##0.00 " & Curr)
        Lpricein.Text = 0
        lblLadyArt.Text = 3
        lblMakeBy.Text = "B"
        ' Because lblXX holds Fine1, the resulting lOrder starts with Fine1. The guards in the
        ' drink buttons and ButX then reject it.
        lblXX.Text = Fine1
        LKonto.Text = "8080"
        lblVatNo.Text = 1
        frm03Kalender.BackColor = Color.Red
        ' The calendar dialog is shown modally with a red background before the person is chosen
        ' in BarOrder.
        frm03Kalender.ShowDialog()
        BarOrder()

        lblLadyAnz.Text = 1
        AddNewOrder()


    End Sub

    ''' <summary>
    ''' Same as ButFin1 with id 20011, BarFine2, LadyArt 4 and prefix Fine2.
    ''' </summary>
    Private Sub ButFin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFin2.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If

        Bereinigen()
        idFood.Text = 20011
        lNr.Text = 20011
        Lprice.Text = BarFine2
        ShowPrice.Text = Format(BarFine2, "##,##0.00 " & Curr)
        Lpricein.Text = 0
        lblLadyArt.Text = 4
        lblMakeBy.Text = "B"
        lblXX.Text = Fine2
        LKonto.Text = "8080"
        lblVatNo.Text = 1
        frm03Kalender.BackColor = Color.Red
        frm03Kalender.ShowDialog()
        BarOrder()
        lblLadyAnz.Text = 1
        AddNewOrder()

    End Sub

    ''' <summary>
    ''' Splits EngOrder and ThaiOrder at their first "/" into a base text and an extra part. It then
    ''' lets the user pick a person and composes the final order text from both.
    ''' </summary>
    Sub BarOrder()

        If InStr(1, EngOrder, "/") > 0 Then
            Dim mylenEngOrder, myZubaEngOrder As String
            mylenEngOrder = Len(EngOrder)
            ' The extra part is everything from the slash on. For example, "Beer/cold" (9 chars)
            ' gives base "Beer" and Right(…, 9-4=5) = "/cold", slash included.
            myZubaEngOrder = Len(EngOrder) - Len(Mid$(EngOrder, 1, InStr(1, EngOrder, "/") - 1))
            lblEngTxt.Text = Mid$(EngOrder, 1, InStr(1, EngOrder, "/") - 1)
            lblEngZub.Text = Microsoft.VisualBasic.Right(EngOrder.ToString, myZubaEngOrder)
            Dim mylenThaiOrder, myZubaThaiOrder As String
            mylenThaiOrder = Len(ThaiOrder)
            ' ThaiOrder is split on its own check, so a Thai text without "/" keeps all of its
            ' text and gets an empty extra part.
            If InStr(1, ThaiOrder, "/") > 0 Then
                myZubaThaiOrder = Len(ThaiOrder) - Len(Mid$(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1))
                lblThaiTxt.Text = Mid$(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1)
                lblThaiZub.Text = Microsoft.VisualBasic.Right(ThaiOrder.ToString, myZubaThaiOrder)
            Else
                lblThaiTxt.Text = ThaiOrder
                lblThaiZub.Text = ""
            End If
        Else
            ' Without a "/" in EngOrder, lblEngZub and lblThaiZub are not touched and keep
            ' whatever they held before.
            lblEngTxt.Text = EngOrder
            lblThaiTxt.Text = ThaiOrder
        End If

        ' The modal dialog is expected to fill lblLadyName and lblLadyNr. If the name is empty,
        ' lOrder is left unchanged.
        frm03LadyBoys.ShowDialog()

        If lblLadyName.Text = "" Then
            Exit Sub
        End If

        ' Result example: prefix "LD", base "Beer", number 7 and extra "/cold" give "LD Beer NAME
        ' / # 7 /cold".
        lblEngTxt.Text = lblXX.Text & " " & lblEngTxt.Text & " " & lblLadyName.Text & " / # " & lblLadyNr.Text & " " & lblEngZub.Text
        lblThaiTxt.Text = lblXX.Text & " " & lblThaiTxt.Text & " " & lblLadyName.Text & " / # " & lblLadyNr.Text & " " & lblThaiZub.Text
        ' The text shown in lOrder follows the UI language. Only "th" selects the Thai version.
        If idLang = "th" Then
            lOrder.Text = lblThaiTxt.Text
        Else
            lOrder.Text = lblEngTxt.Text
        End If
        ' When LadyPriVouch is on, a voucher is printed. PRwas and Prtxt must be set before
        ' Printerauswahl, and the English text is always the one printed.
        If LadyPriVouch Then
            PRwas = "PRLady"
            Prtxt = lblEngTxt.Text
            Printerauswahl()
        End If
    End Sub


    ''' <summary>
    ''' Performs the same "/" split as the first half of BarOrder, without the dialog, prefix or
    ''' printing.
    ''' </summary>
    Sub AddDatumToOrder()

        If InStr(1, EngOrder, "/") > 0 Then
            Dim mylenEngOrder, myZubaEngOrder As String
            mylenEngOrder = Len(EngOrder)
            myZubaEngOrder = Len(EngOrder) - Len(Mid$(EngOrder, 1, InStr(1, EngOrder, "/") - 1))
            lblEngTxt.Text = Mid$(EngOrder, 1, InStr(1, EngOrder, "/") - 1)
            lblEngZub.Text = Microsoft.VisualBasic.Right(EngOrder.ToString, myZubaEngOrder)
            Dim mylenThaiOrder, myZubaThaiOrder As String
            mylenThaiOrder = Len(ThaiOrder)
            If InStr(1, ThaiOrder, "/") > 0 Then
                myZubaThaiOrder = Len(ThaiOrder) - Len(Mid$(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1))
                lblThaiTxt.Text = Mid$(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1)
                lblThaiZub.Text = Microsoft.VisualBasic.Right(ThaiOrder.ToString, myZubaThaiOrder)
            Else
                lblThaiTxt.Text = ThaiOrder
                lblThaiZub.Text = ""
            End If
        Else
            lblEngTxt.Text = EngOrder
            lblThaiTxt.Text = ThaiOrder
        End If


    End Sub

    ''' <summary>
    ''' Users with UserStatus below 3 cannot change prices. The click is silently ignored.
    ''' </summary>
    Private Sub ButChangePrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangePrice.Click
        If ModFunctions.UserStatus < 3 Then
            Exit Sub
        End If

        ChangePrice()
    End Sub
    ''' <summary>
    ''' Only prepares and shows the green GBnotinmenu panel over GroupBox1's position. It shows the
    ''' old price, uses DeziTrenn as the decimal key and clears lblPrice for new input.
    ''' </summary>
    Sub ChangePrice()
        GBnotinmenu.BackColor = Color.DarkGreen
        lblNiMtxt.Text = getCaption(idLang, "obBefore") & ": " & ShowPrice.Text
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "b017")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)

        GBnotinmenu.Visible = True

    End Sub

    ''' <summary>
    ''' Opens the start/wait panel (GroupBox2) in GroupBox1's place. It fills captions in the
    ''' current language and hides the order controls.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If
        ' TabControl1 and Gextras are hidden here, and CloseStartWait does not show them again.
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            Gextras.Visible = False
        End If
        Bereinigen()
        btnNotInMenu.Visible = False
        GroupBoxK1.Text = getCaption(idLang, "k")
        K1W.Text = getCaption(idLang, "01Wait")
        K1S.Text = getCaption(idLang, "t")
        GroupBoxK2.Text = getCaption(idLang, "s")
        K2W.Text = getCaption(idLang, "01Wait")
        K2S.Text = getCaption(idLang, "t")
        GroupBoxK3.Text = getCaption(idLang, "s3")
        K3W.Text = getCaption(idLang, "01Wait")
        K3S.Text = getCaption(idLang, "t")
        GroupBoxBar.Text = getCaption(idLang, "PRD")
        BarW.Text = getCaption(idLang, "01Wait")
        BarS.Text = getCaption(idLang, "t")
        ButCancelWS.Text = getCaption(idLang, "b004")
        GroupBox2.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GroupBox1.Visible = False
        PictureBox1.Visible = False
        lblLangu.Visible = False
        PBchangeScreen.Visible = False
        lblChangeScreen.Visible = False
        GbBar.Visible = False
        ButBack.Visible = False
        ButDelete.Visible = False
        ButOrder.Visible = False
        ' Disabling PictureBox2 stops the panel from being reopened until CloseStartWait enables
        ' it again.
        PictureBox2.Enabled = False
        GroupBox2.Visible = True
    End Sub

    Private Sub ButCancelWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancelWS.Click
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Shows again what PictureBox2_Click hid. GbBar comes back only when ProgArt is "B"; the other
    ''' controls are always made visible.
    ''' </summary>
    Sub CloseStartWait()
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        btnNotInMenu.Visible = True
        PictureBox1.Visible = True

        PBchangeScreen.Visible = True
        ButDelete.Visible = True
        ButOrder.Visible = True
        ButBack.Visible = True
        lblLangu.Visible = True
        lblChangeScreen.Visible = True
        If ProgArt = "B" Then
            GbBar.Visible = True
        End If
        PictureBox2.Enabled = True
    End Sub
    ''' <summary>
    ''' Appends a zero-price wait row for the kitchen ("K") directly to OrderT, bypassing
    ''' AddNewOrder.
    ''' </summary>
    Private Sub K1W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K1W.Click

        ' The UI language is saved because the row needs texts in two languages. idLang is
        ' switched to "th" with FillLangu for selltxt, then restored for selltxt2.
        Dim mylang As String = idLang
        ' getSchichtw runs before the row is built, and its Schichtw is stored as SellDatum.
        getSchichtw()
        orderChange = True
        ' AnzOrder is incremented before use, so each new row gets the next OrIdNr.
        AnzOrder = AnzOrder + 1
        OrderR = OrderT.NewRow()
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = ModFunctions.EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "k")
        idLang = mylang
        FillLangu()
        OrderR("selltxt2") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "k")
        ' The fixed sellNR 100001 and the zeros for price, cost, VAT, account and lady fields mark
        ' a row that carries no charge.
        OrderR("sellNR") = 100001
        OrderR("makeby") = "K"
        OrderR("sellprice") = 0
        OrderR("sellin") = 0
        OrderR("VAT") = 0
        OrderR("Konto") = 0
        OrderR("LadyArt") = 0

        OrderR("LadyNr") = 0
        OrderR("LadyName") = ""
        OrderR("SellDatum") = Schichtw
        ' Sets Wait, then refreshes the order grid and closes the panel, so one click adds exactly
        ' one row.
        Wait = True
        OrderT.Rows.Add(OrderR)
        fillGridOrderLeo()
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Same as K1W, but the text uses the "t" caption in place of "01Wait".
    ''' </summary>
    Private Sub K1S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K1S.Click

        Dim mylang As String = idLang
        getSchichtw()
        orderChange = True
        AnzOrder = AnzOrder + 1
        OrderR = OrderT.NewRow()
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = ModFunctions.EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "t") & "/" & getCaption(idLang, "k")
        idLang = mylang
        FillLangu()
        OrderR("selltxt2") = getCaption(idLang, "t") & "/" & getCaption(idLang, "k")
        OrderR("sellNR") = 100001
        OrderR("makeby") = "K"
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
    ''' Same as K1W, but uses the "s" caption and makeby "T".
    ''' </summary>
    Private Sub K2W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K2W.Click

        Dim mylang As String = idLang
        getSchichtw()
        orderChange = True
        AnzOrder = AnzOrder + 1
        OrderR = OrderT.NewRow()
        OrderR("OrIdNr") = AnzOrder
        OrderR("SysNr") = SysNr
        OrderR("servicename") = ModFunctions.EPerson
        OrderR("date") = GetGlobalDate(Now)
        OrderR("time") = Format(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        idLang = "th"
        FillLangu()
        OrderR("selltxt") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "s")
        idLang = mylang
        FillLangu()
        OrderR("selltxt2") = getCaption(idLang, "01Wait") & "/" & getCaption(idLang, "s")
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
        Wait = True
        OrderT.Rows.Add(OrderR)
        fillGridOrderLeo()
        CloseStartWait()
    End Sub

    ''' <summary>
    ''' Opens the quantity pad for the current item. Empty orders are ignored, as are lines starting
    ''' with "LD", "LC", "BD", "BC" or "MA" (checked without the trailing space) or with a fine
    ''' prefix.
    ''' </summary>
    Private Sub ButX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButX.Click

        If lOrder.Text = "" Then
            Exit Sub
        End If

        If Mid(lOrder.Text, 1, 2) = "LD" Or Mid(lOrder.Text, 1, 2) = "LC" Or Mid(lOrder.Text, 1, 2) = "BD" Or Mid(lOrder.Text, 1, 2) = "BC" Or Mid(lOrder.Text, 1, 2) = "MA" Or Mid(lOrder.Text, 1, LenFine1) = Fine1 Or Mid(lOrder.Text, 1, LenFine2) = Fine2 Then
            Exit Sub
        End If

        ' The pad starts with an empty quantity and copies the item number and order text into its
        ' own labels.
        LblAnz.Text = ""
        LblNr.Text = idFood.Text
        LblText.Text = lOrder.Text


        ' The swap happens only from the order panel. If GroupBox1 is already hidden, nothing
        ' opens.
        If GroupBox1.Visible = True Then
            GroupBox1.Visible = False
            GroupBoxMal.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
            GroupBoxMal.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Appends a digit to the quantity, capped at two characters. For example, "1" then "2" gives
    ''' "12", and a third press is ignored.
    ''' </summary>
    Private Sub x1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x1.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen >= 2 Then
            Exit Sub
        End If
        LblAnz.Text = LblAnz.Text + "1"
    End Sub

    ''' <summary>
    ''' Same two-character cap as x1, appending "2".
    ''' </summary>
    Private Sub x2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x2.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen >= 2 Then
            Exit Sub
        End If
        LblAnz.Text = LblAnz.Text + "2"
    End Sub

    ''' <summary>
    ''' Same two-character cap as x1, appending "3".
    ''' </summary>
    Private Sub x3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x3.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen >= 2 Then
            Exit Sub
        End If
        LblAnz.Text = LblAnz.Text + "3"
    End Sub

End Class
