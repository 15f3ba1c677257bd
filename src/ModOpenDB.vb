''' <summary>
''' Reloads the program's in-memory tables from its databases: translation and print texts, printer
''' settings, menu items, extras, staff, tables, open sales, VAT summaries, day reports and
''' accounts. Every Fill routine follows the same order: clear the target table if it already has
''' columns, open the connection, build a data adapter, fill a named table of DataLangu, PrDataLangu
''' or DataRest, then close again. The SQLite routines open and close SQLconn1 only while CloseConn1
''' is False, so a caller that sets it True takes charge of that connection across a batch of fills.
''' Several routines run whatever query the caller last put in the shared SQL string, and some
''' overwrite that string themselves.
''' </summary>
Module ModOpenDB

    ''' <summary>
    ''' Loads the UI translation table from Sprache on SQLconn6, reading only id and the column
    ''' named by the first two characters of idLang; with an idLang of 'enGB' the query would be
    ''' 'Select id, en from Sprache'.
    ''' </summary>
    Sub FillLangu()
        ' The language column differs with each selected language, so on a reload the rows are
        ' cleared and the column at index 1 is dropped, leaving id for the next Fill.
        If (LT.Columns.Count > 1) Then
            LT.Clear()
            LT.Columns.RemoveAt(1)
        End If
        ' The password has to be set before Open on an encrypted SQLite file; this connection is
        ' opened and closed here whatever CloseConn1 says.
        SQLconn6.SetPassword(DbPwL)
        SQLconn6.Open()
        LA = New SQLite.SQLiteDataAdapter("Select id, " & Mid(idLang, 1, 2) & " from Sprache", SQLconn6)
        Dim sColunmn(1) As DataColumn
        sColunmn(0) = LT.Columns.Item("id")
        LT.PrimaryKey = sColunmn
        ' The schema is declared only on the first call, while the table still has no columns.
        If LT.Columns.Count = 0 Then
            LT.Columns.Add("id", GetType(String))
            LT.Columns.Add(idLang, GetType(String))
        End If
        ' Rows go into table Lang of DataLangu, and the connection is closed straight after, so
        ' each call is one open-fill-close cycle.
        LA.Fill(DataLangu, "Lang")
        SQLconn6.Close()
    End Sub

    ''' <summary>
    ''' Loads the print texts, id plus seventeen language columns, from the OleDb table PrintSprache
    ''' into PrLang of PrDataLangu, then runs Tranlation and reads two layout texts.
    ''' </summary>
    Sub FillPrintLangu()
        ' Unlike FillLangu no column is removed, because the column set is the same on every load;
        ' only the rows are cleared.
        If (PrintT.Columns.Count > 1) Then PrintT.Clear()
        conn3.Open()
        ' Assigning the shared SQL string here replaces any query a caller had left in it.
        SQL = "Select id, Thai, English, Deutsch, Italian, French, Spain, Portuguese, Turkiye, Norway, Sweden, Russian, Serbian, Netherland, Arabic, China, Korea, Japan from PrintSprache"
        PrintA = New OleDb.OleDbDataAdapter(SQL, conn3)
        Dim PcolumnS(1) As DataColumn
        PcolumnS(0) = PrintT.Columns.Item("id")
        PrintT.PrimaryKey = PcolumnS
        If PrintT.Columns.Count = 0 Then
            PrintT.Columns.Add("id", GetType(String))
            PrintT.Columns.Add("Thai", GetType(String))
            PrintT.Columns.Add("English", GetType(String))
            PrintT.Columns.Add("Deutsch", GetType(String))
            PrintT.Columns.Add("Italian", GetType(String))
            PrintT.Columns.Add("French", GetType(String))
            PrintT.Columns.Add("Spain", GetType(String))
            PrintT.Columns.Add("Portuguese", GetType(String))
            PrintT.Columns.Add("Turkiye", GetType(String))
            PrintT.Columns.Add("Norway", GetType(String))
            PrintT.Columns.Add("Sweden", GetType(String))
            PrintT.Columns.Add("Russian", GetType(String))
            PrintT.Columns.Add("Serbian", GetType(String))
            PrintT.Columns.Add("Netherland", GetType(String))
            PrintT.Columns.Add("Arabic", GetType(String))
            PrintT.Columns.Add("China", GetType(String))
            PrintT.Columns.Add("Korea", GetType(String))
            PrintT.Columns.Add("Japan", GetType(String))
        End If
        PrintA.Fill(PrDataLangu, "PrLang")
        conn3.Close()
        ' Translation ---------------------------------------------------- --------------------------------------
        Tranlation()
        ' Fine1 and Fine2 are looked up by key through GetCaptionPr for the PrLayout column, and
        ' their lengths are kept in LenFine1 and LenFine2; Len gives 0 for an empty string or
        ' Nothing.
        Fine1 = GetCaptionPr(PrLayout, "Fine1")
        LenFine1 = (Len(Fine1))
        Fine2 = GetCaptionPr(PrLayout, "Fine2")
        LenFine2 = (Len(Fine2))
    End Sub

    ''' <summary>
    ''' Loads the printer rows of PriPort, ordered by PrID, into table Drucker of PrDataLangu, then
    ''' takes the cash drawer port from them.
    ''' </summary>
    Public Sub FillPrinter()
        ' On a reload the rows are cleared and the column at index 1 is dropped, so the schema
        ' block below, which needs zero columns, does not run again.
        If (PrinterT.Columns.Count > 1) Then
            PrinterT.Clear()
            PrinterT.Columns.RemoveAt(1)
        End If
        SQL = "Select PrID, Bon, Port, dbpass, Cutpaper, PriLayout, MenuNo from PriPort ORDER BY PriPort.PrID"
        ' The adapter is built while conn3 is still closed; only the Fill needs the open
        ' connection.
        PrinterA = New OleDb.OleDbDataAdapter(SQL, conn3)
        Dim PrinterS(1) As DataColumn
        PrinterS(0) = PrinterT.Columns.Item("PrID")
        PrinterT.PrimaryKey = PrinterS

        If PrinterT.Columns.Count = 0 Then
            With PrinterT.Columns
                .Add("PrID", GetType(Integer))
                .Add("Bon", GetType(String))
                .Add("Port", GetType(String))
                .Add("dbpass", GetType(Integer))
                .Add("Cutpaper", GetType(Boolean))
                .Add("PriLayout", GetType(String))
                .Add("MenuNo", GetType(Double))
            End With
        End If
        ' This reuses the SQL string set just above, so the Fill runs the PriPort query.
        conn3.Open()

        PrinterA.Fill(PrDataLangu, "Drucker")
        conn3.Close()
        ' The row with PrID 11 supplies CashDrawer from its Port; when no such row exists
        ' CashDrawer keeps the value it had before.
        Dim viewCashD As DataView = New DataView(PrinterT)
        viewCashD.RowFilter = "PrID = '11'"
        If viewCashD.Count > 0 Then
            CashDrawer = viewCashD(0)("Port").ToString
        End If
    End Sub

    ''' <summary>
    ''' Builds the menu table Menu of DataRest from the six item tables Tab1 to Tab6, filling once
    ''' per table so the rows accumulate. Each query writes its source table name as a literal into
    ''' Tabelle, so every row records which table it came from.
    ''' </summary>
    Sub FillArtikel()

        If (ST.Columns.Count > 1) Then ST.Clear()
        ' Tab1 takes its ShoExtr value from ExDrinks, the other five from extras; the alias gives
        ' all six results the same column name.
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, ExDrinks as ShoExtr, extras2, Konto, DateStamp, 'Tab1' as Tabelle from Tab1", SQLconn1)
        Dim sColunmn(1) As DataColumn
        sColunmn(0) = ST.Columns.Item("id")
        ' Once an id key is in force, a Fill that meets an existing id refreshes that row instead
        ' of adding another, so ids are expected to be unique across Tab1 to Tab6.
        ST.PrimaryKey = sColunmn
        If ST.Columns.Count = 0 Then
            ST.Columns.Add("id", GetType(Double))
            ST.Columns.Add("english", GetType(String))
            ST.Columns.Add("thai", GetType(String))
            ST.Columns.Add("priceinn", GetType(Double))
            ST.Columns.Add("priceout", GetType(Double))
            ST.Columns.Add("VatNo", GetType(Double))
            ST.Columns.Add("makeby", GetType(String))
            ST.Columns.Add("shoExtr", GetType(Double))
            ST.Columns.Add("extras2", GetType(Double))
            ST.Columns.Add("Konto", GetType(Double))
            ST.Columns.Add("DateStamp", GetType(Double))
            ST.Columns.Add("Tabelle", GetType(String))
        End If
        ' One open and one close bracket all six fills, so when this routine opens SQLconn1 it
        ' stays open for the whole sequence.
        If CloseConn1 = False Then SQLconn1.Open()
        SA.Fill(DataRest, "Menu")
        ' Each new adapter reuses the open SQLconn1 and appends to the same Menu table; its column
        ' list matches Tab1's so the rows line up.
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, extras as ShoExtr, extras2, Konto, DateStamp, 'Tab2' as Tabelle from Tab2", SQLconn1)
        SA.Fill(DataRest, "Menu")
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, extras as ShoExtr, extras2, Konto, DateStamp, 'Tab3' as Tabelle from Tab3", SQLconn1)
        SA.Fill(DataRest, "Menu")
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, extras as ShoExtr, extras2, Konto, DateStamp, 'Tab4' as Tabelle from Tab4", SQLconn1)
        SA.Fill(DataRest, "Menu")
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, extras as ShoExtr, extras2, Konto, DateStamp, 'Tab5' as Tabelle from Tab5", SQLconn1)
        SA.Fill(DataRest, "Menu")
        SA = New SQLite.SQLiteDataAdapter("Select id, english, thai, priceinn, priceout, VatNo, makeby, extras as ShoExtr, extras2, Konto, DateStamp, 'Tab6' as Tabelle from Tab6", SQLconn1)
        SA.Fill(DataRest, "Menu")
        If CloseConn1 = False Then SQLconn1.Close()

    End Sub

    ''' <summary>
    ''' Loads ExtrFood, with id and two language text columns, into Extras of DataRest; the schema
    ''' is declared on the first call only.
    ''' </summary>
    Sub FillExtras()

        If (ExtrasT.Columns.Count > 1) Then ExtrasT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        ExtrasA = New SQLite.SQLiteDataAdapter("Select id, Langu1, Langu2 from ExtrFood", SQLconn1)

        If ExtrasT.Columns.Count = 0 Then
            ExtrasT.Columns.Add("id", GetType(Double))
            ExtrasT.Columns.Add("Langu1", GetType(String))
            ExtrasT.Columns.Add("Langu2", GetType(String))
        End If
        ExtrasA.Fill(DataRest, "Extras")
        If CloseConn1 = False Then SQLconn1.Close()

    End Sub

    ''' <summary>
    ''' Same pattern as FillExtras for ExtrPerItem, whose rows also carry an ItemNr column, filled
    ''' into Extras2.
    ''' </summary>
    Sub FillExtras2()
        If (Extras2T.Columns.Count > 1) Then Extras2T.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        Extras2A = New SQLite.SQLiteDataAdapter("Select id, ItemNr, Langu1, Langu2 from ExtrPerItem", SQLconn1)

        If Extras2T.Columns.Count = 0 Then
            Extras2T.Columns.Add("id", GetType(Double))
            Extras2T.Columns.Add("ItemNr", GetType(Double))
            Extras2T.Columns.Add("Langu1", GetType(String))
            Extras2T.Columns.Add("Langu2", GetType(String))
        End If
        Extras2A.Fill(DataRest, "Extras2")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Same pattern for ExtrDrink, filled into DrinkEx.
    ''' </summary>
    Sub FillDrinkEx()
        If (DrinkExT.Columns.Count > 1) Then DrinkExT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        DrinkExA = New SQLite.SQLiteDataAdapter("Select id, Langu1, Langu2 from ExtrDrink", SQLconn1)

        If DrinkExT.Columns.Count = 0 Then
            DrinkExT.Columns.Add("id", GetType(Double))
            DrinkExT.Columns.Add("Langu1", GetType(String))
            DrinkExT.Columns.Add("Langu2", GetType(String))
        End If
        DrinkExA.Fill(DataRest, "DrinkEx")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Loads the staff lists within one connection session: every User row into UsersAll, then
    ''' users split by their bill value, then the combined time-recording list.
    ''' </summary>
    Sub FillUsers()
        If (UallT.Columns.Count > 1) Then UallT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        UallA = New SQLite.SQLiteDataAdapter("Select * from User", SQLconn1)
        UallA.Fill(DataRest, "UsersAll")

        If (UT.Columns.Count > 1) Then UT.Clear()
        ' Users gets bill above 0 with onlyTime 0, Users2 gets bill exactly 0 with OnlyTime 0; a
        ' user with a negative bill or a non-zero OnlyTime falls in neither list.
        UA = New SQLite.SQLiteDataAdapter("Select * from User WHERE user.bill > 0 and user.onlyTime = 0", SQLconn1)
        UA.Fill(DataRest, "Users")
        If (U2T.Columns.Count > 1) Then U2T.Clear()
        'Ohne Pas
        U2A = New SQLite.SQLiteDataAdapter("Select * from User WHERE (((user.bill)=0) AND ((user.OnlyTime)=0))", SQLconn1)
        ' AddWithKey makes Fill take the primary key from the database schema for Users2.
        U2A.MissingSchemaAction = MissingSchemaAction.AddWithKey
        U2A.Fill(DataRest, "Users2")
        '------------------------------Zeit Users---------------------------------------------------
        If (UZT.Columns.Count > 1) Then UZT.Clear()
        ' UsersZ mixes two sources: User rows tagged 'a' in column Tab, then DrinkPerson rows
        ' tagged 'b' that have OffDut 0 and TimeRec 1; both expose the name as Zeitname.
        UZA = New SQLite.SQLiteDataAdapter("SELECT id, nameengl as Zeitname, 'a' as Tab FROM User ORDER BY User.id", SQLconn1)
        UZA.Fill(DataRest, "UsersZ")
        ' AnzUser is read between the two Fills into UsersZ, before any DrinkPerson rows are
        ' appended; keep this order when changing the routine.
        AnzUser = UZT.Rows.Count
        UZA = New SQLite.SQLiteDataAdapter("SELECT id, nameengl as Zeitname, 'b' as Tab FROM DrinkPerson where (((DrinkPerson.OffDut) = 0) and ((DrinkPerson.TimeRec) = 1)) ORDER BY DrinkPerson.id", SQLconn1)
        UZA.Fill(DataRest, "UsersZ")

        If CloseConn1 = False Then SQLconn1.Close()

    End Sub

    ''' <summary>
    ''' Runs the query the caller left in SQL into UAnwesend, so SQL must be set before the call;
    ''' the table takes whatever columns that query returns.
    ''' </summary>
    Sub FillUAnwesend()
        If (UAnwesendT.Columns.Count > 1) Then UAnwesendT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        UAnwesendA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        UAnwesendA.Fill(DataRest, "UAnwesend")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Loads the table list from TischNr into Tische; under VArt 'F' only part of the GridBez range
    ''' is read and buttons C to F on both selection forms are greyed.
    ''' </summary>
    Sub FillTable()
        If (TableT.Columns.Count > 1) Then TableT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        If VArt = "F" Then
            ' BETWEEN compares text here, so 'a10' and 'b1' are included because they sort between
            ' 'a1' and 'b6', while 'b7' and 'c1' are left out.
            TableA = New SQLite.SQLiteDataAdapter("select * from TischNr WHERE GridBez BETWEEN 'a1' and 'b6' order by GridBez", SQLconn1)
            Frm02SelectTable.ButC.BackColor = Color.LightGray
            Frm02SelectTable.ButD.BackColor = Color.LightGray
            Frm02SelectTable.ButE.BackColor = Color.LightGray
            Frm02SelectTable.ButF.BackColor = Color.LightGray
            Frm04SelectBill.ButC.BackColor = Color.LightGray
            Frm04SelectBill.ButD.BackColor = Color.LightGray
            Frm04SelectBill.ButE.BackColor = Color.LightGray
            Frm04SelectBill.ButF.BackColor = Color.LightGray
        Else
            TableA = New SQLite.SQLiteDataAdapter("select * from TischNr order by tabNr", SQLconn1)
        End If
        ' AddWithKey gives Tische the primary key of TischNr.
        TableA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        TableA.Fill(DataRest, "Tische")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Loads the open sales, billnr 0 and an empty del, newest first into Sales, then per-item
    ''' totals into TableSale.
    ''' </summary>
    Sub FillSales()
        If (SalesT.Columns.Count > 1) Then SalesT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        ' The adapter and its query are created only on the first call, while Sales has no
        ' columns; later calls refill through that same SalesA and leave SQL untouched.
        If SalesT.Columns.Count = 0 Then
            SalesT.Columns.Add("id", GetType(Double))
            SalesT.Columns.Add("servicename", GetType(String))
            SalesT.Columns.Add("date", GetType(Double))
            SalesT.Columns.Add("time", GetType(String))
            SalesT.Columns.Add("tablename", GetType(String))
            SalesT.Columns.Add("tablecolor", GetType(String))
            SalesT.Columns.Add("sellNR", GetType(Double))
            SalesT.Columns.Add("sellTxt", GetType(String))
            SalesT.Columns.Add("sellTxt2", GetType(String))
            SalesT.Columns.Add("makeby", GetType(String))
            SalesT.Columns.Add("sellprice", GetType(Double))
            SalesT.Columns.Add("sellin", GetType(Double))
            SalesT.Columns.Add("giveleo", GetType(Double))
            SalesT.Columns.Add("local", GetType(Double))
            SalesT.Columns.Add("service", GetType(Double))
            SalesT.Columns.Add("VAT", GetType(Double))
            SalesT.Columns.Add("Konto", GetType(Double))
            SalesT.Columns.Add("LadyArt", GetType(Double))
            SalesT.Columns.Add("LadyNr", GetType(Double))
            SalesT.Columns.Add("LadyName", GetType(String))
            SalesT.Columns.Add("SellDatum", GetType(String))

            SQL = "SELECT id, servicename, date, time, tablename, tablecolor,  sellNR, sellTxt, sellTxt2, makeby, sellprice, sellin, giveleo, local, service, VAT, Konto, LadyArt, LadyNr, LadyName, SellDatum from sales where del ='' and billnr = 0 ORDER BY id DESC"
            SalesA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
            SalesA.Fill(DataRest, "Sales")
        Else
            SalesA.Fill(DataRest, "Sales")
        End If

        If (SalesAnzT.Columns.Count > 1) Then SalesAnzT.Clear()
        ' With VatInc 0 or 2 no VAT is added to the sum; otherwise VAT is added on top. Each line
        ' is p = sellprice less PromPerc percent, plus local and service percent of p: sellprice
        ' 100, PromPerc 10, local 5 and service 10 give p 90 and 90 + 4.5 + 9 = 103.5, and with
        ' VAT 7 the second query gives 103.5 * 1.07 = 110.745.
        If VatInc = 0 Or VatInc = 2 Then
            ' AnzS counts the rows of each group of sellNR, texts, table, giveleo and makeby;
            ' HAVING keeps sellNR below 100001, so 100000 is still listed here although FillBill
            ' and FillVat stop below 100000.
            SalesAnzA = New SQLite.SQLiteDataAdapter("SELECT Count(sales.sellNR) AS AnzS, sales.sellNR, sales.sellTxt, sales.sellTxt2, sales.tablename, sales.tablecolor, sales.giveleo, sales.makeby, " _
        & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS Summevonsellprice " _
        & "FROM sales WHERE (((sales.billNr)=0) AND (sales.del ='')) GROUP BY sales.sellNR, sales.sellTxt, sales.sellTxt2, sales.tablename, sales.tablecolor, sales.giveleo, sales.makeby HAVING (((sales.sellNR)<100001))", SQLconn1)
        Else
            SalesAnzA = New SQLite.SQLiteDataAdapter("SELECT Count(sales.sellNR) AS AnzS, sales.sellNR, sales.sellTxt, sales.sellTxt2, sales.tablename, sales.tablecolor, sales.giveleo, sales.makeby," _
            & "Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS Summevonsellprice " _
        & "FROM sales WHERE (((sales.billNr)=0) AND (sales.del ='')) GROUP BY sales.sellNR, sales.sellTxt, sales.sellTxt2, sales.tablename, sales.tablecolor, sales.giveleo, sales.makeby HAVING (((sales.sellNR)<100001))", SQLconn1)
        End If
        SalesAnzA.Fill(DataRest, "TableSale")
        If CloseConn1 = False Then SQLconn1.Close()

    End Sub

    ''' <summary>
    ''' Loads the whole happyhour table into HappyH, together with its key.
    ''' </summary>
    Sub FillHappyH()
        If (HappyHT.Columns.Count > 1) Then HappyHT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        HappyHA = New SQLite.SQLiteDataAdapter("Select *  from happyhour", SQLconn1)
        HappyHA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        HappyHA.Fill(DataRest, "HappyH")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Loads every DrinkPerson row, ordered by id, into Lady with its key.
    ''' </summary>
    Sub FillLadyBoys()
        If (LadyT.Columns.Count > 1) Then LadyT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        LadyA = New SQLite.SQLiteDataAdapter("select * from DrinkPerson ORDER BY DrinkPerson.id", SQLconn1)
        LadyA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        LadyA.Fill(DataRest, "Lady")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Summarises bill Billnummer into Bill: one row per item below sellNR 100000, with its count
    ''' Anz and the plain sum of sellprice, without the promotion, local and service terms used in
    ''' FillSales and FillVat.
    ''' </summary>
    Sub FillBill()
        If (billT.Columns.Count > 1) Then billT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        billA = New SQLite.SQLiteDataAdapter("select sales.sellTxt, sales.sellTxt2, sales.sellNR, Count(sales.sellNR) AS Anz,Sum(sales.sellprice) AS Summevonsellprice " _
        & "from sales where (((sales.[billnr])=" & Billnummer & "))  GROUP BY sales.sellTxt, sales.sellTxt2, sales.sellNR HAVING (((sales.sellNR)<100000)) ORDER BY sales.sellNR", SQLconn1)
        billA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        billA.Fill(DataRest, "Bill")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Builds the VAT breakdown of bill Billnummer into Vat, one row per VAT rate. With VatInc 0 or
    ''' 2 the prices already include VAT: Brut is the gross sum, STEU = Brut/(VAT+100)*VAT and Net =
    ''' Brut/(VAT+100)*100, so Brut 107 at VAT 7 splits into STEU 7 and Net 100. Otherwise only STEU
    ''' is returned, as VAT percent of the sum: 100 at VAT 7 gives 7.
    ''' </summary>
    Sub FillVat()
        If (VatT.Columns.Count > 1) Then VatT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        ' The summed term is the same per-line price as in FillSales; VAT outside Sum is the rate
        ' of each group, which works because the rows are grouped by VAT.
        If VatInc = 0 Or VatInc = 2 Then
            SQL = "SELECT sales.billNr, sales.VAT, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS Brut, " _
            & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*VAT AS STEU, " _
            & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*100 AS Net " _
            & "From sales WHERE (((sales.sellNR)<100000)) GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & Billnummer & "))"
        Else
            SQL = "SELECT sales.billNr, sales.VAT, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100) AS STEU " _
            & "From sales WHERE (((sales.sellNR)<100000)) GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & Billnummer & "))"
        End If
        ' The two branches return different columns, and Fill under AddWithKey adds any result
        ' column such as Brut or Net that the table lacks.
        VatA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        VatA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VatA.Fill(DataRest, "Vat")
        If CloseConn1 = False Then SQLconn1.Close()

    End Sub

    ''' <summary>
    ''' Gives the same VAT breakdown for a whole shift: every billed (billNr above 0), non-deleted
    ''' sale whose saveDate equals Schichtw, grouped by VAT only, so the billNr column comes from
    ''' one row of each group rather than from a chosen bill.
    ''' </summary>
    Sub FillVatZ()
        If (VatT.Columns.Count > 1) Then VatT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        If VatInc = 0 Or VatInc = 2 Then
            SQL = "SELECT sales.billNr, sales.VAT, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS Brut, " _
            & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*VAT AS STEU, " _
            & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*100 AS Net " _
            & "From sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@Schicht)) GROUP BY sales.VAT"
        Else
            SQL = "SELECT sales.billNr, sales.VAT, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100) AS STEU " _
            & "From sales WHERE (((sales.billNr)>0) AND (sales.del ='') AND ((sales.saveDate)=@Schicht)) GROUP BY sales.VAT"
        End If
        ' Schichtw is passed as the @Schicht parameter instead of being written into the SQL text.
        Dim VatCmd As New SQLite.SQLiteCommand(SQL, SQLconn1)
        VatCmd.Parameters.AddWithValue("@Schicht", Schichtw)
        VatA = New SQLite.SQLiteDataAdapter(VatCmd)
        VatA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VatA.Fill(DataRest, "Vat")

        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into Petty; the table takes the query's columns and no key.
    ''' </summary>
    Sub FillPetty()
        If (PettyT.Columns.Count > 1) Then PettyT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PettyA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PettyA.Fill(DataRest, "Petty")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Loads Account with its key, then reads the texts of accounts 8080 and 8081 into Bafi and
    ''' Massa.
    ''' </summary>
    Sub FillAcc()
        If (AccT.Columns.Count > 1) Then AccT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        AccA = New SQLite.SQLiteDataAdapter("select * from Account", SQLconn1)
        AccA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        AccA.Fill(DataRest, "Acc")
        If CloseConn1 = False Then SQLconn1.Close()
        Dim viewAcc As DataView = New DataView(AccT)
        ' Both lookups index row 0 of the filtered view, so Account must hold AccNr 8080 and 8081;
        ' with no match the indexer raises an exception.
        viewAcc.RowFilter = "AccNr = 8080"
        Bafi = viewAcc(0)("AccTxt").ToString
        viewAcc.RowFilter = "AccNr = 8081"
        Massa = viewAcc(0)("AccTxt").ToString
    End Sub

    ''' <summary>
    ''' The report loaders from here on share one pattern: run the caller's SQL into the named table
    ''' with its key. They clear their table once it has any column, while the loaders above wait
    ''' for more than one.
    ''' </summary>
    Sub FillPrDayCashier()
        If (PrDayCashierT.Columns.Count > 0) Then PrDayCashierT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PrDayCashierA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PrDayCashierA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        PrDayCashierA.Fill(DataRest, "PrDayCashier")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into PrDay.
    ''' </summary>
    Sub FillPrDay()
        If (PrDayT.Columns.Count > 0) Then PrDayT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PrDayA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PrDayA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        PrDayA.Fill(DataRest, "PrDay")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into PrDayPayW.
    ''' </summary>
    Sub FillPrDayPayW()
        If (PrDayPayWT.Columns.Count > 0) Then PrDayPayWT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PrDayPayWA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PrDayPayWA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        PrDayPayWA.Fill(DataRest, "PrDayPayW")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into PDDelPerson.
    ''' </summary>
    Sub FillPrDelPerson()
        If (PDDelPersonT.Columns.Count > 0) Then PDDelPersonT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PDDelPersonA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PDDelPersonA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        PDDelPersonA.Fill(DataRest, "PDDelPerson")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Same pattern but without AddWithKey, so PDDelArtikel gets no primary key from the query.
    ''' </summary>
    Sub FillPrDelArtikel()
        If (PDDelArtikelT.Columns.Count > 0) Then PDDelArtikelT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        PDDelArtikelA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        PDDelArtikelA.Fill(DataRest, "PDDelArtikel")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into SalesWo.
    ''' </summary>
    Sub FillSalesWo()
        If (SalesWoT.Columns.Count > 0) Then SalesWoT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        SalesWoA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        SalesWoA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        SalesWoA.Fill(DataRest, "SalesWo")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into SalesList.
    ''' </summary>
    Sub FillSalesList()
        If (SalesListT.Columns.Count > 0) Then SalesListT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        SalesListA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        SalesListA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        SalesListA.Fill(DataRest, "SalesList")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into MoneyIn.
    ''' </summary>
    Sub FillMoneyIn()
        If (MoneyInT.Columns.Count > 0) Then MoneyInT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        MoneyInA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        MoneyInA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        MoneyInA.Fill(DataRest, "MoneyIn")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Runs the caller's SQL into BillNr.
    ''' </summary>
    Sub FillBillNr()
        If (BillNrT.Columns.Count > 0) Then BillNrT.Clear()
        If CloseConn1 = False Then SQLconn1.Open()
        BillNrA = New SQLite.SQLiteDataAdapter(SQL, SQLconn1)
        BillNrA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        BillNrA.Fill(DataRest, "BillNr")
        If CloseConn1 = False Then SQLconn1.Close()
    End Sub

    ''' <summary>
    ''' Sets the flag images on three language buttons of Frm05ChangeLangu from the country code in
    ''' strFlag.
    ''' </summary>
    Sub MenuFlags()
        'Menu Flag ---------------------------------------------------------------------------
        Select Case strFlag
            Case "AU"
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.australien
            Case "US"
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.USA
            Case "NZ"
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.en_NZ_neuseeland1
            Case "PH"
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.en_PH_philippinen
            Case "ZA"
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.en_ZA_suedafrika
            Case Else
                Frm05ChangeLangu.ButtonEng.Image = My.Resources.grossbritannien
        End Select

        ' The three Select Case blocks are independent: a code changes only the button it matches,
        ' and every other button gets its Case Else image, so 'MX' sets es_MX_mexiko on
        ' ButtonSpain while ButtonEng and ButtonPort get grossbritannien and Portug. Any unlisted
        ' code, an empty one included, gives all three defaults.
        Select Case strFlag
            Case "AR"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.es_AR_argentinien
            Case "MX"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.es_MX_mexiko
            Case "UY"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.es_UY_uruguay
            Case "VE"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.es_VE_venezuela
            Case "PE"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.peru
            Case "PA"
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.panama

            Case Else
                Frm05ChangeLangu.ButtonSpain.Image = My.Resources.Spain
        End Select

        Select Case strFlag
            Case "BR"
                Frm05ChangeLangu.ButtonPort.Image = My.Resources.brasilien
            Case Else
                Frm05ChangeLangu.ButtonPort.Image = My.Resources.Portug
        End Select
    End Sub

End Module
