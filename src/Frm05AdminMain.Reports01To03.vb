' Builds the admin report panel and the first report queries. Clicking the report button points
' SQLconn4 at Restaurant.Rdb under the backup path, shows the first and last sale dates, and sets
' up the date-range controls. The radio buttons and date pickers then keep RepStart and RepEnd in
' step with the chosen range. Each report button checks that RepStart is not after RepEnd, builds
' PrintSQL according to VatInc, fills DSReport through SQLconn4, and opens FrmPrint00 only when
' rows came back. ReportDatFalse and KeineDaten fill the shared Msg fields before showing
' FrmXmessage.
Imports System.Data.SQLite

Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

#Region "Report"
    Private Sub ButReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReport.Click
        DGVTabNr = 0
        GBvisible()

        Cursor.Current = Cursors.WaitCursor
        ' StartBackup runs before the connection string below is built from the backup paths.
        StartBackup()

        ' A path starting with C or c is joined straight to the file name, so Backuppfad must
        ' already end with a separator. Any other drive uses BackPfadNotC, and the backslash is
        ' added here.
        If Microsoft.VisualBasic.Left(Backuppfad, 1) = "C" Or Microsoft.VisualBasic.Left(Backuppfad, 1) = "c" Then
            SQLconn4.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
        Else
            SQLconn4.ConnectionString = "Data Source=" + BackPfadNotC & "\Restaurant.Rdb"
        End If

        Dim LastDatVK As String = " - "
        Dim FirstDatVK As String = " - "

        ' FirstDat
        sqlite_cmd = SQLconn4.CreateCommand
        ' MIN and MAX return one row even when sales is empty, with NULL as the value. So Read
        ' always finds a row, and the NULL case is shown as a dash.
        sqlite_cmd.CommandText = "SELECT MIN(Date) As FirstVK From sales"

        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()

        If IsDBNull(sqlR("FirstVK")) Then
            FirstDatVK = "-"
        Else
            FirstDatVK = StringToDate(CType(sqlR("FirstVK"), String))
        End If
        sqlR.Close()

        ' LastDat
        sqlite_cmd.CommandText = "SELECT MAX(Date) As LastVK From sales"
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()

        If IsDBNull(sqlR("LastVK")) Then
            LastDatVK = "-"
        Else
            LastDatVK = StringToDate(CType(sqlR("LastVK"), String))
        End If

        sqlR.Close()

        SQLconn4.Close()

        LblDBort.Text = GetCaption(idLang, "db") & " =  " & FirstDatVK & " - " & LastDatVK
        ' In the F variant the listed buttons are greyed, and ButDailyIncome01 is left as it is.
        ' The petty cash and bill number handlers below show the Free message instead of a report.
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


        GBoxReport.Location = New System.Drawing.Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxReport.Visible = True

        If ProgArt = "B" Then
            ButLadyDrinks14.Visible = True
        End If

        ChangeLang()

        LblDateRange.Visible = True
        Lblfrom.Visible = True
        DateTimePicker1.Visible = True
        LblTo.Visible = True
        ' Checking RBThisMonth raises its CheckedChanged only if it was not already checked. For
        ' that reason the start date and RepStart are also set directly here.
        RBThisMonth.Checked = True
        DateTimePicker1.Text = GetFirstDayOfMonth(Now)
        RepStart = CType(GetGlobalDate(DateTimePicker1.Value).ToString, Integer)
        ' The end picker is reset to ZeitW, and RepEnd is also set directly in case the picker
        ' already showed that date.
        GetSchichtw()
        DateTimePicker2.Text = ZeitW.Date
        RepEnd = CType(GetGlobalDate(ZeitW).ToString, Integer)


        Cursor.Current = Cursors.Default

    End Sub

