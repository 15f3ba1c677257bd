' Shows one of several local RDLC reports in ReportViewer1, chosen when the form loads by the
' shared PrintWas value. Each report routine follows the same sequence: reset the viewer, bind the
' shared DSReport "Reports" table under the data-source name its report expects, pick the embedded
' report definition, build and set ReportParameter values, size the form relative to
' Frm05AdminMain, then refresh. Some routines first query SQLite through SQLconn4 for totals
' (CalcEndSum, CalcPettySum, a discount sum). Others fill a "ReportU" table that a
' SubreportProcessing handler hands to a subreport. The routines only read "Reports" and never
' fill it, so it must hold data before the form opens. Frm05AdminMain.Timer2 is paused while the
' form is open.
Imports Microsoft.Reporting.WinForms

Public Class FrmPrint00
    ''' <summary>
    ''' Parameter holders shared by all report routines. Each routine reassigns every holder it
    ''' later passes to SetParameters, so values left from a previous report never reach the current
    ''' one. The field names do not limit their use: prmsDays and prmsMon also carry prmBeschr,
    ''' prmSort and the currency in some reports.
    ''' </summary>
    Dim prms1, prms2, prms3, prmsDays, prms4, prmsMon, prms5, prms6, prms7, prms8, prms9, prms10, prms11, prms12 As ReportParameter
    Dim prms13, prms14, prms15, prms16, prms17, prms18, prms19, prms20, prms21, prms22, prms23, prms24, prms25 As ReportParameter
    Dim prmsZwSum, prmsTotal, prmsGrTotal As ReportParameter
    ''' <summary>
    ''' Formatted text results: EndSum is filled by CalcEndSum, EndPetty by CalcPettySum, and
    ''' EndRest by ButPetcash02.
    ''' </summary>
    Dim EndSum, EndPetty, EndRest As String
    ''' <summary>
    ''' Numeric totals behind those strings: Incom comes from CalcEndSum, Petty from CalcPettySum,
    ''' and rest = Incom - Petty is computed in ButPetcash02.
    ''' </summary>
    Dim Incom, Petty, rest As Double

    ''' <summary>
    ''' Dispatches on PrintWas, comparing exact, case-sensitive strings. A value that matches no
    ''' branch loads no report, but the display mode is still switched, so the viewer stays empty.
    ''' </summary>
    Private Sub FrmPrint00_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The admin form's Timer2 is stopped for as long as this form is open.
        ' FrmPrint00_FormClosed starts it again, but only when Addi is True.
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel 'Fensterüberschrift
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
        ElseIf PrintWas = "MWST17" Then
            MWST17()
        End If
        ' Runs after the chosen routine has set up and refreshed the report, so the report opens
        ' as a page preview instead of the normal interactive view.
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub
    ''' <summary>
    ''' Computes the total of billed, undeleted sales lines dated between RepStart and RepEnd. Each
    ''' line's price is reduced by PromPerc percent; local and service are then added as percentages
    ''' of that reduced price, not of each other. Example: sellprice 100, PromPerc 10, local 5,
    ''' service 10 gives 90 + 4.5 + 9 = 103.5. When VAT is added (see the branch below) that result
    ''' is multiplied by 1 + VAT/100, so with VAT 19 the line counts as 123.165. Sets Incom and the
    ''' EndSum heading suffix.
    ''' </summary>
    Sub CalcEndSum()
        ' CreateCommand gives a fresh command each time, so parameters added in earlier calls do
        ' not pile up on the shared sqlite_cmd.
        sqlite_cmd = SQLconn4.CreateCommand
        ' VatInc 0 or 2 sums prices without VAT. Any other value adds each line's VAT rate on top.
        ' The same VatInc test picks the prmBeschr caption in the per-account and overview reports
        ' and picks the grouped query in MWST17U.
        If VatInc = 0 Or VatInc = 2 Then
            sqlite_cmd.CommandText = "SELECT Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales WHERE ((savedate) Between @RepStart And @RepEnd) and ((del) ='')  and ((billNr) > 0)"
        Else
            sqlite_cmd.CommandText = "SELECT Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales WHERE ((savedate) Between @RepStart And @RepEnd) and ((del) ='')  and ((billNr) > 0)"
        End If
        ' Both bounds are bound as strings, and SQL BETWEEN includes both ends. So savedate must
        ' be stored in a form whose string order matches the text RepStart and RepEnd produce.
        sqlite_cmd.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        sqlite_cmd.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        ' The connection is opened only for this one query and closed right after. SQLconn4 must
        ' therefore be closed when this is called, and it is left closed again for the next
        ' routine.
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader
        ' An aggregate SELECT without GROUP BY returns exactly one row even when nothing matches.
        ' In that case Sum yields NULL, which is why the IsDBNull test below decides the outcome
        ' rather than HasRows.
        sqlR.Read()
        If sqlR.HasRows = True AndAlso IsDBNull(sqlR("SumOfsellprice")) = False Then
            Incom = sqlR("SumOfsellprice")
            ' The leading " = " lets callers append EndSum directly to the RepZeit heading text.
            ' Example: a total of 1234.5 becomes " = " + caption + " 1,234.50 " + Curr. The
            ' separators follow the current culture.
            EndSum = " = " & GetCaption(idLang, "grandtotal") & Format(sqlR("SumOfsellprice"), " #,##0.00 ") & Curr
        Else
            ' With no matching sales, the heading gets no total suffix at all, while Incom becomes
            ' 0 for the subtraction in ButPetcash02.
            Incom = 0
            EndSum = ""
        End If
        sqlR.Close()
        SQLconn4.Close()
    End Sub
    ''' <summary>
    ''' Sums PettyCash.price over the same inclusive date range as the sales total. This table has
    ''' no del or billNr filter. Unlike CalcEndSum, an empty range still produces a displayed
    ''' amount: 0 formatted as " 0.00 " followed by Curr.
    ''' </summary>
    Sub CalcPettySum()
        sqlite_cmd = SQLconn4.CreateCommand
        sqlite_cmd.CommandText = "SELECT Sum(price) AS SumPetPrice from PettyCash WHERE ((savedate) Between @RepStart And @RepEnd)"
        sqlite_cmd.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        sqlite_cmd.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' The aggregate query always yields one row, so Read is not checked and only the NULL case
        ' from an empty range needs handling.
        If IsDBNull(sqlR("SumPetPrice")) = False Then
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
    ''' Used only by MWST17. When the Rep17 subreport is processed, this hands it the per-VAT rows
    ''' that MWST17U placed in the "ReportU" table, under the name DS_17U.
    ''' </summary>
    Sub SubreportProcessingEventHandler2(sender As Object, e As SubreportProcessingEventArgs)
        e.DataSources.Add(New ReportDataSource("DS_17U", DSReport.Tables("ReportU")))
    End Sub
    ''' <summary>
    ''' Daily income report (Rep01, data source DS01). Its heading is the localized title, the two
    ''' date pickers' text and, when there are sales in range, the grand total from CalcEndSum.
    ''' </summary>
    Sub DayIncome01()
        ' Reset drops the previous report definition, data sources and handlers state of the
        ' viewer. Without it, a report opened earlier in this viewer would keep its sources and
        ' the new DS name would be added beside them.
        ReportViewer1.Reset()
        Dim ReportDataSource01 As New ReportDataSource("DS01", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource01)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep01.rdlc"
        ' Must run before prms2 is built, because the heading reads EndSum. If it ran later, the
        ' heading would show whatever total the previous call left in the field.
        CalcEndSum()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "r009") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text & EndSum)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)

        prmsZwSum = New Microsoft.Reporting.WinForms.ReportParameter("prmZwSum", GetCaption(idLang, "sum"))
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "total"))

        ' Each parameter name must exist in the embedded RDLC definition. A name that the report
        ' does not declare makes SetParameters fail, so names here and in the .rdlc have to be
        ' changed together.
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsZwSum)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ' The form is sized from the admin form's height. Example: an admin height of 1000 gives a
        ' form 980 high and 700 wide (0.7 × height), placed 10 pixels below and 50 pixels right of
        ' the admin form's corner. The per-day and per-month reports use 1.3 instead, giving 1300
        ' wide.
        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Petty-cash report: the main report Rep02_Haupt shows income, petty-cash payouts and the
    ''' remainder. A subreport lists the individual PettyCash rows through DS_02_Unter. Example:
    ''' Incom 500 and Petty 120.5 give rest 379.5, shown as "379.50 " plus Curr.
    ''' </summary>
    Sub ButPetcash02()                          'pett-cash report'
        ReportViewer1.Reset()
        Dim ReportDataSource02 As New ReportDataSource("DS_02_Haupt", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource02)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep02_Haupt.rdlc"
        ' Call order matters. CalcEndSum sets Incom and CalcPettySum sets Petty, and both must be
        ' done before rest is computed on the next line.
        CalcEndSum()
        CalcPettySum()
        rest = Incom - Petty
        ' Unlike EndPetty, this format string has no leading space, so the rest amount starts
        ' directly with its digits.
        EndRest = Format(rest, "#,##0.00 ") & Curr
        ' Fills "ReportU" before RefreshReport, so the subreport handler finds the petty-cash rows
        ' when the subreport renders.
        Rep02_U_Bericht()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "monout") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)

        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmGrandTotal", GetCaption(idLang, "grandtotal"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmCashier", GetCaption(idLang, "r011"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmPayment", GetCaption(idLang, "monout"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmSummary", GetCaption(idLang, "sum"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmIncome", GetCaption(idLang, "r014"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmRestbetrag", GetCaption(idLang, "45"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmEinnahme", GetCaption(idLang, "income"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmAusgaben", GetCaption(idLang, "R37"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmRest", GetCaption(idLang, "rest"))

        ' Formats Incom directly rather than using EndSum. Because of that, an empty sales range
        ' shows "0.00 " plus Curr here instead of an empty string.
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
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ' The handler is attached before RefreshReport because the SubreportProcessing event fires
        ' during rendering. Without it, the subreport would have no DS_02_Unter source.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf Me.SubreportProcessingEventHandler1
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Loads the detail rows for the petty-cash subreport into DSReport's "ReportU" table. It uses
    ''' the same inclusive RepStart–RepEnd string range as CalcPettySum, so the listed rows match
    ''' the summed amount.
    ''' </summary>
    Sub Rep02_U_Bericht()
        PrintSQL = "SELECT id, text, billNr, price, Cashier, SaveDate FROM pettycash WHERE (((SaveDate) Between @RepStart And @RepEnd))"
        ReportU = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportU.SelectCommand.Parameters.AddWithValue("@RepStart", CStr(RepStart))
        ReportU.SelectCommand.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
        SQLconn4.Open()
        ' Fill creates "ReportU" in DSReport when it is absent. The adapter is kept in the shared
        ' ReportU field.
        ReportU.Fill(DSReport, "ReportU")
        SQLconn4.Close()
    End Sub
    ''' <summary>
    ''' Supplies "ReportU" under the name DS_02_Unter whenever a subreport of the current report is
    ''' processed. It is attached by both ButPetcash02 and ButBillNr03.
    ''' </summary>
    Sub SubreportProcessingEventHandler1(sender As Object, e As SubreportProcessingEventArgs)
        e.DataSources.Add(New ReportDataSource("DS_02_Unter", DSReport.Tables("ReportU")))
    End Sub

    ''' <summary>
    ''' Bill-number report (Rep03, DS03). Its heading carries the EndSum total, so CalcEndSum must
    ''' run first. It also attaches the same subreport handler as the petty-cash report, which
    ''' returns whatever "ReportU" currently holds.
    ''' </summary>
    Sub ButBillNr03()                           'billNumber report'
        ReportViewer1.Reset()
        Dim ReportDataSource03 As New ReportDataSource("DS03", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource03)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep03.rdlc"
        CalcEndSum()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "billnr") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text & EndSum)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("PrmSumme", GetCaption(idLang, "sum"))
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)

        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf Me.SubreportProcessingEventHandler1
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Per-day report (Rep04, DS04). The report shows payment-type columns, whose headers are taken
    ''' from the print-layout captions through GetCaptionPr with keys ZaA to ZaO. It has no
    ''' grand-total suffix in the heading, and the form is drawn wider (1.3 × height) to fit the
    ''' columns.
    ''' </summary>
    Sub ButperDay04()                     'per-day billNumber report'
        ReportViewer1.Reset()
        Dim ReportDataSource04 As New ReportDataSource("DS04", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource04)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep04.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "perday") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)

        ' prmsDays carries the prmSort caption here. ButperMonth06 sends the same parameter name
        ' with a month caption instead.
        prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmSort", GetCaption(idLang, "t008"))

        ' Tranlation is called just before the GetCaptionPr(PrLayout, ...) lookups, in the same
        ' position as in ButperMonth06. Keep new payment captions after this call.
        Tranlation()
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", GetCaptionPr(PrLayout, "ZaA"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmVisa", GetCaptionPr(PrLayout, "ZaB"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmMaster", GetCaptionPr(PrLayout, "ZaC"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmAmex", GetCaptionPr(PrLayout, "ZaD"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmBarter", GetCaptionPr(PrLayout, "ZaE"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCity", GetCaptionPr(PrLayout, "ZaF"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmCredit", GetCaptionPr(PrLayout, "ZaK"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmChecks", GetCaptionPr(PrLayout, "ZaS"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmOther", GetCaptionPr(PrLayout, "ZaO"))

        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))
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
        Me.Height = Frm05AdminMain.Height - 20
        ' A wider form than the 0.7 ratio used elsewhere: with an admin height of 1000 this gives
        ' 1300 wide.
        Me.Width = Frm05AdminMain.Height * 1.3
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Per-month report (Rep06, DS06). It mirrors ButperDay04, including the payment-type captions
    ''' and the wider form. The only difference is that prmSort carries the month caption through
    ''' prmsMon.
    ''' </summary>
    Sub ButperMonth06()                     'per-month billNumber report'
        ReportViewer1.Reset()
        Dim ReportDataSource06 As New ReportDataSource("DS06", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource06)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep06.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "permonth") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)

        prmsMon = New Microsoft.Reporting.WinForms.ReportParameter("prmSort", GetCaption(idLang, "month"))

        Tranlation()
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", GetCaptionPr(PrLayout, "ZaA"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmVisa", GetCaptionPr(PrLayout, "ZaB"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmMaster", GetCaptionPr(PrLayout, "ZaC"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmAmex", GetCaptionPr(PrLayout, "ZaD"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmBarter", GetCaptionPr(PrLayout, "ZaE"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCity", GetCaptionPr(PrLayout, "ZaF"))
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmCredit", GetCaptionPr(PrLayout, "ZaK"))
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prmChecks", GetCaptionPr(PrLayout, "ZaS"))
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prmOther", GetCaptionPr(PrLayout, "ZaO"))

        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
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
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 1.3
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Per-menu report (Rep07, DS07). Its heading includes the EndSum total. It also sets captions
    ''' for one bar and three kitchen sections, the currency, and the prmEK, prmVK and prmWin column
    ''' headers, which are shared with Butperacc08.
    ''' </summary>
    Sub Butpermenu07()                      'billNumber per-menu report'
        ReportViewer1.Reset()
        Dim ReportDataSource07 As New ReportDataSource("DS07", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource07)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep07.rdlc"
        ' Fills EndSum for the heading; it must precede the prms2 construction.
        CalcEndSum()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "permenu") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text & EndSum)

        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prmBar", GetCaption(idLang, "b1"))
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit1", GetCaption(idLang, "k"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit2", GetCaption(idLang, "s"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmKit3", GetCaption(idLang, "s3"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmCurr", Curr)

        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("prmEK", GetCaption(idLang, "k008"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmVK", GetCaption(idLang, "k009"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmWin", GetCaption(idLang, "win"))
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
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Per-account report (Rep08, DS08). Each revenue account number from 8000 to 8080 in steps of
    ''' 5, plus 8081, gets its label from the AccTxt column of AccT, passed as parameter
    ''' prm&lt;number&gt;. The prmBeschr text tells which price parts the figures exclude, following
    ''' the same VatInc rule as CalcEndSum.
    ''' </summary>
    Sub Butperacc08()                       'per-Account Report'
        ReportViewer1.Reset()
        Dim ReportDataSource08 As New ReportDataSource("DS08", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource08)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep08.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "peraccnet") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "total"))
        ' With VatInc 0 or 2 the description lists two excluded items. With any other value a
        ' third caption (F5) is added, matching the VAT-added branch of the sales-total query.
        If VatInc = 0 Or VatInc = 2 Then
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & " " & GetCaption(idLang, "excl"))
        Else
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & ", " & GetCaption(idLang, "F5") & " " & GetCaption(idLang, "excl"))
        End If
        ' A single DataView over AccT is refiltered for each account. view(0) takes the first row
        ' that matches, so each of these account numbers needs a row in AccT; otherwise indexing
        ' the empty view throws before the report is shown.
        Dim view As New DataView(AccT)
        view.RowFilter = "AccNr = 8000"
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prm8000", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8005"
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prm8005", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8010"
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prm8010", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8015"
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prm8015", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8020"
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prm8020", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8025"
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prm8025", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8030"
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prm8030", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8035"
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prm8035", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8040"
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prm8040", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8045"
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prm8045", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8050"
        prms13 = New Microsoft.Reporting.WinForms.ReportParameter("prm8050", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8055"
        prms14 = New Microsoft.Reporting.WinForms.ReportParameter("prm8055", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8060"
        prms15 = New Microsoft.Reporting.WinForms.ReportParameter("prm8060", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8065"
        prms16 = New Microsoft.Reporting.WinForms.ReportParameter("prm8065", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8070"
        prms17 = New Microsoft.Reporting.WinForms.ReportParameter("prm8070", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8075"
        prms18 = New Microsoft.Reporting.WinForms.ReportParameter("prm8075", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8080"
        prms19 = New Microsoft.Reporting.WinForms.ReportParameter("prm8080", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8081"
        ' 8081 breaks the step-of-5 pattern. The parameter name must stay prm8081 to match the
        ' report definition.
        prms20 = New Microsoft.Reporting.WinForms.ReportParameter("prm8081", view(0)("AccTxt").ToString)


        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("prmEK", GetCaption(idLang, "k008"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmVK", GetCaption(idLang, "k009"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmWin", GetCaption(idLang, "win"))
        ' prmGrTotal is only used by this report. Rep09 instead uses prmTotal for the grand-total
        ' caption.
        prmsGrTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmGrTotal", GetCaption(idLang, "grandtotal"))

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
        ReportViewer1.LocalReport.SetParameters(prmsDays)
        ReportViewer1.LocalReport.SetParameters(prmsGrTotal)

        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Second per-account report (Rep09, DS09). It uses the same account labels and prmBeschr rule
    ''' as Butperacc08, plus gross, net and discount captions and the currency. It also passes the
    ''' summed discount amount as prmValDisc.
    ''' </summary>
    Sub Butperacc09()                       'per-Account Report'
        ReportViewer1.Reset()
        Dim ReportDataSource09 As New ReportDataSource("DS09", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource09)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep09.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "peracc") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))
        If VatInc = 0 Or VatInc = 2 Then
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & " " & GetCaption(idLang, "excl"))
        Else
            prmsDays = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & ", " & GetCaption(idLang, "F5") & " " & GetCaption(idLang, "excl"))
        End If
        Dim view As New DataView(AccT)
        view.RowFilter = "AccNr = 8000"
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prm8000", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8005"
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prm8005", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8010"
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prm8010", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8015"
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prm8015", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8020"
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prm8020", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8025"
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prm8025", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8030"
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prm8030", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8035"
        prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prm8035", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8040"
        prms11 = New Microsoft.Reporting.WinForms.ReportParameter("prm8040", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8045"
        prms12 = New Microsoft.Reporting.WinForms.ReportParameter("prm8045", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8050"
        prms13 = New Microsoft.Reporting.WinForms.ReportParameter("prm8050", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8055"
        prms14 = New Microsoft.Reporting.WinForms.ReportParameter("prm8055", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8060"
        prms15 = New Microsoft.Reporting.WinForms.ReportParameter("prm8060", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8065"
        prms16 = New Microsoft.Reporting.WinForms.ReportParameter("prm8065", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8070"
        prms17 = New Microsoft.Reporting.WinForms.ReportParameter("prm8070", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8075"
        prms18 = New Microsoft.Reporting.WinForms.ReportParameter("prm8075", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8080"
        prms19 = New Microsoft.Reporting.WinForms.ReportParameter("prm8080", view(0)("AccTxt").ToString)
        view.RowFilter = "AccNr = 8081"
        prms20 = New Microsoft.Reporting.WinForms.ReportParameter("prm8081", view(0)("AccTxt").ToString)

        prms21 = New Microsoft.Reporting.WinForms.ReportParameter("Verkaufs", GetCaption(idLang, "LagSell"))
        prms22 = New Microsoft.Reporting.WinForms.ReportParameter("prmGrosTot", GetCaption(idLang, "TotBrut"))
        prms23 = New Microsoft.Reporting.WinForms.ReportParameter("prmNetTot", GetCaption(idLang, "TotNet"))
        prms24 = New Microsoft.Reporting.WinForms.ReportParameter("permDiscount", GetCaption(idLang, "UI2"))
        ' prmsMon is reused here to carry the currency symbol under the name prmCurr.
        prmsMon = New Microsoft.Reporting.WinForms.ReportParameter("prmCurr", Curr)
        ' Stays 0 when the query finds no discounted lines, because a Double starts at 0 and the
        ' NULL case below maps to 0.
        Dim ValDisc As Double
        sqlite_cmd = SQLconn4.CreateCommand
        ' Sums the discount amount sellprice × PromPerc / 100 over undeleted lines with a positive
        ' PromPerc. Example: sellprice 50 with PromPerc 20 adds 10. Unlike CalcEndSum there is no
        ' billNr filter. The dates are written into the SQL text rather than bound as parameters,
        ' so they are compared in the form RepStart and RepEnd take as literals.
        sqlite_cmd.CommandText = "SELECT Sum((([sellprice]*[PromPerc])/100)) AS SumDiscount From sales WHERE ((savedate) Between " & RepStart & "  And " & RepEnd & " ) AND (((PromPerc)>0) AND ([del] = ''))"
        SQLconn4.Open()
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows = True Then
            ' Sum over no rows returns NULL, which IIf turns into 0. IIf evaluates both arguments,
            ' but reading the column twice is harmless here.
            ValDisc = IIf(IsDBNull(sqlR("SumDiscount")), 0, sqlR("SumDiscount"))
        End If
        sqlR.Close()
        SQLconn4.Close()
        ' The Double is converted implicitly to the String that ReportParameter takes, using the
        ' current culture's decimal separator. Any formatting must happen in the report.
        prms25 = New Microsoft.Reporting.WinForms.ReportParameter("prmValDisc", ValDisc)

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
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Per-staff report (Rep10, DS10). It sets only the title, the date heading, the currency and
    ''' the grand-total caption; the figures come from the "Reports" table.
    ''' </summary>
    Sub ButperStaff10()                     'per-Staff Report'
        ReportViewer1.Reset()
        Dim ReportDataSource10 As New ReportDataSource("DS10", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource10)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep10.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "perStaff") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("PrmCurr", Curr)
        prmsTotal = New Microsoft.Reporting.WinForms.ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Daily overview report (Rep13, DS13). Its column captions cover price, discount, deletion,
    ''' item text, table, service and cashier. prms10 carries the same VatInc-dependent prmBeschr
    ''' text as the per-account reports.
    ''' </summary>
    Sub ButDailyOverview13()                'Daily Overview'
        ReportViewer1.Reset()
        Dim ReportDataSource13 As New ReportDataSource("DS13", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource13)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep13.rdlc"

        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "r001") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prmPrice", GetCaption(idLang, "price"))
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmDisc", GetCaption(idLang, "UI2"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmDelete", GetCaption(idLang, "o7"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmText", GetCaption(idLang, "PrMenu"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmTable", GetCaption(idLang, "table"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmServ", GetCaption(idLang, "Serv"))
        prms9 = New Microsoft.Reporting.WinForms.ReportParameter("prmCash", GetCaption(idLang, "r011"))
        ' Same two-caption versus three-caption rule as Butperacc08, keyed on VatInc.
        If VatInc = 0 Or VatInc = 2 Then
            prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & " " & GetCaption(idLang, "excl"))
        Else
            prms10 = New Microsoft.Reporting.WinForms.ReportParameter("prmBeschr", GetCaption(idLang, "F6") & ", " & GetCaption(idLang, "F10") & ", " & GetCaption(idLang, "F5") & " " & GetCaption(idLang, "excl"))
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
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Customer-counter report (Rep16, DS16). It sets the captions for the per-customer,
    ''' customer-count, register and table columns, plus an "active" notice.
    ''' </summary>
    Sub ButKundenzaehler16()                         'Costumerzaehler'
        ReportViewer1.Reset()
        Dim ReportDataSource16 As New ReportDataSource("DS16", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource16)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep16.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "Kz1") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("Curr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("perKund", GetCaption(idLang, "kz2"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("AnzKund", GetCaption(idLang, "kz1"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("RegNr", GetCaption(idLang, "rgnr"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("TischNr", GetCaption(idLang, "table"))
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)

        ' When Kundenzaehler is 0, the "active" parameter carries a not-active caption followed by
        ' the settings path in parentheses, with the Kz0 caption in quotes. Otherwise it is two
        ' spaces, a blank but non-empty value.
        If Kundenzaehler = 0 Then       'to show if active
            prms8 = New Microsoft.Reporting.WinForms.ReportParameter("active", GetCaption(idLang, "notAktiv") & " (Admin/Settings/ """ & GetCaption(idLang, "Kz0") & """)")
        Else
            prms8 = New Microsoft.Reporting.WinForms.ReportParameter("active", "  ")
        End If
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' VAT report (Rep17, DS17). The heading carries the EndSum total from CalcEndSum. MWST17U
    ''' fills "ReportU" with one gross total per VAT rate, and SubreportProcessingEventHandler2
    ''' passes that table to the subreport as DS_17U.
    ''' </summary>
    Sub MWST17()
        ReportViewer1.Reset()
        Dim ReportDataSource17 As New ReportDataSource("DS17", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource17)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep17.rdlc"
        ' Both queries run before the parameters are built: CalcEndSum supplies EndSum for the
        ' heading, and MWST17U fills the subreport's table.
        CalcEndSum()
        MWST17U()
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("RepZeit", GetCaption(idLang, "r009") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text & EndSum)
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("prmCurr", Curr)
        prms4 = New Microsoft.Reporting.WinForms.ReportParameter("prmTxtBrutto", GetCaption(idLang, "TotBrut"))
        prms5 = New Microsoft.Reporting.WinForms.ReportParameter("prmTextTotal", GetCaption(idLang, "R16"))
        prms6 = New Microsoft.Reporting.WinForms.ReportParameter("prmMwst", GetCaptionPr(PrLayout, "Bill_F5"))
        prms7 = New Microsoft.Reporting.WinForms.ReportParameter("prmNetto", GetCaption(idLang, "TotNet"))
        prms8 = New Microsoft.Reporting.WinForms.ReportParameter("prmincl", GetCaption(idLang, "incl"))

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)

        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf Me.SubreportProcessingEventHandler2
        ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Groups the same sales filter and price formula as CalcEndSum by VAT rate, sorted by rate,
    ''' into "ReportU" with columns VAT and Brutto. So the Brutto values add up to CalcEndSum's
    ''' total. Example: lines worth 103.5 at VAT 7 and 50 at VAT 19, with VAT added, give rows
    ''' 110.745 and 59.5.
    ''' </summary>
    Sub MWST17U()
        ' Same VatInc switch as CalcEndSum. Both queries must use the same branch, or the per-rate
        ' rows would no longer add up to the heading total.
        If VatInc = 0 Or VatInc = 2 Then
            PrintSQL = "SELECT VAT, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS Brutto From sales WHERE ((savedate) Between @RepStart And @RepEnd) and (((del) = '')) and ((billNr) > 0) GROUP BY VAT ORDER BY VAT"
            ReportU = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportU.SelectCommand.Parameters.AddWithValue("@RepStart", CStr(RepStart))
            ReportU.SelectCommand.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
            SQLconn4.Open()
            ReportU.Fill(DSReport, "ReportU")
            SQLconn4.Close()
        Else
            PrintSQL = "SELECT VAT, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS Brutto From sales WHERE ((savedate) Between @RepStart And @RepEnd) and (((del) = '')) and ((billNr) > 0) GROUP BY VAT ORDER BY VAT"
            ReportU = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportU.SelectCommand.Parameters.AddWithValue("@RepStart", CStr(RepStart))
            ReportU.SelectCommand.Parameters.AddWithValue("@RepEnd", CStr(RepEnd))
            SQLconn4.Open()
            ReportU.Fill(DSReport, "ReportU")
            SQLconn4.Close()
        End If


    End Sub

    ''' <summary>
    ''' Happy-hour report (RepHH, DShh). It sets only the title, a caption in parameter Xwas and the
    ''' currency. There is no date-range heading, although the form uses the same sizing as the
    ''' other reports.
    ''' </summary>
    Sub ButHappyH()                     'Happy Hour'
        ReportViewer1.Reset()
        Dim ReportDataShh As New ReportDataSource("DShh", DSReport.Tables("Reports"))
        ReportViewer1.LocalReport.DataSources.Add(ReportDataShh)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.RepHH.rdlc"
        prms1 = New Microsoft.Reporting.WinForms.ReportParameter("Titel01", Owner1)
        prms2 = New Microsoft.Reporting.WinForms.ReportParameter("Xwas", GetCaption(idLang, "happy"))
        prms3 = New Microsoft.Reporting.WinForms.ReportParameter("Curr", Curr)
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.7
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
    End Sub


    ''' <summary>
    ''' Restarts the admin form's Timer2, which FrmPrint00_Load stopped, but only when Addi is True.
    ''' Otherwise the timer stays stopped after this form closes.
    ''' </summary>
    Private Sub FrmPrint00_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If

    End Sub
End Class
