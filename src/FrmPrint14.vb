' Shows one of three report pairs in an embedded ReportViewer: lady-drink counts, sales per table
' and petty cash, each as an overview or a detail view. The global PrintWas picks the pair. Load
' renders its overview, and the two radio buttons re-render the same pair in either view. Each
' render method resets the viewer and binds a named report dataset to a table of the shared
' DSReport. It then loads an embedded rdlc, passes localized caption parameters, sometimes queries
' SQLite between RepStart and RepEnd, sizes the form against Frm05AdminMain and refreshes. The
' admin form's Timer2 is stopped while this form is open and restarted on close only when Addi is
' True.
Imports System.Data.SQLite
Imports Microsoft.Reporting.WinForms

Public Class FrmPrint14
    ''' <summary>
    ''' Each render method rebuilds these parameter objects and passes them to SetParameters one at
    ''' a time; no other method reads them between renders.
    ''' </summary>
    Dim prms1 As ReportParameter
    Dim prms2 As ReportParameter
    Dim prms3 As ReportParameter
    Dim prms4 As ReportParameter
    Dim prms5 As ReportParameter
    Dim prms6 As ReportParameter
    Dim prms7 As ReportParameter
    Dim prms8 As ReportParameter
    Dim prms9 As ReportParameter
    Dim prms10 As ReportParameter
    Dim prmsTotal As ReportParameter
    Dim prmsTagSum As ReportParameter
    ''' <summary>
    ''' Counts how often the table-subreport data was filled since the form opened. DetailTable
    ''' fills ReportU only while it is 0, and both close handlers reset it so the next opening
    ''' refills.
    ''' </summary>
    Dim AnzOpUBericht As Integer = 0

    Private Sub FrmPrint14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer2 on the admin form stays stopped while this window is open; FormClosed restarts
        ' it, but only when Addi is True.
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ' Label3 shows the date range exactly as the admin form's two pickers display it, the same
        ' text the report headers use.
        Label3.Text = Frm05AdminMain.DateTimePicker1.Text & " - " & Frm05AdminMain.DateTimePicker2.Text
        RBoverview.Text = GetCaption(idLang, "ovview")
        RBdetail.Text = GetCaption(idLang, "g001")
        ButClose.Text = GetCaption(idLang, "j002")

        ' Any PrintWas value other than these three leaves the viewer empty and Label1 and Label2
        ' untouched.
        If PrintWas = "14ButLadyDrinks" Then
            RBoverview.Checked = True
            Label1.Text = Ladyboy & " Drinks +"
            Label2.Text = Bafi
            OverallLD()

        ElseIf PrintWas = "Butpertable11" Then
            RBoverview.Checked = True
            Label1.Text = GetCaption(idLang, "pertable")
            Label2.Text = ""
            OverallTable()

        ElseIf PrintWas = "ButPetty21" Then
            RBoverview.Checked = True
            Label1.Text = GetCaption(idLang, "R37")
            Label2.Text = ""
            OverallPetty()

        End If

    End Sub

    ''' <summary>
    ''' Both radio handlers dispatch on the same PrintWas values as Load, so each click rebuilds the
    ''' report from scratch.
    ''' </summary>
    Private Sub RBoverview_Click(sender As Object, e As EventArgs) Handles RBoverview.Click
        If PrintWas = "14ButLadyDrinks" Then
            OverallLD()

        ElseIf PrintWas = "Butpertable11" Then
            OverallTable()

        ElseIf PrintWas = "ButPetty21" Then
            OverallPetty()

        End If

    End Sub

    Private Sub RBdetail_Click(sender As Object, e As EventArgs) Handles RBdetail.Click

        If PrintWas = "14ButLadyDrinks" Then
            DetailLD()

        ElseIf PrintWas = "Butpertable11" Then
            DetailTable()

        ElseIf PrintWas = "ButPetty21" Then
            DetailPetty()

        End If

    End Sub
    ''' <summary>
    ''' Renders the lady-drink overview: one summary line of counts for LadyArt codes 1 to 5, plus
    ''' rows counted per lady and code.
    ''' </summary>
    Public Sub OverallLD()
        Dim reportDataSource1 As ReportDataSource
        Dim Sumanz As String

        ReportViewer1.Reset()
        ' The data source keeps the Reports table object found now. DSReport.Clear and Fill
        ' further down empty and refill that same table by name, so the rendered rows are those of
        ' the grouping query below.
        reportDataSource1 = New ReportDataSource("DS14a")
        reportDataSource1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ' The rdlc is read from the assembly's embedded resources; the dataset name given above
        ' has to match the one the rdlc uses.
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep14a.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", RBoverview.Text & " " & GetCaption(idLang, "LadyDr") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        ' Sumanz collects one part per LadyArt code that has sales in the range. For example, 4
        ' drinks, no cocktails and 1 code-3 sale give "4 x <Ladyboy> Drinks, 1 x  <Bafi> 1", and
        ' no matching sales leave it empty.
        Sumanz = ""
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand
        ' RepStart and RepEnd are pasted into the SQL as text and compared directly with SaveDate;
        ' rows whose del is not empty are left out. Grouping on one fixed code yields at most one
        ' row.
        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '1') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        ' HasRows is true only when the count query returned its single row, so a code with no
        ' sales adds nothing to the summary.
        sqlR.Read()
        If sqlR.HasRows Then
            Sumanz = sqlR("Lanz") & " x " & Ladyboy & " Drinks"
        End If
        ' The reader is closed before the same command object gets the next query text.
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '2') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            ' The If adds the comma separator only when an earlier code already contributed text.
            Sumanz = Sumanz & If(Sumanz = "", "", ", ") & sqlR("Lanz") & " x " & Ladyboy & " Cocktails"
        End If
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '3') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            Sumanz = Sumanz & If(Sumanz = "", "", ", ") & sqlR("Lanz") & " x  " & Bafi & " 1"
        End If
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '4') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            Sumanz = Sumanz & If(Sumanz = "", "", ", ") & sqlR("Lanz") & " x  " & Bafi & " 2"
        End If
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '5') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            Sumanz = Sumanz & If(Sumanz = "", "", ", ") & sqlR("Lanz") & " x  " & Massa
        End If
        sqlR.Close()
        ' The connection is closed here; SQLiteDataAdapter.Fill below opens and closes a closed
        ' connection on its own.
        SQLconn4.Close()

        prms3 = New ReportParameter("Summen", Sumanz)

        prms4 = New ReportParameter("prmLadBoy", Ladyboy)
        prms5 = New ReportParameter("prmBarfine", Bafi)
        prms6 = New ReportParameter("prmMassage", Massa)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)

        ' One count per lady number, name and LadyArt, skipping codes of 0 and below, ordered by
        ' lady number.
        PrintSQL = "SELECT LadyNr, LadyName, LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') GROUP BY LadyNr, LadyName, LadyArt Having (((LadyArt) > 0)) ORDER BY LadyNr"

        ' Clear empties the rows of every table in DSReport, not only Reports, before Reports is
        ' refilled.
        DSReport.Clear()

        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        ' The height is the admin form's height less 20, and the width is 0.9 of that same height.
        ' An admin form 1000 high gives a window 980 high and 900 wide, placed 10 down and 50
        ' right of it.
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' Lists each single lady sale in the range instead of counts, sorted by lady, code, date and
    ''' time, with no summary line.
    ''' </summary>
    Public Sub DetailLD()
        Dim reportDataSource1 As ReportDataSource

        ReportViewer1.Reset()

        reportDataSource1 = New ReportDataSource("DS14b")
        reportDataSource1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep14b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", RBdetail.Text & " " & GetCaption(idLang, "LadyDr") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        prms3 = New ReportParameter("prmLadBoy", Ladyboy)
        prms5 = New ReportParameter("prmBarfine", Bafi)
        prms6 = New ReportParameter("prmMassage", Massa)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)

        PrintSQL = "SELECT  LadyNr, LadyName, LadyArt, sellTxt2, date, time, SaveDate From sales WHERE (((LadyArt)>0) AND ((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') ORDER BY LadyNr, LadyName, LadyArt, date, time"

        ' The same reuse applies as in OverallLD: the bound Reports table is emptied here and
        ' refilled by name.
        DSReport.Clear()

        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' Runs no query. It renders whatever the Reports table of DSReport holds when called, so the
    ''' rows come from whichever code last filled it.
    ''' </summary>
    Public Sub OverallTable()
        Dim reportDataSource1 As ReportDataSource

        ReportViewer1.Reset()

        reportDataSource1 = New ReportDataSource("DS11")
        reportDataSource1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep11.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "pertable") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        prms3 = New ReportParameter("PrmCurr", Curr)

        prmsTotal = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ReportViewer1.ResetPageSettings()

        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' The main report's subreport gets its rows from ReportU through the SubreportProcessing
    ''' handler attached below.
    ''' </summary>
    Public Sub DetailTable()
        Dim reportDataSource1 As ReportDataSource

        ReportViewer1.Reset()

        reportDataSource1 = New ReportDataSource("DS11")
        reportDataSource1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep11aHaupt.rdlc"

        ' ReportU is queried only on the first detail render since the form opened; later clicks
        ' reuse the filled table.
        If AnzOpUBericht = 0 Then
            Rep11a_U_Bericht()
        End If

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "pertable") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        prms3 = New ReportParameter("PrmCurr", Curr)

        prmsTotal = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ReportViewer1.ResetPageSettings()

        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ' The handler is attached before RefreshReport because the subreport requests its data
        ' while the report is processed.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SubreportProcessingEventHandler1

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' Fills ReportU with one total per table name, table colour and bill number, for bills above 0
    ''' that are not deleted, and bumps the counter DetailTable checks.
    ''' </summary>
    Public Sub Rep11a_U_Bericht()
        AnzOpUBericht = AnzOpUBericht + 1

        ' VatInc 0 or 2 sums without VAT, and any other value adds VAT. Per row, p is sellprice
        ' less PromPerc percent, and the total is p + p*local/100 + p*service/100. For example,
        ' sellprice 100, PromPerc 10, local 10 and service 5 give 90 + 9 + 4.5 = 103.5.
        If VatInc = 0 Or VatInc = 2 Then
            PrintSQL = "SELECT tablename, tablecolor, billnr, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as SumTableAB From sales " & _
                                           "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' " & _
                                           "GROUP BY tablename, tablecolor, billnr ORDER BY tablename"
        Else
            ' The same total is multiplied by 1 + VAT/100, so with VAT 7 the 103.5 above becomes
            ' 110.745.
            PrintSQL = "SELECT tablename, tablecolor, billnr, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as SumTableAB From sales " & _
                                           "WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' " & _
                                           "GROUP BY tablename, tablecolor, billnr ORDER BY tablename"
        End If

        ' Fill appends into ReportU by name. DetailTable calls this only while the counter is 0,
        ' and the DSReport.Clear calls in the lady-drink methods empty ReportU.
        ReportU = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        SQLconn4.Open()
        ReportU.Fill(DSReport, "ReportU")
        SQLconn4.Close()
    End Sub

    ''' <summary>
    ''' Runs for each subreport instance and hands it all ReportU rows under the dataset name the
    ''' subreport uses; nothing is filtered per parent row here.
    ''' </summary>
    Public Sub SubreportProcessingEventHandler1(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)
        e.DataSources.Add(New ReportDataSource("DS_11a_Unter", DSReport.Tables("ReportU")))
    End Sub

    ''' <summary>
    ''' Like OverallTable, runs no query and renders the current Reports21a table of DSReport,
    ''' adding a sum caption parameter.
    ''' </summary>
    Public Sub OverallPetty()
        Dim reportDataSource1 As ReportDataSource

        ReportViewer1.Reset()

        reportDataSource1 = New ReportDataSource("DS_21a")
        reportDataSource1.Value = DSReport.Tables("Reports21a")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep21a.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "R37") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        prms3 = New ReportParameter("PrmCurr", Curr)

        prmsTotal = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        prmsTagSum = New ReportParameter("prmTagSum", GetCaption(idLang, "sum"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ReportViewer1.LocalReport.SetParameters(prmsTagSum)

        ReportViewer1.ResetPageSettings()

        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' Copies PettyCash rows in the range into ReportT21b. Each account number is replaced with its
    ''' text from AccT, and SaveDate is converted through StringToDate.
    ''' </summary>
    Public Sub DetailPetty()
        Dim reportDataSource1 As ReportDataSource

        ReportViewer1.Reset()

        reportDataSource1 = New ReportDataSource("DS_21b")
        reportDataSource1.Value = DSReport.Tables("Reports21b")
        ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep21b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "R37") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)

        prms3 = New ReportParameter("PrmCurr", Curr)

        prmsTotal = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        prmsTagSum = New ReportParameter("prmTagSum", GetCaption(idLang, "sum"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ReportViewer1.LocalReport.SetParameters(prmsTagSum)

        'Create Data Objects
        Dim RepZwischen As New DataSet("ZwRep")
        ' A local DataSet holds the raw query rows. Fill below targets the same table name, so
        ' RepTable receives them.
        Dim RepTable As DataTable = RepZwischen.Tables.Add("ZWreport")

        ' ReportT21b's columns are defined only on first use; later calls keep the schema and drop
        ' the old rows so the report starts empty.
        If ReportT21b.Columns.Count = 0 Then
            With ReportT21b.Columns
                .Add("id", System.Type.GetType("System.Int32"))
                .Add("Date", System.Type.GetType("System.String"))
                .Add("time", System.Type.GetType("System.String"))
                .Add("text", System.Type.GetType("System.String"))
                .Add("billNr", System.Type.GetType("System.String"))
                .Add("price", System.Type.GetType("System.Double"))
                .Add("Cashier", System.Type.GetType("System.String"))
                .Add("Konto", System.Type.GetType("System.String"))
                .Add("SaveDate", System.Type.GetType("System.String"))
            End With
        Else
            ReportT21b.Rows.Clear()
        End If

        'Daten füllen
        Dim SaveDate As String
        Dim KontoTxt As String

        PrintSQL = "SELECT id,Date,time,text,billNr,price, Cashier,Konto,SaveDate " & _
                                           "FROM PettyCash where ((SaveDate) BETWEEN " & RepStart & " And " & RepEnd & ") ORDER BY SaveDate,id"
        ' PettyCash is not filtered on any del column, and its rows are ordered by SaveDate, then
        ' id.
        Dim ZWAda As New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ZWAda.Fill(RepZwischen, "ZWreport")

        Dim ZWview As DataView = New DataView(RepTable)

        Dim AnzReportRows As Integer = 0
        Dim zeilenZWR As Integer = 0
        ' zeilenZWR advances together with i, so each pass reads the row at the loop index.
        If ZWview.Count > 0 Then
            AnzReportRows = ZWview.Count
            For i = 0 To AnzReportRows - 1
                SaveDate = StringToDate(ZWview(zeilenZWR).Item("SaveDate").ToString)
                Dim Accview As DataView = New DataView(AccT)
                ' The filter compares AccNr with the Konto value as unquoted text; when no account
                ' matches, the text "---" is used.
                Accview.RowFilter = "AccNr = " & ZWview(zeilenZWR).Item("Konto").ToString
                If Accview.Count > 0 Then
                    KontoTxt = Accview(0).Item("AccTxt").ToString
                Else
                    KontoTxt = "---"
                End If
                ReportR = ReportT21b.NewRow

                ReportR("id") = ZWview(zeilenZWR).Item("id")
                ReportR("Date") = ZWview(zeilenZWR).Item("Date").ToString
                ReportR("time") = ZWview(zeilenZWR).Item("time").ToString
                ReportR("text") = ZWview(zeilenZWR).Item("text").ToString
                ReportR("billNr") = ZWview(zeilenZWR).Item("billNr").ToString
                ' id and price keep their database values; the other fields are copied as strings
                ' to match the column types defined above.
                ReportR("price") = ZWview(zeilenZWR).Item("price")
                ReportR("Cashier") = ZWview(zeilenZWR).Item("Cashier").ToString
                ReportR("Konto") = KontoTxt
                ReportR("SaveDate") = SaveDate
                ReportT21b.Rows.Add(ReportR)

                zeilenZWR = zeilenZWR + 1
            Next i
        End If

        ReportViewer1.ResetPageSettings()

        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
        ' The counter is reset again after Close; FormClosed has already done the same.
        AnzOpUBericht = 0
    End Sub

    Private Sub FrmPrint14_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Resetting the counter makes the next opening of the detail table view query ReportU
        ' afresh.
        AnzOpUBericht = 0
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
