Imports QuataVel

''' <summary>
''' Drives the back-office report page through the UI. AfterASaleOnTheReportPage builds one fixed
''' day of trade: a paid beer and soup on table 1, ice from petty cash and an open beer on table 2.
''' It then hands the boss's admin form to each test's action. Handlers from WhenShown are set up
''' ahead of the clicks that open their forms, and values they capture are read after the whole run.
''' ShownIn and RowOf turn a report viewer's text into values. NewPeriodAfterTheBackup runs through
''' InOwnProcess, and its test checks the database that is left behind.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Anna clocks in, a beer and a soup are sold and paid on table 1, ice is bought from petty
    ''' cash and a beer stays open on table 2; then the boss opens the report page. The beer has a
    ''' happy-hour price, out of its hours. Settings, if given, are set in zOption first.
    ''' </summary>
    Private Sub AfterASaleOnTheReportPage(action As Action(Of Frm05AdminMain), Optional settings As String = Nothing)
        ' Every test starts from the same seeded menu. The zOption settings are written after it,
        ' and FillUserFelder runs again before any sale, so the sale below is made under the
        ' changed settings.
        StartWithMenu()
        If settings IsNot Nothing Then
            Execute("UPDATE zOption SET " & settings)
            FillUserFelder()
        End If
        ' The happy-hour row is seeded, but no happy-hour days or hours are set here, and the
        ' export test shows the beer sold at its normal 3.5. The happy-hour report still lists
        ' this row with its price 2.
        Execute("INSERT INTO HappyHour (id, HHText, Price) VALUES (1, 'Beer', 2)")
        ' Anna is clocked in before any sale, and the staff-time report expects her name.
        ClockInOrOut()
        AsCashier(Sub(t)
                      ' Beer and soup on table 1: 3.5 + 5 = 8.5, the bill total that the reports
                      ' below look for.
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd, o.But2, o.ButAdd))
                      PayTable1InCash(t)
                      ' Handler for the bill screen that ButBill opens further down. It records
                      ' the ice in petty cash and leaves that screen again.
                      WhenShown(Of Frm04SelectBill)(Sub(b)
                                                        WhenShown(Of Frm04PettyCash)(Sub(p)
                                                                                         p.BtNew.PerformClick()
                                                                                         p.TxtText.Text = "Ice"
                                                                                         p.TxtPrice.Text = "2.5"
                                                                                         ' Saving raises a question, so its handler is
                                                                                         ' registered before BtSave and answers No.
                                                                                         WhenShown(Of FrmXmessage)(Sub(m) m.ButNo.PerformClick())
                                                                                         p.BtSave.PerformClick()
                                                                                         p.BtClose.PerformClick()
                                                                                     End Sub)
                                                        b.ButPetty.PerformClick()
                                                        b.ButBack.PerformClick()
                                                    End Sub)
                      t.ButBill.PerformClick()
                      ' The second table row. The beer ordered there is sent but never billed, so
                      ' it stays open in every test that uses this setup.
                      ClickCell(t.gEX, 1, 0)
                      WhenShown(Of Frm03Order)(Sub(o)
                                                   Press(o.But1, o.ButAdd)
                                                   o.ButOrder.PerformClick()
                                               End Sub)
                      t.ButA.PerformClick()
                      t.ButBack.PerformClick()
                  End Sub)
        AsBoss(Sub(a)
                   a.ButReport.PerformClick()
                   ' The report date is set before the action runs, so each report the action
                   ' opens covers the day of the sale above.
                   a.DateTimePicker1.Value = ZeitW
                   action(a)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDailyIncomeReportShowsTheBillOfThePeriod()
        Dim Shown As String = ""
        AfterASaleOnTheReportPage(Sub(a)
                                      WhenShown(Of FrmPrint00)(Sub(p)
                                                                   ' The first control inside the viewer carries the
                                                                   ' rendered report as text: the report name, then
                                                                   ' tab-separated data rows.
                                                                   Shown = p.ReportViewer1.Controls(0).Text
                                                                   p.Close()
                                                               End Sub)
                                      a.ButDailyIncome01.PerformClick()
                                  End Sub)
        Assert.Contains("QuataVel.Rep01.rdlc", Shown)
        ' A row must hold the shift date Schichtw, cashier Ben and the bill total 8.5. The tabs
        ' around Ben and before 8.5 stop a match inside a longer field.
        Assert.Contains(Shown.Split(vbLf), Function(l) l.Contains(Schichtw) AndAlso l.Contains(vbTab & "Ben" & vbTab) AndAlso l.Contains(vbTab & "8.5"))
    End Sub

    ''' <summary>Picks folder in the folder dialog that opens next.</summary>
    Private Shared Sub ChooseFolder(folder As String)
        ' The folder has to exist before it is preselected in the dialog.
        Directory.CreateDirectory(folder)
        Screens.Frm01selectDatabase.FolderBrowserDialog1.SelectedPath = folder
        ' The folder dialog is not a QuataVel form, so the match filter finds it by namespace, and
        ' every:=True keeps the handler for later dialogs too. Its OK button is searched among the
        ' direct child controls and their children, and First throws if no button has that text.
        WhenShown(Of Form)(Sub(d)
                               d.Controls.Cast(Of Control).Concat(d.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control))) _
                                   .OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                           End Sub, every:=True, match:=Function(d) Not d.GetType().Namespace.StartsWith("QuataVel"))
    End Sub

    <Fact>
    Public Sub TheBackupIsCopiedToTheChosenFolderAndTheSalesExportToAccess()
        ' A fresh temp folder for each run, so the Single calls below see only this run's files.
        Dim Folder = Path.Combine(Path.GetTempPath(), "quatavel-backup-" & Guid.NewGuid().ToString("N"))
        Dim Said As New List(Of String)
        ' Starts True, so the assertion passes only if ButJes really was hidden after the backup.
        Dim NewPeriodOffered As Boolean = True
        AfterASaleOnTheReportPage(Sub(a)
                                      ' The customer is added after the sale and just before the
                                      ' backup, so finding Miller in the copy shows the copy was
                                      ' taken at that moment.
                                      Execute("INSERT INTO Customer (CUid, CUname1) VALUES (1, 'Miller')")
                                      ChooseFolder(Folder)
                                      ' Every message during the backup and the export is recorded
                                      ' and confirmed with ButOnlyYes.
                                      WhenShown(Of FrmXmessage)(Sub(m)
                                                                    Said.Add(m.LblTop.Text)
                                                                    m.ButOnlyYes.PerformClick()
                                                                End Sub, every:=True)
                                      a.ButBackup.PerformClick()
                                      ' Read right after the backup and before the export runs.
                                      NewPeriodOffered = a.ButJes.Visible
                                      a.ButAccess.PerformClick()
                                  End Sub)
        Assert.Contains(Said, Function(m) m.StartsWith("Backup4"))
        ' A beer is still open and Anna has not clocked out: no new period is offered.
        Assert.False(NewPeriodOffered)
        ' The copy may land in a subfolder, and exactly one Restaurant.Rdb is expected anywhere
        ' below the chosen folder.
        Dim Copy = Directory.GetFiles(Folder, "Restaurant.Rdb", SearchOption.AllDirectories).Single()
        Assert.Contains("_FGSbackup", Copy)
        Assert.Equal("Miller", Query("SELECT CUname1 FROM Customer", Copy).Rows(0)(0))
        Dim Export = Directory.GetFiles(Folder, "*(Rest).mdb").Single()
        Dim Rows = Query("SELECT sellTxt, sellprice FROM salesData ORDER BY ID", Export)
        ' The export holds all three lines in ID order, including the beer still open on table 2.
        Assert.Equal({"Beer 3.5", "Soup 5", "Beer 3.5"}, Rows.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
    End Sub

    ''' <summary>What the report viewer of a report form shows once it opens; the form is closed.</summary>
    Private Function ShownIn(Of T As Form)(Optional viewer As Func(Of T, Control) = Nothing) As Func(Of String)
        ' The handler fills Shown only when the form opens during a later click. The text is
        ' therefore handed back as a function to call after the run; called earlier, it returns
        ' Nothing.
        Dim Shown As String = Nothing
        WhenShown(Of T)(Sub(p)
                            ' Without a viewer selector, the first control named ReportViewer1
                            ' anywhere in the form is used, because Find with True searches nested
                            ' controls.
                            Shown = If(viewer Is Nothing, p.Controls.Find("ReportViewer1", True)(0), viewer(p)).Controls(0).Text
                            p.Close()
                        End Sub)
        Return Function() Shown
    End Function

    ''' <summary>
    ''' The row of data source Source in a report's text whose field Key is Value, each field by its
    ''' column name: DSReport keeps the columns of earlier reports, so positions vary, and a column
    ''' keeps the case of the report that added it.
    ''' </summary>
    Private Shared Function RowOf(shown As String, source As String, key As String, value As String) As Dictionary(Of String, String)
        ' Keeps the lines after the [source] heading up to the next empty line, with carriage
        ' returns stripped. Lines(0) then fails if the section is missing or empty.
        Dim Lines = shown.Split(vbLf).Select(Function(l) l.TrimEnd(vbCr)).SkipWhile(Function(l) l <> "[" & source & "]").Skip(1).TakeWhile(Function(l) l <> "").ToList()
        Dim Names = Lines(0).Split(vbTab)
        ' Header names and values are paired by position, and Zip stops at the shorter side. For
        ' example, header SaveDate, Total with row Schichtw, 9.35 gives a row whose Total is 9.35.
        ' First throws when no row's key field equals value.
        Return Lines.Skip(1).Select(Function(l) Names.Zip(l.Split(vbTab), Function(n, v) New KeyValuePair(Of String, String)(n, v)).ToDictionary(Function(f) f.Key, Function(f) f.Value, StringComparer.OrdinalIgnoreCase)) _
            .First(Function(r) r(key) = value)
    End Function

    <Fact>
    Public Sub TheTimeFramesPerDayPerAccountAndStaffReportsShowThePeriod()
        ' Each is a reader returned by ShownIn: it is filled while its report form is open and
        ' read only after AfterASaleOnTheReportPage returns.
        Dim Frames, PerDay, PerAccount, Staff As Func(Of String)
        AfterASaleOnTheReportPage(Sub(a)
                                      Frames = ShownIn(Of FrmPrint12)()
                                      a.ButTimeFrame12.PerformClick()
                                      PerDay = ShownIn(Of FrmPrint00)()
                                      a.ButperDay04.PerformClick()
                                      PerAccount = ShownIn(Of FrmPrint05)()
                                      a.ButperDayAcc05.PerformClick()
                                      Staff = ShownIn(Of FrmPrint00)()
                                      a.ButperStaff10.PerformClick()
                                  End Sub, "charg = 10")
        ' 8.50 plus 10 % service charge, in the frame of the sale and in the day's total.
        Dim Frame = Chr(65 + Now.Hour \ 3)
        Dim Row = RowOf(Frames(), "DS12", "SellDatum", Schichtw)
        ' Sum and order count of that frame are joined, so one assertion checks both.
        Assert.Equal("9.35 2", Row("Sum" & Frame) & " " & Row("Ord" & Frame))
        Assert.Equal("9.35", RowOf(PerDay(), "DS04", "SaveDate", Schichtw)("Total"))
        Assert.Contains("9.35", PerAccount())
        Assert.Contains("Ben", Staff())
    End Sub

    <Fact>
    Public Sub AReopenedBillGoesBackToItsTableAsOpenSales()
        Dim Said As New List(Of String)
        AfterASaleOnTheReportPage(Sub(a)
                                      WhenShown(Of FrmPrint20)(Sub(j)
                                                                   WhenShown(Of FrmXmessage)(Sub(m)
                                                                                                 Said.Add(m.LblTop.Text)
                                                                                                 m.ButOnlyYes.PerformClick()
                                                                                             End Sub, every:=True)
                                                                   ' Picks the first bill in the journal grid before
                                                                   ' reopening it.
                                                                   ClickCell(j.DGVbills, 0, 0)
                                                                   j.ButReopen.PerformClick()
                                                                   j.ButClose.PerformClick()
                                                               End Sub)
                                      a.ButReprintb20.PerformClick()
                                  End Sub)
        ' Only the start of the confirmation text is compared.
        Assert.Contains(Said, Function(m) m.StartsWith("OpBill1 - 1 - OpBill4"))
        Dim Lines = Query("SELECT billnr, paywith, tablename FROM Sales WHERE tablename = '1'")
        ' The beer and the soup of the bill, both open again.
        Assert.Equal({"0 x 1", "0 x 1"}, Lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub EveryReportOfThePageShowsTheDataOfThePeriod()
        ' Keyed by the name of the button last pressed. A later form or message for the same
        ' button overwrites its entry.
        Dim Shown As New Dictionary(Of String, String)
        Dim Pressed As String = ""
        AfterASaleOnTheReportPage(Sub(a)
                                      ' One handler for every report form, chosen by name. It
                                      ' stores the form name ahead of the viewer text, so the
                                      ' check below can tell a report from a message.
                                      WhenShown(Of Form)(Sub(p)
                                                             Shown(Pressed) = p.Name & " " & p.Controls.Find("ReportViewer1", True)(0).Controls(0).Text
                                                             p.Close()
                                                         End Sub, every:=True, match:=Function(f) f.Name.StartsWith("FrmPrint"))
                                      ' Messages are stored under the same key. A report button
                                      ' that answers with a message instead of a form therefore
                                      ' fails the FrmPrint check.
                                      WhenShown(Of FrmXmessage)(Sub(m)
                                                                    Shown(Pressed) = m.LblTop.Text
                                                                    m.ButOnlyYes.PerformClick()
                                                                End Sub, every:=True)
                                      For Each Report In {a.ButPetcash02, a.ButBillNr03, a.ButperDay04, a.ButperMonth06, a.Butpermenu07, a.Butperacc08, a.ButAccounting09,
                                                          a.Butpertable11, a.ButDailyOverview13, a.ButStaffTime15, a.ButKundenzaehler16, a.ButMWST17, a.ButSalNoBill19, a.ButTab01, a.ButHappyH, a.ButPetty21}
                                          ' Set before the click, because the handlers read it
                                          ' while the click runs.
                                          Pressed = Report.Name
                                          Report.PerformClick()
                                      Next
                                  End Sub)
        ' Each value is a piece of the seeded day that the report must show: the ice, the 8.5
        ' total, the soup, a staff name, the open beer, or the happy-hour row Beer with price 2.
        Dim Expect As New Dictionary(Of String, String) From {
            {"ButPetcash02", "Ice"}, {"ButBillNr03", "8.5"}, {"ButperDay04", "8.5"}, {"ButperMonth06", "8.5"}, {"Butpermenu07", "Soup"},
            {"Butperacc08", "Soup"}, {"ButAccounting09", "Soup"}, {"Butpertable11", "8.5"}, {"ButDailyOverview13", "Ben"},
            {"ButStaffTime15", "Anna"}, {"ButKundenzaehler16", "8.5"}, {"ButMWST17", "8.5"}, {"ButSalNoBill19", "Beer"}, {"ButTab01", "Beer"},
            {"ButHappyH", "Beer" & vbTab & "2"}, {"ButPetty21", "2.5"}}
        For Each Report In Expect
            Assert.True(Shown.ContainsKey(Report.Key), Report.Key & " showed nothing")
            Assert.True(Shown(Report.Key).StartsWith("FrmPrint") AndAlso Shown(Report.Key).Contains(Report.Value), Report.Key & ": " & Shown(Report.Key))
        Next
    End Sub

    <Fact>
    Public Sub AVoidedBillIsMarkedDeletedWithWhoAndWhen()
        AfterASaleOnTheReportPage(Sub(a)
                                      WhenShown(Of FrmPrint20)(Sub(j)
                                                                   ' Questions are confirmed with ButYes and plain
                                                                   ' notes with ButOnlyYes, whichever the message
                                                                   ' shows.
                                                                   WhenShown(Of FrmXmessage)(Sub(m) If m.ButYes.Visible Then m.ButYes.PerformClick() Else m.ButOnlyYes.PerformClick(), every:=True)
                                                                   ClickCell(j.DGVbills, 0, 0)
                                                                   j.ButDelete.PerformClick()
                                                                   j.ButClose.PerformClick()
                                                               End Sub)
                                      a.ButReprintb20.PerformClick()
                                  End Sub)
        ' DISTINCT leaves a single row only if every line of bill 1 got the same mark.
        Dim Marks = Query("SELECT DISTINCT del FROM Sales WHERE billnr = 1").Rows
        Assert.Equal(1, Marks.Count)
        ' The mark begins with the shift date and a space. Nine characters are compared, so
        ' Schichtw is taken to be eight long.
        Assert.Equal(Schichtw & " ", Marks(0)(0).ToString.Substring(0, 9))
        Assert.EndsWith(" Anna #1", Marks(0)(0).ToString)
    End Sub

    ''' <summary>
    ''' In a process of its own: a beer is sold and paid, Anna has clocked in and out and ice was
    ''' bought from petty cash; the boss backs up, then starts a new period.
    ''' </summary>
    Public Shared Sub NewPeriodAfterTheBackup()
        StartWithMenu()
        ' Anna's shift is written already closed, 08:00 to 16:00, unlike the open clock-in of the
        ' shared setup.
        Execute("INSERT INTO StaffTime (ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut) VALUES (1, 'Anna', @p0, '08:00', '16:00')", Schichtw)
        Execute("INSERT INTO PettyCash (id, Date, text, price) VALUES (1, @p0, 'Ice', 2.5)", ZeitW)
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd))
                      PayTable1InCash(t)
                      ' The table is left right after payment, so, unlike the shared setup, no
                      ' sale stays open.
                      t.ButBack.PerformClick()
                  End Sub)
        AsBoss(Sub(a)
                   ChooseFolder(Path.Combine(Path.GetTempPath(), "quatavel-backup-" & Guid.NewGuid().ToString("N")))
                   WhenShown(Of FrmXmessage)(Sub(m) If m.ButYes.Visible Then m.ButYes.PerformClick() Else m.ButOnlyYes.PerformClick(), every:=True)
                   a.ButReport.PerformClick()
                   ' The backup comes first, and ButJes is pressed only after it.
                   a.ButBackup.PerformClick()
                   a.ButJes.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewPeriodDeletesSalesPettyCashAndStaffTimeThenEnds()
        ' NewPeriodAfterTheBackup is reached by name in a separate process, which is why it is
        ' Public and Shared with no Fact attribute. The root folder it returns locates the
        ' database queried afterwards.
        Dim Root = InOwnProcess(Of ReportTests)(NameOf(NewPeriodAfterTheBackup))
        ' Left: sales, petty cash, staff time; kept: the users and the bill numbering.
        Dim Counts = Query("SELECT (SELECT count(*) FROM Sales), (SELECT count(*) FROM PettyCash), (SELECT count(*) FROM StaffTime), (SELECT count(*) FROM User), " &
                           "(SELECT count(*) > 0 FROM RegNr)", Root & "/FGSsoftware/POS/Restaurant.Rdb").Rows(0)
        ' The five values are joined into one string. For example, two users and 1 for the true
        ' RegNr check make up the last two values.
        Assert.Equal("0 0 0 2 1", String.Join(" ", Counts.ItemArray))
    End Sub
End Class
