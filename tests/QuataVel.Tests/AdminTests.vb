Imports QuataVel

''' <summary>
''' Every test starts from StartWithBoss or StartWithMenu and drives the admin screen inside AsBoss
''' through its buttons. It then checks two things: the globals and in-memory tables the rest of the
''' program reads, and the database rows the screen wrote.
''' </summary>
Public Class AdminTests

    <Fact>
    Public Sub BusinessSettingsAreSavedAndReadBack()
        StartWithBoss()
        ' The test types only the currency and the service charge. The email in zOption comes from
        ' this global, as the last assertion reads back.
        Mail = "info@test.example"
        Dim Said As String = ""
        AsBoss(Sub(a)
                   a.ButSetting.PerformClick()
                   a.TxtCurr.Text = "USD"
                   a.TxtService.Text = "10"
                   ' The handler is registered before ButSave so that it catches the message the
                   ' save raises; the test checks only that the message mentions F4.
                   WhenMessage(Sub(m) Said = m)
                   a.ButSave.PerformClick()
               End Sub)
        Assert.Contains("F4", Said)
        ' Curr and ServCharge are globals read elsewhere, so the save is expected to update them
        ' as well as the zOption row.
        Assert.Equal("USD 10", Curr & " " & ServCharge)
        Assert.Equal("USD info@test.example", String.Join(" ", Query("SELECT Curr, email FROM zOption").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub ANewWaiterIsSavedAndListedForLogin()
        StartWithBoss()
        Dim Listed As String = ""
        AsBoss(Sub(a)
                   a.ButtUser.PerformClick()
                   ' The user form's handler is set up before ButUsNew opens that form; it fills
                   ' id 5 and the name, then saves.
                   WhenShown(Of Frm05User)(Sub(u)
                                               u.TxtID.Text = "5"
                                               u.TxtName1.Text = "Fritz"
                                               Press(u.ButUsSave)
                                           End Sub)
                   a.ButUsNew.PerformClick()
                   ' The grid is read after the user form has closed, so Listed shows whether the
                   ' list was refreshed: the seeded user followed by the new one.
                   Listed = String.Join(",", a.DGVuser.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("nameengl").Value))
               End Sub)
        Assert.Equal("Anna,Fritz", Listed)
        ' U2T is checked as well: its first row must be the new waiter.
        Assert.Equal("Fritz", U2T.Rows(0)("nameengl"))
    End Sub

    <Fact>
    Public Sub TheLastBossCannotBeDeleted()
        StartWithBoss()
        Dim Said As String = ""
        AsBoss(Sub(a)
                   a.ButtUser.PerformClick()
                   ' Selects the first grid row, the seeded boss, before the delete is tried.
                   ClickCell(a.DGVuser, 0, 1)
                   WhenShown(Of FrmXmessage)(Sub(m)
                                                 Said = m.LblTop.Text
                                                 ' ButOnlyYes is the message's single acknowledge
                                                 ' button, so the refusal shows as a notice rather
                                                 ' than as a question.
                                                 m.ButOnlyYes.PerformClick()
                                             End Sub)
                   a.ButUsDelete.PerformClick()
               End Sub)
        ' The caption key proves the refusal, and User still having one row proves that nothing
        ' was deleted.
        Assert.Equal("Onli1Boss", Said)
        Assert.Equal(1, Query("SELECT * FROM User").Rows.Count)
    End Sub

    <Fact>
    Public Sub TheTrialKeepsPrintersOnScreenAndSavesAllowedPorts()
        StartWithBoss()
        Dim Said As String = ""
        AsBoss(Sub(a)
                   WhenShown(Of Frm09Port)(Sub(p)
                                               ClickCell(p.PrintG1, 1, 1)
                                               p.CmbPort.Text = "Kitchen laser"
                                               ' The message handler is nested in the printer
                                               ' form's handler and set just before the first save,
                                               ' which is the one expected to show Tvnotsave.
                                               WhenShown(Of FrmXmessage)(Sub(m)
                                                                             Said = m.LblTop.Text
                                                                             m.ButOnlyYes.PerformClick()
                                                                         End Sub)
                                               p.BtnSave.PerformClick()
                                               ClickCell(p.PrintG1, 1, 1)
                                               ' The second save sets the port to "not print"; this
                                               ' value, not the refused port, is what PrinterT row
                                               ' 1 must hold.
                                               p.CmbPort.Text = "not print"
                                               p.BtnSave.PerformClick()
                                               p.BtnClose.PerformClick()
                                           End Sub)
                   a.ButSetting.PerformClick()
                   a.ButPrinter.PerformClick()
               End Sub)
        Assert.Equal("Tvnotsave", Said)
        Assert.Equal("not print", PrinterT.Rows(1)("Port"))
    End Sub

    <Fact>
    Public Sub ThePrintedBillWordingIsSavedInThePrintDatabase()
        StartWithBoss()
        AsBoss(Sub(a)
                   WhenShown(Of Frm05PrintSprache)(Sub(p)
                                                       p.TBInvRec.Text = "Rechnung"
                                                       p.BTsave.PerformClick()
                                                       p.ButClose.PerformClick()
                                                   End Sub)
                   a.ButSetting.PerformClick()
                   a.ButPrintSprache.PerformClick()
               End Sub)
        ' GetCaptionPr reads the English Bill_head caption from the print database, so this checks
        ' the stored text and not the text box.
        Assert.Equal("Rechnung", GetCaptionPr("English", "Bill_head"))
    End Sub

    <Fact>
    Public Sub ARenamedTableShowsOnTheTableScreen()
        StartWithBoss()
        Dim AfterBlank As Object = Nothing
        AsBoss(Sub(a)
                   a.ButTable.PerformClick()
                   WhenShown(Of Frm05Tisch)(Sub(t)
                                                ' A name made only of spaces must not replace the
                                                ' old one, which for table 1 is "1", as AfterBlank
                                                ' shows between the two saves.
                                                t.TxtTable.Text = "   "
                                                Press(t.ButTableSave)
                                                AfterBlank = Query("SELECT Name FROM TischNr WHERE tabNr = 1").Rows(0)(0)
                                                t.TxtTable.Text = "Garden"
                                                Press(t.ButTableSave)
                                            End Sub)
                   ClickCell(a.DGVtable, 0, 1)
                   a.ButTableEdit.PerformClick()
               End Sub)
        Assert.Equal("1", AfterBlank)
        ' The new name must show both in the in-memory TableT and in the TischNr row for table 1.
        Assert.Equal("Garden", TableT.Rows(0)("Name"))
        Assert.Equal("Garden", Query("SELECT Name FROM TischNr WHERE tabNr = 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ATableWithAnOpenOrderIsNeitherRenamedNorCleared()
        StartWithMenu()
        ' A cashier first orders an item on table 1 and leaves, so the table has an open order
        ' when the boss later edits it.
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      t.ButBack.PerformClick()
                  End Sub)
        Dim Said As New List(Of String)
        AsBoss(Sub(a)
                   a.ButTable.PerformClick()
                   WhenShown(Of FrmXmessage)(Sub(m)
                                                 Said.Add(m.LblTop.Text)
                                                 m.ButOnlyYes.PerformClick()
                                             End Sub, every:=True)
                   ClickCell(a.DGVtable, 0, 1)
                   a.ButTableEdit.PerformClick()
                   a.ButTableDel.PerformClick()
               End Sub)
        Assert.Equal({"OpBill5 - OpBill6", "OpBill5 - OpBill6"}, Said)
        ' The table still has the name "1", so the rename did not go through.
        Assert.Equal("1", Query("SELECT Name FROM TischNr WHERE tabNr = 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ANewMenuItemIsSavedAndOfferedForOrders()
        StartWithBoss()
        AsBoss(Sub(a)
                   a.ButTab1.PerformClick()
                   WhenShown(Of Frm05TabsEdit)(Sub(t)
                                                   t.TxtID.Text = "7"
                                                   t.TxtName1.Text = "Cola"
                                                   t.TxtOut.Text = "2.5"
                                                   ' The test types only the id, the name and the
                                                   ' price.
                                                   Press(t.ButSave)
                                               End Sub)
                   a.ButTab1New.PerformClick()
               End Sub)
        ' The item is found by id through a DataView, so its position in ST does not matter.
        Dim Item = New DataView(ST, "id = 7", "", DataViewRowState.CurrentRows)
        ' makeby "B" and Tabelle "Tab1" are set by the program rather than typed. Tabelle matches
        ' the Tab1 list chosen with ButTab1.
        Assert.Equal("Cola 2.5 B Tab1", Item(0)("english") & " " & Item(0)("priceout") & " " & Item(0)("makeby") & " " & Item(0)("Tabelle"))
    End Sub

    <Fact>
    Public Sub ARenamedMenuCategoryIsKeptInThePrintDatabase()
        StartWithBoss()
        AsBoss(Sub(a)
                   WhenShown(Of Frm05ChangeMenuTab)(Sub(c)
                                                        c.ButTab1.PerformClick()
                                                        c.TxtTab.Text = "Drinks"
                                                        c.ButSave.PerformClick()
                                                        c.Close()
                                                    End Sub)
                   a.ButTab1.PerformClick()
                   ' The category form opens from a click on a label rather than on a button,
                   ' hence ClickOn.
                   ClickOn(a.LblMenuChange)
               End Sub)
        ' The new name must be stored in the print database under the key Tab1.
        Assert.Equal("Drinks", GetCaptionPr(PrLayout, "Tab1"))
    End Sub

    <Fact>
    Public Sub AHappyHourPriceIsSetForAMenuItem()
        StartWithMenu()
        AsBoss(Sub(a)
                   a.ButHappy.PerformClick()
                   a.ButHHnew.PerformClick()
                   a.TxtIdHH.Text = "1"
                   ' Setting Text moves no focus, so LostFocus is raised by hand. The HappyHT row
                   ' then holds Beer, the name of item 1, which the test never types.
                   Raise(a.TxtIdHH, "OnLostFocus", EventArgs.Empty)
                   a.TxtHHprice.Focus()
                   ' The price is typed with a decimal comma and confirmed with Enter. The stored
                   ' price reads 2.5, so the comma is taken as the decimal point.
                   a.TxtHHprice.Text = "2,5"
                   Raise(a.TxtHHprice, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   a.ButHHsave.PerformClick()
                   ' Checking Friday alone sets day6, the middle of day5 to day7, so those columns
                   ' read 0 1 0. The use flag reads 1 after ButHHtimeSave.
                   a.CBfreitag.Checked = True
                   a.MTBvon.Text = "17:00"
                   a.MTBbis.Text = "19:00"
                   Press(a.ButHHtimeSave)
               End Sub)
        Assert.Equal("1 Beer 2.5", String.Join(" ", HappyHT.Rows(0).ItemArray))
        Assert.Equal("0 1 0 17:00 19:00 1", String.Join(" ", Query("SELECT day5, day6, day7, xfrom, [to], use FROM zOption").Rows(0).ItemArray))
        ' HHvon and HHbis are globals; they are formatted as HH:mm to compare with the times
        ' typed.
        Assert.Equal("17:00 19:00", Format(HHvon, "HH:mm") & " " & Format(HHbis, "HH:mm"))
    End Sub

    <Fact>
    Public Sub ARenamedAccountIsWhatTheReportsRead()
        StartWithBoss()
        AsBoss(Sub(a)
                   WhenShown(Of Fr05ChangeAcc)(Sub(c)
                                                   ' The test expects the first grid row of the account
                                                   ' form to be account 8000, which is looked up by
                                                   ' number below.
                                                   ClickCell(c.DGVAcc, 0, 1)
                                                   c.TxtAccount.Text = "Drinks"
                                                   Press(c.ButSave)
                                                   c.Close()
                                               End Sub)
                   a.ButSetting.PerformClick()
                   a.ButAccounts.PerformClick()
               End Sub)
        Dim Account As New DataView(AccT, "AccNr = 8000", "", DataViewRowState.CurrentRows)
        Assert.Equal("Drinks", Account(0)("AccTxt"))
    End Sub

    <Fact>
    Public Sub ADrinkExtraIsSavedFromTheItemScreen()
        StartWithBoss()
        AsBoss(Sub(a)
                   a.ButTab1.PerformClick()
                   WhenShown(Of Frm05TabsEdit)(Sub(t)
                                                   ' The extras form opens from the item form's
                                                   ' ButExtr, so its handler is nested in the item
                                                   ' form's handler and set before ButExtr is pressed.
                                                   WhenShown(Of Frm05Extr1)(Sub(x)
                                                                                x.ButNew.PerformClick()
                                                                                x.Txt1Sprache.Text = "Ice"
                                                                                Press(x.ButSave)
                                                                                x.Close()
                                                                            End Sub)
                                                   Press(t.ButExtr)
                                                   t.Close()
                                               End Sub)
                   a.ButTab1New.PerformClick()
               End Sub)
        ' Only the first language is typed, yet Langu2 is expected to hold the same text. Id 1 is
        ' the first extra saved.
        Assert.Equal("1 Ice Ice", String.Join(" ", Query("SELECT id, Langu1, Langu2 FROM ExtrDrink").Rows(0).ItemArray))
        ' DrinkExT, the in-memory list, must also hold exactly that one extra.
        Assert.Equal(1, DrinkExT.Rows.Count)
    End Sub

    <Fact>
    Public Sub BarFineCaptionsAreSavedInThePrintDatabase()
        StartWithBoss()
        AsBoss(Sub(a)
                   WhenShown(Of Frm05Barfine)(Sub(f)
                                                  f.TBfine1.Text = "Short"
                                                  f.ButSave.PerformClick()
                                              End Sub)
                   a.ButSetting.PerformClick()
                   ' The bar-fine form opens on a double click of the group box, so OnDoubleClick
                   ' is raised by reflection; a group box has no PerformClick.
                   Raise(a.GBfine, "OnDoubleClick", EventArgs.Empty)
               End Sub)
        ' Fine1 is the global the screen uses, and GetCaptionPr reads the same caption back from
        ' the print database.
        Assert.Equal("Short Short", Fine1 & " " & GetCaptionPr(PrLayout, "Fine1"))
    End Sub

    <Fact>
    Public Sub AnEditedUserKeepsTheirIdAndGetsTheNewName()
        StartWithBoss()
        AsBoss(Sub(a)
                   a.ButtUser.PerformClick()
                   ClickCell(a.DGVuser, 0, 1)
                   WhenShown(Of Frm05User)(Sub(u)
                                               u.TxtName1.Text = "Annabel"
                                               Press(u.ButUsSave)
                                           End Sub)
                   a.ButUsEdit.PerformClick()
               End Sub)
        ' Only the name changes. Id 1, password 1234 and Boss 1 are the seeded user's values and
        ' must survive the edit.
        Assert.Equal("1 Annabel 1234 1", String.Join(" ", Query("SELECT id, nameengl, passwort, Boss FROM User").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub AUserWhoIsNoBossIsDeletedOnceConfirmed()
        StartWithBoss()
        ' A second user who is not a boss is added; that user is grid row 1, the row picked for
        ' the delete.
        AddUser("Ben", "77", 1, 0)
        AsBoss(Sub(a)
                   a.ButtUser.PerformClick()
                   ClickCell(a.DGVuser, 1, 1)
                   ' ButYes rather than ButOnlyYes, because here the message asks for a
                   ' confirmation.
                   WhenShown(Of FrmXmessage)(Sub(m) m.ButYes.PerformClick())
                   a.ButUsDelete.PerformClick()
               End Sub)
        ' Only the seeded boss is left in User.
        Assert.Equal("Anna", String.Join(",", Query("SELECT nameengl FROM User").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub

    <Fact>
    Public Sub TheKeyHeldToTheReaderIsGivenToTheUserEdited()
        StartWithBoss()
        AddUser("Ben", "77", 1, 0)
        AsBoss(Sub(a)
                   a.ButtUser.PerformClick()
                   ClickCell(a.DGVuser, 1, 1)
                   WhenShown(Of Frm05User)(Sub(u)
                                               ' What VirtualComPort reports while a key is held to the reader.
                                               AddiLog = "K-1234"
                                               ' The click takes the current AddiLog value as the
                                               ' user's key. AddiLog is cleared before the save, so
                                               ' a stored K-1234 can only have come from the click.
                                               ClickOn(u.PictureBox1)
                                               AddiLog = ""
                                               Press(u.ButUsSave)
                                           End Sub)
                   a.ButUsEdit.PerformClick()
               End Sub)
        Assert.Equal("K-1234", Query("SELECT Addimat FROM User WHERE nameengl = 'Ben'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ALadyAddedInTheBarEditionIsOfferedForLadyDrinks()
        StartWithBoss()
        ' The test sets ProgKind to "L" before the admin screen opens, so that the screen runs as
        ' the bar edition.
        ProgKind = "L"
        AsBoss(Sub(a)
                   a.ButLadys.PerformClick()
                   a.ButDPNew.PerformClick()
                   ' Her number may not be a user's (Anna is 1).
                   a.TxtIDdp.Text = "7"
                   a.TxtSprache1.Text = "Mia"
                   Press(a.ButDPsave)
               End Sub)
        ' Only the first language field is typed, and both nameengl and namethai must read Mia.
        Assert.Equal("7 Mia Mia", String.Join(" ", LadyT.Rows.Cast(Of DataRow).Select(Function(r) r("id") & " " & r("nameengl") & " " & r("namethai"))))
    End Sub

    <Fact>
    Public Sub ThePickedLogoIsCopiedBesideTheDataAndKept()
        StartWithBoss()
        ' A unique temp name keeps runs apart; a 20 by 10 bitmap is enough to give the dialog a
        ' real image file.
        Dim Picture = Path.Combine(Path.GetTempPath(), "quatavel-logo-" & Guid.NewGuid().ToString("N") & ".bmp")
        Using Image As New Bitmap(20, 10)
            Image.Save(Picture, Imaging.ImageFormat.Bmp)
        End Using
        AsBoss(Sub(a)
                   ' Mono's file dialog: the name is typed, then Open is pressed.
                   Dim Part = Function(name As String) CType(GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Screens.Frm01selectDatabase.c1), Control)
                   ' The match takes only a form from outside the program's namespace, the file
                   ' dialog, so Frm05Logo does not reach this handler.
                   WhenShown(Of Form)(Sub(d)
                                          Part("fileNameComboBox").Text = Picture
                                          CType(Part("openSaveButton"), Button).PerformClick()
                                      End Sub, match:=Function(d) Not d.GetType().Namespace.StartsWith("QuataVel"))
                   WhenShown(Of Frm05Logo)(Sub(l)
                                               l.ButSearch.PerformClick()
                                               l.ButClose.PerformClick()
                                           End Sub)
                   a.ButSetting.PerformClick()
                   a.ButLogo.PerformClick()
               End Sub)
        ' The program builds the kept path with backslashes, so the assertion compares that
        ' string. File.Exists is given the same path with slashes so that the file is found where
        ' "/" separates folders.
        Dim Kept = OrtEigDat & "\FGSsoftware\POS\" & Path.GetFileName(Picture)
        Assert.Equal(Kept, Query("SELECT Logo FROM zOption").Rows(0)(0))
        Assert.True(File.Exists(Kept.Replace("\", "/")))
    End Sub
End Class
