''' <summary>
''' Moves older rows out of the live SQLite database on SQLconn1 into a separate container database
''' on SQLconn2, then compacts both files. CheckToLarge drives the pass: it creates the container
''' file and its four tables when the file is missing, opens SQLconn1 for the sales, petty cash and
''' staff time moves, closes it, and then VACUUMs each database. Each Fill method finds a cutoff ID
''' just below the first row of the current shift (Schichtw), copies every live row at or below that
''' cutoff into the matching container table, and deletes those rows from the live table. The
''' methods share the module's cutoff fields and the sqlite_cmd and sqlR objects, so they must run
''' one after another. The Create methods also depend on the connection state that each one leaves
''' behind. FillContLager follows the same pattern for StockIn but is not among the calls
''' CheckToLarge makes.
''' </summary>
Module ModContainer
    Private Property SqLiteConnection2 As Object
    ''' <summary>
    ''' Cutoff ID: live rows with an ID or rowid at or below it are copied and then deleted. Each
    ''' Fill method sets it afresh before use.
    ''' </summary>
    Dim LastOrderID As Integer
    ''' <summary>
    ''' Highest ID in the live table being processed. A Fill method exits early when the table is
    ''' empty, because the max is then NULL.
    ''' </summary>
    Dim LastDBID As Integer
    ''' <summary>
    ''' Date whose first sale bounds the sales cutoff. FillContSales sets it to the earlier of the
    ''' oldest open sale's SellDatum and Schichtw.
    ''' </summary>
    Dim LastOrderDate As String = ""
    ''' <summary>
    ''' Scratch strings for the decimal columns of the sales row being copied. Each is read with
    ''' ToString and passed through ChangeKomma before it is bound.
    ''' </summary>
    Dim strIn As String
    Dim strOut As String
    Dim strLocal As String
    Dim strServCharg As String
    Dim strVat1 As String
    Dim strKDZaehl As String

    ''' <summary>
    ''' Runs the whole archive pass in a fixed order. The container tables exist before any filling,
    ''' and SQLconn1 is closed before Compact, which opens it again itself.
    ''' </summary>
    Public Sub CheckToLarge()
        ' GetSchichtw runs before the Fill methods, which all take their cutoff from Schichtw.
        Call GetSchichtw()
        Cursor.Current = Cursors.WaitCursor
        ' The container and its tables are created only when the file is missing, so an existing
        ' container is reused and the CREATE TABLE statements do not run twice.
        If Not System.IO.File.Exists(DBpath & "\Container.Rdb") Then
            Call Sub_create_sqlitedb(DBpath & "Container.Rdb")
            Call CreateContSales()
            Call CreateContPetty()
            Call CreateContStaffTime()
            Call CreateContStockIn()
        End If
        ' SQLconn1 is opened once and serves all three moves. Each Fill method opens SQLconn2
        ' itself when it has rows to copy.
        SQLconn1.Open()
        Call FillContSales()
        Call FillContPetty()
        Call FillContStaffTime()
        SQLconn1.Close()
        ' VACUUM after the deletes rebuilds each file, so the space freed by removed rows is
        ' returned.
        Call Compact()
        Call Compact2()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opening SQLconn2 once makes SQLite create the database file if it does not exist. A failure
    ''' is only reported in a message box, and the table creation calls still follow.
    ''' </summary>
    Public Sub Sub_create_sqlitedb(ByVal sub_dbname As String)
        Try
            SQLconn2.Open()
            SQLconn2.Close()
        Catch
            MessageBox.Show("Fehler beim erstellen der Sqlite Datenbank!")
        End Try
    End Sub
    ''' <summary>
    ''' The archive Sales table mirrors the live columns. ID is an INTEGER PRIMARY KEY, and
    ''' FillContSales does not insert ID, so copied rows get new IDs.
    ''' </summary>
    Public Sub CreateContSales()
        sqlite_cmd = SQLconn2.CreateCommand
        sqlite_cmd.CommandText = "CREATE TABLE Sales (ID INTEGER PRIMARY KEY  NOT NULL ," _
            & "SysNr INTEGER DEFAULT (0) ," _
            & "paywith Text DEFAULT ('x') ," _
            & "servicename Text," _
            & "date INTEGER," _
            & "time Text," _
            & "tablename Text," _
            & "tablecolor Text," _
            & "sellNR INTEGER DEFAULT (0) ," _
            & "sellTxt Text," _
            & "sellTxt2 Text," _
            & "makeby Text," _
            & "sellprice Double DEFAULT (0) ," _
            & "sellin Double DEFAULT (0) ," _
            & "giveleo Text DEFAULT (0) ," _
            & "payleo INTEGER DEFAULT (0) ," _
            & "billnr INTEGER DEFAULT (0) ," _
            & "billDatTime Text," _
            & "del Text,PromPerc Double DEFAULT (0) ," _
            & "Cashier Text,mark INTEGER," _
            & "local Double DEFAULT (0) ," _
            & "service Double DEFAULT (0) ," _
            & "VAT Double DEFAULT (0) ," _
            & "SaveDate INTEGER DEFAULT (0) ," _
            & "Konto INTEGER DEFAULT (0) ," _
            & "LadyArt INTEGER DEFAULT (0) ," _
            & "LadyNr INTEGER DEFAULT (0) ," _
            & "LadyName Text," _
            & "KdZaehler Double DEFAULT (0) ," _
            & "SellDatum INTEGER, KdNummer INTEGER)"
        ' SQLconn2 is opened here and left open. CreateContPetty and CreateContStaffTime run on
        ' that open connection and CreateContStockIn closes it, so the four must be called in this
        ' order.
        SQLconn2.Open()
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.Dispose()

    End Sub
    ''' <summary>
    ''' Runs on the connection CreateContSales left open. When FillContPetty copies rows, column
    ''' billNr receives the live PettyCash id.
    ''' </summary>
    Public Sub CreateContPetty()
        sqlite_cmd = SQLconn2.CreateCommand
        sqlite_cmd.CommandText = "CREATE TABLE PettyCash (id INTEGER PRIMARY KEY  NOT NULL , Date INTEGER, time TEXT," _
            & "text TEXT, billNr Integer, price DOUBLE DEFAULT 0,Cashier TEXT, SaveDate TEXT, Konto INTEGER)"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.Dispose()
    End Sub
    ''' <summary>
    ''' StaffTime has no key column, so FillContStaffTime selects and deletes by SQLite's built-in
    ''' rowid.
    ''' </summary>
    Public Sub CreateContStaffTime()
        sqlite_cmd = SQLconn2.CreateCommand
        sqlite_cmd.CommandText = "CREATE TABLE StaffTime (ZeitID INTEGER, ZeitName TEXT, ZeitDatum TEXT, ZeitIn TEXT, ZeitOut TEXT)"
        sqlite_cmd.ExecuteNonQuery()
        sqlite_cmd.Dispose()

    End Sub
    Public Sub CreateContStockIn()
        sqlite_cmd = SQLconn2.CreateCommand
        sqlite_cmd.CommandText = "CREATE TABLE StockIn (ID INTEGER PRIMARY KEY  NOT NULL ," _
            & "MenuID INTEGER, Units INTEGER, DatumZeit DATETIME, Cashier Text ,SaveDate INTEGER)"
        sqlite_cmd.ExecuteNonQuery()

        ' Closes the connection opened in CreateContSales, which ends the creation sequence.
        SQLconn2.Close()
        sqlite_cmd.Dispose()
    End Sub
    ''' <summary>
    ''' The cutoff is the lower of two IDs. One lies just below the first row saved in the current
    ''' shift; the other lies just below the first row on the oldest open sale's date. Neither the
    ''' current shift nor a date with unbilled rows is moved. Example: IDs run 1–500, the first row
    ''' with SaveDate = Schichtw is 450, and the oldest open sale's date first appears at ID 300.
    ''' The cutoff is then min(449, 299) = 299, and rows 1–299 are moved.
    ''' </summary>
    Public Sub FillContSales()
        LastOrderID = 0
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT max(sales.ID) AS LastDBID FROM sales"
        sqlR = sqlite_cmd.ExecuteReader

        sqlR.Read()
        ' An empty Sales table gives a NULL max, so there is nothing to move.
        If IsDBNull(sqlR("LastDBID")) Then
            sqlR.Close()
            Exit Sub
        Else
            LastDBID = sqlR("LastDBID")
            sqlR.Close()
        End If
        sqlite_cmd.CommandText = "SELECT min(sales.ID) AS LetzteID FROM sales WHERE SaveDate = @Schichtw "
        sqlite_cmd.Parameters.Clear()
        sqlite_cmd.Parameters.AddWithValue("@Schichtw", Schichtw)
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        Dim ShiftOrderID As Integer
        ' With no row saved in the current shift, the shift test allows everything up to LastDBID.
        If IsDBNull(sqlR("LetzteID")) Then
            ShiftOrderID = LastDBID
            sqlR.Close()
        Else
            ShiftOrderID = sqlR("LetzteID") - 1
        End If
        sqlR.Close()
        sqlite_cmd = SQLconn1.CreateCommand
        ' Open rows are those with billNr 0 and an empty del. The earliest SellDatum among them
        ' bounds the cutoff, so unbilled sales stay in the live table.
        sqlite_cmd.CommandText = "SELECT min(sales.SellDatum) AS ErstSale FROM sales WHERE sales.billNr=0 AND sales.del = ''"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' With no open rows, LastOrderID starts at LastDBID and the date test falls back to
        ' Schichtw.
        If IsDBNull(sqlR("ErstSale")) Then
            LastOrderID = LastDBID
            sqlR.Close()
            LastOrderDate = Schichtw
        Else
            ' A date later than Schichtw is replaced by Schichtw, so the date test never points
            ' past the current shift's date.
            If sqlR("ErstSale") > Schichtw Then
                LastOrderDate = Schichtw
            Else
                LastOrderDate = sqlR("ErstSale")
            End If
        End If
        sqlR.Close()
        sqlite_cmd.CommandText = "SELECT min(sales.ID) AS LetzteID FROM sales WHERE SellDatum = @LastOrderDate "
        sqlite_cmd.Parameters.Clear()
        sqlite_cmd.Parameters.AddWithValue("@LastOrderDate", LastOrderDate)
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' If no row has SellDatum equal to LastOrderDate, LastOrderID keeps its earlier value.
        ' That value is LastDBID when there were no open rows; otherwise it is 0, which makes the
        ' final cutoff 0 and moves nothing.
        If IsDBNull(sqlR("LetzteID")) Then
            sqlR.Close()
        Else
            LastOrderID = sqlR("LetzteID") - 1
        End If
        sqlR.Close()
        ' The lower of the two candidates wins, so both the shift limit and the open-sale limit
        ' hold at once.
        If ShiftOrderID < LastOrderID Then LastOrderID = ShiftOrderID
        If LastOrderID > LastDBID Then
            Exit Sub
        End If

        Frm00ProgressBar.Show()
        Frm00ProgressBar.ProgressBar1.Minimum = 0
        ' Clearing ContSalesT once it has a schema keeps rows from an earlier call out of this
        ' copy.
        If ContSalesT.Columns.Count > 1 Then ContSalesT.Clear()
        ' Reads every column except ID for rows at or below the cutoff. Rows with a sellNr of
        ' 100001 or more are not read for copying.
        SQL = "SELECT SysNr, paywith, servicename, date, time,tablename,tablecolor, sellNR, sellTxt, sellTxt2, makeby, sellprice, sellin," _
                & "giveleo, payleo, billnr, billDatTime, del, PromPerc, Cashier, mark, local, service, VAT, SaveDate, Konto, LadyArt, LadyNr, LadyName, KdZaehler, SellDatum, KdNummer FROM sales WHERE sales.id <= '" & LastOrderID & "' and sellNr <100001"
        ContSalesA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        ContSalesA.Fill(DataRest, "ContSales")
        Dim AnzR3 As DataView = New DataView(ContSalesT)
        Dim anz As Integer = AnzR3.Count
        ' A cutoff of 0, or a filter that matches nothing, yields no rows, and the method ends
        ' before SQLconn2 is opened.
        If anz <= 0 Then Exit Sub
        Dim aend As Integer
        Dim zaehl As Integer
        Dim aendtxt As String = GetCaption(idLang, "clean1")
        Frm00ProgressBar.ProgressBar1.Maximum = anz
        SQLconn2.Open()
        ' All inserts share one transaction on SQLconn2, so the whole copy can be undone at once.
        Dim contTrans As SQLite.SQLiteTransaction = SQLconn2.BeginTransaction()
        Dim insertFailed As Boolean = False
        sqlite_cmd = SQLconn2.CreateCommand
        zaehl = 0
        ' aend holds the next row count at which DoEvents runs (300, 600, and so on), which lets
        ' the window repaint during long copies.
        aend = 300
        For y = 0 To anz - 1
            ' Decimal columns are converted to strings and passed through ChangeKomma before
            ' binding; the other values are bound as they were read.
            strIn = AnzR3.Item(zaehl)("sellin").ToString
            strIn = ChangeKomma(strIn)
            strOut = AnzR3.Item(zaehl)("sellprice").ToString
            strOut = ChangeKomma(strOut)
            strLocal = AnzR3.Item(zaehl)("local").ToString
            strLocal = ChangeKomma(strLocal)
            strServCharg = AnzR3.Item(zaehl)("service").ToString
            strServCharg = ChangeKomma(strServCharg)
            strVat1 = AnzR3.Item(zaehl)("VAT").ToString
            strVat1 = ChangeKomma(strVat1)
            strKDZaehl = AnzR3.Item(zaehl)("KdZaehler").ToString
            strKDZaehl = ChangeKomma(strKDZaehl)


            sqlite_cmd.CommandText = "Insert Into sales " _
                                                 & "(SysNr, paywith, servicename, date, time,tablename,tablecolor, sellNR, sellTxt, sellTxt2, makeby, sellprice, sellin," _
                                                 & "giveleo, payleo, billnr, billDatTime, del, PromPerc, Cashier, mark, local, service, VAT, SaveDate, Konto, LadyArt, LadyNr, LadyName, KdZaehler, SellDatum, KdNummer)" _
                                                 & "values (@SysNr, @paywith, @servicename, @date, @time, @tablename, @tablecolor, @sellNR, @sellTxt, @sellTxt2, @makeby, @sellprice, @sellin," _
                                                 & " @giveleo, @payleo, @billnr, @billDatTime, @del, @PromPerc, @Cashier, @mark, @local, @service, @VAT, @SaveDate, @Konto, @LadyArt, @LadyNr, @LadyName, @KdZaehler, @SellDatum, @KdNummer)"
            sqlite_cmd.Parameters.Clear()
            sqlite_cmd.Parameters.AddWithValue("@SysNr", AnzR3.Item(zaehl)("SysNr"))
            sqlite_cmd.Parameters.AddWithValue("@paywith", AnzR3.Item(zaehl)("paywith").ToString)
            sqlite_cmd.Parameters.AddWithValue("@servicename", AnzR3.Item(zaehl)("servicename").ToString)
            sqlite_cmd.Parameters.AddWithValue("@date", AnzR3.Item(zaehl)("date"))
            sqlite_cmd.Parameters.AddWithValue("@time", AnzR3.Item(zaehl)("time").ToString)
            sqlite_cmd.Parameters.AddWithValue("@tablename", AnzR3.Item(zaehl)("tablename").ToString)
            sqlite_cmd.Parameters.AddWithValue("@tablecolor", AnzR3.Item(zaehl)("tablecolor").ToString)
            sqlite_cmd.Parameters.AddWithValue("@sellNR", AnzR3.Item(zaehl)("sellNR"))
            sqlite_cmd.Parameters.AddWithValue("@sellTxt", AnzR3.Item(zaehl)("sellTxt").ToString)
            sqlite_cmd.Parameters.AddWithValue("@sellTxt2", AnzR3.Item(zaehl)("sellTxt2").ToString)
            sqlite_cmd.Parameters.AddWithValue("@makeby", AnzR3.Item(zaehl)("makeby").ToString)
            sqlite_cmd.Parameters.AddWithValue("@sellprice", strOut)
            sqlite_cmd.Parameters.AddWithValue("@sellin", strIn)
            sqlite_cmd.Parameters.AddWithValue("@giveleo", AnzR3.Item(zaehl)("giveleo").ToString)
            sqlite_cmd.Parameters.AddWithValue("@payleo", AnzR3.Item(zaehl)("payleo"))
            sqlite_cmd.Parameters.AddWithValue("@billnr", AnzR3.Item(zaehl)("billnr"))
            sqlite_cmd.Parameters.AddWithValue("@billDatTime", AnzR3.Item(zaehl)("billDatTime").ToString)
            sqlite_cmd.Parameters.AddWithValue("@del", AnzR3.Item(zaehl)("del").ToString)
            sqlite_cmd.Parameters.AddWithValue("@PromPerc", AnzR3.Item(zaehl)("PromPerc"))
            sqlite_cmd.Parameters.AddWithValue("@Cashier", AnzR3.Item(zaehl)("Cashier").ToString)
            sqlite_cmd.Parameters.AddWithValue("@mark", AnzR3.Item(zaehl)("mark"))
            sqlite_cmd.Parameters.AddWithValue("@local", strLocal)
            sqlite_cmd.Parameters.AddWithValue("@service", strServCharg)
            sqlite_cmd.Parameters.AddWithValue("@VAT", strVat1)
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", AnzR3.Item(zaehl)("SaveDate"))
            sqlite_cmd.Parameters.AddWithValue("@Konto", AnzR3.Item(zaehl)("Konto"))
            sqlite_cmd.Parameters.AddWithValue("@LadyArt", AnzR3.Item(zaehl)("LadyArt"))
            sqlite_cmd.Parameters.AddWithValue("@LadyNr", AnzR3.Item(zaehl)("LadyNr"))
            sqlite_cmd.Parameters.AddWithValue("@LadyName", AnzR3.Item(zaehl)("LadyName").ToString)
            sqlite_cmd.Parameters.AddWithValue("@KdZaehler", strKDZaehl)
            sqlite_cmd.Parameters.AddWithValue("@SellDatum", AnzR3.Item(zaehl)("SellDatum"))
            sqlite_cmd.Parameters.AddWithValue("@KdNummer", AnzR3.Item(zaehl)("KdNummer"))

            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A failed insert is only flagged, so the loop still finishes. The flag then
                ' decides whether anything is committed.
                insertFailed = True
            End Try

            zaehl = zaehl + 1
            If zaehl = aend Then
                System.Windows.Forms.Application.DoEvents()
                aend = aend + 300
            End If
            Frm00ProgressBar.Label1.Text = zaehl & " " & aendtxt
            Frm00ProgressBar.ProgressBar1.Value = zaehl
            Frm00ProgressBar.Refresh()
        Next
        ' Any failed insert rolls back the whole copy and leaves the live Sales rows untouched.
        If insertFailed Then
            contTrans.Rollback()
            SQLconn2.Close()
            Exit Sub
        End If
        sqlite_cmd = SQLconn1.CreateCommand
        ' This runs only after the copy loop has finished and every archive insert has succeeded.
        ' The archive rows are committed only once the live rows have been deleted.
        sqlite_cmd.CommandText = "DELETE FROM sales WHERE sales.id <= '" & LastOrderID & "'"
        Try
            sqlite_cmd.ExecuteNonQuery()
            contTrans.Commit()
        Catch ex As Exception
            ' If the live delete fails, the archive copy is rolled back, so the rows stay only in
            ' the live table.
            contTrans.Rollback()
        End Try
        SQLconn2.Close()
    End Sub

    ''' <summary>
    ''' Uses the same cutoff approach as sales, but with the shift test only. Example: IDs run 1–80
    ''' and the first row with SaveDate = Schichtw is 61, so the cutoff is 60. With no row in the
    ''' shift, all 80 rows are moved.
    ''' </summary>
    Public Sub FillContPetty()
        LastDBID = 0
        LastOrderID = 0
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT max(PettyCash.ID) AS LastDBID FROM PettyCash"
        sqlR = sqlite_cmd.ExecuteReader

        sqlR.Read()
        If IsDBNull(sqlR("LastDBID")) Then
            sqlR.Close()
            Exit Sub
        Else
            LastDBID = sqlR("LastDBID")
            sqlR.Close()
        End If
        sqlite_cmd.CommandText = "SELECT min(PettyCash.ID) AS LetzteID FROM PettyCash WHERE SaveDate = @Schichtw "
        sqlite_cmd.Parameters.Clear()
        sqlite_cmd.Parameters.AddWithValue("@Schichtw", Schichtw)
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If IsDBNull(sqlR("LetzteID")) Then
            LastOrderID = LastDBID
            sqlR.Close()
        Else
            LastOrderID = sqlR("LetzteID") - 1
        End If
        sqlR.Close()
        If LastOrderID > LastDBID Then
            Exit Sub
        End If
        Frm00ProgressBar.ProgressBar1.Minimum = 0
        ' Clearing ContPettyT once it has a schema keeps rows from an earlier call out of this
        ' copy.
        If ContPettyT.Columns.Count > 1 Then ContPettyT.Clear()
        ' Rows are sorted by date and time, so the archive assigns its new ids in that order.
        SQL = "SELECT * FROM PettyCash WHERE PettyCash.id <= '" & LastOrderID & "' ORDER BY pettyCash.Date, pettyCash.time"
        ContPettyA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        ContPettyA.Fill(DataRest, "ContPetty")
        Dim AnzR3 As DataView = New DataView(ContPettyT)
        Dim anz As Integer = AnzR3.Count
        If anz <= 0 Then Exit Sub
        Dim loe As Integer
        Dim aendtxt As String = GetCaption(idLang, "clean1")
        Frm00ProgressBar.ProgressBar1.Maximum = anz
        Frm00ProgressBar.ProgressBar1.Value = 0
        SQLconn2.Open()
        sqlite_cmd = SQLconn2.CreateCommand
        loe = 0

        ' Each insert commits on its own. A failing insert is skipped, and the loop continues with
        ' the next row.
        For y = 0 To anz - 1
            strOut = AnzR3.Item(loe)("price")
            strOut = ChangeKomma(strOut)
            sqlite_cmd.CommandText = "INSERT INTO PettyCash (Date,time,text,billNr,price,Cashier,SaveDate,Konto) values " _
                                            & "(@Date, @time, @text, @billNr, @price, @Cashier, @SaveDate, @Konto)"
            sqlite_cmd.Parameters.Clear()
            sqlite_cmd.Parameters.AddWithValue("@Date", AnzR3.Item(loe)("date"))
            sqlite_cmd.Parameters.AddWithValue("@time", AnzR3.Item(loe)("time").ToString)
            sqlite_cmd.Parameters.AddWithValue("@text", AnzR3.Item(loe)("text").ToString)
            ' The live row's id is kept in the archive's billNr column, while the archive assigns
            ' its own id.
            sqlite_cmd.Parameters.AddWithValue("@billNr", AnzR3.Item(loe)("id"))
            sqlite_cmd.Parameters.AddWithValue("@price", strOut)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", AnzR3.Item(loe)("Cashier").ToString)
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", AnzR3.Item(loe)("SaveDate").ToString)
            sqlite_cmd.Parameters.AddWithValue("@Konto", AnzR3.Item(loe)("Konto"))
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            loe = loe + 1
            Frm00ProgressBar.Label1.Text = loe & " " & aendtxt
            Frm00ProgressBar.ProgressBar1.Value = loe
            Frm00ProgressBar.Refresh()
        Next
        SQLconn2.Close()
        sqlite_cmd = SQLconn1.CreateCommand
        ' Runs after SQLconn2 is closed and removes every live row at or below the cutoff.
        sqlite_cmd.CommandText = "DELETE FROM PettyCash WHERE PettyCash.id <= '" & LastOrderID & "'"
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works on rowid because StaffTime has no key column. The cutoff is one below the first rowid
    ''' whose ZeitDatum equals Schichtw, or the last rowid when the shift has no rows.
    ''' </summary>
    Public Sub FillContStaffTime()
        LastDBID = 0
        LastOrderID = 0
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT max(StaffTime.rowid) AS LastDBID FROM StaffTime"
        sqlR = sqlite_cmd.ExecuteReader

        sqlR.Read()
        If IsDBNull(sqlR("LastDBID")) Then
            sqlR.Close()
            Exit Sub
        Else
            LastDBID = sqlR("LastDBID")
            sqlR.Close()
        End If
        sqlite_cmd.CommandText = "SELECT min(StaffTime.rowid) AS LetzteID FROM StaffTime WHERE ZeitDatum = @Schichtw "
        sqlite_cmd.Parameters.Clear()
        sqlite_cmd.Parameters.AddWithValue("@Schichtw", Schichtw)
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If IsDBNull(sqlR("LetzteID")) Then
            LastOrderID = LastDBID
            sqlR.Close()
        Else
            LastOrderID = sqlR("LetzteID") - 1
        End If
        sqlR.Close()
        If LastOrderID <= LastDBID Then

            Frm00ProgressBar.ProgressBar1.Minimum = 0

            sqlite_cmd = SQLconn1.CreateCommand
            ' The count only sizes the progress bar; the rows themselves are streamed from the
            ' next query.
            sqlite_cmd.CommandText = "SELECT Count(StaffTime.ZeitID) AS AnzahlvonZeitID From Stafftime WHERE StaffTime.rowid <= '" & LastOrderID & "'"
            sqlR = sqlite_cmd.ExecuteReader
            If sqlR.HasRows Then
                sqlR.Read()
                Frm00ProgressBar.ProgressBar1.Maximum = sqlR.GetInt32(0)
                Frm00ProgressBar.ProgressBar1.Value = 0
            End If
            sqlR.Close()

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "SELECT * From Stafftime WHERE StaffTime.rowid <= '" & LastOrderID & "'"
            sqlR = sqlite_cmd.ExecuteReader
            If sqlR.HasRows Then
                Dim aendtxt As String = GetCaption(idLang, "clean1")
                Dim loe As Integer = 0
                SQLconn2.Open()
                sqlite_cmd = SQLconn2.CreateCommand
                ' Fields are read by position 0–4 and bound to ZeitID, ZeitName, ZeitDatum, ZeitIn
                ' and ZeitOut, so the live table's column order must match that order.
                While sqlR.Read()
                    sqlite_cmd.CommandText = "INSERT INTO StaffTime (ZeitID,ZeitName,ZeitDatum,ZeitIn,ZeitOut) values (@ZeitID, @ZeitName, @ZeitDatum, @ZeitIn, @ZeitOut)"
                    sqlite_cmd.Parameters.Clear()
                    sqlite_cmd.Parameters.AddWithValue("@ZeitID", sqlR.GetInt32(0))
                    sqlite_cmd.Parameters.AddWithValue("@ZeitName", sqlR.GetString(1))
                    sqlite_cmd.Parameters.AddWithValue("@ZeitDatum", sqlR.GetString(2))
                    sqlite_cmd.Parameters.AddWithValue("@ZeitIn", sqlR.GetString(3))
                    sqlite_cmd.Parameters.AddWithValue("@ZeitOut", sqlR.GetString(4))
                    Try
                        sqlite_cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    loe = loe + 1
                    Frm00ProgressBar.Label1.Text = loe & " " & aendtxt
                    Frm00ProgressBar.ProgressBar1.Value = loe
                    Frm00ProgressBar.Refresh()
                End While
                ' The reader is closed before the delete runs on the same connection.
                sqlR.Close()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "DELETE FROM StaffTime WHERE StaffTime.rowid <= '" & LastOrderID & "'"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
            sqlR.Close()
        End If
        SQLconn2.Close()
    End Sub

    ''' <summary>
    ''' Applies the same pattern to StockIn. The cutoff is one below the first ID whose DatumZeit
    ''' equals Schichtw after conversion through StringToDate and CStr, so the match needs DatumZeit
    ''' stored in that same text form.
    ''' </summary>
    Public Sub FillContLager()
        LastDBID = 0
        LastOrderID = 0
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT max(StockIn.rowid) AS LastDBID FROM StockIn"
        sqlR = sqlite_cmd.ExecuteReader

        sqlR.Read()
        If IsDBNull(sqlR("LastDBID")) Then
            sqlR.Close()
            Exit Sub
        Else
            LastDBID = sqlR("LastDBID")
            sqlR.Close()
        End If
        Dim HeuteVan As Date = StringToDate(Schichtw)
        sqlite_cmd.CommandText = "SELECT min(StockIn.ID) AS LetzteID FROM StockIn WHERE DatumZeit = @HeuteVan "
        sqlite_cmd.Parameters.Clear()
        sqlite_cmd.Parameters.AddWithValue("@HeuteVan", CStr(HeuteVan))
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If IsDBNull(sqlR("LetzteID")) Then
            LastOrderID = LastDBID
            sqlR.Close()
        Else
            LastOrderID = sqlR("LetzteID") - 1
        End If
        sqlR.Close()
        If LastOrderID > LastDBID Then
            Exit Sub
        End If
        Frm00ProgressBar.Show()
        Frm00ProgressBar.ProgressBar1.Minimum = 0
        If ContLagerT.Columns.Count > 1 Then ContLagerT.Clear()
        ' Rows are read in DatumZeit order, so the archive assigns its new IDs in that order.
        SQL = "SELECT * FROM StockIn WHERE StockIn.ID <= '" & LastOrderID & "' ORDER BY StockIn.DatumZeit"
        ContLagerA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        ContLagerA.Fill(DataRest, "ContLager")
        Dim AnzR3 As DataView = New DataView(ContLagerT)
        Dim anz As Integer = AnzR3.Count
        If anz <= 0 Then Exit Sub
        Dim loe As Integer
        Dim aendtxt As String = GetCaption(idLang, "clean1")
        Frm00ProgressBar.ProgressBar1.Maximum = anz
        SQLconn2.Open()
        sqlite_cmd = SQLconn2.CreateCommand
        loe = 0
        For y = 0 To anz - 1
            ' Only MenuID, Units, DatumZeit and Cashier are copied. The archive gives each row a
            ' new ID and leaves SaveDate unset.
            sqlite_cmd.CommandText = "INSERT INTO StockIn (MenuID,Units,DatumZeit,Cashier) values (@MenuID, @Units, @DatumZeit, @Cashier)"
            sqlite_cmd.Parameters.Clear()
            sqlite_cmd.Parameters.AddWithValue("@MenuID", AnzR3.Item(loe)("MenuID"))
            sqlite_cmd.Parameters.AddWithValue("@Units", AnzR3.Item(loe)("Units"))
            sqlite_cmd.Parameters.AddWithValue("@DatumZeit", AnzR3.Item(loe)("DatumZeit"))
            sqlite_cmd.Parameters.AddWithValue("@Cashier", AnzR3.Item(loe)("Cashier"))
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            loe = loe + 1
            Frm00ProgressBar.Label1.Text = loe & " " & aendtxt
            Frm00ProgressBar.ProgressBar1.Value = loe
            Frm00ProgressBar.Refresh()
        Next
        SQLconn2.Close()
        sqlite_cmd = SQLconn1.CreateCommand
        ' Removes every live StockIn row at or below the cutoff once the copy loop and the
        ' SQLconn2 close are done.
        sqlite_cmd.CommandText = "DELETE FROM StockIn WHERE StockIn.ID <= '" & LastOrderID & "'"
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens SQLconn1 itself, so the connection must be closed when this runs. CheckToLarge closes
    ''' it just before calling this.
    ''' </summary>
    Public Sub Compact()
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_string = "VACUUM"
        sqlite_cmd.CommandText = sqlite_string
        SQLconn1.Open()
        sqlite_cmd.ExecuteNonQuery()
        SQLconn1.Close()

    End Sub
    ''' <summary>
    ''' Applies the same compaction to the container database on SQLconn2, which each Fill method
    ''' has closed by this point.
    ''' </summary>
    Public Sub Compact2()
        sqlite_cmd = SQLconn2.CreateCommand
        sqlite_string = "VACUUM"
        sqlite_cmd.CommandText = sqlite_string
        SQLconn2.Open()
        sqlite_cmd.ExecuteNonQuery()
        SQLconn2.Close()
    End Sub

End Module