#Region "DateChanged"
    ''' <summary>
    ''' GetGlobalDate's result goes through its string form into an Integer. This lets the report
    ''' buttons compare RepStart and RepEnd as numbers before putting them into the SQL.
    ''' </summary>
    Private Sub DateTimePicker1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.TextChanged
        RepStart = CType(GetGlobalDate(DateTimePicker1.Value).ToString, Integer)

    End Sub
    Private Sub DateTimePicker2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.TextChanged
        RepEnd = CType(GetGlobalDate(DateTimePicker2.Value).ToString, Integer)
        ' With the start picker hidden (one-day mode), the start follows the end. RepStart is then
        ' updated through DateTimePicker1's own TextChanged, so both bounds are the same day.
        If DateTimePicker1.Visible = False Then
            DateTimePicker1.Text = DateTimePicker2.Text
        End If

    End Sub

#End Region

#Region "Datum"
    ''' <summary>
    ''' The handler does not test Checked, so it also runs when RB1day is unchecked by another radio
    ''' button.
    ''' </summary>
    Private Sub RB1day_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1day.CheckedChanged
        GetSchichtw()

        ' The start picker is set while still visible. Setting the end picker last copies its text
        ' into the now hidden start picker through DateTimePicker2_TextChanged.
        DateTimePicker1.Text = ZeitW.Date
        LblDateRange.Visible = False
        Lblfrom.Visible = False
        DateTimePicker1.Visible = False
        LblTo.Visible = False
        DateTimePicker2.Text = ZeitW.Date
    End Sub
    Private Sub RBThisMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBThisMonth.CheckedChanged
        LblDateRange.Visible = True
        Lblfrom.Visible = True
        DateTimePicker1.Visible = True
        LblTo.Visible = True
        DateTimePicker1.Text = GetFirstDayOfMonth(Now)
        GetSchichtw()
        DateTimePicker2.Text = ZeitW.Date
    End Sub
    Private Sub RBLastMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBLastMonth.CheckedChanged
        LblDateRange.Visible = True
        Lblfrom.Visible = True
        DateTimePicker1.Visible = True
        LblTo.Visible = True
        ' DateSerial with day 0 gives the last day of the month before. In March that is the last
        ' day of February, so the range runs from the first to the last day of February; in
        ' January it rolls back to December of the previous year.
        DateTimePicker1.Text = GetFirstDayOfMonth(DateSerial(Year(Now), Month(Now), 0))
        DateTimePicker2.Text = GetTheLastDayOfMonth(DateSerial(Year(Now), Month(Now), 0))
    End Sub
    Private Sub RBlastQuarter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBlastQuarter.CheckedChanged
        LblDateRange.Visible = True
        Lblfrom.Visible = True
        DateTimePicker1.Visible = True
        LblTo.Visible = True
        ' Month minus 2 with day 0 is the last day of the month three months back. In March the
        ' start is the first of December and the end is the last day of February, so the range is
        ' the three full months before the current one. In January, month -1 gives October to
        ' December of the previous year.
        DateTimePicker1.Text = GetFirstDayOfMonth(DateSerial(Year(Now), Month(Now) - 2, 0))
        DateTimePicker2.Text = GetTheLastDayOfMonth(DateSerial(Year(Now), Month(Now), 0))
    End Sub


