Imports QuataVel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program behind the licence check, as modLimit.Main does, on fresh data files made
''' from the shipped scripts, and drives its modal screens from inside their message loops.
''' </summary>
Friend Module Program
    Private Failure As Exception
    Private ReadOnly Pending As New List(Of Timer)
    Private ReadOnly Standing As New List(Of Timer)

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Public ReadOnly Property Screens As Global.QuataVel.My.MyProject.MyForms
        Get
            Return Global.QuataVel.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Main's steps around Checksumm, which ends every start here: owner data, language, database
    ''' location, then the connection strings, FillUserFelder and the start-up load.
    ''' </summary>
    Public Sub StartBehindLicenceCheck()
        ' Handlers that an earlier test left standing for every screen of a kind are dropped.
        Standing.ForEach(Sub(t) t.Stop())
        Standing.Clear()
        ' One folder for the whole run, made anew for each start: modules keep paths they first read.
        Dim Root As String = Path.Combine(Path.GetTempPath(), "quatavel-tests-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        Dim Data As String = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "data")
        For Each Item In {"FGSsoftware/POS/Restaurant.Rdb|restaurant", "FGSsoftware/POS/Container.Rdb|container", "FGSsoftware/Common/FGSlang.dll|fgslang",
                          "FGSsoftware/POS/config/FGSprint.dll|fgsprint", "WinRes/pfsr.dll|pfsr"}
            Dim Parts = Item.Split("|"c)
            Dim File = Path.Combine(Root, Parts(0))
            Directory.CreateDirectory(Path.GetDirectoryName(File))
            Using Conn As New System.Data.SQLite.SQLiteConnection With {.ConnectionString = "Data Source=" & File}
                Conn.Open()
                Dim Cmd As New System.Data.SQLite.SQLiteCommand(IO.File.ReadAllText(Path.Combine(Data, Parts(1) & ".sql")), Conn)
                Cmd.ExecuteNonQuery()
            End Using
        Next
        OrtEigDat = Root
        BackPfadNotC = OrtEigDat & "\FGSsoftware\POS\Backup"
        PAWo = "JET_PASSWORD_PLACEHOLDER"
        DbPw = "DB_PASSWORD_PLACEHOLDER"
        Owner1 = "Test Restaurant"
        Anfang = ""
        VArt = "T"
        Version = "6.5.6 Trial (Test)"
        LetzteDB()
        Calculat()
        DeziTrenn = Mid(Format(0.0, "0.00"), 2, 1)
        aktVersion = "Version: " & Version & " " & ProgKind
        ProgArt = "R"
        Titel = DistriButor & "-Restaurant"
        MenuFlags()
        SQLconn6.ConnectionString = "Data Source=" & OrtEigDat & "\FGSsoftware\Common\FGSlang.dll"
        idLang = "en"
        FillLangu()
        Mydatabase3 = OrtEigDat & "\FGSsoftware\POS\config\FGSprint.dll"
        conn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & Mydatabase3 & "';Persist Security Info=True;Jet OLEDB:Database Password='" & PAWo & "';"
        Mydatabase1 = OrtEigDat & "\FGSsoftware\POS\Restaurant.Rdb"
        ' modLimit.Main from Checksumm on.
        DBpath = Strings.Left(Mydatabase1, Len(Mydatabase1) - 14)
        Backuppfad = DBpath & "Backup\"
        SQLconn1.ConnectionString = "Data Source=" & Mydatabase1
        SQLconn2.ConnectionString = "Data Source=" & DBpath & "Container.Rdb"
        SQLconn3.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
        FillUserFelder()
        Screens.Frm00ProgressBar.Show()
        Screens.Frm00ProgressBar.Work()
        Screens.Frm00ProgressBar.Close()
        Rethrow()
    End Sub

    ''' <summary>
    ''' A first start on which Frm000Welcom makes the boss "Anna" with PIN 1234, currency EUR.
    ''' </summary>
    Public Sub StartWithBoss()
        WhenShown(Of Frm000Welcom)(Sub(f)
                                       f.TxtCurr.Text = "EUR"
                                       f.TxtUserName.Text = "Anna"
                                       f.TxtPW.Text = "1234"
                                       f.ButStart.PerformClick()
                                   End Sub)
        StartBehindLicenceCheck()
    End Sub

    ''' <summary>What showed on screen through Frm20Print, by PRwas.</summary>
    Public ReadOnly Printed As New List(Of String)

    ''' <summary>The boss has set up a beer (item 1, 3.50) and a soup (item 2, 5.00).</summary>
    Public Sub StartWithMenu()
        StartWithBoss()
        Execute("INSERT INTO Tab1 (id, english, thai, priceout, makeby) VALUES (1, 'Beer', 'Beer', 3.5, 'B')")
        Execute("INSERT INTO Tab2 (id, english, thai, priceout, makeby) VALUES (2, 'Soup', 'Soup', 5, 'K')")
        FillArtikel()
        Printed.Clear()
        WhenShown(Of Frm20Print)(Sub(p)
                                     Printed.Add(PRwas)
                                     p.BtnClose.PerformClick()
                                 End Sub, every:=True)
    End Sub

    ''' <summary>On the order screen of table 1, group A: keys, then the order is sent.</summary>
    Public Sub OrderOnTable1(t As Frm02SelectTable, keys As Action(Of Frm03Order))
        ClickCell(t.gEX, 0, 0)
        WhenShown(Of Frm03Order)(Sub(o)
                                     keys(o)
                                     o.ButOrder.PerformClick()
                                 End Sub)
        t.ButA.PerformClick()
    End Sub

    ''' <summary>Bills table 1, group A, and takes 20 in cash; gives the change shown.</summary>
    Public Function PayTable1InCash(t As Frm02SelectTable) As String
        Dim Change As String = ""
        WhenShown(Of Frm04SelectBill)(Sub(b)
                                          ClickCell(b.gEX, 0, 0)
                                          b.ButA.PerformClick()
                                          WhenShown(Of Frm04EndBill1)(Sub(e1)
                                                                          WhenShown(Of Frm04EndBill2)(Sub(e2) e2.ButCash.PerformClick())
                                                                          WhenShown(Of Frm04Rechner)(Sub(r)
                                                                                                         Press(r.Button2, r.Button0)
                                                                                                         Change = r.TxtRest.Text
                                                                                                         Press(r.ButPrint)
                                                                                                     End Sub)
                                                                          ClickCell(e1.DGV1, 0, 0)
                                                                      End Sub)
                                          b.ButMoneyIN.PerformClick()
                                          b.ButBack.PerformClick()
                                      End Sub)
        t.ButBill.PerformClick()
        Return Change
    End Function

    ''' <summary>Adds a user row and reloads the user tables, as Frm05User does on saving.</summary>
    Public Sub AddUser(name As String, pin As String, bill As Integer, admin As Integer, Optional key As String = "")
        Using Conn As New System.Data.SQLite.SQLiteConnection With {.ConnectionString = SQLconn1.ConnectionString}
            Conn.Open()
            Dim Cmd As New System.Data.SQLite.SQLiteCommand("INSERT INTO User (id, namethai, nameengl, passwort, bill, admin, Addimat) VALUES ((SELECT max(id) + 1 FROM User), @n, @n, @p, @b, @a, @k)", Conn)
            Cmd.Parameters.AddWithValue("@n", name)
            Cmd.Parameters.AddWithValue("@p", pin)
            Cmd.Parameters.AddWithValue("@b", bill)
            Cmd.Parameters.AddWithValue("@a", admin)
            Cmd.Parameters.AddWithValue("@k", key)
            Cmd.ExecuteNonQuery()
        End Using
        FillUsers()
    End Sub

    ''' <summary>Runs SQL with parameters @p0, @p1, ... on the restaurant database.</summary>
    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using Conn As New System.Data.SQLite.SQLiteConnection With {.ConnectionString = SQLconn1.ConnectionString}
            Conn.Open()
            Dim Cmd As New System.Data.SQLite.SQLiteCommand(sql, Conn)
            For i = 0 To values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The rows a query gives on the restaurant database, or on the database file named.</summary>
    Public Function Query(sql As String, Optional database As String = Nothing) As DataTable
        Dim Result As New DataSet
        Using Conn As New System.Data.SQLite.SQLiteConnection With {.ConnectionString = If(database Is Nothing, SQLconn1.ConnectionString, "Data Source=" & database)}
            Dim Adapter As New System.Data.SQLite.SQLiteDataAdapter(sql, Conn)
            Adapter.Fill(Result, "Rows")
        End Using
        Return Result.Tables("Rows")
    End Function

    ''' <summary>
    ''' Logs in the cashier "Ben" (PIN 77) from the login screen and runs action on the table
    ''' screen that opens; action must leave it.
    ''' </summary>
    Public Sub AsCashier(action As Action(Of Frm02SelectTable))
        Execute("INSERT INTO User (id, namethai, nameengl, passwort, bill, Cashier) VALUES (2, 'Ben', 'Ben', '77', 1, 1)")
        FillUsers()
        WhenShown(Of Frm00Login)(Sub(f)
                                     WhenShown(Of Frm02SelectTable)(action)
                                     f.TxtPW.Text = "77"
                                     f.ButOK.PerformClick()
                                 End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            f.FillGrid()
                                            ClickCell(f.DGV1, 0, 1)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
    End Sub

    ''' <summary>Presses a button as a finger does: it takes the focus, then clicks.</summary>
    Public Sub Press(ParamArray buttons() As Button)
        For Each Pressed In buttons
            Pressed.Focus()
            Pressed.PerformClick()
        Next
    End Sub

    ''' <summary>The person in the given column of the staff-time screen's first row clocks in or out, from the person screen.</summary>
    Public Sub ClockInOrOut(Optional column As Integer = 0)
        WhenShown(Of Frm01SelPersonTime)(Sub(t)
                                             ClickCell(t.DGV1, 0, column)
                                             t.BtCancel.PerformClick()
                                         End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ClickOn(f.PictureBox1)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
    End Sub

    ''' <summary>Logs the boss in from the login screen and runs action on the admin screen.</summary>
    Public Sub AsBoss(action As Action(Of Frm05AdminMain))
        WhenShown(Of Frm00Login)(Sub(f)
                                     WhenShown(Of Frm05AdminMain)(Sub(a)
                                                                      action(a)
                                                                      a.ButLogOff.PerformClick()
                                                                  End Sub)
                                     f.TxtPW.Text = "1234"
                                     f.ButOK.PerformClick()
                                 End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ClickCell(f.DGV1, 0, 0)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
    End Sub

    ''' <summary>
    ''' The admin "Dora" logs in with her waiter-lock key, picks the tables in Frm00LoginAddimat
    ''' and action runs on the table screen; action must leave it.
    ''' </summary>
    Public Sub AsAdminAtTables(action As Action(Of Frm02SelectTable))
        Execute("INSERT INTO User (id, namethai, nameengl, passwort, bill, admin, Addimat) VALUES (3, 'Dora', 'Dora', '5', 1, 1, 'K-7')")
        FillUsers()
        WhenShown(Of Frm00LoginAddimat)(Sub(l)
                                            WhenShown(Of Frm02SelectTable)(action)
                                            l.ButTable.PerformClick()
                                        End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            AddiLog = "K-7"
                                            f.AddiLogin()
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
    End Sub

    ''' <summary>Clicks a control that has no PerformClick, such as a picture.</summary>
    Public Sub ClickOn(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises an event of a control through its On... method, as Windows Forms does.</summary>
    Public Sub Raise(target As Control, method As String, args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>
    ''' Clicks on the content of a grid cell: the cell becomes current, then the grid raises
    ''' CellClick and CellContentClick, which the form handles.
    ''' </summary>
    Public Sub ClickCell(grid As DataGridView, row As Integer, column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        For Each EventMethod In {"OnCellClick", "OnCellContentClick"}
            GetType(DataGridView).GetMethod(EventMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
        Next
    End Sub

    ''' <summary>
    ''' Runs action on the first visible form of type T, from the message loop that shows it;
    ''' with every, on each one shown until the test ends.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(action As Action(Of T), Optional every As Boolean = False, Optional match As Func(Of T, Boolean) = Nothing)
        Dim Poll As New Timer With {.Interval = 50}
        If every Then Standing.Add(Poll) Else Pending.Add(Poll)
        AddHandler Poll.Tick, Sub()
                                  Dim Shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso (match Is Nothing OrElse match(f)))
                                  If Shown Is Nothing Then Return
                                  If Not every Then Poll.Stop()
                                  Try
                                      action(Shown)
                                  Catch ex As Exception
                                      Failure = ex
                                      Shown.Close()
                                  End Try
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box: gives its text to action and closes it.
    ''' </summary>
    Public Sub WhenMessage(action As Action(Of String))
        Dim Poll As New Timer With {.Interval = 50}
        Pending.Add(Poll)
        AddHandler Poll.Tick, Sub()
                                  Dim Box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                                  If Box Is Nothing Then Return
                                  Poll.Stop()
                                  Dim Text = String.Join(vbLf, Box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(Box)))
                                  Box.Close()
                                  action(Text)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>
    ''' Runs a job that ends the program (End) in a process of its own: this test assembly started
    ''' again, running the shared method named of T. Gives the data folder that start leaves.
    ''' </summary>
    Public Function InOwnProcess(Of T)(method As String) As String
        Dim Child = Process.Start(New ProcessStartInfo("mono", """" & Reflection.Assembly.GetExecutingAssembly().Location & """ " & GetType(T).FullName & " " & method) With {.UseShellExecute = False})
        Assert.True(Child.WaitForExit(300000), method & " did not end the program")
        ' End gives 0, or 255 when Mono's finalizer fails to destroy VirtualComPort's window.
        Assert.NotEqual(3, Child.ExitCode)
        Return Path.Combine(Path.GetTempPath(), "quatavel-tests-" & Child.Id)
    End Function

    ''' <summary>
    ''' The start of a process of its own (InOwnProcess): the job must end it; if it returns or
    ''' fails, the process ends with 3.
    ''' </summary>
    Public Sub Main(args() As String)
        Try
            Reflection.Assembly.GetExecutingAssembly().GetType(args(0)).GetMethod(args(1)).Invoke(Nothing, Nothing)
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        End Try
        Environment.Exit(3)
    End Sub

    ''' <summary>Drops the handlers still waiting for one screen, and throws what one threw.</summary>
    Public Sub Rethrow()
        Pending.ForEach(Sub(t) t.Stop())
        Pending.Clear()
        Dim Thrown = Failure
        Failure = Nothing
        If Thrown IsNot Nothing Then Throw New Exception("in a screen: " & Thrown.Message, Thrown)
    End Sub
End Module
