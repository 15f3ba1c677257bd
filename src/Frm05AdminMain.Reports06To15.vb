' Builds and runs the sales and staff-time reports behind buttons 06 to 15 of the admin form.
' Every handler first rejects an inverted RepStart/RepEnd range. Most then show the FrmXmessage
' notice when VArt is "F" and otherwise run a report; the daily overview and lady-drink handlers
' skip that VArt check. A report handler sets PrintWas, builds PrintSQL with the range pasted in
' as literals, refills DSReport through a fresh SQLiteDataAdapter on SQLconn4, then either calls
' KeineDaten or opens a print form depending on whether ReportT has rows. The shared DSReport,
' ReportA, PrintWas and PrintSQL fields are overwritten by each click, so only the most recent
' report's data survives.
Imports System.Data.SQLite

Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Monthly takings split by payment code. Each row is one month key with a summed amount per
    ''' payment column plus an overall Total.
    ''' </summary>
    Private Sub ButperMonth06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperMonth06.Click
        ' Between is inclusive at both ends, so equal start and end values are allowed; only a
        ' start strictly after the end is refused, and the date picker is refocused so the user
        ' can correct it.
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' When VArt is "F" no query runs at all; the user only sees the localized "Free" caption
        ' and the DistriWWW text in FrmXmessage.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            ' PrintWas is set before the query so it already names this report when FrmPrint00
            ' opens.
            PrintWas = "ButperMonth06"
            Dim Paywith As String = "paywith"

            ' VatInc 0 or 2 selects the amounts without VAT; any other value selects the query
            ' that adds VAT on top. Both queries share the same per-line base formula.
            If VatInc = 0 Or VatInc = 2 Then
                ' Per line: discounted = sellprice minus PromPerc percent, plus local and service
                ' percentages of that discounted price. Example: sellprice 100, PromPerc 10, local
                ' 5, service 10 gives 90 + 4.5 + 9 = 103.5. Codes 'A' and 'x' are added together
                ' into Cash. Non-matching rows give the text '0', which SUM reads as zero. Total
                ' sums every row whatever its code, so it can exceed the listed columns when other
                ' codes occur. Grouping and ordering use the first six characters of SaveDate, and
                ' only rows with BillNr above zero and an empty del are counted.
                PrintSQL = "SELECT substr(SaveDate,1,6) AS Mon, Sum(Case(" & Paywith & ")WHEN 'A' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) + Sum(Case(" & Paywith & ")WHEN 'x' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS Cash, Sum(Case(" & Paywith & ")WHEN 'B' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Visa, Sum(Case(" & Paywith & ")WHEN 'C' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Master, Sum(Case(" & Paywith & ")WHEN 'D' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Amex, Sum(Case(" & Paywith & ")WHEN 'E' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Barter, Sum(Case(" & Paywith & ")WHEN 'F' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Cityledger, Sum(Case(" & Paywith & ")WHEN 'K' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Credit, Sum(Case(" & Paywith & ")WHEN 'S' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Checks, Sum(Case(" & Paywith & ")WHEN 'O' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Other, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Total FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY substr(SaveDate,1,6) ORDER BY substr(SaveDate,1,6)"
            Else
                ' Same columns as the non-VAT query, but each line's base amount is multiplied by
                ' (1 + VAT/100). Continuing the example, 103.5 with VAT 7 becomes 103.5 + 7.245 =
                ' 110.745.
                PrintSQL = "SELECT substr(SaveDate,1,6) AS Mon, Sum(Case(" & Paywith & ")WHEN 'A' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) + Sum(Case(" & Paywith & ")WHEN 'x' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS Cash, Sum(Case(" & Paywith & ")WHEN 'B' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Visa, Sum(Case(" & Paywith & ")WHEN 'C' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Master, Sum(Case(" & Paywith & ")WHEN 'D' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Amex, Sum(Case(" & Paywith & ")WHEN 'E' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Barter, Sum(Case(" & Paywith & ")WHEN 'F' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Cityledger, Sum(Case(" & Paywith & ")WHEN 'K' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Credit, Sum(Case(" & Paywith & ")WHEN 'S' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Checks, Sum(Case(" & Paywith & ")WHEN 'O' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Other, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS Total FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY substr(SaveDate,1,6) ORDER BY substr(SaveDate,1,6)"
            End If

            ' DSReport is cleared first so rows left over from the previous report do not mix with
            ' this fill.
            DSReport.Clear()
            ' A new adapter is built for each click, so ReportA always carries the SQL of the
            ' latest report.
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            ' An empty result goes to KeineDaten, and the print form is never opened with no rows.
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                FrmPrint00.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Per-item totals grouped by makeby and sellNR. Unlike the monthly report, this one filters on
    ''' SellDatum rather than SaveDate and has no BillNr condition, so unbilled lines are included
    ''' as long as del is empty.
    ''' </summary>
    Private Sub Butpermenu07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butpermenu07.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            PrintWas = "Butpermenu07"

            ' The same VatInc rule as the monthly report picks whether VAT is added to
            ' SumSellPrice; SumSellIn is summed as stored in both cases.
            If VatInc = 0 Or VatInc = 2 Then
                ' AnzS counts lines per group. MIN(sellTxt2) returns one text per group, which
                ' matters only when a sellNR carries differing texts.
                PrintSQL = "SELECT makeby, Count(sellNR) AS AnzS, sellNR, MIN(sellTxt2) AS SaleTxt, Sum(sellin) AS SumSellIn, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS SumSellPrice FROM sales WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ") AND ((del) = '')) GROUP BY makeby, sellNR"
            Else
                ' Identical grouping to the non-VAT query; only SumSellPrice is multiplied by (1 +
                ' VAT/100).
                PrintSQL = "SELECT makeby, Count(sellNR) AS AnzS, sellNR, MIN(sellTxt2) AS SaleTxt, Sum(sellin) AS SumSellIn, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS SumSellPrice FROM sales WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ") AND ((del) = '')) GROUP BY makeby, sellNR"
            End If

            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                FrmPrint00.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Per-account item totals. Only the promotion discount is applied, never local, service or
    ''' VAT, and VatInc is not consulted.
    ''' </summary>
    Private Sub Butperacc08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butperacc08.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            PrintWas = "Butperacc08"
            ' Grouping also by PromPerc means the same item sold at two discount rates appears as
            ' two rows under one Konto. Example: sellprice 50 at PromPerc 20 adds 40 to
            ' SumSellPrice. Items with sellNr of 100000 or more are excluded, and the results are
            ' ordered by Konto.
            PrintSQL = "SELECT Count(sellNR) AS AnzSellNR, Konto, sellNR, MAX(sellTxt2) AS saletext, sum(sellIn) as SumsellIn, Sum([sellprice]-(([sellprice]*[PromPerc])/100)) AS SumSellPrice, PromPerc From sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0) AND ((del) = '' AND ((sellNr) < 100000)) GROUP BY Konto, sellNR, PromPerc Order By (Konto)"
            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                FrmPrint00.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accounting totals per Konto and item, based on raw sellprice with no discount, surcharge or
    ''' VAT applied.
    ''' </summary>
    Private Sub ButAccounting09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAccounting09.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            '  It does Not take Tips And Outpay into account 

            PrintWas = "Butperacc09"

            ' Uses the same billed, non-deleted, sellNr-below-100000 filter as the per-account
            ' report, but PromPerc is neither applied nor grouped, so each item shows a single row
            ' per Konto.
            PrintSQL = "SELECT Count(sellNR) AS AnzSellNR, Konto, sellNR, MIN(sellTxt2) AS saletext, Sum(sellprice) AS SumSellPrice From sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0) AND ((del) = '' AND ((sellNr) < 100000)) GROUP BY Konto, sellNR Order By (Konto)"

            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                FrmPrint00.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Revenue per servicename over billed, non-deleted lines, with VAT added only when VatInc is
    ''' neither 0 nor 2.
    ''' </summary>
    Private Sub ButperStaff10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperStaff10.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            PrintWas = "ButperStaff10"

            If VatInc = 0 Or VatInc = 2 Then
                ' Rows are ranked by the plain sum of sellprice, not by the computed
                ' Summevonsellprice, so discounts and surcharges do not affect the ordering.
                PrintSQL = "SELECT servicename, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as Summevonsellprice From sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' GROUP BY servicename ORDER BY Sum(sellprice) desc"
            Else
                ' As in the non-VAT query, ordering uses the raw sellprice sum while the displayed
                ' column includes VAT.
                PrintSQL = "SELECT servicename, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice From sales WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' GROUP BY servicename ORDER BY Sum(sellprice) desc"
            End If

            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                FrmPrint00.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Revenue per tablename using the same per-line formula and filters as the staff report,
    ''' ordered alphabetically by tablename.
    ''' </summary>
    Private Sub Butpertable11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butpertable11.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            PrintWas = "Butpertable11"

            If VatInc = 0 Or VatInc = 2 Then
                PrintSQL = "SELECT tablename, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as Summevonsellprice From sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' GROUP BY tablename ORDER BY tablename"
            Else
                PrintSQL = "SELECT tablename, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice From sales WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' GROUP BY tablename ORDER BY tablename"
            End If

            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                ' This report is printed through FrmPrint14, the same form the lady-drink report
                ' uses, rather than FrmPrint00.
                FrmPrint14.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the range and VArt checks, this handler runs no query and does not touch PrintWas,
    ''' PrintSQL or DSReport; everything is left to FrmPrint12.
    ''' </summary>
    Private Sub ButTimeFrame12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTimeFrame12.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub

        End If

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            FrmPrint12.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Line-by-line listing of sales in the range. It runs even when VArt is "F", because this
    ''' handler has no VArt check.
    ''' </summary>
    Private Sub ButDailyOverview13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDailyOverview13.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        PrintWas = "13ButDailyOverview"
        ' No del or BillNr filter is applied, so deleted and unbilled lines are listed too; del
        ' and PromPerc are returned as raw columns, and lines are sorted by [date] then [time].
        PrintSQL = "SELECT [date], [time], cashier, servicename, tablename, tablecolor, sellNR, sellTxt, sellTxt2, sellprice, PromPerc, [del], SellDatum FROM sales WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ")) ORDER BY [date], [time]"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint00.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Counts lady-drink lines per LadyNr, LadyName and LadyArt over non-deleted sales in the
    ''' SaveDate range; like the daily overview, it has no VArt check.
    ''' </summary>
    Private Sub ButLadyDrinks14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLadyDrinks14.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        PrintWas = "14ButLadyDrinks"

        ' HAVING LadyArt > 0 discards groups whose LadyArt is zero or negative, so ordinary sales
        ' without a lady entry never appear. Lanz is the line count for each remaining group.
        PrintSQL = "SELECT LadyNr, LadyName, LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') GROUP BY LadyNr, LadyName, LadyArt Having (((LadyArt) > 0)) ORDER BY LadyNr"

        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint14.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Staff clock-in report read from the StaffTime table, not from sales; PrintWas is left
    ''' unchanged here.
    ''' </summary>
    Private Sub ButStaffTime15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButStaffTime15.Click
        If RepStart > RepEnd Then ' First Year or last Year entries are wrong
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub

        End If
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
        Else
            ' ZeitDatum is compared with the same pasted range values as the sales reports, and
            ' rows are ordered by ZeitIn.
            PrintSQL = "SELECT  ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut From StaffTime WHERE (((ZeitDatum) Between " & RepStart & " And " & RepEnd & "))  ORDER BY ZeitIn"

            DSReport.Clear()
            ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
            ReportA.Fill(DSReport, "Reports")
            If ReportT.Rows.Count = 0 Then
                KeineDaten()
            Else
                ' FrmPrint15 is opened only when ReportT has rows; otherwise KeineDaten handles
                ' the empty case, as in the other reports.
                FrmPrint15.ShowDialog()
            End If
        End If
    End Sub

End Class
