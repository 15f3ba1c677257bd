''' <summary>
''' Shows one of several embedded report definitions in ReportViewer1, chosen on load by the
''' PrintWas string, with one builder method per report. Each builder resets the viewer, binds the
''' Reports table of DSReport under the data set name its report expects, picks the report, sets its
''' parameters, sizes the form from frm05AdminMain and refreshes. Some builders first total sales or
''' petty cash between RepStart and RepEnd over SQLconn4, passing results through the Incom, Petty
''' and End* fields. Timer2 of frm05AdminMain is stopped on load and restarted on close only when
''' Addi is True.
''' </summary>
Public Class frmPrint00

    ''' <summary>
    ''' Parameter fields shared by every builder method and reassigned each time a report is built,
    ''' so none carries meaning between reports. The field name does not tie it to one report
    ''' parameter: prmsDays holds "prmSort" in ButperDay04 but "prmBeschr" in the account reports,
    ''' and prmsMon holds "prmCurr" in Butperacc09.
    ''' </summary>
    Dim prms1 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms2 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms3 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prmsDays As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms4 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prmsMon As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms5 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms6 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms7 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms8 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms9 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms10 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms11 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms12 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms13 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms14 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms15 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms16 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms17 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms18 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms19 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms20 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms21 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms22 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms23 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms24 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prms25 As Microsoft.Reporting.WinForms.ReportParameter
    Dim prmsZwSum As Microsoft.Reporting.WinForms.ReportParameter
    Dim prmsTotal As Microsoft.Reporting.WinForms.ReportParameter
    Dim prmsGrTotal As Microsoft.Reporting.WinForms.ReportParameter

    ''' <summary>
    ''' Display strings built by CalcEndSum, CalcPettySum and ButPetcash02 and read right after by
    ''' the same builder, so each must be recomputed before use rather than trusted from an earlier
    ''' report.
    ''' </summary>
    Dim EndSum As String
    Dim EndPetty As String
    Dim EndRest As String
    ''' <summary>
    ''' Numeric totals behind the End* strings; ButPetcash02 needs Incom from CalcEndSum and Petty
    ''' from CalcPettySum before it can compute rest.
    ''' </summary>
    Dim Incom As Double
    Dim Petty As Double
    Dim rest As Double

    ''' <summary>
    ''' Stops Timer2 of frm05AdminMain while this form is open; FormClosed restarts it only when
    ''' Addi is True. The PrintWas value picks exactly one builder, and the strings must match
    ''' exactly, including case and the mixed prefixes such as "01DayIncome" and
    ''' "13ButDailyOverview".
    ''' </summary>
    Private Sub frmPrint00_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        If PrintWas = "01DayIncome" Then
            DayIncome01()
        ElseIf PrintWas = "ButPetcash02" Then
            ButPetcash02()
        ElseIf PrintWas = "ButBillNr03" Then
            ButBillNr03()
        ElseIf PrintWas = "ButperDay04" Then
            ButperDay04()
        ElseIf PrintWas = "ButperMonth06" Then
            ButperMonth06()
        ElseIf PrintWas = "Butpermenu07" Then
            Butpermenu07()
        ElseIf PrintWas = "Butperacc08" Then
            Butperacc08()
        ElseIf PrintWas = "Butperacc09" Then
            Butperacc09()
        ElseIf PrintWas = "ButperStaff10" Then
            ButperStaff10()
        ElseIf PrintWas = "13ButDailyOverview" Then
            ButDailyOverview13()
        ElseIf PrintWas = "ButKundenzaehler16" Then
            ButKundenzaehler16()
        ElseIf PrintWas = "ButHappyH" Then
            ButHappyH()
        End If

        ' Runs after whichever builder ran. If PrintWas matched none of the branches, no report
        ' definition or data source has been set, yet the viewer is still switched to print
        ' layout.
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
    End Sub
    ''' <summary>
    ''' Totals the sales between RepStart and RepEnd into Incom and builds the EndSum suffix for
    ''' report headers. Only rows whose del column is the empty string and whose billNr is above
    ''' zero are counted, so rows with billNr 0 or a non-empty del value are left out.
    ''' </summary>
    Sub CalcEndSum()
        sqlite_cmd = SQLconn4.CreateCommand
        ' Per row the price is first reduced by PromPerc percent, then the local and service
        ' percentages of that reduced price are added. Example: sellprice 100, PromPerc 10 gives
        ' 90; local 5 adds 4.5 and service 10 adds 9, so 103.5. When VatInc is 0 or 2 that is the
        ' row's amount; otherwise the else branch adds VAT percent of the 103.5, so with VAT 7 the
        ' row counts 110.745.
        If VatInc = 0 Or VatInc = 2 Then
            sqlite_cmd.CommandText = "SELECT Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales WHERE ((savedate) Between @RepStart And @RepEnd) and ((del) ='')  and ((billNr) > 0)"
        Else
            sqlite_cmd.CommandText = "SELECT Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales WHERE ((savedate) Between @RepStart And @RepEnd) and ((del) ='')  and ((billNr) > 0)"
        End If
        ' RepStart and RepEnd are passed as their CStr text, so savedate is compared with those
        ' strings by Between, both ends included.
        sqlite_cmd.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        sqlite_cmd.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' An aggregate query without GROUP BY returns one row even when nothing matches, but Sum
        ' then yields NULL; that case sets Incom to 0 and EndSum to an empty string, so the header
        ' simply ends without a total.
        If sqlR.HasRows AndAlso Not IsDBNull(sqlR("SumOfsellprice")) Then
            Incom = sqlR("SumOfsellprice")
            ' EndSum starts with " = " so it can be appended directly to the header text. Example:
            ' a sum of 1234.5 formats as " 1,234.50 " followed by Curr, with separators taken from
            ' the current culture.
            EndSum = " = " & getCaption(idLang, "grandtotal") & Format(sqlR("SumOfsellprice"), " #,##0.00 ") & Curr
        Else : Incom = 0
            EndSum = ""
        End If
        ' Closes the reader before the connection; SQLconn4 is opened and closed inside each query
        ' method, so the next method can open it again.
        sqlR.Close()
        SQLconn4.Close()
    End Sub

    ''' <summary>
    ''' Totals the price column of PettyCash for the same RepStart to RepEnd range into Petty and
    ''' EndPetty. Unlike the sales total there is no del or billNr filter.
    ''' </summary>
    Sub CalcPettySum()
        sqlite_cmd = SQLconn4.CreateCommand
        sqlite_cmd.CommandText = "SELECT Sum(price) AS SumPetPrice from PettyCash WHERE ((savedate) Between @RepStart And @RepEnd)"
        sqlite_cmd.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        sqlite_cmd.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' When no petty cash rows fall in the range, Sum yields NULL and Petty becomes 0, but
        ' EndPetty still shows a formatted zero with Curr instead of an empty string, because the
        ' report prints it as an amount.
        If Not IsDBNull(sqlR("SumPetPrice")) Then
            Petty = sqlR("SumPetPrice")
            EndPetty = Format(sqlR("SumPetPrice"), " #,##0.00 ") & Curr
        Else
            Petty = 0
            EndPetty = Format(Petty, " #,##0.00 ") & Curr
        End If
        sqlR.Close()
        SQLconn4.Close()

    End Sub

    ''' <summary>
    ''' Builds the report bound as DS01, whose header ends with the grand total from CalcEndSum.
    ''' </summary>
    Sub DayIncome01()
        ' Reset clears the report definition, data sources and parameters left from any earlier
        ' build, so the data source added next is the only one and parameters are checked against
        ' the new report.
        ReportViewer1.Reset()
        ' The name passed here must match the data set name inside the embedded report definition,
        ' otherwise the report cannot find its rows. The Reports table must already be filled when
        ' this form loads; this method only binds it.
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS01")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ' The embedded report is chosen before SetParameters, because parameters are set against
        ' this definition and a name it does not declare is rejected.
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep01.rdlc"

        ' Must run before prms2 is built, since EndSum is appended to the RepZeit header text.
        CalcEndSum()

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        ' RepZeit joins the "r009" caption, the "l136" caption, the text of DateTimePicker1, the
        ' "to" caption, the text of DateTimePicker2 and EndSum, each part separated by one space.
        ' The pickers' displayed text is used here, while the queries use RepStart and RepEnd.
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "r009") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text & EndSum)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prmsZwSum = New Microsoft.Reporting.WinForms.ReportParameter("prmZwSum", getCaption(idLang, "sum"))
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsZwSum)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ' Takes page size and margins from the newly loaded report definition instead of keeping
        ' those of a report shown earlier.
        ReportViewer1.ResetPageSettings()

        ' Places the form relative to frm05AdminMain, and the width also follows the main form's
        ' height to give a portrait shape. Example: a main form 800 high yields a form 780 high
        ' and 560 wide, shown 10 below and 50 right of the main form's corner.
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the petty cash report: a main report bound as DS_02_Haupt plus a subreport listing
    ''' the PettyCash rows, with income, payments and the remainder passed as formatted parameters.
    ''' </summary>
    Sub ButPetcash02()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS_02_Haupt")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep02_Haupt.rdlc"

        ' Both totals must be fresh before rest is taken. Example: Incom 500 and Petty 120 give
        ' rest 380, shown in EndRest as "380.00 " followed by Curr.
        CalcEndSum()
        CalcPettySum()
        rest = Incom - Petty
        EndRest = Format(rest, "#,##0.00 ") & Curr

        ' Fills the ReportU table before RefreshReport, because the subreport reads it while the
        ' report is processed.
        Rep02_U_Bericht()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "monout") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmGrandTotal", getCaption(idLang, "grandtotal"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmCashier", getCaption(idLang, "r011"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmPayment", getCaption(idLang, "monout"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmSummary", getCaption(idLang, "sum"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmIncome", getCaption(idLang, "r014"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmRestbetrag", getCaption(idLang, "45"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmEinnahme", getCaption(idLang, "income"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmAusgaben", getCaption(idLang, "R37"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmRest", getCaption(idLang, "rest"))
        ' Income is formatted here directly from Incom instead of using EndSum, so it shows 0.00
        ' rather than an empty string when no sales match.
        prms13 = New Microsoft.Reporting.WinForms.ReportParameter("prmBetrEinnahme", Format(Incom, "#,##0.00 ") & Curr)
        prms14 = New Microsoft.Reporting.WinForms.ReportParameter("prmBetrAusgaben", EndPetty)
        prms15 = New Microsoft.Reporting.WinForms.ReportParameter("prmBetrRest", EndRest)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.LocalReport.SetParameters(prms11)
        ReportViewer1.LocalReport.SetParameters(prms12)
        ReportViewer1.LocalReport.SetParameters(prms13)
        ReportViewer1.LocalReport.SetParameters(prms14)
        ReportViewer1.LocalReport.SetParameters(prms15)
        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ' The handler supplies the subreport's data; it must be attached before RefreshReport,
        ' since subreport processing happens while the report is rendered.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SubreportProcessingEventHandler1

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Loads id, text, billNr, price, Cashier and SaveDate of the petty cash rows in the RepStart
    ''' to RepEnd range into DSReport under the table name ReportU, which
    ''' SubreportProcessingEventHandler1 reads.
    ''' </summary>
    Sub Rep02_U_Bericht()
        PrintSQL = "SELECT id, text, billNr, price, Cashier, SaveDate FROM pettycash WHERE (((SaveDate) Between @RepStart And @RepEnd))"
        ' The adapter is kept in ReportU and its select command built from PrintSQL; the range
        ' values are bound as CStr text, as in the other queries.
        ReportU = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportU.SelectCommand.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        ReportU.SelectCommand.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        SQLconn4.Open()
        ' Fill adds the selected rows to the ReportU table of DSReport, creating that table if it
        ' does not exist yet.
        ReportU.Fill(DSReport, "ReportU")
        SQLconn4.Close()

    End Sub

    ''' <summary>
    ''' Called by the viewer for each subreport instance; it does not check which subreport asks and
    ''' hands every one the ReportU table under the data set name DS_02_Unter.
    ''' </summary>
    Sub SubreportProcessingEventHandler1(sender As Object, e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        e.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("DS_02_Unter", DSReport.Tables("ReportU")))
    End Sub

    ''' <summary>
    ''' Builds the report bound as DS03. It follows DayIncome01, but the header starts with the
    ''' "billnr" caption and the sum caption goes into PrmSumme.
    ''' </summary>
    Sub ButBillNr03()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS03")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep03.rdlc"

        ' Runs before prms2 so the header can end with the grand total suffix in EndSum.
        CalcEndSum()

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "billnr") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text & EndSum)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("PrmSumme", getCaption(idLang, "sum"))
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)

        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-day report bound as DS04 with one caption per payment column. No total is
    ''' computed here, so the header has no EndSum suffix.
    ''' </summary>
    Sub ButperDay04()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS04")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep04.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "perday") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        ' prmSort carries the caption for the grouping column, here the "t008" caption;
        ' ButperMonth06 passes the "month" caption under the same parameter name.
        prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmSort", getCaption(idLang, "t008"))

        ' Tranlation is called before the getCaptionPr lookups that follow, and that order is kept
        ' in both column reports.
        Tranlation()
        ' The nine column captions come from getCaptionPr with PrLayout and the keys ZaA through
        ' ZaF, ZaK, ZaS and ZaO, one for each column parameter of the report.
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", getCaptionPr(PrLayout, "ZaA"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmVisa", getCaptionPr(PrLayout, "ZaB"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmMaster", getCaptionPr(PrLayout, "ZaC"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmAmex", getCaptionPr(PrLayout, "ZaD"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmBarter", getCaptionPr(PrLayout, "ZaE"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCity", getCaptionPr(PrLayout, "ZaF"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmCredit", getCaptionPr(PrLayout, "ZaK"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmChecks", getCaptionPr(PrLayout, "ZaS"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmOther", getCaptionPr(PrLayout, "ZaO"))

        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsDays)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.LocalReport.SetParameters(prms11)
        ReportViewer1.LocalReport.SetParameters(prms12)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        ' The width factor is 1.3 instead of 0.7 to fit the extra columns: a main form 800 high
        ' gives a form 1040 wide.
        Me.Width = frm05AdminMain.Height * 1.3   ' wegen mehr Spalten
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-month report bound as DS06. It mirrors ButperDay04 exactly except for the
    ''' report, the header caption and the prmSort caption.
    ''' </summary>
    Sub ButperMonth06()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS06")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep06.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "permonth") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prmsMon = New Microsoft.Reporting.WinForms.ReportParameter("prmSort", getCaption(idLang, "month"))

        Tranlation()
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", getCaptionPr(PrLayout, "ZaA"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmVisa", getCaptionPr(PrLayout, "ZaB"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmMaster", getCaptionPr(PrLayout, "ZaC"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmAmex", getCaptionPr(PrLayout, "ZaD"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmBarter", getCaptionPr(PrLayout, "ZaE"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCity", getCaptionPr(PrLayout, "ZaF"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmCredit", getCaptionPr(PrLayout, "ZaK"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmChecks", getCaptionPr(PrLayout, "ZaS"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmOther", getCaptionPr(PrLayout, "ZaO"))

        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ' prmsMon is set under the name prmSort, the same parameter name ButperDay04 fills from
        ' prmsDays.
        ReportViewer1.LocalReport.SetParameters(prmsMon)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.LocalReport.SetParameters(prms11)
        ReportViewer1.LocalReport.SetParameters(prms12)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 1.3   ' wegen mehr Spalten
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-menu report bound as DS07, with the grand total suffix in the header plus
    ''' captions for four item groups and for the columns set through prmEK, prmVK and prmWin.
    ''' </summary>
    Sub Butpermenu07()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS07")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep07.rdlc"

        ' Must run before prms2 is built, since the header ends with EndSum.
        CalcEndSum()

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "permenu") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text & EndSum)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prmBar", getCaption(idLang, "b1"))
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit1", getCaption(idLang, "k"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit2", getCaption(idLang, "s"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit3", getCaption(idLang, "s3"))
        ' This report names its currency parameter prmCurr, while several others use PrmCurr.
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmCurr", Curr)

        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("prmEK", getCaption(idLang, "k008"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmVK", getCaption(idLang, "k009"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmWin", getCaption(idLang, "win"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms21)
        ReportViewer1.LocalReport.SetParameters(prms22)
        ReportViewer1.LocalReport.SetParameters(prms23)
        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-account report bound as DS08. Its account column captions are the AccTxt
    ''' texts of 18 fixed AccNr values taken from AccT, passed as prm8000 through prm8081.
    ''' </summary>
    Sub Butperacc08()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS08")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep08.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "peraccnet") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "total"))
        ' VatInc 0 or 2 gives a description of two captions; any other value adds the "F5" caption
        ' as a third, the same split on which CalcEndSum adds VAT to its total.
        If VatInc = 0 Or VatInc = 2 Then
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & " " & getCaption(idLang, "excl"))
        Else
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & ", " & getCaption(idLang, "F5") & " " & getCaption(idLang, "excl"))
        End If

        ' One DataView is reused and its RowFilter replaced for each account. Item(0) takes the
        ' first matching row, so AccT needs a row for every one of the 18 AccNr values; if one is
        ' missing, the view is empty and Item(0) throws.
        Dim dataView As New DataView(AccT)
        dataView.RowFilter = "AccNr = 8000"

        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prm8000", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8005"
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prm8005", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8010"
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prm8010", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8015"
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prm8015", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8020"
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prm8020", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8025"
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prm8025", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8030"
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prm8030", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8035"
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prm8035", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8040"
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prm8040", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8045"
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prm8045", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8050"
        prms13 = New Microsoft.Reporting.WinForms.ReportParameter("prm8050", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8055"
        prms14 = New Microsoft.Reporting.WinForms.ReportParameter("prm8055", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8060"
        prms15 = New Microsoft.Reporting.WinForms.ReportParameter("prm8060", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8065"
        prms16 = New Microsoft.Reporting.WinForms.ReportParameter("prm8065", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8070"
        prms17 = New Microsoft.Reporting.WinForms.ReportParameter("prm8070", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8075"
        prms18 = New Microsoft.Reporting.WinForms.ReportParameter("prm8075", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8080"
        prms19 = New Microsoft.Reporting.WinForms.ReportParameter("prm8080", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8081"
        prms20 = New Microsoft.Reporting.WinForms.ReportParameter("prm8081", dataView.Item(0)("AccTxt").ToString())

        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("prmEK", getCaption(idLang, "k008"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmVK", getCaption(idLang, "k009"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmWin", getCaption(idLang, "win"))

        ' This report has two total captions: prmTotal gets the "total" caption and prmGrTotal the
        ' "grandtotal" caption.
        prmsGrTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmGrTotal", getCaption(idLang, "grandtotal"))


        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.LocalReport.SetParameters(prms11)
        ReportViewer1.LocalReport.SetParameters(prms12)
        ReportViewer1.LocalReport.SetParameters(prms13)
        ReportViewer1.LocalReport.SetParameters(prms14)
        ReportViewer1.LocalReport.SetParameters(prms15)
        ReportViewer1.LocalReport.SetParameters(prms16)
        ReportViewer1.LocalReport.SetParameters(prms17)
        ReportViewer1.LocalReport.SetParameters(prms18)
        ReportViewer1.LocalReport.SetParameters(prms19)
        ReportViewer1.LocalReport.SetParameters(prms20)
        ReportViewer1.LocalReport.SetParameters(prms21)
        ReportViewer1.LocalReport.SetParameters(prms22)
        ReportViewer1.LocalReport.SetParameters(prms23)
        ' prmsDays is set here under the name prmBeschr and carries the description built from
        ' VatInc above.
        ReportViewer1.LocalReport.SetParameters(prmsDays)
        ReportViewer1.LocalReport.SetParameters(prmsGrTotal)
        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-account report bound as DS09. It repeats the account captions of Butperacc08,
    ''' adds captions for sales, gross and net totals and discount, and passes the total discount in
    ''' the period as prmValDisc.
    ''' </summary>
    Sub Butperacc09()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS09")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep09.rdlc"


        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "peracc") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        If VatInc = 0 Or VatInc = 2 Then
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & " " & getCaption(idLang, "excl"))
        Else
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & ", " & getCaption(idLang, "F5") & " " & getCaption(idLang, "excl"))
        End If


        ' As in Butperacc08, each of the 18 AccNr values must have a row in AccT, or Item(0) on
        ' the empty view throws.
        Dim dataView As New DataView(AccT)
        dataView.RowFilter = "AccNr = 8000"

        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prm8000", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8005"
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prm8005", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8010"
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prm8010", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8015"
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prm8015", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8020"
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prm8020", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8025"
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prm8025", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8030"
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prm8030", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8035"
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prm8035", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8040"
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prm8040", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8045"
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prm8045", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8050"
        prms13 = New Microsoft.Reporting.WinForms.ReportParameter("prm8050", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8055"
        prms14 = New Microsoft.Reporting.WinForms.ReportParameter("prm8055", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8060"
        prms15 = New Microsoft.Reporting.WinForms.ReportParameter("prm8060", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8065"
        prms16 = New Microsoft.Reporting.WinForms.ReportParameter("prm8065", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8070"
        prms17 = New Microsoft.Reporting.WinForms.ReportParameter("prm8070", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8075"
        prms18 = New Microsoft.Reporting.WinForms.ReportParameter("prm8075", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8080"
        prms19 = New Microsoft.Reporting.WinForms.ReportParameter("prm8080", dataView.Item(0)("AccTxt").ToString())
        dataView.RowFilter = "AccNr = 8081"
        prms20 = New Microsoft.Reporting.WinForms.ReportParameter("prm8081", dataView.Item(0)("AccTxt").ToString())

        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("Verkaufs", getCaption(idLang, "LagSell"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmGrosTot", getCaption(idLang, "TotBrut"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmNetTot", getCaption(idLang, "TotNet"))
        prms24 = New Microsoft.Reporting.WinForms.ReportParameter("permDiscount", getCaption(idLang, "UI2"))

        ' prmsMon is reused here for the currency parameter prmCurr.
        prmsMon = New Microsoft.Reporting.WinForms.ReportParameter("prmCurr", Curr)

        ' ValDisc starts at 0 and keeps that value when the query finds nothing.
        Dim ValDisc As Double
        ''' Summe aller Rabatte        ((sellprice*PromPerc)/100)
        sqlite_cmd = SQLconn4.CreateCommand
        ' Sums sellprice times PromPerc divided by 100 over discounted rows whose del is the empty
        ' string. Example: sellprice 50 with PromPerc 20 adds 10. Unlike CalcEndSum there is no
        ' billNr condition.
        sqlite_cmd.CommandText = "SELECT Sum((([sellprice]*[PromPerc])/100)) AS SumDiscount From sales WHERE ((savedate) Between @RepStart  And @RepEnd ) AND (((PromPerc)>0) AND ([del] = ''))"
        sqlite_cmd.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        sqlite_cmd.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))

        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR.HasRows Then
            ' Sum yields NULL when no discounted rows fall in the range; IIf maps that to 0.
            ValDisc = IIf(IsDBNull(sqlR("SumDiscount")), 0, sqlR("SumDiscount"))
        End If
        sqlR.Close()
        SQLconn4.Close()


        ' CStr formats ValDisc without a fixed number of decimals and with the current culture's
        ' decimal separator, so 12.5 is passed as 12.5 and not 12.50.
        prms25 = New Microsoft.Reporting.WinForms.ReportParameter("prmValDisc", CStr(ValDisc))


        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.LocalReport.SetParameters(prms11)
        ReportViewer1.LocalReport.SetParameters(prms12)
        ReportViewer1.LocalReport.SetParameters(prms13)
        ReportViewer1.LocalReport.SetParameters(prms14)
        ReportViewer1.LocalReport.SetParameters(prms15)
        ReportViewer1.LocalReport.SetParameters(prms16)
        ReportViewer1.LocalReport.SetParameters(prms17)
        ReportViewer1.LocalReport.SetParameters(prms18)
        ReportViewer1.LocalReport.SetParameters(prms19)
        ReportViewer1.LocalReport.SetParameters(prms20)
        ReportViewer1.LocalReport.SetParameters(prmsDays)
        ReportViewer1.LocalReport.SetParameters(prms21)
        ReportViewer1.LocalReport.SetParameters(prms22)
        ReportViewer1.LocalReport.SetParameters(prms23)
        ReportViewer1.LocalReport.SetParameters(prms24)
        ReportViewer1.LocalReport.SetParameters(prmsMon)
        ReportViewer1.LocalReport.SetParameters(prms25)

        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the per-staff report bound as DS10 with only the title, header, currency and total
    ''' caption as parameters; the staff grouping comes from the prefilled Reports table.
    ''' </summary>
    Sub ButperStaff10()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS10")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep10.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "perStaff") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)

        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the daily overview bound as DS13 with column captions for price, discount, deletion,
    ''' item text, table, service and cashier, plus the VatInc dependent description in prmBeschr.
    ''' </summary>
    Sub ButDailyOverview13()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS13")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep13.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "r001") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prmPrice", getCaption(idLang, "price"))
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmDisc", getCaption(idLang, "UI2"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmDelete", getCaption(idLang, "o7"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmText", getCaption(idLang, "PrMenu"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmTable", getCaption(idLang, "table"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmServ", getCaption(idLang, "Serv"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", getCaption(idLang, "r011"))
        ' The same VatInc split as in the account reports: any value other than 0 or 2 adds the
        ' "F5" caption to the description.
        If VatInc = 0 Or VatInc = 2 Then
            prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & " " & getCaption(idLang, "excl"))
        Else : prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", getCaption(idLang, "F6") & ", " & getCaption(idLang, "F10") & ", " & getCaption(idLang, "F5") & " " & getCaption(idLang, "excl"))
        End If


        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)
        ReportViewer1.LocalReport.SetParameters(prms10)
        ReportViewer1.ResetPageSettings()


        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Builds the report bound as DS16 with captions for its columns and an "active" parameter that
    ''' carries a notice when Kundenzaehler is 0.
    ''' </summary>
    Sub ButKundenzaehler16()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DS16")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep16.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", getCaption(idLang, "Kz1") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("Curr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("perKund", getCaption(idLang, "kz2"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("AnzKund", getCaption(idLang, "kz1"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("RegNr", getCaption(idLang, "rgnr"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("TischNr", getCaption(idLang, "table"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)

        ' When Kundenzaehler is 0 the notice combines the "notAktiv" caption with the literal
        ' Admin/Settings path and the quoted "Kz0" caption; otherwise "active" gets two spaces, so
        ' nothing visible is printed.
        If Kundenzaehler = 0 Then
            prms8 = New Microsoft.Reporting.WinForms.ReportParameter("active", getCaption(idLang, "notAktiv") & " (Admin/Settings/ """ & getCaption(idLang, "Kz0") & """)")
        Else : prms8 = New Microsoft.Reporting.WinForms.ReportParameter("active", "  ")
        End If

        ReportViewer1.LocalReport.SetParameters(prms8)

        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Builds the report bound as DShh with the title, the "happy" caption in Xwas and the
    ''' currency. There is no period header here, so the date pickers are not read.
    ''' </summary>
    Sub ButHappyH()
        ReportViewer1.Reset()
        Dim datasource As New Microsoft.Reporting.WinForms.ReportDataSource("DShh")
        datasource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(datasource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.RepHH.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("Xwas", getCaption(idLang, "happy"))
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("Curr", Curr)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.7
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
    End Sub


    ''' <summary>
    ''' Restarts Timer2 of frm05AdminMain, which Load stopped, but only when Addi is True; otherwise
    ''' the timer stays stopped after this form closes.
    ''' </summary>
    Private Sub frmPrint00_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then frm05AdminMain.Timer2.Start()
    End Sub
End Class
