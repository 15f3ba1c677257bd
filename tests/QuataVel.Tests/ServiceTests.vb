Imports QuataVel

''' <summary>
''' Checks the till's selling flow through the UI. Each test seeds the menu and drives the cashier,
''' admin or boss screens, with form handlers registered ahead of the clicks that open them. It then
''' reads the Sales and PettyCash tables or the Printed list to see what was stored and printed.
''' Sales is the shared read of sale lines in ID order, so expectations follow the order in which
''' items were pressed. Changes to zOption or master tables are made before the matching Fill call,
''' and both come before any screen is opened.
''' </summary>
Public Class ServiceTests
    ''' <summary>
    ''' The where text goes into the SQL unchanged, and the default 1 = 1 returns every line.
    ''' </summary>
    Private Function Sales(Optional where As String = "1 = 1") As DataTable
        Return Query("SELECT sellNR, sellTxt2, sellprice, tablename, tablecolor, billnr, paywith, del FROM Sales WHERE " & where & " ORDER BY ID")
    End Function

    <Fact>
    Public Sub AnOrderIsSentBilledAndPaidInCashWithChange()
        StartWithMenu()
        Dim Change As String = ""
        AsCashier(Sub(t)
                      ' Beer 3.5 and soup 5 make a bill of 8.5.
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd, o.But2, o.ButAdd))
                      Change = PayTable1InCash(t)
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Lines = Sales()
        ' The lines come back in the order the items were pressed.
        Assert.Equal({"Beer", "Soup"}, Lines.Rows.Cast(Of DataRow).Select(Function(r) r("sellTxt2").ToString))
        Assert.All(Lines.Rows.Cast(Of DataRow), Sub(r)
                                                     Assert.Equal("1", r("tablename").ToString)
                                                     Assert.Equal(1L, r("billnr"))
                                                     Assert.Equal("A", r("paywith"))
                                                 End Sub)
        ' The change on the 8.50 bill, as the formatted string returned by PayTable1InCash.
        Assert.Equal("11.50", Change)
        ' Print jobs in the order they were made. The list is compared as a whole, so one extra or
        ' missing print fails.
        Assert.Equal({"PRD", "PRK", "PRO", "PRI", "PRI"}, Printed)
        Assert.Equal(0, Query("SELECT * FROM RegNr WHERE RegNr = 1").Rows.Count)
    End Sub

    <Fact>
    Public Sub QuantityAddsLinesAndAnUnsentLineCanBeRemoved()
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           ' Choosing x3 before ButXok adds the beer three times,
                                           ' as three separate lines.
                                           Press(o.But1, o.ButX, o.x3, o.ButXok)
                                           ' Removing a line asks for confirmation, so the handler
                                           ' is registered before ButDelete.
                                           WhenShown(Of FrmXmessage)(Sub(m) m.ButYes.PerformClick())
                                           ClickCell(o.GOrder, 0, 1)
                                           o.ButDelete.PerformClick()
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        ' Three beers less the one removed leaves two.
        Assert.Equal(2, Sales("sellTxt2 = 'Beer'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AnOpenOrderMovesToAnotherTableAndItsSalesListShows()
        StartWithMenu()
        Dim Listed, Shown As Integer
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      ' Table 1 is picked as side A and table 2 as side B. A second ButChangeTab
                      ' closes the move.
                      t.ButChangeTab.PerformClick()
                      ClickCell(t.gEX, 0, 0)
                      t.ButA.PerformClick()
                      ClickCell(t.gEX, 1, 0)
                      t.ButB.PerformClick()
                      t.ButChangeTab.PerformClick()
                      ' Counts the lines shown on side B after the move.
                      Shown = t.DBGridB.RowCount
                      ClickCell(t.gEX, 1, 0)
                      WhenShown(Of Frm02ShowSales)(Sub(l)
                                                       Listed = l.DGV1.RowCount
                                                       l.ButClose.PerformClick()
                                                   End Sub)
                      ' The grid's OnMouseClick is raised directly to open the sales list of table
                      ' 2, whose handler is already registered.
                      Raise(t.DBGridB, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Line = Sales().Rows(0)
        ' The single line now belongs to table 2 with color B.
        Assert.Equal("2 B", Line("tablename") & " " & Line("tablecolor"))
        Assert.Equal({1, 1}, {Shown, Listed})
    End Sub

    <Theory>
    <InlineData("vatincl = 1, vat1 = 10, PromCard = 1, PromPerc = 20", "4.40")>
    <InlineData("vatincl = 0, vat1 = 10, LocTax = 10, charg = 10", "6.00")>
    Public Sub TheBillSumsDiscountVatLocalTaxAndServiceCharge(settings As String, expected As String)
        StartWithMenu()
        Execute("UPDATE zOption SET " & settings)
        FillUserFelder()
        Dim Total As String = ""
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But2, o.ButAdd))
                      WhenShown(Of Frm04SelectBill)(Sub(b)
                                                        ClickCell(b.gEX, 0, 0)
                                                        ' The discount dialog appears after a bill row is
                                                        ' picked, and ButP is pressed in both data rows.
                                                        WhenShown(Of Frm04Discount)(Sub(d) d.ButP.PerformClick())
                                                        b.ButA.PerformClick()
                                                        WhenShown(Of Frm04EndBill1)(Sub(e1)
                                                                                        ' The total is read from the end-bill grid, then the
                                                                                        ' bill is cancelled so nothing is paid.
                                                                                        Total = e1.DGV1.Rows(0).Cells(1).Value.ToString
                                                                                        e1.ButCancel.PerformClick()
                                                                                    End Sub)
                                                        b.ButMoneyIN.PerformClick()
                                                        b.ButBack.PerformClick()
                                                    End Sub)
                      t.ButBill.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        ' 5.00 less 20 % is 4.00, plus 10 % VAT; or, VAT included, plus 10 % local tax and 10 % service.
        Assert.Equal(expected, Total)
    End Sub

    <Fact>
    Public Sub PettyCashIsSavedWithItsVoucherAndTheDayReportPrints()
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      WhenShown(Of Frm04SelectBill)(Sub(b)
                                                        ClickCell(b.gEX, 0, 0)
                                                        b.ButA.PerformClick()
                                                        WhenShown(Of Frm04PettyCash)(Sub(p)
                                                                                         p.BtNew.PerformClick()
                                                                                         p.TxtText.Text = "Ice"
                                                                                         p.TxtPrice.Text = "2.5"
                                                                                         ' The voucher question is answered Yes, which goes
                                                                                         ' with the Pet entry expected in Printed.
                                                                                         WhenShown(Of FrmXmessage)(Sub(m) m.ButYes.PerformClick())
                                                                                         p.BtSave.PerformClick()
                                                                                         p.BtClose.PerformClick()
                                                                                     End Sub)
                                                        b.ButPetty.PerformClick()
                                                        ' ButPrintDay raises a question, answered No, and
                                                        ' PRDay in Printed shows the day report was still
                                                        ' printed.
                                                        WhenShown(Of FrmXmessage)(Sub(m) m.ButNo.PerformClick())
                                                        b.ButPrintDay.PerformClick()
                                                        b.ButBack.PerformClick()
                                                    End Sub)
                      t.ButBill.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Petty = Query("SELECT text, price, Cashier FROM PettyCash").Rows(0)
        ' Ben is the cashier the entry is saved under.
        Assert.Equal("Ice 2.5 Ben", String.Join(" ", Petty.ItemArray))
        Assert.Equal({"PRD", "PRO", "PRI", "Pet", "PRDay"}, Printed)
    End Sub

    <Fact>
    Public Sub DuringHappyHourAnItemTakesItsHappyHourPrice()
        StartWithMenu()
        ' Happy hour runs on all seven days, from 30 minutes ago to 30 minutes ahead, with
        ' changeDay 12 hours from now.
        Execute("UPDATE zOption SET use = 1, day1 = 1, day2 = 1, day3 = 1, day4 = 1, day5 = 1, day6 = 1, day7 = 1, xfrom = @p0, [to] = @p1, changeDay = @p2",
                Format(Now.AddMinutes(-30), "HH:mm"), Format(Now.AddMinutes(30), "HH:mm"), Format(Now.AddHours(12), "HH:mm:ss"))
        Execute("INSERT INTO HappyHour (id, HHText, Price) VALUES (1, 'Beer', 2)")
        FillUserFelder()
        ' Both reloads run after the rows are written, before the order screen opens.
        FillHappyH()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd, o.But2, o.ButAdd))
                      t.ButBack.PerformClick()
                  End Sub)
        ' The beer drops from 3.5 to its happy-hour 2, while the soup, which has no HappyHour row,
        ' stays at 5.
        Assert.Equal({2.0, 5.0}, Sales().Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("sellprice"))))
    End Sub

    <Fact>
    Public Sub AnItemNotOnTheMenuIsSoldAtItsCostPlusTheMarkUp()
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           ' ButAcc00 picks the account, then 1 and 0 enter a cost
                                           ' of 10.
                                           Press(o.BtnNotInMenu, o.ButAcc00, o.Butt1, o.Butt0, o.ButtAdd)
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Line = Query("SELECT sellNR, sellin, sellprice FROM Sales").Rows(0)
        ' The line is stored with sellNR 10001, cost 10 and sale price 20, twice the cost here.
        Assert.Equal("10001 10 20", String.Join(" ", Line.ItemArray))
    End Sub

    <Fact>
    Public Sub AQuickCashSaleIsBilledAtOnce()
        StartWithMenu()
        ' payCash is switched on and reloaded before the screens open, and ButPayCash is used
        ' below.
        Execute("UPDATE zOption SET payCash = 1")
        FillUserFelder()
        AsCashier(Sub(t)
                      ' Here the order screen is expected from ButPayCash, not from a table click.
                      WhenShown(Of Frm03Order)(Sub(o)
                                                   Press(o.But1, o.ButAdd)
                                                   o.ButOrder.PerformClick()
                                               End Sub)
                      t.ButPayCash.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Line = Sales().Rows(0)
        ' With no table, the line goes to tablename Cash with color X and is billed at once as
        ' bill 1.
        Assert.Equal("Cash X 1", Line("tablename") & " " & Line("tablecolor") & " " & Line("billnr"))
        Assert.Contains("PRI", Printed)
    End Sub

    <Fact>
    Public Sub ABillIsReprintedByItsNumberAndAnUnknownNumberIsRefused()
        StartWithMenu()
        Dim Said As String = ""
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      PayTable1InCash(t)
                      WhenShown(Of FrmXcalculator)(Sub(c)
                                                       WhenShown(Of FrmXmessage)(Sub(m)
                                                                                     Said = m.LblTop.Text
                                                                                     m.ButOnlyYes.PerformClick()
                                                                                 End Sub)
                                                       ' 9 is an unknown bill number, refused with message
                                                       ' MS23. After clearing, 1 reprints bill 1.
                                                       Press(c.Button9, c.BtOK)
                                                       Press(c.BtClear, c.Button1, c.BtOK)
                                                   End Sub)
                      t.ButRepBill.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        Assert.Equal("MS23", Said)
        ' Compared with a plain paid beer, the third PRI is the reprint.
        Assert.Equal({"PRD", "PRO", "PRI", "PRI", "PRI"}, Printed)
        ' Reprinting leaves the bill counter at 1.
        Assert.Equal(1, Billnummer)
    End Sub

    <Fact>
    Public Sub APaidBillsMethodIsCorrectedAndASubBillPreviewed()
        StartWithMenu()
        Dim Previewed As Boolean
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      PayTable1InCash(t)
                      OrderOnTable1(t, Sub(o) Press(o.But2, o.ButAdd))
                      WhenShown(Of Frm04SelectBill)(Sub(b)
                                                        ClickCell(b.gEX, 0, 0)
                                                        WhenShown(Of Frm04ShowDetailBill)(Sub(d)
                                                                                              ' The preview counts as shown when its print preview
                                                                                              ' control holds a document.
                                                                                              Previewed = d.PPC1.Document IsNot Nothing
                                                                                              d.BtCancel.PerformClick()
                                                                                          End Sub)
                                                        ' Clicking grid A opens the paid bill for
                                                        ' correction. The message, both end-bill screens and
                                                        ' the Visa choice follow from it, each handler
                                                        ' registered before its screen.
                                                        Raise(b.DBGridA, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                                                        WhenShown(Of FrmXmessage)(Sub(m)
                                                                                      WhenShown(Of Frm04EndBill1)(Sub(e1)
                                                                                                                      WhenShown(Of Frm04EndBill2)(Sub(e2) e2.ButVisa.PerformClick())
                                                                                                                      ClickCell(e1.DGV1, 0, 0)
                                                                                                                  End Sub)
                                                                                      ' The choice in the message is made by clicking its
                                                                                      ' lower label.
                                                                                      ClickOn(m.LblDown)
                                                                                  End Sub)
                                                        b.ButMoneyIN.PerformClick()
                                                        b.ButBack.PerformClick()
                                                    End Sub)
                      t.ButBill.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        Assert.True(Previewed)
        ' The beer keeps bill number 1, but its payment changes from A to B after Visa.
        Assert.Equal("1 B", String.Join(" ", Query("SELECT billnr, paywith FROM Sales WHERE sellTxt2 = 'Beer'").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub AnItemIsPickedFromItsMenuCategory()
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           ' PBchangeScreen switches to the category grid, where
                                           ' the clicked cell is expected to pick Soup.
                                           ClickOn(o.PBchangeScreen)
                                           ClickCell(o.DGVtab2, 0, 1)
                                           Press(o.ButAdd)
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        Assert.Equal("2 Soup 5", String.Join(" ", Query("SELECT sellNR, sellTxt2, sellprice FROM Sales").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub ADatedItemTakesTheChosenDateAndTheNextDayOnTheNextPress()
        StartWithMenu()
        ' Room is seeded with DateStamp set and reloaded through FillArtikel, and the calendar is
        ' expected on its first add.
        Execute("INSERT INTO Tab3 (id, english, thai, priceout, makeby, DateStamp) VALUES (3, 'Room', 'Room', 50, 'O', 1)")
        FillArtikel()
        Dim First As Date
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           WhenShown(Of Frm03Kalender)(Sub(k)
                                                                           ' The date the calendar offers is kept to build the
                                                                           ' expected text.
                                                                           First = Datum
                                                                           k.ButOK.PerformClick()
                                                                       End Sub)
                                           ' Two adds: the first line takes the chosen date, the
                                           ' second the next day.
                                           Press(o.But3, o.ButAdd, o.ButAdd)
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        ' The date follows the item name in dd.MM.yy format, and Trim removes padding from the
        ' stored text.
        Assert.Equal({"Room " & Format(First, "dd.MM.yy"), "Room " & Format(First.AddDays(1), "dd.MM.yy")},
                     Query("SELECT sellTxt2 FROM Sales ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim()))
    End Sub

    <Fact>
    Public Sub AKitchenWaitMessageIsSentWithTheOrder()
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           Press(o.But2, o.ButAdd)
                                           ' PictureBox2 opens the message keys, and K1W adds a
                                           ' wait line to the order.
                                           ClickOn(o.PictureBox2)
                                           Press(o.K1W)
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        ' The wait message is stored as a line of its own after the soup, with sellNR 100001.
        Assert.Equal({"2 Soup", "100001 01Wait/k"}, Query("SELECT sellNR, sellTxt2 FROM Sales ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        ' Only these two jobs are expected, because the order was sent but not billed.
        Assert.Equal({"PRK", "PRO"}, Printed)
    End Sub

    <Fact>
    Public Sub AnAdminEditsThenDeletesAPettyCashEntry()
        StartWithMenu()
        Dim Edited As Double
        AsAdminAtTables(Sub(t)
                            WhenShown(Of Frm04SelectBill)(Sub(b)
                                                              WhenShown(Of Frm04PettyCash)(Sub(p)
                                                                                               ' Every question raised in petty cash is answered
                                                                                               ' No.
                                                                                               WhenShown(Of FrmXmessage)(Sub(m) m.ButNo.PerformClick(), every:=True)
                                                                                               p.BtNew.PerformClick()
                                                                                               p.TxtText.Text = "Ice"
                                                                                               p.TxtPrice.Text = "2.5"
                                                                                               p.BtSave.PerformClick()
                                                                                               ' Double-clicking the first row selects the entry,
                                                                                               ' both before editing it and before deleting it.
                                                                                               Raise(p.DGVpetty, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                                                               p.ButEdit.PerformClick()
                                                                                               p.TxtPrice.Text = "3"
                                                                                               p.BtSave.PerformClick()
                                                                                               ' The price is read between the edit and the delete,
                                                                                               ' since the entry is gone by the end.
                                                                                               Edited = CDbl(Query("SELECT price FROM PettyCash").Rows(0)(0))
                                                                                               Raise(p.DGVpetty, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                                                               p.BtDelete.PerformClick()
                                                                                               p.BtClose.PerformClick()
                                                                                           End Sub)
                                                              b.ButPetty.PerformClick()
                                                              b.ButBack.PerformClick()
                                                          End Sub)
                            t.ButBill.PerformClick()
                            t.ButBack.PerformClick()
                        End Sub)
        Assert.Equal(3.0, Edited)
        Assert.Equal(0, Query("SELECT * FROM PettyCash").Rows.Count)
    End Sub

    <Fact>
    Public Sub OnlyAnAdminChangesThePriceOfALine()
        StartWithMenu()
        Dim ChangePrice As Action(Of Frm02SelectTable) = Sub(t)
                                                             OrderOnTable1(t, Sub(o)
                                                                                  ' The beer is picked, its price is changed to 3 and
                                                                                  ' it is added. The same steps run once as cashier
                                                                                  ' and once as admin.
                                                                                  Press(o.But1)
                                                                                  o.ButChangePrice.PerformClick()
                                                                                  Press(o.Butt3, o.ButtAdd, o.ButAdd)
                                                                              End Sub)
                                                             t.ButBack.PerformClick()
                                                         End Sub
        AsCashier(ChangePrice)
        AsAdminAtTables(ChangePrice)
        ' The cashier's line keeps 3.5, and only the admin's line takes 3.
        Assert.Equal({3.5, 3.0}, Query("SELECT sellprice FROM Sales ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))))
    End Sub

    <Fact>
    Public Sub AnExtraPickedOnTheOrderScreenIsAddedToTheItemsText()
        StartWithMenu()
        ' All Tab2 items get extras and one extra is seeded, and both Fill calls reload them
        ' before ordering.
        Execute("UPDATE Tab2 SET extras = 1")
        Execute("INSERT INTO ExtrFood (id, Langu1, Langu2) VALUES (1, 'No onion', 'No onion')")
        FillArtikel()
        FillExtras()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           Press(o.But2)
                                           ClickCell(o.Gextras, 0, 1)
                                           Press(o.ButAdd)
                                       End Sub)
                      t.ButBack.PerformClick()
                  End Sub)
        ' The extra is appended to the item text after a slash and a space.
        Assert.Equal("Soup/ No onion", Sales().Rows(0)("sellTxt2"))
    End Sub

    <Fact>
    Public Sub InTheBarEditionLadyDrinksAndFinesCarryHerNameWithVouchersAndAreCounted()
        StartWithMenu()
        ' What modLimit.Main sets for the lady-bar edition (ProgKind "L").
        ProgKind = "L"
        ProgArt = "B"
        Ladyboy = "Lady"
        ' A lady drink costs 4 and fine one costs 10.
        Execute("UPDATE zOption SET Lady1 = 4, BarFin1 = 10")
        ' Mia gets a printed voucher for each drink and fine.
        Execute("INSERT INTO DrinkPerson (id, namethai, nameengl, OffDut, TimeRec, PriVouch) VALUES (7, 'Mia', 'Mia', 0, 0, 1)")
        FillUserFelder()
        FillLadyBoys()
        Dim FineDay As Date
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o)
                                           ' Each time the lady list opens, its first row (Mia) is
                                           ' picked: once for the drink and once for the fine.
                                           WhenShown(Of Frm03LadyBoys)(Sub(l) ClickCell(l.DGVlb, 0, 0), every:=True)
                                           ' The fine asks for a date, and the offered one is kept
                                           ' for the expected text.
                                           WhenShown(Of Frm03Kalender)(Sub(k)
                                                                           FineDay = Datum
                                                                           k.ButOK.PerformClick()
                                                                       End Sub)
                                           ' Beer first, then the lady-drink button and the fine
                                           ' button.
                                           Press(o.But1, o.ButLD1, o.ButFin1)
                                       End Sub)
                      PayTable1InCash(t)
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Report As String = ""
        AsBoss(Sub(a)
                   WhenShown(Of FrmPrint14)(Sub(p)
                                                Report = p.ReportViewer1.Controls(0).Text
                                                p.Close()
                                            End Sub)
                   a.ButReport.PerformClick()
                   a.ButLadyDrinks14.PerformClick()
               End Sub)
        ' Trailing spaces before each separator are dropped so padded fields compare equal.
        Dim Lines = Query("SELECT sellTxt2, sellprice, LadyArt, LadyNr, LadyName FROM Sales ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray).Replace(" |", "|"))
        ' LadyArt is 1 for the drink and 3 for the fine, and both lines carry LadyNr 7 and her
        ' name.
        Assert.Equal({"LD Beer Mia / # 7|4|1|7|Mia", "Fine1 " & Format(FineDay, "dd.MM.yyyy") & " Mia / # 7|10|3|7|Mia"}, Lines)
        ' One voucher for the drink and one for the fine, since PriVouch is 1.
        Assert.Equal(2, Printed.Where(Function(p) p = "PRLady").Count())
        ' The lady-drinks report counts her drink.
        Assert.Contains("7" & vbTab & "Mia" & vbTab & "1" & vbTab & "1", Report)
    End Sub

    <Fact>
    Public Sub TheCashDrawerOpensOnItsPrinter()
        StartWithMenu()
        AsBoss(Sub(a)
                   WhenShown(Of Frm09Port)(Sub(p)
                                               ' Picks a cell of the printer grid and routes it to
                                               ' the SCREEN queue, saving before closing.
                                               ClickCell(p.PrintG1, 10, 1)
                                               p.CmbPort.Text = "SCREEN"
                                               p.BtnSave.PerformClick()
                                               p.BtnClose.PerformClick()
                                           End Sub)
                   a.ButSetting.PerformClick()
                   a.ButPrinter.PerformClick()
               End Sub)
        ' Counts completed jobs on the SCREEN queue by the lines lpstat prints.
        Dim Jobs = Function() Process.Start(New ProcessStartInfo("lpstat", "-W completed -o SCREEN") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
        Dim Before = Jobs()
        AsCashier(Sub(t)
                      WhenShown(Of Frm04SelectBill)(Sub(b)
                                                        Press(b.ButCashDrawer)
                                                        b.ButBack.PerformClick()
                                                    End Sub)
                      t.ButBill.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        ' Polls up to 50 times, 100 ms apart (about 5 seconds), since the print job completes
        ' outside this process.
        For Attempt = 1 To 50
            If Jobs() > Before Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Exactly one new completed job is expected after the drawer button.
        Assert.Equal(Before + 1, Jobs())
    End Sub
End Class
