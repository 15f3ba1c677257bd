Imports QuataVel

''' <summary>
''' All four tests start from fresh data with the boss Anna (PIN 1234) and drive the modal screens
''' through handlers registered before the screen that shows them is opened, so the order of
''' registrations and clicks matters.
''' </summary>
Public Class LoginTests

    ''' <summary>Picks the first name of the PIN grid and types pin into Frm00Login.</summary>
    Private Function LoginWithPin(pin As String, Optional message As Action(Of String) = Nothing) As String
        ' Ends as the name of the screen the PIN opened, as "refused" when the login screen stays
        ' up, or as empty when neither happened.
        Dim Opened As String = ""
        ' The admin and table handlers are registered before OK is clicked, because the screen OK
        ' opens runs its own modal loop inside PerformClick and can only be answered by a timer
        ' that is already running.
        WhenShown(Of Frm00Login)(Sub(f)
                                     f.TxtPW.Text = pin
                                     If message IsNot Nothing Then WhenMessage(message)
                                     ' Whichever screen opens records its form name and leaves at
                                     ' once, so that ButOK's click returns.
                                     WhenShown(Of Frm05AdminMain)(Sub(a)
                                                                      Opened = a.Name
                                                                      a.ButLogOff.PerformClick()
                                                                  End Sub)
                                     WhenShown(Of Frm02SelectTable)(Sub(t)
                                                                        Opened = t.Name
                                                                        t.ButBack.PerformClick()
                                                                    End Sub)
                                     f.ButOK.PerformClick()
                                     ' A login screen still visible after OK returns counts as a
                                     ' refusal, and closing it hands control back to the person
                                     ' screen.
                                     If f.Visible Then
                                         Opened = "refused"
                                         f.Close()
                                     End If
                                 End Sub)
        ' Cell (0,0) of DGV1 is the boss, the first user StartWithBoss makes; closing the person
        ' screen afterwards ends the ShowDialog below.
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ClickCell(f.DGV1, 0, 0)
                                            f.Close()
                                        End Sub)
        ' The handlers above run only inside this ShowDialog; Rethrow then stops any still waiting
        ' and rethrows an exception that one of them caught.
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Return Opened
    End Function

    <Fact>
    Public Sub TheRightPinOpensTheAdminScreenForTheBoss()
        StartWithBoss()
        ' "Frm05AdminMain" is the Name of the admin form that the boss reaches.
        Assert.Equal("Frm05AdminMain", LoginWithPin("1234"))
    End Sub

    <Fact>
    Public Sub TheRightPinOpensTheTablesForACashier()
        StartWithBoss()
        ' Ben has PIN 77, bill 1 and admin 0.
        AddUser("Ben", "77", 1, 0)
        ' The grid is filled again so that it includes the user just added.
        Screens.Frm00selectPerson.FillGrid()
        Dim Opened As String = ""
        WhenShown(Of Frm00Login)(Sub(f)
                                     Opened = f.LblLogger.Text
                                     f.TxtPW.Text = "77"
                                     WhenShown(Of Frm02SelectTable)(Sub(t)
                                                                        Opened &= " " & t.LPerson.Text
                                                                        t.ButBack.PerformClick()
                                                                    End Sub)
                                     f.ButOK.PerformClick()
                                 End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ' Here column 1 of the first row is taken as Ben's
                                            ' cell; the expected "Ben Ben" checks both the login
                                            ' label and the table screen's person name.
                                            ClickCell(f.DGV1, 0, 1)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Ben Ben", Opened)
    End Sub

    <Fact>
    Public Sub AWrongPinIsRefused()
        StartWithBoss()
        Dim Said As String = ""
        ' The lambda gets the text of the message box the refusal shows, which WhenMessage joins
        ' from the box's string fields.
        Assert.Equal("refused", LoginWithPin("9999", Sub(m) Said = m))
        ' Of that text, only the piece "will03" is checked.
        Assert.Contains("will03", Said)
    End Sub

    <Fact>
    Public Sub AWaiterWithoutPinGoesStraightToTheTables()
        StartWithBoss()
        ' Carl has no PIN, bill 0 and admin 0, and no Frm00Login handler is registered, so the
        ' test passes only if picking him leads straight to the table screen.
        AddUser("Carl", "", 0, 0)
        Dim Opened As String = ""
        WhenShown(Of Frm02SelectTable)(Sub(t)
                                           Opened = t.LPerson.Text
                                           ' An empty group picked to move from offers no billing.
                                           t.ButChangeTab.PerformClick()
                                           ' This is registered after ButChangeTab returns and
                                           ' before ButA is clicked, so it answers a FrmXmessage
                                           ' shown while ButA's click runs.
                                           WhenShown(Of FrmXmessage)(Sub(m) m.ButOnlyYes.PerformClick())
                                           t.ButA.PerformClick()
                                           ' Visible is appended as "True" or "False"; with bill 0
                                           ' the expected result is "False".
                                           Opened &= " " & t.ButBill.Visible
                                           t.ButBack.PerformClick()
                                       End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ' FillGrid2 fills the second grid, and Carl is picked
                                            ' from it at cell (0,0).
                                            f.FillGrid2()
                                            ClickCell(f.DGV2, 0, 0)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Carl False", Opened)
    End Sub
End Class

''' <summary>
''' Logins without typing: AddiLog and NFCid are set as a key or card would set them, then the
''' person screen's login methods are called directly.
''' </summary>
Public Class KeyAndCardTests

    <Fact>
    Public Sub AnAdminsKeyAsksWhereToGoAndOpensTheAdminScreenWithoutTheBossesButtons()
        StartWithBoss()
        ' Dora has PIN 5, bill 1, admin 1 and key K-42.
        AddUser("Dora", "5", 1, 1, "K-42")
        Dim Seen As String = ""
        WhenShown(Of Frm00LoginAddimat)(Sub(f)
                                            Seen = f.LblLogger.Text
                                            WhenShown(Of Frm05AdminMain)(Sub(a)
                                                                             ' An admin, not the boss: no settings, users or reports.
                                                                             Seen &= " " & a.Name & " " & (a.ButSetting.Visible Or a.ButtUser.Visible Or a.ButReport.Visible)
                                                                             a.ButLogOff.PerformClick()
                                                                         End Sub)
                                            f.ButAdmin.PerformClick()
                                        End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ' AddiLog must hold the key before AddiLogin runs.
                                            AddiLog = "K-42"
                                            f.AddiLogin()
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Dora Frm05AdminMain False", Seen)
    End Sub

    <Fact>
    Public Sub AWaiterCardOpensTheTablesAndTakingItAwayLogsOut()
        StartWithBoss()
        ' Emil has no PIN, bill 1, admin 0 and card 04A1B2C3.
        AddUser("Emil", "", 1, 0, "04A1B2C3")
        Dim Seen As String = ""
        WhenShown(Of Frm02SelectTable)(Sub(t)
                                           ' NFCok is appended as it stands after the card login,
                                           ' and "True" is expected.
                                           Seen = t.LPerson.Text & " " & NFCok
                                           ' No back button is pressed here: NFCid is changed so
                                           ' it no longer matches the card, and the test relies on
                                           ' Timer3, started after 10 ms, to end the table screen.
                                           NFCid = "nA"
                                           t.Timer3.Interval = 10
                                           t.Timer3.Start()
                                       End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            NFCid = "04A1B2C3"
                                            f.NFClogin()
                                            ' The person screen must be visible again once the
                                            ' table screen is gone; the full expected result is
                                            ' "Emil True True".
                                            Seen &= " " & f.Visible
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Emil True True", Seen)
    End Sub

    <Fact>
    Public Sub WithoutAReaderTheScreensGoOnWithoutNfc()
        StartWithBoss()
        ' NFCname is set to Nothing after the start, so the assert shows that showing the person
        ' screen sets it to an empty string; Assert.Equal tells Nothing and "" apart.
        NFCname = Nothing
        WhenShown(Of Frm00selectPerson)(Sub(f) f.Close())
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("", NFCname)
    End Sub
End Class

''' <summary>
''' Clocking in and out through Frm01SelPersonTime, with the result checked in the StaffTime table.
''' </summary>
Public Class StaffTimeTests

    <Fact>
    Public Sub ClockingInThenOutWritesOneStaffTimeRow()
        StartWithBoss()
        ' With column 0, the first call clocks Anna in and the second clocks her out.
        ClockInOrOut()
        ClockInOrOut()
        ' This reads through the program's own connection, command and reader fields, so they are
        ' closed again for the code that uses them next.
        SQLconn1.Open()
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT ZeitName, ZeitIn, ZeitOut FROM StaffTime"
        sqlR = sqlite_cmd.ExecuteReader()
        Assert.True(sqlR.Read())
        Assert.Equal("Anna", sqlR("ZeitName"))
        Assert.NotEqual("", sqlR("ZeitOut"))
        ' A second Read returning False shows that clocking out filled the same row instead of
        ' adding one.
        Assert.False(sqlR.Read())
        sqlR.Close()
        SQLconn1.Close()
    End Sub

    <Fact>
    Public Sub AHostessWithAnApostropheInHerNameClocksInAndOut()
        StartWithBoss()
        ' @p0 is used for both name columns and Execute binds it once as "Ann's", so the
        ' apostrophe reaches the table as data.
        Execute("INSERT INTO DrinkPerson (id, namethai, nameengl, TimeRec) VALUES (1, @p0, @p0, 1)", "Ann's")
        FillUsers()
        ' Column 1 of the first row is taken as the place where the hostess appears.
        ClockInOrOut(1)
        ClockInOrOut(1)
        Dim Rows = Query("SELECT ZeitName, ZeitOut FROM StaffTime")
        ' Single throws unless there is exactly one row, so clocking in and out must share a row.
        Assert.Equal("Ann's", Rows.Rows.Cast(Of DataRow).Single()("ZeitName"))
        Assert.NotEqual("", Rows.Rows(0)("ZeitOut"))
    End Sub
End Class

''' <summary>
''' Language switching and the licence extension screen; the Exit test runs in a process of its own
''' because Exit ends the program.
''' </summary>
Public Class LanguageAndLicenceTests

    <Fact>
    Public Sub ChangingTheLanguageReloadsTheCaptions()
        StartWithBoss()
        ' Writing 'Ende' into the German column for t002 gives a known caption to look for once
        ' German is picked.
        SQLconn6.Open()
        sqlite_cmd = SQLconn6.CreateCommand()
        sqlite_cmd.CommandText = "UPDATE Sprache SET de = 'Ende' WHERE id = 't002'"
        sqlite_cmd.ExecuteNonQuery()
        SQLconn6.Close()
        Dim Caption As String = ""
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ' This is registered before PictureBox2 is clicked, so
                                            ' the click on ButtonDeu runs inside the language
                                            ' screen's own modal loop.
                                            WhenShown(Of Frm05ChangeLangu)(Sub(l) l.ButtonDeu.PerformClick())
                                            ClickOn(f.PictureBox2)
                                            Caption = f.cmdEnde.Text
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        ' The global language is set back to English after the screens are gone.
        idLang = "en"
        FillLangu()
        Assert.Equal("Ende", Caption)
    End Sub

    <Fact>
    Public Sub AWrongExtensionCodeIsRefused()
        StartWithBoss()
        Dim Said As String = ""
        ' The message handler is registered before the code is entered, because the message
        ' appears during ButFreischalten's click.
        WhenShown(Of FrmXmessage)(Sub(m)
                                      Said = m.LblTop.Text
                                      m.ButOnlyYes.PerformClick()
                                  End Sub)
        WhenShown(Of Frm01Verlaengerung)(Sub(f)
                                             f.TBcode.Text = "12 3456 7890 11"
                                             f.ButFreischalten.PerformClick()
                                             f.Close()
                                         End Sub)
        Screens.Frm01Verlaengerung.ShowDialog()
        Rethrow()
        ' Only "# 519" in the top label is checked.
        Assert.Contains("# 519", Said)
    End Sub

    ''' <summary>In a process of its own: German is picked on the login screen, then Exit.</summary>
    Public Shared Sub ExitAfterPickingGerman()
        ' There is no Fact here: InOwnProcess runs this in a child process, reached through Main
        ' with this class and method name.
        StartWithBoss()
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            WhenShown(Of Frm05ChangeLangu)(Sub(l) l.ButtonDeu.PerformClick())
                                            ClickOn(f.PictureBox2)
                                            ' cmdEnde is expected to end the process, so the lines
                                            ' after ShowDialog run only if it did not; Main then
                                            ' exits with 3, which the test rejects.
                                            f.cmdEnde.PerformClick()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgramAndKeepsTheLanguageForTheNextStart()
        ' The data folder is named after the child's process id, so the parent reads the file the
        ' child left behind.
        Dim Root = InOwnProcess(Of LanguageAndLicenceTests)(NameOf(ExitAfterPickingGerman))
        ' lang must be "de", written when German was picked and kept through End.
        Assert.Equal("de", Query("SELECT lang FROM tlang", Root & "/FGSsoftware/Common/FGSlang.dll").Rows(0)(0))
    End Sub
End Class