#End Region

    ' 01DailyIncome ************************************************************************************
    Private Sub ButDailyIncome01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDailyIncome01.Click

        ' A start after the end is refused before any query runs, and focus goes back to the start
        ' picker.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        PrintWas = "01DayIncome"

        ' For each sale line the amount is net = sellprice less PromPerc percent, plus net times
        ' local percent, plus net times service percent. For example, 100 with 10 discount, 5
        ' local and 10 service gives 90 + 4.5 + 9 = 103.5. When VatInc is neither 0 nor 2, the
        ' else branch adds VAT percent on top, so with VAT 7 that line becomes 110.745.
        If VatInc = 0 Or VatInc = 2 Then ' 0 inkl  1=Ausser  2=Aus/inkl
            ' Sums are made per bill, date, cashier and payment method, and are also split by
            ' service and local rates. Deleted lines (del not empty) and bill numbers of 0 or less
            ' are left out.
            PrintSQL = "SELECT savedate, BillNr, cashier, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice, paywith From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) GROUP BY billNr, savedate, cashier, paywith, service, local Having (((billNr) > 0))ORDER BY savedate, cashier, paywith, BillNr"
        Else
            PrintSQL = "SELECT savedate, BillNr, cashier, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice, paywith From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) = '')) GROUP BY billNr, savedate, cashier, paywith, service, local Having (((billNr) > 0))ORDER BY savedate, cashier, paywith, BillNr"
        End If

        DSReport.Clear()
        ' Fill opens SQLconn4 if it is closed and closes it again afterwards; the connection was
        ' closed after the date lookup.
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' With no rows, the no-data message is shown and the print form is not opened.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If


        ' PrintWas, PrintSQL and DSReport are all set before the print form is shown modally.
        FrmPrint00.ShowDialog()


    End Sub


    Private Sub ButBillNr03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBillNr03.Click

        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' The F variant shows the Free message, with the DistriWWW text in Msg1, and runs no
        ' query.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free") ' im moment Free
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        End If

        PrintWas = "ButBillNr03"

        ' Uses the same amount formula as the daily income report, grouped per bill with its table
        ' name and colour, discount and service rate. The date range is applied in HAVING with
        ' RepStart and RepEnd unquoted. The VAT-added branch sorts by bill number first, and this
        ' branch sorts by date first.
        If VatInc = 0 Or VatInc = 2 Then ' 0 inkl  1=Ausser  2=Aus/inkl
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Summevonsellprice, PromPerc AS Discount FROM sales WHERE ((([BillNr])>0) AND (([del]) = '')) GROUP BY SaveDate, billNr,tablename, tablecolor, PromPerc, service HAVING ((([SaveDate]) Between " & RepStart & " And " & RepEnd & ")) ORDER BY SaveDate, billNr"
        Else ' 1=Ausser
            PrintSQL = "SELECT billNr, tablename, tablecolor, SaveDate, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS Summevonsellprice, PromPerc AS Discount From sales Where (((BillNr) > 0) And (([del]) = '')) Group By billNr, tablename, tablecolor, SaveDate, PromPerc, service HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) Order By billNr, SaveDate"
        End If


        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If

        FrmPrint00.ShowDialog()


    End Sub

#Region "Messages"
    ''' <summary>
    ''' Both message subs take their text by idLang and set the shared Msg, MsgOK and MsgFarbe
    ''' fields before FrmXmessage is shown.
    ''' </summary>
    Public Sub ReportDatFalse()
        Msg = GetCaption(idLang, "RepStart")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        FrmXmessage.ShowDialog()
    End Sub
    Public Sub KeineDaten()
        Msg = GetCaption(idLang, "MS23")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        FrmXmessage.ShowDialog()
    End Sub
#End Region

    Private Sub ButPetcash02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPetcash02.Click

        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free") ' im moment Free
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        End If

        PrintWas = "ButPetcash02"

        ' Totals are made per day, payment method and cashier, still split by service and local
        ' rates. Unlike the daily income report, bills are not grouped separately, and billNr > 0
        ' is tested in WHERE.
        If VatInc = 0 Or VatInc = 2 Then ' 0 inkl  1=Ausser  2=Aus/inkl
            PrintSQL = "SELECT savedate, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice, paywith, Cashier From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) and (((billNr) > 0)) GROUP BY  savedate, paywith, service, local, Cashier ORDER BY savedate, paywith"
        Else
            PrintSQL = "SELECT savedate, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice, paywith, Cashier From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) ='')) and (((billNr) > 0)) GROUP BY  savedate, paywith, service, local, Cashier ORDER BY savedate, paywith"
        End If

        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If

        FrmPrint00.ShowDialog()


    End Sub


#End Region

End Class
