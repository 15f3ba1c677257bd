' Relabels the admin main form for the current language. ChangeLang first sets captions shared by
' the whole form, then uses the Visible flags of the group boxes to pick one panel and rewrite its
' buttons, labels and grid headers. Panel switchers such as ButSetting_Click hide every group box
' through GBvisible, then place and show the wanted one, and only then call ChangeLang, so the
' ElseIf chain finds the panel just shown. LadyBoys uses ProgKind to decide whether the extra
' staff button appears and how it and its group boxes are titled. Two click handlers open the
' addresses held in DistriWWW and DistriMail.
Imports System.Data.OleDb
Imports QuataVel.ModTexte
Imports System
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Captions for controls seen in every panel are set unconditionally. After that, the ElseIf
    ''' chain tests group boxes in a fixed order (settings, user, table, tabs 1 to 6, LadyBoy, happy
    ''' hour, report) and relabels only the first visible one. If two were visible at once, the
    ''' later one would keep its old texts, so callers must make the target group visible before
    ''' calling.
    ''' </summary>
    Public Sub ChangeLang()
        Call ModFunctions.captionX(Me)


        ' Label1 shows the mail address itself rather than a caption; its Click handler below
        ' sends the same DistriMail value as a mailto link.
        Label1.Text = DistriMail
        LblAdmin.Text = ModFunctions.getCaption(idLang, "124")
        ' The help button caption is the translated text with the literal ".pdf" appended, so a
        ' caption X becomes "X.pdf".
        btnHelp.Text = ModFunctions.getCaption(idLang, "08") & ".pdf"
        ' Two spaces separate the translated label from the value of Mydatabase1.
        lblDatabase.Text = ModFunctions.getCaption(idLang, "53") & "  " & Mydatabase1
        LblMenuChange.Text = getCaption(idLang, "MenuItchange")

        ' LadyBoys runs on every language change, so the LadyBoy button and group titles follow
        ' the current ProgKind and language together with the other captions.
        LadyBoys()
        Tranlation()

        ' Each tab button and its matching group box share one caption, read through getCaptionPr
        ' with PrLayout rather than getCaption with idLang. The group box copies the button text,
        ' so the two always stay identical.
        ButTab1.Text = getCaptionPr(PrLayout, "tab1")
        GBoxTab1.Text = ButTab1.Text
        ButTab2.Text = getCaptionPr(PrLayout, "tab2")
        GBoxTab2.Text = ButTab2.Text
        ButTab3.Text = getCaptionPr(PrLayout, "tab3")
        GBoxTab3.Text = ButTab3.Text
        ButTab4.Text = getCaptionPr(PrLayout, "tab4")
        GBoxTab4.Text = ButTab4.Text
        ButTab5.Text = getCaptionPr(PrLayout, "tab5")
        GBoxTab5.Text = ButTab5.Text
        ' ProgArt "R" selects caption key "tab6", and any other value, including empty, selects
        ' "tab6b". The report panel repeats this rule for ButTab06.
        If ProgArt = "R" Then
            ButTab6.Text = getCaptionPr(PrLayout, "tab6")
            GBoxTab6.Text = ButTab6.Text
        Else
            ButTab6.Text = getCaptionPr(PrLayout, "tab6b")
            GBoxTab6.Text = ButTab6.Text
        End If


        ' Settings is tested first, and only this branch touches the address, tax, invoice footer,
        ' promotion and fine labels.
        If GBoxSettings.Visible = True Then
            ButPrinter.Text = getCaption(idLang, "printerport")
            ButPrintSprache.Text = getCaption(idLang, "PrintWords")
            ButAccounts.Text = getCaption(idLang, "accname")

            lblname1.Text = getCaption(idLang, "L3")
            lblname2.Text = getCaption(idLang, "L4")
            lblstreet.Text = getCaption(idLang, "L5")
            ' Len(plz) > 1 picks a combined caption: a plz of "12345" (length 5) gives the L6 and
            ' L7 captions joined by "-", while an empty or one-character plz gives only L7. IIf
            ' evaluates both getCaption calls before choosing.
            LblOrt.Text = IIf(Len(plz) > 1, getCaption(idLang, "L6") & "-" & getCaption(idLang, "L7"), getCaption(idLang, "L7"))

            LblMail.Text = ModFunctions.getCaption(idLang, "l116")
            LblTaxID.Text = ModFunctions.getCaptionPr(PrLayout, "Bill_TaxID")
            lblRegTel.Text = ModFunctions.getCaption(idLang, "l017")

            btnAdressdaten.Text = getCaption(idLang, "32")
            GBoxMWSt.Text = getCaption(idLang, "F5")
            RadioBincl.Text = getCaption(idLang, "incl")
            RadioBexcl.Text = getCaption(idLang, "excl")
            RadioBohne.Text = getCaption(idLang, "b018")
            lblService.Text = getCaption(idLang, "F6")
            LblKurTax.Text = getCaption(idLang, "F10")

            opKdZaehler.Text = getCaption(idLang, "Kz0")
            ' Three captions are joined with two spaces between each.
            opPrDayEK.Text = getCaption(idLang, "PrDay") & "  " & getCaption(idLang, "plus") & "  " & getCaption(idLang, "k008")
            GBchangday.Text = getCaption(idLang, "UI1")

            lblCurr.Text = getCaption(idLang, "curr")
            GBrechnung.Text = getCaption(idLang, "head")
            lblRFoot1.Text = getCaption(idLang, "foot1")
            lblRFoot2.Text = getCaption(idLang, "foot2")

            ' The order bon footer labels reuse the same foot1 and foot2 keys as the invoice
            ' footer labels above.
            GBorderfoot.Text = getCaption(idLang, "orderbon")
            lblOrderFoot1.Text = getCaption(idLang, "foot1")
            lblOrderFoot2.Text = getCaption(idLang, "foot2")

            GBpromotion.Text = getCaption(idLang, "UI2")
            CBpromotion.Text = getCaption(idLang, "UI3")
            ' All three "or" labels take the same UI4 caption.
            lblOr1.Text = getCaption(idLang, "UI4")
            lblOr2.Text = getCaption(idLang, "UI4")
            lblOr3.Text = getCaption(idLang, "UI4")
            CBaskProm.Text = getCaption(idLang, "UI6")
            lblOver.Text = getCaption(idLang, "UI5")

            GBoutside.Text = getCaption(idLang, "outside")
            ButSave.Text = getCaption(idLang, "b002")

            ' These fine and REA texts come from getCaptionPr with PrLayout, like the tab
            ' captions, not from idLang.
            OpBwkst.Text = getCaptionPr(PrLayout, "REAanlage") & " " & getCaptionPr(PrLayout, "REAbewkst")
            GBfine.Text = getCaptionPr(PrLayout, "BarFine")
            lblFine1.Text = getCaptionPr(PrLayout, "Fine1")
            lblFine2.Text = getCaptionPr(PrLayout, "Fine2")

        ElseIf GBoxUser.Visible = True Then
            ' Columns 0 to 8 must already exist when this runs, or the index access throws. Column
            ' 0 only gets centred alignment and keeps whatever header text it has.
            With DGVuser
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007") & " - " & getCaption(idLang, "name")
                .Columns(2).HeaderText = getCaption(idLang, "k006") & " - " & getCaption(idLang, "name")
                .Columns(3).HeaderText = getCaption(idLang, "g103")
                .Columns(4).HeaderText = getCaption(idLang, "head")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).HeaderText = getCaption(idLang, "r011")
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = getCaption(idLang, "a001")
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' Column 7's header is the fixed text "Boss" and does not change with the
                ' language.
                .Columns(7).HeaderText = "Boss"
                .Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(8).HeaderText = getCaption(idLang, "TKonlyTimeSt")
                .Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ButUsNew.Text = getCaption(idLang, "b001")
            ButUsEdit.Text = getCaption(idLang, "b003")
            ButUsDelete.Text = getCaption(idLang, "b005")

        ElseIf GBTable.Visible = True Then
            ' Column 1 only gets centring; column 2 is the only header text set here.
            With DGVtable
                .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(2).HeaderText = getCaption(idLang, "k004")
                .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ButTableEdit.Text = getCaption(idLang, "b003")
            ButTableDel.Text = getCaption(idLang, "b005")
            Label17.Text = getCaption(idLang, "sort")

        ElseIf GBoxTab1.Visible = True Then
            ' Tabs 1 to 6 all use the same grid layout. Columns 1 and 2 take k007 and k006,
            ' columns 3 and 4 are right-aligned headers k008 and k009, and columns 5 and 6 carry
            ' the fixed short headers "+ Ex" and "+ Ex2", whose meaning the two legend labels
            ' below spell out.
            With DGVtab1
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ' The legend labels repeat the fixed grid header and append the translated meaning,
            ' e.g. "+ Ex = " followed by the Ex1 caption.
            lblEx1.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            lblEx2.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab1New.Text = getCaption(idLang, "b001")
            ButTab1Edit.Text = getCaption(idLang, "b003")
            ButTab1Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxTab2.Visible = True Then
            With DGVtab2
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            ' For tabs 2 to 6 the legend labels are numbered Label controls. In each pair the
            ' higher number holds the "+ Ex" legend and the lower number the "+ Ex2" legend
            ' (Label19/Label18 here, Label27/Label26 for tab 6).
            Label19.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            Label18.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab2New.Text = getCaption(idLang, "b001")
            ButTab2Edit.Text = getCaption(idLang, "b003")
            ButTab2Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxTab3.Visible = True Then
            With DGVtab3
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            Label21.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            Label20.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab3New.Text = getCaption(idLang, "b001")
            ButTab3Edit.Text = getCaption(idLang, "b003")
            ButTab3Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxTab4.Visible = True Then
            With DGVtab4
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            Label23.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            Label22.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab4New.Text = getCaption(idLang, "b001")
            ButTab4Edit.Text = getCaption(idLang, "b003")
            ButTab4Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxTab5.Visible = True Then
            With DGVtab5
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            Label25.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            Label24.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab5New.Text = getCaption(idLang, "b001")
            ButTab5Edit.Text = getCaption(idLang, "b003")
            ButTab5Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxTab6.Visible = True Then
            With DGVtab6
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007")
                .Columns(2).HeaderText = getCaption(idLang, "k006")
                .Columns(3).HeaderText = getCaption(idLang, "k008")
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = getCaption(idLang, "k009")
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "+ Ex"
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderText = "+ Ex2"
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            Label27.Text = "+ Ex = " & getCaption(idLang, "Ex1")
            Label26.Text = "+ Ex2 = " & getCaption(idLang, "Ex2")

            ButTab6New.Text = getCaption(idLang, "b001")
            ButTab6Edit.Text = getCaption(idLang, "b003")
            ButTab6Delete.Text = getCaption(idLang, "b005")

        ElseIf GBoxLadyBoy.Visible = True Then
            ' The LadyBoy panel's group title is set by LadyBoys at the top of this method; this
            ' branch only relabels its buttons and grid.
            ButDPNew.Text = getCaption(idLang, "b001")
            ButDPEdit.Text = getCaption(idLang, "b003")
            ButDPdelete.Text = getCaption(idLang, "b005")
            ButDPsave.Text = getCaption(idLang, "b002")

            ' Columns 0, 3, 4 and 5 are centred, and column 0 receives no header text from this
            ' method.
            With DGVDrinkPers
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = getCaption(idLang, "k007") & " - " & getCaption(idLang, "name")
                .Columns(2).HeaderText = getCaption(idLang, "k006") & " - " & getCaption(idLang, "name")
                .Columns(3).HeaderText = getCaption(idLang, "away")
                .Columns(4).HeaderText = getCaption(idLang, "TKTimekeep")
                .Columns(5).HeaderText = getCaption(idLang, "PriVouch")
            End With


        ElseIf GBoxHappy.Visible = True Then
            ' Column 2 is right-aligned and titled with the price caption; column 0 only gets
            ' centring.
            With DGVhappyHour
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderText = getCaption(idLang, "41")
                .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).HeaderText = getCaption(idLang, "price")
            End With

            ' The day/time group title joins two captions with " \ ".
            GPHHdaytime.Text = getCaption(idLang, "v3") & " \ " & getCaption(idLang, "time")

            ' There is one check box per weekday, starting with Sunday.
            CBsonntag.Text = getCaption(idLang, "sunday")
            CBmonday.Text = getCaption(idLang, "monday")
            CBdienstag.Text = getCaption(idLang, "thuesday")
            CBmittwoch.Text = getCaption(idLang, "Wednesday")
            CBdonnerstag.Text = getCaption(idLang, "Thursday")
            CBfreitag.Text = getCaption(idLang, "Friday")
            CBsamstag.Text = getCaption(idLang, "Saturday")
            ButHHtimeSave.Text = getCaption(idLang, "b002")

            ' lblvon and lblBis use the same l136 and "to" keys as the report date range labels
            ' lblfrom and lblTo.
            lblvon.Text = getCaption(idLang, "l136")
            lblBis.Text = getCaption(idLang, "to")

            ButHHnew.Text = getCaption(idLang, "b001")
            ButHHedit.Text = getCaption(idLang, "b003")
            ButHHdelete.Text = getCaption(idLang, "b005")
            ButHHcance.Text = getCaption(idLang, "b004")
            ButHHsave.Text = getCaption(idLang, "b002")

        ElseIf GBoxReport.Visible = True Then
            ' Unlike the other branches of this chain, this one also sets its own group box title.
            GBoxReport.Text = getCaption(idLang, "k003")
            GBreportTime.Text = getCaption(idLang, "k002")
            RB1day.Text = getCaption(idLang, "t008")   '1day
            RBThisMonth.Text = getCaption(idLang, "r030")    'R30=diser Monat
            RBLastMonth.Text = getCaption(idLang, "r031") ' =R31= letzter Monat
            RBlastQuarter.Text = getCaption(idLang, "r032")  '=R32=letztes Quartal

            ' The k003 and k002 captions are combined with a space; these are the same keys used
            ' alone for GBoxReport and GBreportTime.
            lblDateRange.Text = getCaption(idLang, "k003") & " " & getCaption(idLang, "k002")
            lblfrom.Text = getCaption(idLang, "l136")
            lblTo.Text = getCaption(idLang, "to")

            GBprintMenu.Text = getCaption(idLang, "PrM")
            RB1Langu.Text = getCaption(idLang, "k007")
            RB2Langu.Text = getCaption(idLang, "k006")

            ' ModFunctions.Tranlation is called again here, before the report tab buttons read
            ' their captions, matching the call near the start of the method.
            ModFunctions.Tranlation()
            ' The report's tab buttons ButTab01 to ButTab06 repeat the main tab captions, with the
            ' same ProgArt choice between tab6 and tab6b.
            ButTab01.Text = getCaptionPr(PrLayout, "tab1")
            ButTab02.Text = getCaptionPr(PrLayout, "tab2")
            ButTab03.Text = getCaptionPr(PrLayout, "tab3")
            ButTab04.Text = getCaptionPr(PrLayout, "tab4")
            ButTab05.Text = getCaptionPr(PrLayout, "tab5")
            If ProgArt = "R" Then
                ButTab06.Text = getCaptionPr(PrLayout, "tab6")
            Else
                ButTab06.Text = getCaptionPr(PrLayout, "tab6b")
            End If

            ButHappyH.Text = getCaption(idLang, "happy")
            ButDailyIncome01.Text = getCaption(idLang, "r009") 'R09= daily income
            ' The income and R37 captions are joined with " - "; ButPetty21 below uses R37 alone.
            ButPetcash02.Text = getCaption(idLang, "income") & " - " & getCaption(idLang, "R37")   'R37=petty cash
            ButBillNr03.Text = getCaption(idLang, "billnr") 'R03= income per billnr
            ButperDay04.Text = getCaption(idLang, "perday")  'R04 = income per day
            ButperDayAcc05.Text = getCaption(idLang, "peracc1") 'R05 = separately per day
            ButperMonth06.Text = getCaption(idLang, "permonth") 'R06=income per month
            ButKundenzaehler16.Text = getCaption(idLang, "Kz1") 'Kz1 = Kundenzähler pro Tag

            Butpermenu07.Text = getCaption(idLang, "permenu")  'R07 - per menu-group

            Butperacc08.Text = getCaption(idLang, "peraccnet")   '"R08 = income by accounts-net"
            ButAccounting09.Text = getCaption(idLang, "peracc")  'R05D = accounting detail
            'R05D accounting detach = purchased items, payments, change
            'R08 = incoming per account net -incoming per tax level net - taxes - money in
            ButperStaff10.Text = getCaption(idLang, "perStaff")  'R10 = income by staff/waiters
            Butpertable11.Text = getCaption(idLang, "pertable")  'R11 = income by table
            ButTimeFrame12.Text = getCaption(idLang, "TimeFr")  'R12 = number of guests per time frame

            ButLadyDrinks14.Text = getCaption(idLang, "LadyDr")  'R14= Lady's drinks
            ButDailyOverview13.Text = getCaption(idLang, "r001")  'R01 = daily overview
            ButStaffTime15.Text = getCaption(idLang, "TKTimekeep")  'R15 = timekeeping

            ' The unpaid and head captions are joined by a space, and the reprint button combines
            ' head with the edit key b003.
            ButSalNoBill19.Text = getCaption(idLang, "unpaid") & " " & getCaption(idLang, "head")  'R19 = unpaid bills
            ButReprintb20.Text = getCaption(idLang, "head") & " " & getCaption(idLang, "b003")
            ButPetty21.Text = getCaption(idLang, "R37")

        End If

    End Sub

    ''' <summary>
    ''' Both branches assign the same DistriWWW value, so the opened address does not depend on
    ''' idLang. The address is stored in the shared httpBef field and handed to Process.Start, which
    ''' opens it with the program registered for it.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        If idLang = "de" Then
            httpBef = DistriWWW
        Else
            httpBef = DistriWWW
        End If
        Process.Start(httpBef)
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' httpBef is overwritten with the mail address. Prefixing "mailto:" makes Process.Start
        ' hand it to the default mail program.
        httpBef = DistriMail
        Process.Start("mailto:" & httpBef)
    End Sub

    ''' <summary>
    ''' ProgKind "L" and "B" show the button and differ only in the fixed prefix, "Lady`s" or
    ''' "Boy`s". Any other value hides the button and leaves the group box texts unchanged. The
    ''' backtick stands in the literal where an apostrophe would be.
    ''' </summary>
    Public Sub LadyBoys()
        If ProgKind = "L" Or ProgKind = "B" Then
            ButLadys.Visible = True
            If ProgKind = "L" Then
                ButLadys.Text = "Lady`s"
                GBoxLadyBoy.Text = "Lady`s"
                ' The drink group title appends the b1 caption to the same prefix, e.g. "Lady`s "
                ' followed by that caption.
                GBladyDrink.Text = "Lady`s " & getCaption(idLang, "b1")
            Else
                ButLadys.Text = "Boy`s"
                GBoxLadyBoy.Text = "Boy`s"
                GBladyDrink.Text = "Boy`s " & getCaption(idLang, "b1")
            End If
        Else
            ButLadys.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides all thirteen group boxes, so the next panel shown is the only visible one and
    ''' ChangeLang's ElseIf chain picks it. GBoxBackup has no branch in ChangeLang, so while it is
    ''' the visible group only the shared captions are refreshed.
    ''' </summary>
    Public Sub GBvisible()
        GBoxSettings.Visible = False
        GBoxUser.Visible = False
        GBTable.Visible = False
        GBoxTab1.Visible = False
        GBoxTab2.Visible = False
        GBoxTab3.Visible = False
        GBoxTab4.Visible = False
        GBoxTab5.Visible = False
        GBoxTab6.Visible = False
        GBoxLadyBoy.Visible = False
        GBoxHappy.Visible = False
        GBoxReport.Visible = False
        GBoxBackup.Visible = False
    End Sub
    ''' <summary>
    ''' Hides all groups, moves GBoxSettings to lblPlace's position and shows it, and only then
    ''' calls ChangeLang. ChangeLang chooses its branch by Visible and would otherwise skip the
    ''' settings branch. FillSettings runs last, after the captions are set.
    ''' </summary>
    Private Sub ButSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSetting.Click
        DGVTabNr = 0
        GBvisible()

        ' The panel is placed at the location of lblPlace, so moving lblPlace in the designer
        ' moves where the settings panel appears.
        GBoxSettings.Location = New System.Drawing.Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxSettings.Visible = True
        ' btnAdressdaten is only made visible here when VArt is "D"; for any other value its
        ' visibility is left as it was.
        If VArt = "D" Then btnAdressdaten.Visible = True
        ChangeLang()
        FillSettings()
    End Sub

End Class
