' Builds order lines for items that are not on the menu and switches between the main order panel
' and a tabbed quick-pick list. Each account button loads a fixed item number, accounting code,
' maker flag and caption into hidden labels, then shows the GBnotinmenu panel over GroupBox1 in
' dark blue. The digit and separator buttons build a price string in lblPrice, and ButtAdd checks
' it before calling AddNewOrder. When the panel is dark green instead, ButtAdd only updates the
' displayed price. PBchangeScreen swaps GroupBox1 for TabControl1, and FillTabOrder fills six
' grids from the ST table; clicking a row in the first two grids passes its ID through Nummer to
' ClickZahl.
Imports System.Data.SQLite
Partial Public Class frm03Order
    Inherits Form


    ''' <summary>
    ''' Sets up the not-in-menu panel for item number 10001 on account 8070, captioned from FoodOut.
    ''' ButtAdd treats exactly this number as the one that gets the PercenOut surcharge. Unlike the
    ''' other account buttons, it does not reset Lpricein, because ButtAdd fills Lpricein for this
    ''' item anyway.
    ''' </summary>
    Private Sub ButAcc00_Click(sender As Object, e As EventArgs) Handles ButAcc00.Click
        ' Panel, add and cancel captions are reloaded on every open, so a change of idLang shows
        ' up the next time the panel opens.
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ' The separator key shows the same DeziTrenn that ButtKomma_Click appends, so what the
        ' user sees matches what gets typed into the price.
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        ' Both the typed price and the stored price start empty, so a value left from the previous
        ' item cannot carry over.
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        ' lblNrNiM and lNr are given the same item number, and ButtAdd later compares lblNrNiM
        ' against 10001.
        lblNrNiM.Text = 10001
        lNr.Text = 10001
        lblVatNo.Text = 1
        ' The same caption goes into the English and Thai labels and into the shared EngOrder and
        ' ThaiOrder strings, so this item reads the same in every language.
        lblNiMtxt.Text = FoodOut & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "K"
        LKonto.Text = 8070
        ' Places the panel exactly over GroupBox1 so it takes the same screen area as the main
        ' order panel.
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        ' Dark blue is the order-entry mode. ButtCanc and ButtAdd check for dark green to pick the
        ' other branch, so this colour decides what Add and Cancel do.
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Same setup as ButAcc00, but with item 20001, account 8000, maker "K" and a caption from
    ''' getCaptionPr with key "acc01". Lpricein is reset to 0 because no surcharge base applies.
    ''' </summary>
    Private Sub ButAcc01_Click(sender As Object, e As EventArgs) Handles ButAcc01.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20001
        lNr.Text = 20001
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc01") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "K"
        LKonto.Text = 8000
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20002 on account 8005 with maker "B". Except for these values and the "acc02" caption
    ''' key, the setup matches the other account buttons.
    ''' </summary>
    Private Sub ButAcc02_Click(sender As Object, e As EventArgs) Handles ButAcc02.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20002
        lNr.Text = 20002
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc02") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8005
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20003 on account 8015 with maker "B" and caption key "acc03". The rest matches the
    ''' other account buttons.
    ''' </summary>
    Private Sub ButAcc03_Click(sender As Object, e As EventArgs) Handles ButAcc03.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20003
        lNr.Text = 20003
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc03") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8015
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20004 on account 8020 with maker "B" and caption key "acc04".
    ''' </summary>
    Private Sub ButAcc04_Click(sender As Object, e As EventArgs) Handles ButAcc04.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20004
        lNr.Text = 20004
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc04") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8020
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20005 on account 8025 with maker "B" and caption key "acc05".
    ''' </summary>
    Private Sub ButAcc05_Click(sender As Object, e As EventArgs) Handles ButAcc05.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20005
        lNr.Text = 20005
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc05") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8025
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20006 on account 8030 with maker "B" and caption key "acc06".
    ''' </summary>
    Private Sub ButAcc06_Click(sender As Object, e As EventArgs) Handles ButAcc06.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20006
        lNr.Text = 20006
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc06") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8030
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub

    ''' <summary>
    ''' Item 20007 with maker "B" and caption key "acc07". It books to account 8070, the same
    ''' account as ButAcc00, but it does not use the 10001 surcharge path.
    ''' </summary>
    Private Sub ButAcc07_Click(sender As Object, e As EventArgs) Handles ButAcc07.Click
        GBnotinmenu.Text = getCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = getCaption(idLang, "1add")
        ButtCanc.Text = getCaption(idLang, "b004")
        lblCurr.Text = Curr
        lblPrice.Text = ""
        Lprice.Text = ""
        txtPrice.Text = getCaption(idLang, "price") & ":"
        lblNrNiM.Text = 20007
        lNr.Text = 20007
        lblVatNo.Text = 1
        lblNiMtxt.Text = getCaptionPr(PrLayout, "acc07") & " NiM"
        lblEngTxt.Text = lblNiMtxt.Text
        lblThaiTxt.Text = lblNiMtxt.Text
        ThaiOrder = lblThaiTxt.Text
        EngOrder = lblEngTxt.Text
        lblMakeBy.Text = "B"
        LKonto.Text = 8070
        Lpricein.Text = 0
        GBnotinmenu.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True
    End Sub


    ''' <summary>
    ''' In dark-green mode, Cancel only hides the panel and keeps every label. In order mode, it
    ''' also wipes the item state loaded by the account button, so a later Add cannot reuse it.
    ''' </summary>
    Private Sub ButtCanc_Click(sender As Object, e As EventArgs) Handles ButtCanc.Click
        If GBnotinmenu.BackColor = Color.DarkGreen Then
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
        Else
            lblNrNiM.Text = ""
            lblVatNo.Text = ""
            lblNiMtxt.Text = ""
            lblEngTxt.Text = ""
            lblThaiTxt.Text = ""
            ThaiOrder = ""
            EngOrder = ""
            lblMakeBy.Text = ""
            LKonto.Text = ""
            lNr.Text = ""
            ' Lpricein goes back to 0 rather than empty, matching the value the account buttons
            ' give it.
            Lpricein.Text = 0
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            ' The not-in-menu button and PictureBox1 come back only in the order-mode branch. The
            ' dark-green branch leaves them as they were.
            btnNotInMenu.Visible = True
            PictureBox1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each digit key appends its digit as text through the &amp; operator. For example, pressing
    ''' 1, 2 and 5 turns lblPrice into "125". Nothing is checked here; ButtAdd validates the whole
    ''' string.
    ''' </summary>
    Private Sub Butt1_Click(sender As Object, e As EventArgs) Handles Butt1.Click
        lblPrice.Text = lblPrice.Text & 1
    End Sub

    Private Sub Butt2_Click(sender As Object, e As EventArgs) Handles Butt2.Click
        lblPrice.Text = lblPrice.Text & 2
    End Sub

    Private Sub Butt3_Click(sender As Object, e As EventArgs) Handles Butt3.Click
        lblPrice.Text = lblPrice.Text & 3
    End Sub

    Private Sub Butt4_Click(sender As Object, e As EventArgs) Handles Butt4.Click
        lblPrice.Text = lblPrice.Text & 4
    End Sub

    Private Sub Butt5_Click(sender As Object, e As EventArgs) Handles Butt5.Click
        lblPrice.Text = lblPrice.Text & 5
    End Sub

    Private Sub Butt6_Click(sender As Object, e As EventArgs) Handles Butt6.Click
        lblPrice.Text = lblPrice.Text & 6
    End Sub

    Private Sub Butt7_Click(sender As Object, e As EventArgs) Handles Butt7.Click
        lblPrice.Text = lblPrice.Text & 7
    End Sub

    Private Sub Butt8_Click(sender As Object, e As EventArgs) Handles Butt8.Click
        lblPrice.Text = lblPrice.Text & 8
    End Sub

    Private Sub Butt9_Click(sender As Object, e As EventArgs) Handles Butt9.Click
        lblPrice.Text = lblPrice.Text & 9
    End Sub

    Private Sub Butt0_Click(sender As Object, e As EventArgs) Handles Butt0.Click
        lblPrice.Text = lblPrice.Text & 0
    End Sub

    ''' <summary>
    ''' Appends the culture's decimal separator held in DeziTrenn. Repeated presses are not blocked
    ''' here, and the TryParse in ButtAdd is the only check.
    ''' </summary>
    Private Sub ButtKomma_Click(sender As Object, e As EventArgs) Handles ButtKomma.Click
        lblPrice.Text = lblPrice.Text & DeziTrenn
    End Sub

    ''' <summary>
    ''' Clicking the X label empties the typed price so entry can start over without closing the
    ''' panel.
    ''' </summary>
    Private Sub lblX_Click(sender As Object, e As EventArgs) Handles lblX.Click
        lblPrice.Text = ""
    End Sub


    ''' <summary>
    ''' Validates the typed price, then either only shows it (dark green) or stores it and adds an
    ''' order line (dark blue).
    ''' </summary>
    Private Sub ButtAdd_Click(sender As Object, e As EventArgs) Handles ButtAdd.Click
        Dim PricePer As Double
        ' An empty string or one that Double.TryParse rejects shows a red message through
        ' frmXmessage and leaves the panel open with its state unchanged.
        If lblPrice.Text = "" OrElse Not Double.TryParse(lblPrice.Text, PricePer) Then
            ' Msg, MsgOK and MsgFarbe are filled before ShowDialog, so frmXmessage must get them
            ' before it opens.
            Msg = "?? " & getCaption(idLang, "price") & " ??"
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        If GBnotinmenu.BackColor = Color.DarkGreen Then
            ' Dark-green mode parses the same text again and writes it to ShowPrice with two
            ' decimals and the currency. For example, 1234.5 becomes "1,234.50 " followed by Curr,
            ' using the current culture's separators.
            Dim pp As Double = Convert.ToDouble(lblPrice.Text)
            ShowPrice.Text = Format(pp, "##,##0.00 " & Curr)
            Lprice.Text = pp
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
        Else
            ' Only item 10001, the ButAcc00 item, gets a surcharge. The string label is compared
            ' numerically against the number.
            If lblNrNiM.Text = 10001 Then
                PricePer = lblPrice.Text
                ' Keeps the entered price as the base in Lpricein and puts base plus PercenOut
                ' percent into Lprice. For example, 120 with PercenOut 10 gives 120 + 12 = 132.
                Lpricein.Text = PricePer
                Lprice.Text = PricePer + (PricePer * PercenOut / 100)
            Else
                ' Other items take the typed text as their price unchanged.
                Lprice.Text = lblPrice.Text
            End If
            ' AddNewOrder runs while every item label is still filled. The clearing below must
            ' stay after this call, or the new line would be built from empty fields.
            AddNewOrder()
            ' Resets the item state exactly as Cancel does in order mode, so the next account
            ' button starts clean.
            lblNrNiM.Text = ""
            lblVatNo.Text = ""
            lblNiMtxt.Text = ""
            lblEngTxt.Text = ""
            lblThaiTxt.Text = ""
            EngOrder = ""
            ThaiOrder = ""
            lblMakeBy.Text = ""
            LKonto.Text = ""
            lNr.Text = ""
            Lpricein.Text = 0
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            PictureBox1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Toggles the quick-pick tabs against GroupBox1. It does nothing while GroupBoxMal is showing.
    ''' </summary>
    Private Sub PBchangeScreen_Click(sender As Object, e As EventArgs) Handles PBchangeScreen.Click
        If GroupBoxMal.Visible Then Exit Sub
        If GroupBox1.Visible Then
            GroupBox1.Visible = False
            GPSelNiM.Visible = False
            PictureBox2.Visible = False
            lblWaitStart.Visible = False
            ' Bereinigen runs before the tabs open, and FillTabOrder rebuilds every grid on each
            ' opening, so ST changes appear without a restart.
            Bereinigen()
            ' The tab control is placed at EingabeHold's position, not GroupBox1's.
            TabControl1.Location = New Point(EingabeHold.Location.X, EingabeHold.Location.Y)
            TabControl1.Visible = True
            FillTabOrder()
        Else
            TabControl1.Visible = False
            GroupBox1.Visible = True
            btnNotInMenu.Visible = True
            ' On the way back, the wait picture and label are shown again only while WaitStart is
            ' set, because they were hidden when the tabs opened.
            If WaitStart Then
                PictureBox2.Visible = True
                lblWaitStart.Visible = True
            End If
        End If
    End Sub


    
    ''' <summary>
    ''' Builds six two-column grids, each filled from the rows of ST whose Tabelle value is Tab1 to
    ''' Tab6, with the text column chosen by language.
    ''' </summary>
    Sub FillTabOrder()
        Dim cCnt, rCnt, wi, he As Integer
        Dim dv1, dv2, dv3, dv4, dv5 As DataView
        Dim dv6 As DataView
        ' ShowFiled names the ST column read for the text cell: "thai" for language code "th", and
        ' "english" for every other code.
        If idLang = "th" Then
            ShowFiled = "thai"
        Else
            ShowFiled = "english"
        End If
        Tranlation()
        With TabControl1
            ' Tab captions come from the print layout captions. The sixth tab uses key "Tab6" when
            ' ProgArt is "R" and "Tab6b" otherwise.
            .TabPages(0).Text = getCaptionPr(PrLayout, "Tab1")
            .TabPages(1).Text = getCaptionPr(PrLayout, "Tab2")
            .TabPages(2).Text = getCaptionPr(PrLayout, "Tab3")
            .TabPages(3).Text = getCaptionPr(PrLayout, "Tab4")
            .TabPages(4).Text = getCaptionPr(PrLayout, "Tab5")
            If ProgArt = "R" Then
                .TabPages(5).Text = getCaptionPr(PrLayout, "Tab6")
            Else
                .TabPages(5).Text = getCaptionPr(PrLayout, "Tab6b")
            End If
        End With
        ' Row and header height is one fourteenth of DGVtab1's height, and every grid uses
        ' DGVtab1's size. For example, a height of 700 gives 50 per row, and a width of 500 gives
        ' columns of 100 and 400.
        he = DGVtab1.Height / 14
        wi = DGVtab1.Width
        ' Clearing the columns of an unbound grid also drops its rows, so each call starts from an
        ' empty grid before the ID and Text columns are added.
        If DGVtab1.Columns.Count > 1 Then DGVtab1.Columns.Clear()
        With DGVtab1.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab1
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        ' A new DataView over ST, filtered to one tab, gives the rows in view order. Column 0
        ' holds the ID that the row click handlers later read.
        dv1 = New DataView(ST)
        dv1.RowFilter = "Tabelle = 'Tab1'"
        If dv1.Count > 0 Then
            cCnt = dv1.Count
            If cCnt > 0 Then
                With DGVtab1
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        ' rCnt counts along with i, and the new row sits at index rCnt only
                        ' because the grid had no rows when filling began.
                        .Rows.Add(dv1(rCnt)("ID"), dv1(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
        ' The same steps are repeated for the second grid with filter Tab2, and the same pattern
        ' follows for grids three to six.
        If DGVtab2.Columns.Count > 1 Then DGVtab2.Columns.Clear()
        With DGVtab2.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab2
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        dv2 = New DataView(ST)
        dv2.RowFilter = "Tabelle = 'Tab2'"
        If dv2.Count > 0 Then
            cCnt = dv2.Count
            If cCnt > 0 Then
                With DGVtab2
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        .Rows.Add(dv2(rCnt)("ID"), dv2(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
        If DGVtab3.Columns.Count > 1 Then DGVtab3.Columns.Clear()
        With DGVtab3.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab3
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        dv3 = New DataView(ST)
        dv3.RowFilter = "Tabelle = 'Tab3'"
        If dv3.Count > 0 Then
            cCnt = dv3.Count
            If cCnt > 0 Then
                With DGVtab3
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        .Rows.Add(dv3(rCnt)("ID"), dv3(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
        If DGVtab4.Columns.Count > 1 Then DGVtab4.Columns.Clear()
        With DGVtab4.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab4
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        dv4 = New DataView(ST)
        dv4.RowFilter = "Tabelle = 'Tab4'"
        If dv4.Count > 0 Then
            cCnt = dv4.Count
            If cCnt > 0 Then
                With DGVtab4
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        .Rows.Add(dv4(rCnt)("ID"), dv4(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
        If DGVtab5.Columns.Count > 1 Then DGVtab5.Columns.Clear()
        With DGVtab5.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab5
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        dv5 = New DataView(ST)
        dv5.RowFilter = "Tabelle = 'Tab5'"
        If dv5.Count > 0 Then
            cCnt = dv5.Count
            If cCnt > 0 Then
                With DGVtab5
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        .Rows.Add(dv5(rCnt)("ID"), dv5(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
        If DGVtab6.Columns.Count > 1 Then DGVtab6.Columns.Clear()
        With DGVtab6.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab6
            .ColumnHeadersHeight = he
            .Columns(0).Width = wi / 100 * 20
            .Columns(1).Width = wi / 100 * 80
        End With
        ' The sixth grid always reads Tabelle 'Tab6', even when its caption uses the "Tab6b" key.
        dv6 = New DataView(ST)
        dv6.RowFilter = "Tabelle = 'Tab6'"
        If dv6.Count > 0 Then
            cCnt = dv6.Count
            If cCnt > 0 Then
                With DGVtab6
                    rCnt = 0
                    For i = 0 To cCnt - 1
                        .Rows.Add(dv6(rCnt)("ID"), dv6(rCnt)(ShowFiled))
                        Dim row As DataGridViewRow = .Rows(rCnt)
                        row.Height = he
                        rCnt = rCnt + 1
                    Next
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' CellContentClick fires only when the click lands on a cell's content. The ID in column 0 of
    ''' the current row goes into the shared Nummer, and then ClickZahl runs.
    ''' </summary>
    Private Sub DGVtab1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVtab1.CellContentClick
        ' clearSelect is set before ClickZahl runs, so ClickZahl sees it during this call.
        clearSelect = True
        If DGVtab1.Rows.Count > 0 Then
            Nummer = DGVtab1.CurrentRow.Cells(0).Value.ToString()
            ClickZahl()
            ' After the pick, the tabs close and the main panel returns, including the wait
            ' indicators when WaitStart is set, just as PBchangeScreen does.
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
    ''' Same as the first grid's handler, but reads the ID from DGVtab2's current row.
    ''' </summary>
    Private Sub DGVtab2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVtab2.CellContentClick
        clearSelect = True
        If DGVtab2.Rows.Count > 0 Then
            Nummer = DGVtab2.CurrentRow.Cells(0).Value.ToString()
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

 
End Class
