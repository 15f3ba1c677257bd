' Relabels the admin form in the current language. ChangeLang first sets the captions shared by
' every panel: the mail label, database label, the six tab buttons with their group boxes, and the
' lady/boy button through LadyBoys. It then walks an If/ElseIf chain over the panel group boxes
' and relabels only the first one it finds Visible. Text comes from GetCaption keyed by idLang, or
' from GetCaptionPr keyed by PrLayout for tab, tax and bill-related wording. Two click handlers
' open the website and mail addresses held in DistriWWW and DistriMail through Process.Start, and
' both store the target in the shared httpBef field.
Partial Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only one panel branch runs per call, so a panel made visible later keeps its old captions
    ''' until ChangeLang is called again while that panel is showing. The common captions above the
    ''' chain are refreshed on every call, whatever panel is open.
    ''' </summary>
    Sub ChangeLang()
        ' CaptionX runs before every assignment below, so any Text it sets on these same controls
        ' is overwritten by the lines that follow.
        CaptionX(Me)

        ' The label shows DistriMail directly, and Label1_Click builds its mailto link from the
        ' same value, so the shown address and the link always agree.
        Label1.Text = DistriMail
        LblAdmin.Text = GetCaption(idLang, "124")
        ' The ".pdf" suffix is appended as a literal after the looked-up caption, so it stays the
        ' same in every language.
        BtnHelp.Text = GetCaption(idLang, "08") & ".pdf"

        ' Two literal spaces separate the caption from the Mydatabase1 value.
        LblDatabase.Text = GetCaption(idLang, "53") & "  " & Mydatabase1
        LblMenuChange.Text = GetCaption(idLang, "MenuItchange")

        ' LadyBoys sets the visibility and title of the lady/boy controls on every call, so those
        ' stay correct even when GBoxLadyBoy is not the visible panel.
        LadyBoys()
        Tranlation()

        ' Tab captions are looked up by PrLayout rather than idLang. Each group box copies its
        ' button's text so that button and panel title always match.
        ButTab1.Text = GetCaptionPr(PrLayout, "tab1")
        GBoxTab1.Text = ButTab1.Text
        ButTab2.Text = GetCaptionPr(PrLayout, "tab2")
        GBoxTab2.Text = ButTab2.Text
        ButTab3.Text = GetCaptionPr(PrLayout, "tab3")
        GBoxTab3.Text = ButTab3.Text
        ButTab4.Text = GetCaptionPr(PrLayout, "tab4")
        GBoxTab4.Text = ButTab4.Text
        ButTab5.Text = GetCaptionPr(PrLayout, "tab5")
        GBoxTab5.Text = ButTab5.Text
        ' ProgArt "R" or "I" selects key "tab6"; any other value, including an empty one, selects
        ' "tab6b". The report panel below repeats this same rule for ButTab06.
        If ProgArt = "R" Or ProgArt = "I" Then
            ButTab6.Text = GetCaptionPr(PrLayout, "tab6")
            GBoxTab6.Text = ButTab6.Text
        Else
            ButTab6.Text = GetCaptionPr(PrLayout, "tab6b")
            GBoxTab6.Text = ButTab6.Text
        End If

        ' The branches are tested in this order: settings, users, tables, tabs 1 to 6, lady/boy,
        ' happy hour, report. If two group boxes were visible at once, only the earlier one in
        ' this order would be relabelled.
        If GBoxSettings.Visible = True Then
            ButPrinter.Text = GetCaption(idLang, "printerport")
            ButPrintSprache.Text = GetCaption(idLang, "PrintWords")
            ButAccounts.Text = GetCaption(idLang, "accname")
            Lblname1.Text = GetCaption(idLang, "L3")
            Lblname2.Text = GetCaption(idLang, "L4")
            Lblstreet.Text = GetCaption(idLang, "L5")
            ' IIf evaluates both arguments, so all three lookups run either way. For example, plz
            ' of "12345" (length 5) gives the L6 caption, a hyphen, then the L7 caption; a plz of
            ' length 0 or 1 gives only the L7 caption.
            LblOrt.Text = IIf(Len(plz) > 1, GetCaption(idLang, "L6") & "-" & GetCaption(idLang, "L7"), GetCaption(idLang, "L7"))
            LblMail.Text = GetCaption(idLang, "l116")
            ' The tax ID label uses the PrLayout caption set, unlike its neighbours, which use
            ' idLang.
            LblTaxID.Text = GetCaptionPr(PrLayout, "Bill_TaxID")
            LblRegTel.Text = GetCaption(idLang, "l017")
            BtnAdressdaten.Text = GetCaption(idLang, "32")

            GBoxMWSt.Text = GetCaption(idLang, "F5")
            RadioBincl.Text = GetCaption(idLang, "incl")
            RadioBexcl.Text = GetCaption(idLang, "excl")
            RadioBohne.Text = GetCaption(idLang, "b018")

            LblService.Text = GetCaption(idLang, "F6")
            LblKurTax.Text = GetCaption(idLang, "F10")

            opKdZaehler.Text = GetCaption(idLang, "Kz0")
            ' Three captions joined by double spaces, with the word from key "plus" between the
            ' first two.
            opPrDayEK.Text = GetCaption(idLang, "PrDay") & "  " & GetCaption(idLang, "plus") & "  " & GetCaption(idLang, "k008")
            GBchangday.Text = GetCaption(idLang, "UI1")
            LblCurr.Text = GetCaption(idLang, "curr")

            ' The bill and order footer groups reuse the same "foot1" and "foot2" keys, so their
            ' line labels read identically.
            GBrechnung.Text = GetCaption(idLang, "head")
            LblRFoot1.Text = GetCaption(idLang, "foot1")
            LblRFoot2.Text = GetCaption(idLang, "foot2")
            GBorderfoot.Text = GetCaption(idLang, "orderbon")
            LblOrderFoot1.Text = GetCaption(idLang, "foot1")
            LblOrderFoot2.Text = GetCaption(idLang, "foot2")

            GBpromotion.Text = GetCaption(idLang, "UI2")
            CBpromotion.Text = GetCaption(idLang, "UI3")
            ' All three "or" labels share key UI4.
            LblOr1.Text = GetCaption(idLang, "UI4")
            LblOr2.Text = GetCaption(idLang, "UI4")
            LblOr3.Text = GetCaption(idLang, "UI4")
            CBaskProm.Text = GetCaption(idLang, "UI6")
            LblOver.Text = GetCaption(idLang, "UI5")

            GBoutside.Text = GetCaption(idLang, "outside")
            ButSave.Text = GetCaption(idLang, "b002")

            CheckPayLeo.Text = GetCaption(idLang, "payCash")

            ' Two PrLayout captions joined by one space.
            OpBwkst.Text = GetCaptionPr(PrLayout, "REAanlage") & " " & GetCaptionPr(PrLayout, "REAbewkst")
            GBfine.Text = GetCaptionPr(PrLayout, "BarFine")
            LblFine1.Text = GetCaptionPr(PrLayout, "Fine1")
            LblFine2.Text = GetCaptionPr(PrLayout, "Fine2")

        ElseIf GBoxUser.Visible = True Then
            ' Columns are addressed by fixed index 0 to 8, so DGVuser must already have at least
            ' nine columns when this runs or the indexer throws. Column 0 only gets centred here,
            ' and its header text is left as it is.
            With DGVuser
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderText = GetCaption(idLang, "k007") & " - " & GetCaption(idLang, "name")
                .Columns(2).HeaderText = GetCaption(idLang, "k006") & " - " & GetCaption(idLang, "name")
                .Columns(3).HeaderText = GetCaption(idLang, "g103")
                .Columns(4).HeaderText = GetCaption(idLang, "head")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).HeaderText = GetCaption(idLang, "r011")
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = GetCaption(idLang, "a001")
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' "Boss" is a fixed literal and is not translated.
                .Columns(7).HeaderText = "Boss"
                .Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(8).HeaderText = GetCaption(idLang, "TKonlyTimeSt")
                .Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ButUsNew.Text = GetCaption(idLang, "b001")
            ButUsEdit.Text = GetCaption(idLang, "b003")
            ButUsDelete.Text = GetCaption(idLang, "b005")

        ElseIf GBTable.Visible = True Then
            ' Only columns 1 and 2 are touched, so DGVtable needs at least three columns. Column 1
            ' keeps its existing header text and is only centred.
            DGVtable.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtable.Columns(2).HeaderText = GetCaption(idLang, "k004")
            DGVtable.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ButTableEdit.Text = GetCaption(idLang, "b003")
            ButTableDel.Text = GetCaption(idLang, "b005")
            Label17.Text = GetCaption(idLang, "sort")

        ElseIf GBoxTab1.Visible = True Then
            ' Each tab grid uses the same seven-column layout: column 0 is centred with no text,
            ' columns 1 and 2 are the two name captions, and columns 3 and 4 are right-aligned
            ' captions. Columns 5 and 6 get the literal headers "+ Ex" and "+ Ex2".
            DGVtab1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab1.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab1.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab1.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab1.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab1.Columns(5).HeaderText = "+ Ex"
            DGVtab1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab1.Columns(6).HeaderText = "+ Ex2"
            DGVtab1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The legend repeats the literal header text followed by its translated meaning, so
            ' these strings must stay identical to the headers of columns 5 and 6.
            LblEx1.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            LblEx2.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab1New.Text = GetCaption(idLang, "b001")
            ButTab1Edit.Text = GetCaption(idLang, "b003")
            ButTab1Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxTab2.Visible = True Then
            ' Same layout as tab 1 on DGVtab2; here Label19 carries the "+ Ex" legend and Label18
            ' carries "+ Ex2".
            DGVtab2.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            DGVtab2.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab2.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab2.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab2.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab2.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab2.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab2.Columns(5).HeaderText = "+ Ex"
            DGVtab2.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab2.Columns(6).HeaderText = "+ Ex2"
            DGVtab2.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            Label19.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            Label18.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab2New.Text = GetCaption(idLang, "b001")
            ButTab2Edit.Text = GetCaption(idLang, "b003")
            ButTab2Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxTab3.Visible = True Then
            ' Same layout on DGVtab3, with the legend on Label21 and Label20.
            DGVtab3.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            DGVtab3.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab3.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab3.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab3.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab3.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab3.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab3.Columns(5).HeaderText = "+ Ex"
            DGVtab3.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab3.Columns(6).HeaderText = "+ Ex2"
            DGVtab3.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            Label21.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            Label20.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab3New.Text = GetCaption(idLang, "b001")
            ButTab3Edit.Text = GetCaption(idLang, "b003")
            ButTab3Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxTab4.Visible = True Then
            ' Same layout on DGVtab4, with the legend on Label23 and Label22.
            DGVtab4.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab4.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab4.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab4.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab4.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab4.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab4.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab4.Columns(5).HeaderText = "+ Ex"
            DGVtab4.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab4.Columns(6).HeaderText = "+ Ex2"
            DGVtab4.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            Label23.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            Label22.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab4New.Text = GetCaption(idLang, "b001")
            ButTab4Edit.Text = GetCaption(idLang, "b003")
            ButTab4Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxTab5.Visible = True Then
            ' Same layout on DGVtab5, with the legend on Label25 and Label24.
            DGVtab5.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab5.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab5.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab5.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab5.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab5.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab5.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab5.Columns(5).HeaderText = "+ Ex"
            DGVtab5.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab5.Columns(6).HeaderText = "+ Ex2"
            DGVtab5.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            Label25.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            Label24.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab5New.Text = GetCaption(idLang, "b001")
            ButTab5Edit.Text = GetCaption(idLang, "b003")
            ButTab5Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxTab6.Visible = True Then
            ' Same layout on DGVtab6, with the legend on Label27 and Label26.
            DGVtab6.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab6.Columns(1).HeaderText = GetCaption(idLang, "k007")
            DGVtab6.Columns(2).HeaderText = GetCaption(idLang, "k006")
            DGVtab6.Columns(3).HeaderText = GetCaption(idLang, "k008")
            DGVtab6.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab6.Columns(4).HeaderText = GetCaption(idLang, "k009")
            DGVtab6.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVtab6.Columns(5).HeaderText = "+ Ex"
            DGVtab6.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVtab6.Columns(6).HeaderText = "+ Ex2"
            DGVtab6.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            Label27.Text = "+ Ex = " & GetCaption(idLang, "Ex1")
            Label26.Text = "+ Ex2 = " & GetCaption(idLang, "Ex2")

            ButTab6New.Text = GetCaption(idLang, "b001")
            ButTab6Edit.Text = GetCaption(idLang, "b003")
            ButTab6Delete.Text = GetCaption(idLang, "b005")

        ElseIf GBoxLadyBoy.Visible = True Then
            ' The new, edit, delete and save keys (b001, b003, b005, b002) are the same ones used
            ' for the button rows of the other panels.
            ButDPNew.Text = GetCaption(idLang, "b001")
            ButDPEdit.Text = GetCaption(idLang, "b003")
            ButDPdelete.Text = GetCaption(idLang, "b005")
            ButDPsave.Text = GetCaption(idLang, "b002")

            With DGVDrinkPers
                ' Columns 0, 3, 4 and 5 are centred, and column 0 gets no header text, so the grid
                ' needs at least six columns.
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = GetCaption(idLang, "k007") & " - " & GetCaption(idLang, "name")
                .Columns(2).HeaderText = GetCaption(idLang, "k006") & " - " & GetCaption(idLang, "name")
                .Columns(3).HeaderText = GetCaption(idLang, "away")
                .Columns(4).HeaderText = GetCaption(idLang, "TKTimekeep")
                .Columns(5).HeaderText = GetCaption(idLang, "PriVouch")
            End With

        ElseIf GBoxHappy.Visible = True Then
            ' Column 2 holds the price and is right-aligned like the price columns of the tab
            ' grids; column 0 is only centred.
            DGVhappyHour.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVhappyHour.Columns(1).HeaderText = GetCaption(idLang, "41")
            DGVhappyHour.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DGVhappyHour.Columns(2).HeaderText = GetCaption(idLang, "price")

            ' The two captions are joined by a literal backslash with a space on each side.
            GPHHdaytime.Text = GetCaption(idLang, "v3") & " \ " & GetCaption(idLang, "time")
            ' The weekday checkboxes are set starting with Sunday, each from its own key.
            CBsonntag.Text = GetCaption(idLang, "sunday")
            CBmonday.Text = GetCaption(idLang, "monday")
            CBdienstag.Text = GetCaption(idLang, "thuesday")
            CBmittwoch.Text = GetCaption(idLang, "Wednesday")
            CBdonnerstag.Text = GetCaption(idLang, "Thursday")
            CBfreitag.Text = GetCaption(idLang, "Friday")
            CBsamstag.Text = GetCaption(idLang, "Saturday")
            ButHHtimeSave.Text = GetCaption(idLang, "b002")
            ' The from/to labels use the same keys, l136 and "to", as the report date range below.
            Lblvon.Text = GetCaption(idLang, "l136")
            LblBis.Text = GetCaption(idLang, "to")

            ButHHnew.Text = GetCaption(idLang, "b001")
            ButHHedit.Text = GetCaption(idLang, "b003")
            ButHHdelete.Text = GetCaption(idLang, "b005")
            ButHHcance.Text = GetCaption(idLang, "b004")
            ButHHsave.Text = GetCaption(idLang, "b002")

        ElseIf GBoxReport.Visible = True Then

            ' Unlike the other panels, whose titles come from the tab buttons, the report group
            ' box gets its title here, and only while it is visible.
            GBoxReport.Text = GetCaption(idLang, "k003")
            GBreportTime.Text = GetCaption(idLang, "k002")

            RB1day.Text = GetCaption(idLang, "t008")
            RBThisMonth.Text = GetCaption(idLang, "r030")
            RBLastMonth.Text = GetCaption(idLang, "r031")
            RBlastQuarter.Text = GetCaption(idLang, "r032")

            ' Joins the two keys used for the group box titles just above into one label.
            LblDateRange.Text = GetCaption(idLang, "k003") & " " & GetCaption(idLang, "k002")
            Lblfrom.Text = GetCaption(idLang, "l136")
            LblTo.Text = GetCaption(idLang, "to")

            GBprintMenu.Text = GetCaption(idLang, "PrM")
            RB1Langu.Text = GetCaption(idLang, "k007")
            RB2Langu.Text = GetCaption(idLang, "k006")

            Tranlation()

            ' The report's tab buttons use the same PrLayout keys and the same ProgArt rule as
            ' ButTab1 to ButTab6, so both sets show identical names.
            ButTab01.Text = GetCaptionPr(PrLayout, "tab1")
            ButTab02.Text = GetCaptionPr(PrLayout, "tab2")
            ButTab03.Text = GetCaptionPr(PrLayout, "tab3")
            ButTab04.Text = GetCaptionPr(PrLayout, "tab4")
            ButTab05.Text = GetCaptionPr(PrLayout, "tab5")
            If ProgArt = "R" Or ProgArt = "I" Then
                ButTab06.Text = GetCaptionPr(PrLayout, "tab6")
            Else
                ButTab06.Text = GetCaptionPr(PrLayout, "tab6b")
            End If

            ButHappyH.Text = GetCaption(idLang, "happy")
            ButDailyIncome01.Text = GetCaption(idLang, "r009")
            ' Joined with a spaced hyphen; the second part reuses key R37, which ButPetty21 below
            ' shows on its own.
            ButPetcash02.Text = GetCaption(idLang, "income") & " - " & GetCaption(idLang, "R37")
            ButBillNr03.Text = GetCaption(idLang, "billnr")
            ButperDay04.Text = GetCaption(idLang, "perday")
            ButperDayAcc05.Text = GetCaption(idLang, "peracc1")
            ButperMonth06.Text = GetCaption(idLang, "permonth")
            ButKundenzaehler16.Text = GetCaption(idLang, "Kz1")
            Butpermenu07.Text = GetCaption(idLang, "permenu")
            Butperacc08.Text = GetCaption(idLang, "peraccnet")
            ButAccounting09.Text = GetCaption(idLang, "peracc")
            ButperStaff10.Text = GetCaption(idLang, "perStaff")
            Butpertable11.Text = GetCaption(idLang, "pertable")
            ButTimeFrame12.Text = GetCaption(idLang, "TimeFr")
            ButLadyDrinks14.Text = GetCaption(idLang, "LadyDr")
            ButDailyOverview13.Text = GetCaption(idLang, "r001")
            ButStaffTime15.Text = GetCaption(idLang, "TKTimekeep")
            ' Both of these buttons combine key "head" with a second caption, in opposite order.
            ButSalNoBill19.Text = GetCaption(idLang, "unpaid") & " " & GetCaption(idLang, "head")
            ButReprintb20.Text = GetCaption(idLang, "head") & " " & GetCaption(idLang, "b003")
            ' The VAT report button takes its text from PrLayout, like the tax label on the
            ' settings panel.
            ButMWST17.Text = GetCaptionPr(PrLayout, "Bill_F5")
            ButPetty21.Text = GetCaption(idLang, "R37")
        End If

    End Sub


    ''' <summary>
    ''' Both branches assign DistriWWW, so httpBef ends up with the same address whatever idLang
    ''' holds.
    ''' </summary>
    Private Sub PictureBox11_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox11.Click

        If idLang = "de" Then
            httpBef = DistriWWW
        Else
            httpBef = DistriWWW
        End If

        ' httpBef is a shared field, so it still holds the last opened address after this handler
        ' returns.
        Process.Start(httpBef)

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

        httpBef = DistriMail
        ' The "mailto:" prefix makes the shell open the default mail program with DistriMail as
        ' the recipient.
        Process.Start("mailto:" & httpBef)

    End Sub

    ''' <summary>
    ''' ProgKind "L" gives the "Lady`s" captions and "B" gives "Boy`s"; any other value hides
    ''' ButLadys and leaves the GBoxLadyBoy and GBladyDrink titles unchanged. The backtick inside
    ''' the literal is fixed text, and only the drink group's suffix comes from caption b1.
    ''' </summary>
    Sub LadyBoys()
        If ProgKind = "L" Or ProgKind = "B" Then
            ButLadys.Visible = True
            If ProgKind = "L" Then
                ButLadys.Text = "Lady`s"
                GBoxLadyBoy.Text = "Lady`s"
                GBladyDrink.Text = "Lady`s " & GetCaption(idLang, "b1")
            Else
                ButLadys.Text = "Boy`s"
                GBoxLadyBoy.Text = "Boy`s"
                GBladyDrink.Text = "Boy`s " & GetCaption(idLang, "b1")
            End If
        Else
            ButLadys.Visible = False
        End If
    End Sub

End Class
