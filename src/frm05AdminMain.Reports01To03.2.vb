' Sets up the admin form's report panel and runs the first three sales reports against the SQLite
' backup database. ButReport_Click starts a backup, points SQLconn4 at the backup file, shows the
' first and last sale dates, and preselects the current month. The radio buttons and date pickers
' keep the shared RepStart and RepEnd strings in step. Each report button checks that range, fills
' the Reports table of DSReport with one query, and opens frmPrint00 after setting PrintWas to the
' report's name. When ReportT has no rows, a message is shown instead.
Imports System.Data.SQLite

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

#Region "Report"

    Private Sub ButReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReport.Click

        DGVTabNr = 0
        GBvisible()
        Cursor.Current = Cursors.WaitCursor
        ' letzte DBackup machen!
        StartBackup()
        ' check CD or Network
        If Microsoft.VisualBasic.Left(Backuppfad, 1) = "C" Or Microsoft.VisualBasic.Left(Backuppfad, 1) = "c" Then
            ' A path starting with C or c puts Restaurant.Rdb straight after Backuppfad. Any other
            ' path uses BackPfadNotC plus a backslash. The report buttons below build their
            ' adapters on SQLconn4, so this string decides which file they read.
            SQLconn4.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
        Else
            SQLconn4.ConnectionString = "Data Source=" + BackPfadNotC & "\Restaurant.Rdb"
        End If

        ' last SalesDat
        Dim sDate As String = " - "
        Dim lDate As String = " - "
        sqlite_cmd = SQLconn4.CreateCommand

        sqlite_cmd.CommandText = "SELECT MIN(Date) As FirstVK From sales"
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' MIN over an empty sales table still returns one row holding NULL, so Read lands on a row
        ' and a dash is shown instead of calling StringToDate. The same holds for MAX below.
        If IsDBNull(sqlR("FirstVK")) Then
            sDate = "-"
        Else
            sDate = StringToDate(sqlR("FirstVK"))
        End If
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT MAX(Date) As LastVK From sales"
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If IsDBNull(sqlR("LastVK")) Then
            lDate = "-"
        Else
            lDate = StringToDate(sqlR("LastVK"))
        End If
        sqlR.Close()
        SQLconn4.Close()
        lblDBort.Text = getCaption(idLang, "db") & " =  " & sDate & " - " & lDate

        ' In VArt F mode these buttons are drawn gray. Buttons 02 and 03 below also refuse to run
        ' in that mode.
        If VArt = "F" Then
            ButPetcash02.BackColor = Color.LightGray
            ButBillNr03.BackColor = Color.LightGray
            ButperDay04.BackColor = Color.LightGray
            ButperDayAcc05.BackColor = Color.LightGray
            ButperMonth06.BackColor = Color.LightGray
            Butpermenu07.BackColor = Color.LightGray
            Butperacc08.BackColor = Color.LightGray
            ButAccounting09.BackColor = Color.LightGray
            ButperStaff10.BackColor = Color.LightGray
            Butpertable11.BackColor = Color.LightGray
            ButTimeFrame12.BackColor = Color.LightGray
            ButStaffTime15.BackColor = Color.LightGray
            ButKundenzaehler16.BackColor = Color.LightGray
            ButPetty21.BackColor = Color.LightGray
        End If

        GBoxReport.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxReport.Visible = True

        If ProgArt = "B" Then ButLadyDrinks14.Visible = True

        ChangeLang()

        ' date from - to
        lblDateRange.Visible = True
        lblfrom.Visible = True
        DateTimePicker1.Visible = True
        lblTo.Visible = True

        ' Checking RBThisMonth runs its handler, and changing picker text raises TextChanged,
        ' which updates RepStart and RepEnd. The explicit assignments cover the case where nothing
        ' changed and no event fired. Note that RepEnd is taken from ZeitW, not from
        ' DateTimePicker2.
        RBThisMonth.Checked = True
        DateTimePicker1.Text = GetFirstDayOfMonth(Now)
        RepStart = GetGlobalDate(DateTimePicker1.Value).ToString
        RepEnd = GetGlobalDate(ZeitW).ToString
        Cursor.Current = Cursors.Default


    End Sub
    Private Sub DateTimePicker1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.TextChanged
        ' Each change of the start picker rewrites RepStart, so the report buttons read the
        ' picker's current value.
        RepStart = GetGlobalDate(DateTimePicker1.Value).ToString
    End Sub

    Private Sub DateTimePicker2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.TextChanged
        RepEnd = GetGlobalDate(DateTimePicker2.Value).ToString
        ' In single-day mode the start picker is hidden. Copying the end date into it raises its
        ' TextChanged as well, so RepStart ends up equal to RepEnd.
        If DateTimePicker1.Visible = False Then DateTimePicker1.Text = DateTimePicker2.Text
    End Sub


