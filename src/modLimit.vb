Imports System.Globalization
Imports System.IO

''' <summary>
''' Startup, licence-day and database-location logic shared through module-level fields; most values
''' it reads or sets are globals that the other subs here consume.
''' </summary>
Module modLimit
    ''' <summary>
    ''' ph receives the file path picked in Cpath, and only when the dialog returns OK and the file
    ''' can be opened; otherwise it keeps its previous value.
    ''' </summary>
    Dim ph$, strUser$
    ''' <summary>
    ''' Set to True by Checksumm when the owner checksum does not match, and read afterwards by
    ''' VerlTextfile; nothing in this module sets it back to False.
    ''' </summary>
    Dim WrOwner As Boolean
    Dim ProgressForm As Frm00ProgressBar
    Sub Main()
        Dim createdNew As Boolean
        ' The mutex is named after the product and requested as initially owned, so createdNew is
        ' False when another running instance already holds it; GC.KeepAlive at the end keeps it
        ' referenced until the person dialog closes.
        Dim m As New Threading.Mutex(True, Application.ProductName, createdNew)
        PAWo = "JET_PASSWORD_PLACEHOLDER"
        DbPw &= "DB_PASSWORD_PLACEHOLDER"
        Cursor.Current = Cursors.WaitCursor
        If createdNew = True Then
        Else
            MessageBox.Show("Programme has already started!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        Owner1 = "Test Restaurant"
        ' With Anfang empty, Calculat either uses the stored Rdays (when Ende is also empty) or
        ' substitutes the DemoDate value read by DataFind.
        Anfang = ""
        Version = "6.5.6"
        VArt = "T"
        If VArt = "F" Then Version &= " Freeware"
        If VArt = "T" Then Version &= " Trial (Test)"

        ' LetzteDB must run first because Calculat, CeckHeart and the Lan branch below all depend
        ' on fields that DataFind loads (Ende, Rdays, ProgKind, Lan and the owner fields).
        LetzteDB()

        Calculat()
        Auslauf = 19
        ' Adds two four-digit chunks of Anfang, e.g. "12345678" gives 1234 + 5678 = 6912; an empty
        ' Anfang makes both Val calls return 0.
        AC = Val(Mid(Anfang, 1, 4)) + Val(Mid(Anfang, 5, 4))
        Dim Dummy0 As Double
        ' Zero is formatted under the current culture, so the second character is the decimal
        ' separator, e.g. "0,00" gives ",".
        Dim Dummy$ = Format(Dummy0, "0.00")
        DeziTrenn = Mid(Dummy, 2, 1)
        ' For a culture name like "de-DE" this yields "de" and "DE"; a neutral name such as "de"
        ' yields "de" for both.
        strLanguage = Strings.Left(CultureInfo.CurrentCulture.Name, 2)
        strFlag = Strings.Right(CultureInfo.CurrentCulture.Name, 2)
        aktVersion = "Version: " & Version & " " & ProgKind
        CeckHeart()
        ' "L" and "B" both map to the bar variant and differ only in Ladyboy; any other ProgKind
        ' leaves ProgArt and Titel unchanged.
        If ProgKind = "R" Then
            ProgArt = "R"
            Titel = DistriButor & "-Restaurant"
        ElseIf ProgKind = "L" Then
            ProgArt = "B"
            Ladyboy = "Lady"
            Titel = DistriButor & "-Bar"
        ElseIf ProgKind = "B" Then
            ProgArt = "B"
            Ladyboy = "Boy"
            Titel = DistriButor & "-Bar"
        ElseIf ProgKind = "I" Then
            ProgArt = "I"
            Titel = DistriButor & "-Imbiss"
        End If

        MenuFlags()

        SQLconn6.ConnectionString = "Data Source=" & OrtEigDat & "\FGSsoftware\Common\FGSlang.dll"
        sqlite_cmd = SQLconn6.CreateCommand
        sqlite_cmd.CommandText = "SELECT lang FROM tlang"
        ' The password has to be set before Open; if tlang has no row, idLang keeps whatever value
        ' it already held.
        SQLconn6.SetPassword(DbPwL)
        SQLconn6.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            idLang = sqlR("lang")
        End If
        sqlR.Close()
        SQLconn6.Close()

        FillLangu()

        Mydatabase3 = OrtEigDat & "\FGSsoftware\POS\config\FGSprint.dll"
        conn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & Mydatabase3 & "';Persist Security Info=True;Jet OLEDB:Database Password='" & PAWo & "';"
        ' Lan = 0 uses the fixed default path and never opens the config database; otherwise the
        ' stored path in dbOrt decides.
        If Lan = 0 Then
            Mydatabase1 = OrtEigDat & "\FGSsoftware\POS\Restaurant.Rdb"
        Else
            conn3.Open()
            cmd.CommandText = "SELECT * FROM dbOrt"
            cmd.Connection = conn3
            dr = cmd.ExecuteReader()
            dr.Read()
            Mydatabase1 = IIf(IsDBNull(dr("DBort")), "", dr("DBort"))
            dr.Close()
            ' An empty stored path falls back to the default file when it exists and writes that
            ' path back to row ID=1; a failed update is ignored.
            If Mydatabase1 = "" Then
                If File.Exists(OrtEigDat & "\FGSsoftware\POS\Restaurant.Rdb") Then
                    Mydatabase1 = OrtEigDat & "\FGSsoftware\POS\Restaurant.Rdb"
                    cmd.Connection = conn3
                    cmd.Parameters.Clear()
                    cmd.CommandText = "update dbOrt set DBort=? where ID=1"
                    cmd.Parameters.AddWithValue("?", Mydatabase1)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    cmd.Parameters.Clear()
                End If
            End If
            conn3.Close()
            AktuallDB = "Restaurant.Rdb"
            If IsNothing(Mydatabase1) = True Then Mydatabase1 = ""
            ' The path is rejected when it is empty, does not end in "Rdb" or is not found on
            ' disk, and the user must then pick the file.
            If Mydatabase1 = "" Or Strings.Right(Mydatabase1, 3) <> "Rdb" Or Dir(Mydatabase1) = "" Then
                Cpath()
                ' Removing the last 14 characters strips "Restaurant.Rdb", e.g.
                ' "D:\Data\Restaurant.Rdb" (22 chars) gives G = 8 and B = "D:\Data\Container.Rdb";
                ' Math.Max keeps G at 0 when ph is shorter or empty.
                Dim G As Integer = Math.Max(Len(ph) - 14, 0)
                Dim B$ = Mid(ph, 1, G) & "Container.Rdb"
                If File.Exists(B) = True Then

                Else
                    MsgBox(GetCaption(idLang, "dbNotFound") & vbNewLine & "C:\xxx......Container.Rdb")
                    End
                End If
                ' The chosen file must be named exactly like AktuallDB, otherwise the program
                ' ends; only after both checks is the new path saved to dbOrt.
                If Strings.Right(ph, 14) <> AktuallDB Then
                    MsgBox(GetCaption(idLang, "dbNotFound") & " (" & GetCaption(idLang, "dbNotFound2") & ")!", MsgBoxStyle.Critical, Titel)
                    End
                End If
                Mydatabase1 = ph
                cmd.Connection = conn3
                cmd.Parameters.Clear()
                cmd.CommandText = "update dbOrt set DBort=? where ID=1"
                cmd.Parameters.AddWithValue("?", ph)
                Try
                    conn3.Open()
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                cmd.Parameters.Clear()
                conn3.Close()
            End If
        End If

        ' Only VArt "D" skips the checksum and grants 10000 days; every other kind goes through
        ' Checksumm, which can end the program.
        If VArt = "D" Then
            RestDay = 10000
        Else
            Checksumm()
        End If
        ' Same 14-character strip, so DBpath keeps its trailing backslash, e.g.
        ' "C:\POS\Restaurant.Rdb" gives "C:\POS\" and a backup folder "C:\POS\Backup\".
        Dim P As Integer = Len(Mydatabase1) - 14
        DBpath = Strings.Left(Mydatabase1, P)
        Backuppfad = DBpath & "Backup\"
        ' These connection strings must be set before FillUserFelder, which reads through
        ' SQLconn1.
        SQLconn1.ConnectionString = "Data Source=" & Mydatabase1
        SQLconn2.ConnectionString = "Data Source=" & DBpath & "Container.Rdb"
        SQLconn3.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
        FillUserFelder()

        ' Only a main database path starting with "C" removes Lan.Txt and runs CheckToLarge.
        If Strings.Left(Mydatabase1, 1) = "C" Then
            If File.Exists(DBpath & "Lan.Txt") Then Kill(DBpath & "Lan.Txt")
            CheckToLarge()
            Frm00ProgressBar.Close()
        End If
        Frm00ProgressBar.Show()
        Frm00ProgressBar.Work()
        Frm00ProgressBar.Close()
        Cursor.Current = Cursors.Default
        ' ShowDialog blocks, so Main and the mutex stay alive until the person selection closes.
        Frm00selectPerson.ShowDialog()
        GC.KeepAlive(m)
    End Sub
    ''' <summary>
    ''' Reads the single owner row (ID=1) from the file that LetzteDB assigned to SQLconn5; only
    ''' DemoDate and RestDays are mapped from null to "" and 0, and the other columns are assigned
    ''' as they come.
    ''' </summary>
    Sub DataFind()
        sqlite_cmd = SQLconn5.CreateCommand
        sqlite_cmd.CommandText = "SELECT * FROM besitzer where ID=1"
        SQLconn5.SetPassword(DbPw)
        SQLconn5.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            ProgKind = sqlR("Prog")
            SysNr = sqlR("SysNr")
            Owner2 = sqlR("name2")
            Street = sqlR("street")
            plz = sqlR("plz")
            Ort = sqlR("ort")
            Telefon = sqlR("Telefon")
            TaxId = sqlR("TaxID")
            Mail = sqlR("email")
            Ende = sqlR("EndDay")
            OnlyNewOrder = sqlR("OnlyNewOrder")
            Lan = sqlR("Lan")
            Checksum = sqlR("KdNummer")
            KuNummer = sqlR("Kdintern")
            extNr = sqlR("Kdextern")
            DistriButor = sqlR("DistriButor")
            DistriMail = sqlR("DistriMail")
            DistriWWW = sqlR("DistriWWW")
            c4DaDa = IIf(IsDBNull(sqlR("DemoDate")), "", sqlR("DemoDate"))
            Rdays = IIf(IsDBNull(sqlR("RestDays")), 0, sqlR("RestDays"))
            sqlR.Close()
            SQLconn5.Close()
        End If
    End Sub
    ''' <summary>
    ''' X is stored as DemoDate and ZZ as EndDay, the reverse of the column order in the statement;
    ''' open and execute errors are swallowed, and Close runs either way.
    ''' </summary>
    Sub SaveX(ByVal X As String, ZZ As String)
        sqlite_cmd = SQLconn5.CreateCommand
        sqlite_cmd.CommandText = "Update Besitzer set EndDay=@EndDay, DemoDate=@DemoDate where id=1"
        sqlite_cmd.Parameters.AddWithValue("@EndDay", ZZ)
        sqlite_cmd.Parameters.AddWithValue("@DemoDate", X)
        Try
            SQLconn5.SetPassword(DbPw)
            SQLconn5.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SQLconn5.Close()
    End Sub
    ''' <summary>
    ''' The dialog is preset to the expected file name and *.Rdb files; OpenFile only proves the
    ''' file is readable, and the Finally block closes the stream on every path.
    ''' </summary>
    Sub Cpath()
        Dim myStream As Stream = Nothing
        Frm01selectDatabase.c1.Title = GetCaption(idLang, "dbNotFound")
        Frm01selectDatabase.c1.InitialDirectory = OrtEigDat & "\FGSsoftware\POS"
        Frm01selectDatabase.c1.Filter = AktuallDB & "|*.Rdb"
        Frm01selectDatabase.c1.FilterIndex = 1
        Frm01selectDatabase.c1.FileName = AktuallDB
        Frm01selectDatabase.c1.RestoreDirectory = True
        If Frm01selectDatabase.c1.ShowDialog = DialogResult.OK Then
            Try
                myStream = Frm01selectDatabase.c1.OpenFile()
                If (myStream IsNot Nothing) Then
                    ph = Frm01selectDatabase.c1.FileName
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Useday is the number of days from Anfang to Ende (negative if Ende is earlier), or Rdays
    ''' when both are empty; ParseExact throws when a non-empty value is not yyyyMMdd.
    ''' </summary>
    Sub Calculat()
        If Anfang = "" And Ende = "" Then
            Useday = Rdays
        Else
            If Anfang = "" Then Anfang = c4DaDa
            Dim DaDa0 As Date = Date.ParseExact(Ende, "yyyyMMdd", CultureInfo.InvariantCulture)
            Dim DaDa1 As Date = Date.ParseExact(Anfang, "yyyyMMdd", CultureInfo.InvariantCulture)
            Useday = DateDiff("d", DaDa1, DaDa0)
        End If
        ' Reducing Checksum here means Checksumm compares the stored number minus the used days,
        ' e.g. 5000 with Useday 30 is checked as 4970.
        Checksum -= Useday
    End Sub
    ''' <summary>
    ''' Loads the first zOption row, ordered by id, into settings globals; when the table is empty
    ''' it seeds row 1 with the owner data instead. CloseConn1 decides whether this sub opens and
    ''' closes SQLconn1 itself.
    ''' </summary>
    Sub FillUserFelder()
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT * From zOption ORDER BY zOption.id"
        If CloseConn1 = False Then SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            Logo = IIf(IsDBNull(sqlR("Logo")), "", sqlR("Logo"))
            Vat1 = sqlR("vat1")
            Vat2 = sqlR("vat2")
            Vat3 = sqlR("vat3")
            Vat4 = sqlR("vat4")
            Vat5 = sqlR("vat5")
            Vat6 = sqlR("vat6")
            VatSum = Vat1 + Vat2 + Vat3 + Vat4 + Vat5 + Vat6
            VatInc = sqlR("vatincl")
            LocalTax = sqlR("LocTax")
            ServCharge = sqlR("charg")
            Curr = sqlR("Curr")
            BFKind = sqlR("SysNr")
            schicht = sqlR("changeDay")

            ' A "use" value of 0 turns happy hour off; any other value turns it on.
            HappyOH = IIf(sqlR("use") = 0, False, True)
            Disco = sqlR("payCash")
            Promotion = sqlR("promCard")
            OverPromotion = sqlR("PromUp")
            PromotionPer = sqlR("PromPerc")
            PromotionPer1 = sqlR("PromPerc1")
            PromotionPer2 = sqlR("PromPerc2")
            PromPercChange = sqlR("PromChange")
            BarFine1 = sqlR("BarFin1")
            BarFine2 = sqlR("BarFin2")
            Lady1 = sqlR("Lady1")
            Lady2 = sqlR("Lady2")
            FE1 = IIf(IsDBNull(sqlR("FoE1")), "", sqlR("FoE1"))
            FE2 = IIf(IsDBNull(sqlR("FoE2")), "", sqlR("FoE2"))
            FuO1 = IIf(IsDBNull(sqlR("FoT1")), "", sqlR("FoT1"))
            FuO2 = IIf(IsDBNull(sqlR("FoT2")), "", sqlR("FoT2"))
            PrDayEinKauf = sqlR("PrDayEK")
            FoodOut = sqlR("SpName")
            PercenOut = sqlR("SpPerc")
            Kundenzaehler = sqlR("KdZ")
            Bewirtungskst = sqlR("Bwkst")
            day1 = sqlR("day1")
            day2 = sqlR("day2")
            day3 = sqlR("day3")
            day4 = sqlR("day4")
            day5 = sqlR("day5")
            day6 = sqlR("day6")
            day7 = sqlR("day7")

            'xfrom and to tell whether the happy hour applies all day or only from one time to another
            'If happy hour is not set, both values are 00:00, so empty values are left unchanged

            If IsDBNull(sqlR("xfrom")) Then
                HHvon = HHvon 'empty = 00:00 all day
            ElseIf sqlR("xfrom") = "" Then
                HHvon = HHvon 'empty = 00:00 all day
            Else
                HHvon = sqlR("xfrom")
            End If
            If IsDBNull(sqlR("to")) Then
                HHbis = HHbis 'empty = 00:00 all day
            ElseIf sqlR("to") = "" Then
                HHbis = HHbis 'empty = 00:00 all day
            Else
                HHbis = sqlR("to")
            End If
            ' WaitStart is set only when a settings row exists, not after seeding a new one.
            WaitStart = True
            sqlR.Close()
        Else
            sqlR.Close()
            CreateTXT()
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Insert Into zOption (id, name1, name2, street, plz, ort, email) values (1 ,@name1, @name2, @street, @plz, @ort, @email)"
            sqlite_cmd.Parameters.AddWithValue("@name1", Owner1)
            sqlite_cmd.Parameters.AddWithValue("@name2", Owner2)
            sqlite_cmd.Parameters.AddWithValue("@street", Street)
            sqlite_cmd.Parameters.AddWithValue("@plz", plz)
            sqlite_cmd.Parameters.AddWithValue("@ort", Ort)
            sqlite_cmd.Parameters.AddWithValue("@email", Mail)
            Try
                ' A failed insert is ignored, so the settings globals stay unset in that case.
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            DeleteTXT()
        End If
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub
    ''' <summary>
    ''' SQLconn5 must point at the owner file before DataFind; SaveX and VerlTextfile later reuse
    ''' the same connection string.
    ''' </summary>
    Sub LetzteDB()
        SQLconn5.ConnectionString = "Data Source=" & OrtEigDat & "\WinRes\pfsr.dll"
        DataFind()
    End Sub
    ''' <summary>
    ''' Sums the character codes of the owner fields and compares the result with Checksum after
    ''' Calculat has adjusted it. A match continues to CheckRest; a mismatch sets WrOwner.
    ''' </summary>
    Sub Checksumm()
        Dim Fname$ = Owner1 & Owner2
        Dim Na1 As Integer
        Dim Na2 As Integer
        Dim Na3 As Integer
        Dim Na4 As Integer
        Dim Na5 As Integer
        Dim Na6 As Integer
        Dim IntLength As Integer = Len(Fname)
        For i As Integer = 1 To IntLength
            Na1 += Asc(Mid$(Fname, i, 1))
        Next
        IntLength = Len(Street)
        For i As Integer = 1 To IntLength
            Na2 += Asc(Mid$(Street, i, 1))
        Next
        IntLength = Len(Ort)
        For i As Integer = 1 To IntLength
            Na3 += Asc(Mid$(Ort, i, 1))
        Next
        IntLength = Len(Mail)
        For i As Integer = 1 To IntLength
            Na4 += Asc(Mid$(Mail, i, 1))
        Next
        IntLength = Len(plz)
        For i As Integer = 1 To IntLength
            Na5 += Asc(Mid$(plz, i, 1))
        Next
        ' Because & binds looser than +, the first three sums are added and then joined as text to
        ' Na4, e.g. 1500 and 800 give 1500800, minus Na5 = 250 gives 1500550; a joined value
        ' beyond Integer range throws on assignment.
        Na6 = CDbl(Na1 + Na2 + Na3 & Na4) - Na5
        If Checksum <> Na6 Then
            WrOwner = True
            ' While the extension form is open, the sub returns without a message and leaves the
            ' mismatch to VerlTextfile; otherwise the message is shown and the program terminates.
            If Frm01Verlaengerung.Visible Then Exit Sub
            Msg = GetCaption(idLang, "MS45") & vbNewLine & GetCaption(idLang, "v15") & ": # 500"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Black
            FrmXmessage.StartPosition = FormStartPosition.CenterScreen
            FrmXmessage.ShowDialog()
            End
            End
        End If
        CheckRest()
    End Sub
    ''' <summary>
    ''' Applies a new code X and checksum C: characters 9-10, 1-2 and 11-12 form Ende as
    ''' "20"+yy+MM+dd, character 7 is the Lan flag and character 8 the OnlyNewOrder flag. Calculat
    ''' must run before Checksumm so that the new end day is included.
    ''' </summary>
    Sub VerlTextfile(ByVal X As String, C As Integer)
        Ende = "20" & Mid(X, 9, 2) & Mid(X, 1, 2) & Mid(X, 11, 2)
        Checksum = C
        Calculat()
        Checksumm()
        ' A mismatch shows the error and returns before anything is saved.
        If WrOwner = True Then
            Msg = GetCaption(idLang, "v14") & vbNewLine & GetCaption(idLang, "v15") & ": # 518"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Black
            FrmXmessage.ShowDialog()
            Exit Sub
        End If
        Frm00selectPerson.LblLimit.Text = GetCaption(idLang, "v1") & " " & GetCaption(idLang, "v2") & " " & RestDay & " " & GetCaption(idLang, "v3") & " = " & Format(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        ' The remaining-days label is hidden when more than 45 days remain.
        If RestDay > 45 Then
            Frm00selectPerson.LblLimit.Visible = False
        End If

        sqlite_cmd = SQLconn5.CreateCommand
        sqlite_cmd.CommandText = "Update Besitzer set EndDay=@EndDay, OnlyNewOrder=@OnlyNewOrder, Lan=@Lan, KdNummer=@KdNummer where id=1"
        sqlite_cmd.Parameters.AddWithValue("@EndDay", Ende)
        sqlite_cmd.Parameters.AddWithValue("@OnlyNewOrder", Mid(X, 8, 1))
        sqlite_cmd.Parameters.AddWithValue("@Lan", Mid(X, 7, 1))
        ' C is stored as given, not the value that Calculat reduced by the used days; save errors
        ' are swallowed, and the confirmation below is shown either way.
        sqlite_cmd.Parameters.AddWithValue("@KdNummer", CStr(C))
        Try
            SQLconn5.SetPassword(DbPw)
            SQLconn5.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SQLconn5.Close()

        Msg = GetCaption(idLang, "v17") & vbNewLine & GetCaption(idLang, "v18") & ": " & Format(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.DarkBlue
        FrmXmessage.ShowDialog()
    End Sub
End Module
