' Copies the restaurant database into a backup file called Restaurant.Rdb, using the shared SQLite
' connections and path variables. StartBackup is the only entry point that runs the steps, and it
' moves the progress form as it goes. It copies the Container.Rdb template, appends sales, staff
' time and petty cash rows, creates the master-data tables, and copies their rows across with
' ATTACH. It then compacts the file and may make a second copy. The order matters: the tables must
' exist before FillAll inserts into them, and each step opens and closes its own connection.
Imports System.Data.SQLite
Module ModBackup
    ''' <summary>
    ''' strOut holds the current petty cash price as text, between reading it from the row and
    ''' binding it as a parameter in FillPettyCashSQL.
    ''' </summary>
    Dim strIn, strOut As String
    Dim strLocal, strServCharg As String
    Dim strVat1, strVat2, strVat3, strVat4, strVat5, strVat6 As String
    Dim strKDZaehl As String
    Dim strBarF1, strBarF2, strLady1, strLady2 As String

    ''' <summary>
    ''' A module field initializer runs once, when the module is first used, so this path keeps the
    ''' Backuppfad value from that moment even if Backuppfad changes later.
    ''' </summary>
    Dim newBackPfad As String = Backuppfad & "Restaurant.Rdb"

    Public Sub StartBackup()

        Frm00ProgressBar.Show()
        Frm00ProgressBar.ProgressBar1.Minimum = 0
        Frm00ProgressBar.ProgressBar1.Maximum = 100
        Frm00ProgressBar.ProgressBar1.Value = 5
        Frm00ProgressBar.ProgressBar1.Refresh()

        ' Backuppfad must end with a separator, because file names are appended to it directly.
        ' Removing its last character gives the folder itself; for example, "D:\Back\" becomes
        ' "D:\Back".
        Dim BackstringIF As String
        Dim BackstringLen As Integer = Len(Backuppfad) - 1
        BackstringIF = Microsoft.VisualBasic.Left(Backuppfad, BackstringLen)
        If IO.Directory.Exists(BackstringIF) = False Then
            IO.Directory.CreateDirectory(BackstringIF)
        End If
        ' IO.File.Copy without the overwrite flag throws when the target exists, so any earlier
        ' backup is deleted first.
        If IO.File.Exists(Backuppfad & "Restaurant.Rdb") = True Then
            Kill(Backuppfad & "Restaurant.Rdb")
        End If
        ' The new backup starts as a copy of Container.Rdb. If that file is absent, nothing is
        ' copied and the later steps still run.
        If IO.File.Exists(DBpath & "Container.Rdb") = True Then
            IO.File.Copy(DBpath & "Container.Rdb", Backuppfad & "Restaurant.Rdb")
        End If

        Frm00ProgressBar.ProgressBar1.Value = 10
        Frm00ProgressBar.ProgressBar1.Refresh()


        ' Sales and staff time go first, into the freshly copied file, before any master-data
        ' table is created.
        FillRestSalesDaten()

        Frm00ProgressBar.ProgressBar1.Minimum = 0
        Frm00ProgressBar.ProgressBar1.Maximum = 100
        Frm00ProgressBar.ProgressBar1.Value = 20
        Frm00ProgressBar.ProgressBar1.Refresh()

        ' SQL is a shared variable set here just before FillPetty is called. FillPettyCashSQL then
        ' writes the rows held in PettyT.
        SQL = "select * from pettyCash"
        FillPetty()
        FillPettyCashSQL()

        Frm00ProgressBar.ProgressBar1.Value = 30
        Frm00ProgressBar.ProgressBar1.Refresh()

        Frm00ProgressBar.ProgressBar1.Value = 40
        Frm00ProgressBar.ProgressBar1.Refresh()

        ' The tables must be created before FillAll, because its INSERT INTO BackDB statements
        ' need them to exist in the backup file.
        CreateBackupTabs()
        FillAll()


        Frm00ProgressBar.ProgressBar1.Value = 80
        Frm00ProgressBar.ProgressBar1.Refresh()

        Compact()
        Frm00ProgressBar.ProgressBar1.Value = 90
        Frm00ProgressBar.ProgressBar1.Refresh()


        ' Only the first character of the path is tested. Any backup path whose drive letter is
        ' not C also gets a second copy.
        ' The second test keeps a backup made in the local backup folder from being copied onto itself.
        If Microsoft.VisualBasic.Left(Backuppfad, 1) <> "C" AndAlso BackPfadNotC & "\" <> Backuppfad Then

            ' BackPfadNotC has no trailing separator, so every file path below adds "\" itself.
            If IO.Directory.Exists(BackPfadNotC) = False Then
                IO.Directory.CreateDirectory(BackPfadNotC)
            End If
            If IO.File.Exists(BackPfadNotC & "\Restaurant.Rdb") = True Then
                Kill(BackPfadNotC & "\Restaurant.Rdb")
            End If
            ' The source is newBackPfad, the path fixed when the module was first used, so the
            ' second copy takes whatever file sits at that path.
            IO.File.Copy(newBackPfad, BackPfadNotC & "\Restaurant.Rdb")
        End If
        Frm00ProgressBar.Close()
    End Sub

    ''' <summary>
    ''' Opens SQLconn3 and attaches Mydatabase1 as Orig. It appends every Orig.sales and
    ''' Orig.StaffTime row to the Sales and StaffTime tables on that connection. Neither table is
    ''' created in this module's flow, so both must already exist in that database.
    ''' </summary>
    Public Sub FillRestSalesDaten()

        SQLconn3.Open()
        sqlite_cmd = SQLconn3.CreateCommand()
        sqlite_cmd.CommandText = "ATTACH '" & Mydatabase1 & "' as Orig"
        sqlite_cmd.ExecuteNonQuery()


        ' ID is not in the column list. When Sales is defined as in CreateSale, its INTEGER
        ' PRIMARY KEY gives each copied row a new value instead of the source ID.
        sqlite_cmd.CommandText = "INSERT INTO Sales (SysNr, paywith, servicename, date, time, tablename, tablecolor, sellNr, sellTxt, sellTxt2, makeby, sellprice, sellin, giveleo, payleo, billNr, billDatTime, del, PromPerc, Cashier, mark, local, service, VAT, SaveDate, Konto, LadyArt, LadyNr, LadyName, KdZaehler, SellDatum, KdNummer) SELECT SysNr, paywith, servicename, date, time, tablename, tablecolor, sellNr, sellTxt, sellTxt2, makeby, sellprice, sellin, giveleo, payleo, billNr, billDatTime, del, PromPerc, Cashier, mark, local, service, VAT, SaveDate, Konto, LadyArt, LadyNr, LadyName, KdZaehler, SellDatum, KdNummer FROM Orig.sales"
        sqlite_cmd.ExecuteNonQuery()

        sqlite_cmd.CommandText = "INSERT INTO StaffTime (ZeitID,ZeitName,ZeitDatum,ZeitIn,ZeitOut) SELECT ZeitID,ZeitName,ZeitDatum,ZeitIn,ZeitOut FROM Orig.StaffTime"
        sqlite_cmd.ExecuteNonQuery()

        ' Orig is detached before the connection closes, so the next open of SQLconn3 starts
        ' without the attached database.
        sqlite_cmd.CommandText = "DETACH Orig"
        sqlite_cmd.ExecuteNonQuery()

        SQLconn3.Close()
    End Sub

    ''' <summary>
    ''' Inserts one PettyCash row for each row in PettyT. If PettyT is empty, the connection is
    ''' never opened. The PettyCash id is not supplied, and the source id column goes into billNr.
    ''' </summary>
    Public Sub FillPettyCashSQL()
        Dim n, intNr As Integer
        Dim tempTable As DataView = New DataView(PettyT)
        If tempTable.Count > 0 Then
            SQLconn3.Open()
            sqlite_cmd = SQLconn3.CreateCommand()
            ' n runs in step with x, from 0 to Count - 1. For a view with 3 rows it reads rows 0,
            ' 1 and 2.
            intNr = tempTable.Count
            n = 0

            For x As Integer = 0 To intNr - 1
                strOut = tempTable(n)("price").ToString
                ' ChangeKomma rewrites the price text before binding. The parameter is bound as
                ' that string, not as a number.
                strOut = ChangeKomma(strOut)
                sqlite_string = "INSERT INTO PettyCash (Date,time,text,billNr,price,Cashier,SaveDate,Konto) values " _
                & "(@date, @time, @text, @billNr, @price, @Cashier, @SaveDate, @Konto)"

                sqlite_cmd.CommandText = sqlite_string
                ' The same command object is reused on every pass, so the parameters from the
                ' previous row must be cleared before new ones are added.
                sqlite_cmd.Parameters.Clear()
                ' Concatenating with "" and calling ToString both turn the column value into a
                ' string before binding.
                sqlite_cmd.Parameters.AddWithValue("@date", "" & tempTable(n)("date"))
                sqlite_cmd.Parameters.AddWithValue("@time", tempTable(n)("time").ToString)
                sqlite_cmd.Parameters.AddWithValue("@text", tempTable(n)("text").ToString)
                sqlite_cmd.Parameters.AddWithValue("@billNr", "" & tempTable(n)("id"))
                sqlite_cmd.Parameters.AddWithValue("@price", strOut)
                sqlite_cmd.Parameters.AddWithValue("@Cashier", tempTable(n)("Cashier").ToString)
                sqlite_cmd.Parameters.AddWithValue("@SaveDate", tempTable(n)("SaveDate").ToString)
                sqlite_cmd.Parameters.AddWithValue("@Konto", "" & tempTable(n)("Konto"))
                sqlite_cmd.ExecuteNonQuery()
                n = n + 1
            Next x
            SQLconn3.Close()

        End If

    End Sub

    ''' <summary>
    ''' Reads all Stafftime rows through SQLconn1 and inserts them through a command on SQLconn3.
    ''' This method opens only SQLconn1, so SQLconn3 must already be open when it is called.
    ''' </summary>
    Public Sub FillStaffTimeSQLOld()

        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT * From Stafftime"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        If sqlR.HasRows = True Then
            ' sqlite_cmd is replaced here, but the reader keeps its own results from the SQLconn1
            ' command while the loop inserts through SQLconn3.
            sqlite_cmd = SQLconn3.CreateCommand()
            Do While sqlR.Read
                sqlite_cmd.CommandText = "INSERT INTO StaffTime (ZeitID,ZeitName,ZeitDatum,ZeitIn,ZeitOut) values (@ZeitID, @ZeitName, @ZeitDatum, @ZeitIn, @ZeitOut)"
                sqlite_cmd.Parameters.Clear()
                ' Columns are read by position, in the order ZeitID, ZeitName, ZeitDatum, ZeitIn,
                ' ZeitOut, so the source table must keep that column order.
                sqlite_cmd.Parameters.AddWithValue("@ZeitID", sqlR.GetInt32(0))
                sqlite_cmd.Parameters.AddWithValue("@ZeitName", sqlR.GetString(1))
                sqlite_cmd.Parameters.AddWithValue("@ZeitDatum", sqlR.GetString(2))
                sqlite_cmd.Parameters.AddWithValue("@ZeitIn", sqlR.GetString(3))
                sqlite_cmd.Parameters.AddWithValue("@ZeitOut", sqlR.GetString(4))

                ' If an insert fails, it is ignored and the loop moves on to the next source row.
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try

            Loop
            sqlR.Close()

        End If
        SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Every Create call runs on SQLconn3 through Func_sqlite_run_cmd, so the connection is opened
    ''' once around all of them. The statements have no IF NOT EXISTS, so a table that already
    ''' exists in the target file raises an error and stops the sequence.
    ''' </summary>
    Public Sub CreateBackupTabs()
        SQLconn3.Open()
        CreateAcc()
        CreateDrinkPerson()
        CreateExtrDrink()
        CreateExtrFood()
        CreateExtrPerItem()
        CreateHappyHour()
        CreateRegNr()
        CreateTab1()
        CreateTab2()
        CreateTab3()
        CreateTab4()
        CreateTab5()
        CreateTab6()
        CreateTischNr()
        CreateUser()
        CreateZahlart()
        CreatezOption()
        CreateCustomer()
        SQLconn3.Close()


    End Sub
    ''' <summary>
    ''' The typeof checks reject any AccTxt or AccChange value not stored as text; for example, the
    ''' integer 5 fails the check.
    ''' </summary>
    Public Sub CreateAcc()
        sqlite_string = "CREATE TABLE Account (AccNr INTEGER PRIMARY KEY  NOT NULL , AccTxt TEXT check(typeof(AccTxt) = 'text') , AccChange TEXT check(typeof(AccChange) = 'text'))"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateDrinkPerson()
        sqlite_string = "CREATE TABLE DrinkPerson (id INTEGER PRIMARY KEY  NOT NULL , namethai TEXT, nameengl TEXT, OffDut INTEGER  DEFAULT 0, TimeRec INTEGER  DEFAULT 0, PriVouch INTEGER DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)

    End Sub

    Public Sub CreateExtrDrink()
        sqlite_string = "CREATE TABLE ExtrDrink (id INTEGER PRIMARY KEY  NOT NULL , Langu1 TEXT, Langu2 TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateExtrFood()
        sqlite_string = "CREATE TABLE ExtrFood (id INTEGER PRIMARY KEY  NOT NULL , Langu1 TEXT, Langu2 TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateExtrPerItem()
        sqlite_string = "CREATE TABLE ExtrPerItem (id INTEGER PRIMARY KEY  NOT NULL , ItemNr Integer, Langu1 TEXT, Langu2 TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateHappyHour()
        sqlite_string = "CREATE TABLE HappyHour (id INTEGER PRIMARY KEY  NOT NULL , HHText TEXT, Price DOUBLE)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    ''' <summary>
    ''' Defines PettyCash with an autoassigned id. The column names match those that
    ''' FillPettyCashSQL inserts.
    ''' </summary>
    Public Sub CreatePettyCash()
        sqlite_string = "CREATE TABLE PettyCash (id INTEGER PRIMARY KEY  NOT NULL , Date INTEGER, time TEXT,text TEXT, billNr Integer, price DOUBLE DEFAULT 0, Cashier TEXT, SaveDate TEXT, Konto INTEGER)"
        Func_sqlite_run_cmd(sqlite_string)

    End Sub
    Public Sub CreateRegNr()
        sqlite_string = "CREATE TABLE RegNr (RegNr INTEGER PRIMARY KEY  NOT NULL)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    ''' <summary>
    ''' Defines Sales with defaults for most numeric columns. Its ID is an INTEGER PRIMARY KEY,
    ''' which is what lets FillRestSalesDaten leave ID out.
    ''' </summary>
    Public Sub CreateSale()

        sqlite_string = "CREATE TABLE Sales (ID INTEGER PRIMARY KEY  NOT NULL ,SysNr INTEGER DEFAULT (0) ,paywith Text DEFAULT ('x') ,servicename Text,date INTEGER,time Text,tablename Text,tablecolor Text,sellNR INTEGER DEFAULT (0) ,sellTxt Text,sellTxt2 Text,makeby Text,sellprice Double DEFAULT (0) ,sellin Double DEFAULT (0) ,giveleo Text DEFAULT (0) ,payleo INTEGER DEFAULT (0) ,billnr INTEGER DEFAULT (0) ,billDatTime Text,del Text,PromPerc Double DEFAULT (0) ,Cashier Text,mark INTEGER,local Double DEFAULT (0) ,service Double DEFAULT (0) ,VAT Double DEFAULT (0) ,SaveDate INTEGER DEFAULT (0) ,Konto INTEGER DEFAULT (0) ,LadyArt INTEGER DEFAULT (0) ,LadyNr INTEGER DEFAULT (0) ,LadyName Text,KdZaehler Double DEFAULT (0) ,SellDatum INTEGER, KdNummer INTEGER)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateStock()
        sqlite_string = "CREATE TABLE StockIn (ID INTEGER PRIMARY KEY  NOT NULL ,MenuID INTEGER, Units INTEGER, DatumZeit TEXT, Cashier Text ,SaveDate INTEGER)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    ''' <summary>
    ''' StaffTime has no primary key, so inserting the same rows twice keeps both copies.
    ''' </summary>
    Public Sub CreateStaffTime()
        sqlite_string = "CREATE TABLE StaffTime (ZeitID INTEGER, ZeitName TEXT, ZeitDatum TEXT, ZeitIn TEXT, ZeitOut TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    ''' <summary>
    ''' Tab1 has ExDrinks where Tab2 to Tab6 have extras, and its makeby default is B rather than K.
    ''' FillAll copies with SELECT *, so each table needs the same column count and order as its
    ''' source.
    ''' </summary>
    Public Sub CreateTab1()
        sqlite_string = "CREATE TABLE Tab1 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, ExDrinks INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT B, Konto INTEGER DEFAULT 0,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateTab2()
        ' Tab2, Tab3 and Tab4 default Konto to 8000, Tab5 to 0 and Tab6 to 8081; apart from that,
        ' Tab2 to Tab6 share one layout.
        sqlite_string = "CREATE TABLE Tab2 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, extras INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT K, Konto INTEGER DEFAULT 8000,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateTab3()
        sqlite_string = "CREATE TABLE Tab3 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, extras INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT K, Konto INTEGER DEFAULT 8000,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    Public Sub CreateTab4()
        sqlite_string = "CREATE TABLE Tab4 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, extras INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT K, Konto INTEGER DEFAULT 8000,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    Public Sub CreateTab5()
        sqlite_string = "CREATE TABLE Tab5 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, extras INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT K, Konto INTEGER DEFAULT 0,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    Public Sub CreateTab6()
        sqlite_string = "CREATE TABLE Tab6 (id INTEGER PRIMARY KEY  NOT NULL , english TEXT, thai TEXT, priceinn DOUBLE DEFAULT 0, priceout DOUBLE DEFAULT 0,VatNo INTEGER DEFAULT 1, extras INTEGER DEFAULT 0, extras2 INTEGER DEFAULT 0, makeby TEXT DEFAULT K, Konto INTEGER DEFAULT 8081,DateStamp INTEGER DEFAULT 0, InPack INTEGER DEFAULT 0, MinSt DEFAULT 0, MaxSt DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateTischNr()
        sqlite_string = "CREATE TABLE TischNr (tabNr INTEGER PRIMARY KEY  NOT NULL, Name TEXT, GridBez TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub
    Public Sub CreateUser()
        sqlite_string = "CREATE TABLE User (id INTEGER PRIMARY KEY  NOT NULL, namethai TEXT, nameengl TEXT, passwort TEXT, bill INTEGER DEFAULT 0, Cashier INTEGER DEFAULT 0, admin INTEGER DEFAULT 0,Boss INTEGER DEFAULT 0, OnlyTime INTEGER DEFAULT 0, AddiNr INTEGER DEFAULT 0, Addimat TEXT DEFAULT '')"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateZahlart()
        ' pmID is a TEXT primary key, so duplicates are rejected by their text value and it is not
        ' the rowid.
        sqlite_string = "CREATE TABLE Zahlart (pmID TEXT PRIMARY KEY  NOT NULL, pmText TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreatezOption()
        ' "to" is in brackets because TO is an SQL keyword. FillAll later overwrites Step in the
        ' backup copy of this table.
        sqlite_string = "CREATE TABLE zOption (id INTEGER PRIMARY KEY  NOT NULL, name1 TEXT, name2 TEXT, street TEXT, plz TEXT, ort TEXT, email TEXT, Logo TEXT, vat1 Double DEFAULT 0, vat2 Double DEFAULT 0,vat3 Double DEFAULT 0, vat4 Double DEFAULT 0, vat5 Double DEFAULT 0, vat6 Double DEFAULT 0, vatincl INTEGER DEFAULT 0, charg DOUBLE DEFAULT 0, LocTax DOUBLE DEFAULT 0,FoE1 TEXT, FoE2 TEXT, FoT1 TEXT, FoT2 TEXT, SpName TEXT DEFAULT ('Extra'), SpPerc DOUBLE DEFAULT 100, BarFin1 DOUBLE DEFAULT 0, BarFin2 DOUBLE DEFAULT 0, Lady1 DOUBLE DEFAULT 0, Lady2 DOUBLE DEFAULT 0,PromCard INTEGER DEFAULT 0, PromPerc DOUBLE DEFAULT 0, PromPerc1 DOUBLE DEFAULT 0, PromPerc2 DOUBLE DEFAULT 0, PromChange INTEGER DEFAULT 0, PromUp DOUBLE DEFAULT 0, day1 INTEGER DEFAULT 0,day2 INTEGER DEFAULT 0, day3 INTEGER DEFAULT 0, day4 INTEGER DEFAULT 0, day5 INTEGER DEFAULT 0, day6 INTEGER DEFAULT 0, day7 INTEGER DEFAULT 0, xfrom TEXT,[to] TEXT, use INTEGER DEFAULT 0, changeDay TEXT DEFAULT ('06:00:00'), payCash INTEGER DEFAULT 0, SysNr INTEGER DEFAULT 1, Orderbon INTEGER DEFAULT 0, Curr TEXT DEFAULT ('$'),Bwkst INTEGER DEFAULT 0, KdZ INTEGER DEFAULT 0, PrDayEK INTEGER DEFAULT 0, Step INTEGER DEFAULT 0)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    Public Sub CreateCustomer()

        sqlite_string = "CREATE TABLE Customer (CUid INTEGER PRIMARY KEY  NOT NULL, CUanrede TEXT, CUname1 TEXT, CUname2 TEXT, CUstreet TEXT, CUplz TEXT, CUort TEXT,CUtelefon TEXT, CUmail TEXT, CUgebDat TEXT)"
        Func_sqlite_run_cmd(sqlite_string)
    End Sub

    ''' <summary>
    ''' The parameter has no type, so it is an Object that is assigned as command text. The command
    ''' runs on SQLconn3 and is disposed after a single statement. The caller must have opened
    ''' SQLconn3.
    ''' </summary>
    Public Sub Func_sqlite_run_cmd(ByVal sub_sql_string)
        sqlite_cmd = SQLconn3.CreateCommand()
        sqlite_cmd.CommandText = sub_sql_string
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.Dispose()
    End Sub


    ''' <summary>
    ''' Attaches the backup file to SQLconn1 as BackDB and copies each master-data table across with
    ''' positional SELECT *. The attach path is built from Backuppfad at call time, not from
    ''' newBackPfad.
    ''' </summary>
    Public Sub FillAll()
        Dim strBackPfad As String = Backuppfad & "Restaurant.Rdb"
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "ATTACH '" & strBackPfad & "' as BackDB"
        ' The command is created before Open, but ATTACH runs only after the connection is open.
        SQLconn1.Open()
        sqlite_cmd.ExecuteNonQuery()

        sqlite_cmd.CommandText = "INSERT INTO BackDB.Account SELECT * FROM Account"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.DrinkPerson  SELECT * FROM DrinkPerson"
        sqlite_cmd.ExecuteNonQuery()
        ' A new command replaces the old one halfway through. The BackDB attachment belongs to the
        ' connection, not the command, so later statements still see it.
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.ExtrDrink  SELECT * FROM ExtrDrink"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.ExtrFood  SELECT * FROM ExtrFood"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.ExtrPerItem  SELECT * FROM ExtrPerItem"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.HappyHour  SELECT * FROM HappyHour"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.RegNr  SELECT * FROM RegNr"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab1  SELECT * FROM tab1"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab2  SELECT * FROM tab2"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab3  SELECT * FROM tab3"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab4  SELECT * FROM tab4"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab5  SELECT * FROM tab5"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.tab6  SELECT * FROM tab6"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.TischNr SELECT * FROM TischNr"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.User SELECT * FROM User"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.Zahlart SELECT * FROM Zahlart"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.zOption SELECT * FROM zOption"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.CommandText = "INSERT INTO BackDB.Customer SELECT * FROM Customer"
        sqlite_cmd.ExecuteNonQuery()
        ' Every zOption row in the backup gets the same Step value: 1 when VArt is "F", and 0 for
        ' any other value, including an empty one.
        If VArt = "F" Then
            sqlite_cmd.CommandText = "update BackDB.zOption SET Step = 1"
        Else
            sqlite_cmd.CommandText = "update BackDB.zOption SET Step = 0"
        End If
        sqlite_cmd.ExecuteNonQuery()

        ' BackDB is detached before SQLconn1 closes, so the backup file is released before
        ' StartBackup goes on to compact and copy it.
        sqlite_cmd.CommandText = "DETACH BackDB"
        sqlite_cmd.ExecuteNonQuery()

        SQLconn1.Close()

    End Sub

End Module