#End Region


    Private Sub RB1day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1day.CheckedChanged


        ' getSchichtw runs before ZeitW is read. The start picker is set while still visible and
        ' then hidden. Setting the end picker afterwards mirrors the date back into the start
        ' picker.
        getSchichtw()
        DateTimePicker1.Text = ZeitW.Date
        lblDateRange.Visible = False
        lblfrom.Visible = False
        DateTimePicker1.Visible = False
        lblTo.Visible = False

        ' date invisible
        DateTimePicker2.Text = ZeitW.Date

    End Sub


    Private Sub RBThisMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBThisMonth.CheckedChanged

        ' date visible
        lblDateRange.Visible = True
        lblfrom.Visible = True
        DateTimePicker1.Visible = True
        lblTo.Visible = True

        DateTimePicker1.Text = GetFirstDayOfMonth(Now)

        getSchichtw()
        DateTimePicker2.Text = ZeitW.Date


    End Sub

    Private Sub RBLastMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBLastMonth.CheckedChanged
        ' date visible
        lblDateRange.Visible = True
        lblfrom.Visible = True
        DateTimePicker1.Visible = True
        lblTo.Visible = True

        ' Day 0 of the current month rolls back to the last day of the previous month. In month 5,
        ' both ends therefore come from month 4: its first and its last day.
        DateTimePicker1.Text = GetFirstDayOfMonth(DateSerial(Year(Now), Month(Now), 0))
        DateTimePicker2.Text = GetTheLastDayOfMonth(DateSerial(Year(Now), Month(Now), 0))


    End Sub

    Private Sub RBlastQuarter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBlastQuarter.CheckedChanged
        ' date visible
        lblDateRange.Visible = True
        lblfrom.Visible = True
        DateTimePicker1.Visible = True
        lblTo.Visible = True

        ' Month minus 2 with day 0 gives the last day of month M-3. In month 5 that is month 2, so
        ' the range runs from the first of month 2 to the end of month 4. In months 1 and 2,
        ' DateSerial rolls back into the previous year.
        DateTimePicker1.Text = GetFirstDayOfMonth(DateSerial(Year(Now), Month(Now) - 2, 0))
        DateTimePicker2.Text = GetTheLastDayOfMonth(DateSerial(Year(Now), Month(Now), 0))
    End Sub


#Region "REP  -------------------------------------------------------------"

    ''' <summary>
    ''' Fills the shared Msg, MsgOK and MsgFarbe fields before opening frmXmessage modally.
    ''' KeineDaten follows the same order with the no-data caption.
    ''' </summary>
    Public Sub ReportDatFalse()

        Msg = getCaption(idLang, "RepStart")
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        frmXmessage.ShowDialog()


    End Sub
    Public Sub KeineDaten()

        Msg = getCaption(idLang, "MS23")
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        frmXmessage.ShowDialog()


    End Sub

    Private Sub ButDailyIncome01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDailyIncome01.Click
        ' RepStart and RepEnd are strings, so this is a text comparison. A start that sorts after
        ' the end shows the message and puts focus back on the start picker.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        PrintWas = "01DayIncome"
        ' VatInc 0 or 2 sums prices without VAT; any other value adds VAT. Per row, the PromPerc
        ' discount comes off first, then local and service are added as percentages of the
        ' discounted price. For example, sellprice 100, PromPerc 10, local 5 and service 10 gives
        ' 90 + 4.5 + 9 = 103.5. With VAT 7 the other branch gives 103.5 × 1.07 = 110.745.
        If VatInc = 0 Or VatInc = 2 Then
            ' Produces one row per bill, day, cashier and payment type, split further when service
            ' or local rates differ.
            PrintSQL = "SELECT savedate, BillNr, cashier, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice, paywith From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) GROUP BY billNr, savedate, cashier, paywith, service, local Having (((billNr) > 0))ORDER BY savedate, cashier, paywith, BillNr"
        Else
            PrintSQL = "SELECT savedate, BillNr, cashier, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice, paywith From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) = '')) GROUP BY billNr, savedate, cashier, paywith, service, local Having (((billNr) > 0))ORDER BY savedate, cashier, paywith, BillNr"
        End If
        ' Clearing DSReport first keeps rows of an earlier report out of this one.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If

        frmPrint00.ShowDialog()

    End Sub

    Private Sub ButPetcash02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPetcash02.Click

        '<Date>
        '  <Salesman>
        '    <Paywith>
        '    </Paywith>
        '  </Salesman>
        '</Date>

        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' Unlike report 01, this report stops in VArt F mode and shows the Free caption with
        ' DistriWWW as the second line.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        PrintWas = "ButPetcash02"
        If VatInc = 0 Or VatInc = 2 Then
            ' BillNr is left out of the grouping, so each row totals a day's sales per payment
            ' type and cashier. This matches the nesting sketched above.
            PrintSQL = "SELECT savedate, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice, paywith, Cashier From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) and ((billNr) > 0) GROUP BY  savedate, paywith, service, local, Cashier Having (((billNr) > 0))ORDER BY savedate, paywith"
        Else
            PrintSQL = "SELECT savedate, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice, paywith, Cashier From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) and ((billNr) > 0) GROUP BY  savedate, paywith, service, local, Cashier Having (((billNr) > 0))ORDER BY savedate, paywith"
        End If
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If

        frmPrint00.ShowDialog()

    End Sub


    Private Sub ButBillNr03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBillNr03.Click

        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        PrintWas = "ButBillNr03"
        If VatInc = 0 Or VatInc = 2 Then
            ' Each row is one bill with its table name, colour and discount percentage. Here the
            ' date range is applied in HAVING, after grouping. The VAT branch lists the columns in
            ' another order and sorts by bill number before date.
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Summevonsellprice, PromPerc AS Discount FROM sales WHERE ((([BillNr])>0) AND (([del]) = '')) GROUP BY SaveDate, billNr,tablename, tablecolor, PromPerc, service HAVING ((([SaveDate]) Between " & RepStart & " And " & RepEnd & ")) ORDER BY SaveDate, billNr"
        Else
            PrintSQL = "SELECT billNr, tablename, tablecolor, SaveDate, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS Summevonsellprice, PromPerc AS Discount From sales Where (((BillNr) > 0) And (([del]) = '')) Group By billNr, tablename, tablecolor, SaveDate, PromPerc, service HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) Order By billNr, SaveDate"
        End If
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If

        frmPrint00.ShowDialog()


    End Sub

#End Region


End Class
