' Click handlers on the admin form that each build one SQLite report over the sales table, or over
' staff times, and open a print dialog for it. Every handler first rejects a range where RepStart
' is greater than RepEnd, and most then stop with a message when VArt is "F". A handler that
' builds a query stores its SQL in PrintSQL, and usually a tag in PrintWas. It then clears
' DSReport, fills it into the "Reports" table through a new SQLiteDataAdapter on SQLconn4, and
' shows a print form only when ReportT has rows. The amount columns repeat one price formula, with
' VAT added on top unless VatInc is 0 or 2.
Imports System.Data.SQLite

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds per-month totals split by the payment code in paywith. Cash adds codes 'A' and 'x'.
    ''' B, C, D, E, F, K, S and O each fill their own column. Total sums every matching row whatever
    ''' its code, so a row with any other code appears only in Total.
    ''' </summary>
    Private Sub ButperMonth06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperMonth06.Click
        ' The range is checked before any query is built, so an inverted range never reaches the
        ' database. Focus goes back to the first picker so the user can correct it.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' When VArt is "F" no report is produced. The shared message fields are filled from
        ' captions and DistriWWW, and frmXmessage is shown modally instead.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If

        PrintWas = "ButperMonth06"
        ' SVM holds the column name spliced into every CASE below, so the payment column is named
        ' in this one string.
        Dim SVM As String = "paywith"
        ' Per row, net = sellprice - sellprice*PromPerc/100, and the amount is net + net*local/100
        ' + net*service/100. Example: sellprice 100, PromPerc 10, local 5 and service 10 give 90 +
        ' 4.5 + 9 = 103.5. VatInc 0 or 2 takes this branch and adds no VAT.
        If VatInc = 0 Or VatInc = 2 Then
            ' RepStart and RepEnd are concatenated into the text without quotes, so Between
            ' compares savedate against them as bare literals. Rows are grouped and ordered by the
            ' first six characters of SaveDate, so rows sharing those characters form one output
            ' row.
            PrintSQL = "SELECT substr(SaveDate,1,6) AS Mon, " _
                          & "Sum(Case(" & SVM & ")WHEN 'A' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) + Sum(Case(" _
                          & SVM & ")WHEN 'x' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS Cash, " _
                          & "Sum(Case(" & SVM & ")WHEN 'B' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Visa, " _
                          & "Sum(Case(" & SVM & ")WHEN 'C' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Master, " _
                          & "Sum(Case(" & SVM & ")WHEN 'D' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Amex, " _
                          & "Sum(Case(" & SVM & ")WHEN 'E' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Barter, " _
                          & "Sum(Case(" & SVM & ")WHEN 'F' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Cityledger, " _
                          & "Sum(Case(" & SVM & ")WHEN 'K' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Credit, " _
                          & "Sum(Case(" & SVM & ")WHEN 'S' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Checks, " _
                          & "Sum(Case(" & SVM & ")WHEN 'O' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Other, " _
                          & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Total " _
                          & "FROM sales " _
                          & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " _
                          & "GROUP BY substr(SaveDate,1,6) " _
                          & "ORDER BY substr(SaveDate,1,6)"
        Else
            ' Any other VatInc value adds the same amount times VAT/100 on top. With VAT 7, the
            ' 103.5 example becomes 103.5 + 7.245 = 110.745. As in the other branch, only rows
            ' with BillNr above 0 and an empty del are counted.
            PrintSQL = "SELECT substr(SaveDate,1,6) AS Mon, " _
                          & "Sum(Case(" & SVM & ")WHEN 'A' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) + Sum(Case(" _
                          & SVM & ")WHEN 'x' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS Cash, " _
                          & "Sum(Case(" & SVM & ")WHEN 'B' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Visa, " _
                          & "Sum(Case(" & SVM & ")WHEN 'C' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Master, " _
                          & "Sum(Case(" & SVM & ")WHEN 'D' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Amex, " _
                          & "Sum(Case(" & SVM & ")WHEN 'E' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Barter, " _
                          & "Sum(Case(" & SVM & ")WHEN 'F' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Cityledger, " _
                          & "Sum(Case(" & SVM & ")WHEN 'K' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Credit, " _
                          & "Sum(Case(" & SVM & ")WHEN 'S' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Checks, " _
                          & "Sum(Case(" & SVM & ")WHEN 'O' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Other, " _
                          & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS Total " _
                          & "FROM sales " _
                          & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " _
                          & "GROUP BY substr(SaveDate,1,6) " _
                          & "ORDER BY substr(SaveDate,1,6)"
        End If
        ' DSReport is cleared first so that rows from the previously run report do not stay in the
        ' data set next to the new result.
        DSReport.Clear()
        ' A new adapter is created on every run from the current PrintSQL on SQLconn4, replacing
        ' whatever ReportA held before.
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' With no rows, KeineDaten is called and the print form is skipped, so frmPrint00 opens
        ' only on a non-empty result.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub
    ''' <summary>
    ''' Lists sold items per makeby value. For each makeby and sellNR pair it counts rows, takes the
    ''' smallest selltxt2 as the label, and sums sellin and the price formula. Unlike the monthly
    ''' report it filters on SellDatum rather than SaveDate and has no BillNr condition, so unbilled
    ''' rows with an empty del are included.
    ''' </summary>
    Private Sub Butpermenu07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butpermenu07.Click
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

        PrintWas = "Butpermenu07"
        ' Same VatInc split as the monthly report: 0 or 2 sums the discounted price plus the local
        ' and service percentages, and any other value also adds VAT.
        If VatInc = 0 Or VatInc = 2 Then
            ' Count(sellNR) counts rows, not quantities, so the same item saved on two lines
            ' counts as 2. MIN(selltxt2) gives each group a single label even when its rows carry
            ' different texts.
            PrintSQL = "SELECT makeby, Count(sellNR) AS AnzS, sellNR, MIN(selltxt2) AS Saletxt, Sum(sellin) AS SumSellIn, " _
                          & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS SumSellPrice " _
                          & "FROM sales " _
                          & "WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ") AND ((del) = '')) " _
                          & "GROUP BY makeby, sellNR"
        Else
            PrintSQL = "SELECT makeby, Count(sellNR) AS AnzS, sellNR, MIN(selltxt2) AS Saletxt, Sum(sellin) AS SumSellIn, " _
                          & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS SumSellPrice " _
                          & "FROM sales " _
                          & "WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ") AND ((del) = '')) " _
                          & "GROUP BY makeby, sellNR"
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
    ''' <summary>
    ''' Per-Konto item list using only the discounted price, sellprice minus PromPerc percent, with
    ''' no local, service or VAT added whatever VatInc is. PromPerc is part of the grouping, so one
    ''' sellNR sold at 0 and at 10 percent appears as two rows. Example: two sales at 50 with
    ''' PromPerc 10 give 45 + 45 = 90 on the 10 percent row.
    ''' </summary>
    Private Sub Butperacc08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butperacc08.Click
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

        PrintWas = "Butperacc08"
        ' Only rows with billNr above 0, an empty del and sellNr below 100000 are counted.
        ' Ordering by Konto keeps all items of one account together.
        PrintSQL = "SELECT Count(sellNR) AS AnzSellNR, Konto, sellNR, MAX(selltxt2) AS saletext, sum(sellIn) as SumsellIn, Sum([sellprice]-(([sellprice]*[PromPerc])/100)) AS SumSellPrice, PromPerc " _
                      & "From sales " _
                      & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0) AND ((del) = '' AND ((sellNr) < 100000)) " _
                      & "GROUP BY Konto, sellNR, PromPerc " _
                      & "Order By (Konto)"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub
    ''' <summary>
    ''' Accounting variant of the per-Konto list. It groups only by Konto and sellNR and applies the
    ''' same billNr, del and sellNr &lt; 100000 filters. It tags the run as "Butperacc09".
    ''' </summary>
    Private Sub ButAccounting09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAccounting09.Click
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

        PrintWas = "Butperacc09"
        ' Sum(sellprice) here ignores PromPerc and every surcharge. An item priced 100 at 10
        ' percent counts as 100 in this report, while the per-account report above counts it as
        ' 90.
        PrintSQL = "SELECT Count(sellNR) AS AnzSellNR, Konto, sellNR, MIN(selltxt2) AS saletext, Sum(sellprice) AS SumSellPrice " _
                      & "From sales " _
                      & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0) AND ((del) = '' AND ((sellNr) < 100000)) " _
                      & "GROUP BY Konto, sellNR " _
                      & "Order By (Konto)"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub
    ''' <summary>
    ''' Per-servicename totals using the VatInc-dependent price formula, limited to billed rows with
    ''' an empty del.
    ''' </summary>
    Private Sub ButperStaff10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperStaff10.Click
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
        PrintWas = "ButperStaff10"
        If VatInc = 0 Or VatInc = 2 Then
            ' Rows are sorted by the plain Sum(sellprice) descending, not by the printed
            ' Summevonsellprice. When discounts or surcharges differ between names, the printed
            ' order can therefore differ from the order of the printed totals.
            PrintSQL = "SELECT servicename, " _
                          & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as Summevonsellprice " _
                          & "From sales " _
                          & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' " _
                          & "GROUP BY servicename " _
                          & "ORDER BY Sum(sellprice) desc"
        Else
            PrintSQL = "SELECT servicename, " _
                          & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice " _
                          & "From sales " _
                          & "WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' " _
                          & "GROUP BY servicename " _
                          & "ORDER BY Sum(sellprice) desc"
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
    ''' <summary>
    ''' Per-tablename totals with the same formula and filters as the per-servicename report, sorted
    ''' by table name. The result is shown through frmPrint14 rather than frmPrint00.
    ''' </summary>
    Private Sub Butpertable11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butpertable11.Click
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

        PrintWas = "Butpertable11"
        If VatInc = 0 Or VatInc = 2 Then
            PrintSQL = "SELECT tablename, " _
                          & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as Summevonsellprice " _
                          & "From sales " _
                          & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' " _
                          & "GROUP BY tablename " _
                          & "ORDER BY tablename"
        Else
            PrintSQL = "SELECT tablename, " _
                          & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice " _
                          & "From sales " _
                          & "WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' " _
                          & "GROUP BY tablename " _
                          & "ORDER BY tablename"
        End If
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        ' The lady-drinks handler also opens frmPrint14, so both handlers set PrintWas and
        ' PrintSQL and refill DSReport before it is shown.
        frmPrint14.ShowDialog()
    End Sub
    ''' <summary>
    ''' Only the range and VArt checks run here. No SQL is prepared and DSReport is not touched, so
    ''' this handler does not prepare whatever frmPrint12 shows.
    ''' </summary>
    Private Sub ButTimeFrame12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTimeFrame12.Click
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

        frmPrint12.ShowDialog()
    End Sub
    ''' <summary>
    ''' Detail listing of every sale line in the SellDatum range, ordered by date and then time. It
    ''' has no del filter and returns the del column, so deleted lines are listed along with their
    ''' marker. It skips the VArt check, so it also runs when VArt is "F".
    ''' </summary>
    Private Sub ButDailyOverview13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDailyOverview13.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        PrintWas = "13ButDailyOverview"
        ' [date] and [time] are bracketed so that these column names are read as identifiers
        ' inside the query text.
        PrintSQL = "SELECT [date], [time], cashier, servicename, tablename, tablecolor, sellNR, selltxt, selltxt2, sellprice, PromPerc, " _
                      & "[del], SellDatum " _
                      & "FROM sales " _
                      & "WHERE (((SellDatum) Between " & RepStart & " And " & RepEnd & ")) " _
                      & "ORDER BY [date], [time]"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub
    ''' <summary>
    ''' Counts sales per LadyNr, LadyName and LadyArt in the SaveDate range, for rows with an empty
    ''' del. Like the daily overview, it runs without the VArt check.
    ''' </summary>
    Private Sub ButLadyDrinks14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLadyDrinks14.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        PrintWas = "14ButLadyDrinks"
        ' Count(LadyArt) counts the non-null LadyArt values in each group. The HAVING clause drops
        ' every group whose LadyArt is not above 0, and the remaining groups are ordered by
        ' LadyNr.
        PrintSQL = "SELECT LadyNr, LadyName, LadyArt, Count(LadyArt) AS Lanz " _
                      & "From sales " _
                      & "WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') " _
                      & "GROUP BY LadyNr, LadyName, LadyArt Having (((LadyArt) > 0)) " _
                      & "ORDER BY LadyNr"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint14.ShowDialog()
    End Sub
    ''' <summary>
    ''' Reads the StaffTime table instead of sales and opens FrmPrint15. It does not set PrintWas,
    ''' so that field keeps the value left by the last report that did.
    ''' </summary>
    Private Sub ButStaffTime15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButStaffTime15.Click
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
        ' The same RepStart and RepEnd bounds are applied to ZeitDatum, so the range entered for
        ' the sales reports also selects staff-time rows. Rows are ordered by ZeitIn.
        PrintSQL = "SELECT  ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut " _
                      & "From StaffTime " _
                      & "WHERE (((ZeitDatum) Between " & RepStart & " And " & RepEnd & "))  ORDER BY ZeitIn"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        FrmPrint15.ShowDialog()
    End Sub
End Class
