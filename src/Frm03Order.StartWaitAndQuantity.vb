' Builds and adds order lines for this order form: it splits bar order texts and adds a chosen
' lady's name, opens a price-change panel, and offers a start/wait panel whose buttons add
' zero-priced marker rows for the kitchen and service groups. A two-digit quantity pad repeats the
' current item as separate rows. Every row is built in the shared OrderR, numbered from AnzOrder,
' dated with Schichtw from GetSchichtw, added to OrderT and shown again through FillGridOrderLeo.
' Each panel is placed at GroupBox1's position and takes its place on screen. PictureBox2 opens
' GroupBox2, and the K1W, K1S, K2W, K2S and ButCancelWS handlers close it through CloseStartWait.
' ButX opens GroupBoxMal, and ButXok or ButXcancel closes it.
Option Explicit On

Imports System.Data.SQLite

Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    'von Modul 14 für Zubereitungsvorschlag !
    Public Sub BarOrder()
        ' Splits EnGOrder at its first "/" into a text part and a suffix that keeps the slash. For
        ' "Beer/cold", InStr gives 5 and the prefix "Beer" has length 4, so L1 = 9 - 4 = 5 and
        ' Right(…, 5) yields "/cold". Without a slash, both order strings go to the labels whole,
        ' and the two suffix labels keep whatever they held before.
        If InStr(1, EnGOrder, "/") > 0 Then
            Dim Ausdruck As String
            Dim L1 As String
            Dim Q1 As String
            Dim Zub As Integer
            Ausdruck = Len(EnGOrder)
            ' L1 is a String that holds a character count; assigning it to the Integer Zub
            ' converts it back to a number.
            L1 = Len(EnGOrder) - Len(Mid(EnGOrder, 1, InStr(1, EnGOrder, "/") - 1))
            LblEngTxt.Text = Mid(EnGOrder, 1, InStr(1, EnGOrder, "/") - 1)
            Zub = L1
            LblEngZub.Text = Strings.Right(EnGOrder.ToString, Zub)
            Ausdruck = Len(ThaiOrder)
            ' ThaiOrder is split only when the English text had a slash. Its own slash is checked
            ' separately, and when it has none the Thai suffix label is cleared.
            If InStr(1, ThaiOrder, "/") > 0 Then
                Q1 = Len(ThaiOrder) - Len(Mid(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1))
                LblThaiTxt.Text = Mid(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1)
                Zub = Q1
                LblThaiZub.Text = Strings.Right(ThaiOrder.ToString, Zub)
            Else
                LblThaiTxt.Text = ThaiOrder
                LblThaiZub.Text = ""
            End If
        Else
            LblEngTxt.Text = EnGOrder
            LblThaiTxt.Text = ThaiOrder
        End If
        ' Blocks until the lady dialog closes, and the lines below then read LblLadyName and
        ' LblLadyNr. An empty name ends the method here, leaving the plain split texts in the
        ' labels and lOrder unchanged.
        Frm03LadyBoys.ShowDialog()
        'Ladies Name in Text einbauen
        If LblLadyName.Text = "" Then
            Exit Sub
        End If

        ' Rebuilds each line as prefix, text, name, " / # ", number and then the suffix. For
        ' example, LblXX "X", text "Beer", name "Ann", number "7" and suffix "/cold" give "X Beer
        ' Ann / # 7 /cold".
        LblEngTxt.Text = LblXX.Text + " " + LblEngTxt.Text + " " + LblLadyName.Text + " / # " + LblLadyNr.Text + " " + LblEngZub.Text
        LblThaiTxt.Text = LblXX.Text + " " + LblThaiTxt.Text + " " + LblLadyName.Text + " / # " + LblLadyNr.Text + " " + LblThaiZub.Text

        'Order Text ist immer fixed in Thai oder Englisch
        If idLang = "th" Then
            lOrder.Text = LblThaiTxt.Text
        Else
            lOrder.Text = LblEngTxt.Text
        End If

        ' The print text is always the English line, whatever idLang is. PRwas and PrTxt are set
        ' first because Printerauswahl is called without arguments.
        If LadyPriVouch = True Then
            PRwas = "PRLady"
            PrTxt = LblEngTxt.Text
            Call Printerauswahl()
        End If
    End Sub

    ''' <summary>
    ''' Does the same label split as the start of BarOrder, with no dialog, no recomposition and no
    ''' change to lOrder.
    ''' </summary>
    Public Sub AddDatumToOrder()
        If InStr(1, EnGOrder, "/") > 0 Then
            Dim Ausdruck As String
            Dim L1 As String
            Dim Q1 As String
            Dim Zub As Integer
            Ausdruck = Len(EnGOrder)
            L1 = Len(EnGOrder) - Len(Mid(EnGOrder, 1, InStr(1, EnGOrder, "/") - 1))
            LblEngTxt.Text = Mid(EnGOrder, 1, InStr(1, EnGOrder, "/") - 1)
            Zub = L1
            LblEngZub.Text = Strings.Right(EnGOrder.ToString, Zub)
            Ausdruck = Len(ThaiOrder)
            If InStr(1, ThaiOrder, "/") > 0 Then
                Q1 = Len(ThaiOrder) - Len(Mid(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1))
                LblThaiTxt.Text = Mid(ThaiOrder, 1, InStr(1, ThaiOrder, "/") - 1)
                Zub = Q1
                LblThaiZub.Text = Strings.Right(ThaiOrder.ToString, Zub)
            Else
                LblThaiTxt.Text = ThaiOrder
                LblThaiZub.Text = ""
            End If
        Else
            LblEngTxt.Text = EnGOrder
            LblThaiTxt.Text = ThaiOrder
        End If
    End Sub

    Private Sub ButChangePrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButChangePrice.Click
        ' Users with a status below 3 get no reaction from this button.
        If UserStatus < 3 Then Exit Sub
        Call ChangePrice()
    End Sub

    ''' <summary>
    ''' Opens the price entry panel over GroupBox1. The old price appears in LblNiMTxt for
    ''' reference, and LblPrice is cleared so that entry starts empty. The decimal key shows
    ''' DeziTrenn so that it matches the configured separator.
    ''' </summary>
    Public Sub ChangePrice()
        GBnotinmenu.BackColor = Color.DarkGreen
        LblNiMTxt.Text = GetCaption(idLang, "obBefore") + ": " + ShowPrice.Text
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "b017")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Ignored while the quantity pad GroupBoxMal is open, because both panels use the same
    ''' position.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If GroupBoxMal.Visible = True Then Exit Sub
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            Gextras.Visible = False
        End If
        Call Bereinigen()
        BtnNotInMenu.Visible = False
        ' Captions are fetched in the current idLang each time the panel opens. All four groups
        ' get the same "01Wait" and "t" button captions.
        GroupBoxK1.Text = GetCaption(idLang, "k")
        K1W.Text = GetCaption(idLang, "01Wait")
        K1S.Text = GetCaption(idLang, "t")
        GroupBoxK2.Text = GetCaption(idLang, "s")
        K2W.Text = GetCaption(idLang, "01Wait")
        K2S.Text = GetCaption(idLang, "t")
        GroupBoxK3.Text = GetCaption(idLang, "s3")
        K3W.Text = GetCaption(idLang, "01Wait")
        K3S.Text = GetCaption(idLang, "t")
        GroupBoxBar.Text = GetCaption(idLang, "PRD")
        BarW.Text = GetCaption(idLang, "01Wait")
        BarS.Text = GetCaption(idLang, "t")
        ButCancelWS.Text = GetCaption(idLang, "b004")
        GroupBox2.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GroupBox1.Visible = False
        PictureBox1.Visible = False
        LblLangu.Visible = False
        PBchangeScreen.Visible = False
        LblChangeScreen.Visible = False
        GbBar.Visible = False
        ButBack.Visible = False
        ButDelete.Visible = False
        ButOrder.Visible = False
        ' Disabled so that the panel cannot be opened again on top of itself. CloseStartWait
        ' enables it again.
        PictureBox2.Enabled = False
        GroupBox2.Visible = True
    End Sub

    Private Sub ButCancelWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancelWS.Click
        Call CloseStartWait()
    End Sub

    ''' <summary>
    ''' Shows again the controls that PictureBox2_Click hid. TabControl1 and Gextras, which that
    ''' handler may hide, are not shown again here. GbBar comes back only when ProgArt is "B".
    ''' </summary>
    Public Sub CloseStartWait()
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        BtnNotInMenu.Visible = True
        PictureBox1.Visible = True
        PBchangeScreen.Visible = True
        ButDelete.Visible = True
        ButOrder.Visible = True
        ButBack.Visible = True
        LblLangu.Visible = True
        LblChangeScreen.Visible = True
        If ProgArt = "B" Then
            GbBar.Visible = True
        End If
        PictureBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds a marker row for the first group ("k" caption) with the "01Wait" caption, then closes
    ''' the panel. It is billed with no price.
    ''' </summary>
    Private Sub K1W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K1W.Click
        Dim s1 As String
        s1 = idLang
        Call GetSchichtw()
        orderChange = True
        AnzOrder += 1
        ' OrderR is a shared field that is reused for every row. NewRow gives a detached row that
        ' joins OrderT only at Rows.Add.
        OrderR = OrderT.NewRow
        'wird in der funtktion AddToGridOrder gerechnet und hier auf sysnr überschrieben
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor

        ' idLang is switched to "th" for a moment and FillLangu runs again, so GetCaption returns
        ' Thai text for sellTxt. The user's language is then restored and FillLangu runs again
        ' before sellTxt2 is built, which leaves idLang as it was.
        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "01Wait") + "/" + GetCaption(idLang, "k")
        idLang = s1
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "01Wait") + "/" + GetCaption(idLang, "k")
        ' The fixed item number 100001 and the zeros for price, purchase price, VAT and Konto are
        ' shared by all four marker handlers. Only the text and makeby differ: "K" for the first
        ' group and "T" for the second.
        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "K"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0
        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0

        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        ' Wait is set to True by all four marker handlers, whether the marker is a wait or a
        ' start.
        Wait = True
        OrderT.Rows.Add(OrderR)
        Call FillGridOrderLeo()
        Call CloseStartWait()
    End Sub

    ''' <summary>
    ''' Same as K1W, but the text starts with the "t" caption instead of "01Wait".
    ''' </summary>
    Private Sub K1S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K1S.Click
        Dim s1 As String
        s1 = idLang
        Call GetSchichtw()
        orderChange = True
        AnzOrder += 1
        OrderR = OrderT.NewRow
        'wird in der funtktion AddToGridOrder gerechnet und hier auf sysnr überschrieben
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor

        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "t") + "/" + GetCaption(idLang, "k")
        idLang = s1
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "t") + "/" + GetCaption(idLang, "k")
        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "K"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0
        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0

        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)
        Call FillGridOrderLeo()
        Call CloseStartWait()
    End Sub

    ''' <summary>
    ''' Marker for the second group ("s" caption) with the "01Wait" caption; makeby is "T".
    ''' </summary>
    Private Sub K2W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K2W.Click
        Dim s1 As String
        s1 = idLang
        Call GetSchichtw()
        orderChange = True
        AnzOrder += 1
        OrderR = OrderT.NewRow
        'wird in der funtktion AddToGridOrder gerechnet und hier auf sysnr überschrieben
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor

        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "01Wait") + "/" + GetCaption(idLang, "s")
        idLang = s1
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "01Wait") + "/" + GetCaption(idLang, "s")
        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "T"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0
        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0

        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""

        OrderR.Item("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)
        Call FillGridOrderLeo()
        Call CloseStartWait()
    End Sub

    ''' <summary>
    ''' Opens the quantity pad for the item in lOrder. Nothing happens when the line is empty or
    ''' when it begins with LD, LC, BD, BC or MA, or with Fine1 or Fine2 compared over LenFine1 or
    ''' LenFine2 characters.
    ''' </summary>
    Private Sub ButX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButX.Click
        Dim art As String
        If lOrder.Text = "" Then Exit Sub
        art = Mid(lOrder.Text, 1, 2)
        If art = "LD" Or art = "LC" Or art = "BD" Or art = "BC" Or art = "MA" Or _
                   Mid(lOrder.Text, 1, LenFine1) = Fine1 Or Mid(lOrder.Text, 1, LenFine2) = Fine2 Then
            Exit Sub
        End If

        LblAnz.Text = ""
        LblNr.Text = idFood.Text
        LblText.Text = lOrder.Text
        ' The pad is shown only when GroupBox1 is visible. If another panel has replaced
        ' GroupBox1, the pad labels are filled but nothing appears.
        If GroupBox1.Visible = True Then
            GroupBox1.Visible = False
            GroupBoxMal.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
            GroupBoxMal.Visible = True
        End If
    End Sub

    Private Sub X1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x1.Click
        ' Zeichen is a shared field. Each digit key appends only while the entry has fewer than 2
        ' characters, so the largest quantity is 99.
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "1"
        End If
    End Sub

    Private Sub X2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x2.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "2"
        End If
    End Sub

    Private Sub X3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x3.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "3"
        End If
    End Sub

    Private Sub X4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x4.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "4"
        End If
    End Sub

    Private Sub X5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x5.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "5"
        End If
    End Sub

    Private Sub X6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x6.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "6"
        End If
    End Sub

    Private Sub X7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x7.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "7"
        End If
    End Sub

    Private Sub X8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x8.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "8"
        End If
    End Sub

    Private Sub X9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x9.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "9"
        End If
    End Sub

    Private Sub X0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles x0.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen < 2 Then
            LblAnz.Text = LblAnz.Text + "0"
        End If
    End Sub

    ''' <summary>
    ''' Removes the last digit and does nothing when the entry is empty.
    ''' </summary>
    Private Sub ButRueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRueck.Click
        Zeichen = Len(LblAnz.Text)
        If Zeichen > 0 Then
            Zeichen -= 1
            LblAnz.Text = Mid(LblAnz.Text, 1, Zeichen)
        End If
    End Sub

    ''' <summary>
    ''' Closes the pad without adding rows. LblAnz keeps its digits until the next ButX clears them.
    ''' </summary>
    Private Sub ButXcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButXcancel.Click
        GroupBoxMal.Visible = False
        GroupBox1.Visible = True
    End Sub

    Private Sub ButXok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButXok.Click
        ' Schichtw is refreshed first so that every row's SellDatum uses the current value. This
        ' also runs when no row is added.
        Call GetSchichtw()
        orderChange = True
        Dim Anz As Integer
        ' Val reads the leading digits, so empty text gives 0 and adds nothing, and "12" gives 12.
        Anz = CInt(Val(LblAnz.Text))
        If Anz > 0 Then
            With OrderT
                ' The quantity is stored as separate rows, each with ANZ 1 and its own OrIdNr. For
                ' a quantity of 3 with AnzOrder at 10, the rows get 11, 12 and 13.
                For i As Integer = 0 To Anz - 1
                    AnzOrder += 1
                    OrderR = OrderT.NewRow
                    'wird in der funtktion AddToGridOrder gerechnet und hier auf sysnr überschrieben
                    OrderR.Item("OrIdNr") = AnzOrder
                    OrderR.Item("ANZ") = 1
                    OrderR.Item("SysNr") = SysNr
                    OrderR.Item("servicename") = EPerson
                    OrderR.Item("date") = GetGlobalDate(Now)
                    OrderR.Item("time") = Format(Now, "HH:mm:ss")
                    OrderR.Item("tablename") = TBname
                    OrderR.Item("tablecolor") = TBcolor
                    ' Both texts are cut to 100 characters. The Thai label goes to sellTxt and the
                    ' English label goes to sellTxt2.
                    OrderR.Item("sellTxt") = Mid(LblThaiTxt.Text, 1, 100)
                    OrderR.Item("sellTxt2") = Mid(LblEngTxt.Text, 1, 100)
                    OrderR.Item("sellNR") = lNr.Text
                    OrderR.Item("makeby") = LblMakeBy.Text
                    OrderR.Item("sellprice") = Lprice.Text
                    OrderR.Item("sellin") = Lpricein.Text
                    ' LblVatNo values 1 to 5 select Vat1 to Vat5, and any other value falls
                    ' through to Vat6. IIf evaluates every argument, which here are plain values
                    ' only.
                    OrderR.Item("VAT") = IIf(LblVatNo.Text = 1, Vat1, _
                                                      IIf(LblVatNo.Text = 2, Vat2, _
                                                         IIf(LblVatNo.Text = 3, Vat3, _
                                                         IIf(LblVatNo.Text = 4, Vat4, _
                                                         IIf(LblVatNo.Text = 5, Vat5, Vat6)))))
                    OrderR.Item("Konto") = LKonto.Text

                    ' Empty lady labels are stored as 0 so that these columns get a number rather
                    ' than an empty string.
                    OrderR.Item("LadyArt") = IIf(LblLadyArt.Text = "", 0, LblLadyArt.Text)
                    OrderR.Item("LadyNr") = IIf(LblLadyNr.Text = "", 0, LblLadyNr.Text)
                    OrderR.Item("LadyName") = LblLadyName.Text

                    OrderR.Item("SellDatum") = Schichtw
                    OrderT.Rows.Add(OrderR)
                Next
            End With
        End If

        GroupBoxMal.Visible = False
        GroupBox1.Visible = True

        ' The grid is refreshed after the pad is hidden, and then Bereinigen runs.
        FillGridOrderLeo()
        Call Bereinigen()
    End Sub

    ''' <summary>
    ''' Marker for the second group with the "t" caption instead of "01Wait"; like K2W, makeby is
    ''' "T".
    ''' </summary>
    Private Sub K2S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K2S.Click
        Dim s1 As String
        s1 = idLang
        Call GetSchichtw()
        orderChange = True
        AnzOrder += 1
        OrderR = OrderT.NewRow
        'wird in der funtktion AddToGridOrder gerechnet und hier auf sysnr überschrieben
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor

        idLang = "th"
        FillLangu()
        OrderR.Item("sellTxt") = GetCaption(idLang, "t") + "/" + GetCaption(idLang, "s")
        idLang = s1
        FillLangu()
        OrderR.Item("sellTxt2") = GetCaption(idLang, "t") + "/" + GetCaption(idLang, "s")
        OrderR.Item("sellNR") = 100001
        OrderR.Item("makeby") = "T"
        OrderR.Item("sellprice") = 0
        OrderR.Item("sellin") = 0
        OrderR.Item("VAT") = 0
        OrderR.Item("Konto") = 0

        OrderR.Item("LadyArt") = 0
        OrderR.Item("LadyNr") = 0
        OrderR.Item("LadyName") = ""


        OrderR.Item("SellDatum") = Schichtw
        Wait = True
        OrderT.Rows.Add(OrderR)
        Call FillGridOrderLeo()
        Call CloseStartWait()
    End Sub

End Class
