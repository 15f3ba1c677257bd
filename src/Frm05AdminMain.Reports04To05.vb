' Builds two daily sales summaries from the SQLite sales table and shows each in a print form.
' Each button handler first checks that the report start is not after the end, and stops early
' when VArt is "F" by showing a message dialog. Otherwise it builds a grouped SQL text in
' PrintSQL, fills DSReport through ReportA on SQLconn4, and opens a print form only when rows came
' back. Both handlers compute each row's amount the same way and differ only in the column they
' split it by: paywith in the first, Konto in the second. VatInc decides whether each row's VAT is
' added on top.
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces one row per SaveDate with the day's takings split by payment code into Cash, Visa,
    ''' Master, Amex, Barter, Cityledger, Credit, Checks and Other, plus a Total, and previews it in
    ''' FrmPrint00.
    ''' </summary>
    Private Sub ButperDay04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperDay04.Click
        ' A reversed range is rejected before any query runs: ReportDatFalse reports it, and focus
        ' returns to the first date picker so the user can correct it.
        If RepStart > RepEnd Then
            Call ReportDatFalse()
            Me.DateTimePicker1.Focus()
            Exit Sub
        End If
        ' When VArt is "F" no report is produced. The message fields are filled, FrmXmessage is
        ' shown modally, and the handler returns.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        Else
            ' PrintWas holds the name of the report being run. It stays set after this handler
            ' returns, as does PrintSQL.
            PrintWas = "ButperDay04"
        End If
        ' VGroup1 is the column name pasted into every CASE, so all the split columns test the
        ' same field.
        Dim VGroup1 = "paywith"
        ' VatInc 0 or 2 gives amounts without VAT, and any other value takes the second query,
        ' which adds VAT on top. Both branches share the same WHERE, GROUP BY and column names, so
        ' the print form gets the same shape either way.
        If VatInc = 0 Or VatInc = 2 Then
            ' Each row's amount is the price after the PromPerc discount, plus the local and
            ' service percentages of that discounted price. For sellprice 200, PromPerc 10, local
            ' 5 and service 10 this is 180 + 9 + 18 = 207. A row whose paywith matches no code in
            ' a column adds '0' to it, so that column is zero on days without that payment. Cash
            ' adds codes 'A' and 'x' together, and the string match is case-sensitive. Total sums
            ' every row whatever its paywith, so a code outside the listed ones raises Total
            ' without appearing in any column.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & VGroup1 & ")WHEN 'A' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) + Sum(Case(" & VGroup1 & ")WHEN 'x' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS Cash, Sum(Case(" & VGroup1 & ")WHEN 'B' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Visa, Sum(Case(" & VGroup1 & ")WHEN 'C' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Master, Sum(Case(" & VGroup1 & ")WHEN 'D' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Amex, Sum(Case(" & VGroup1 & ")WHEN 'E' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Barter, Sum(Case(" & VGroup1 & ")WHEN 'F' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Cityledger, Sum(Case(" & VGroup1 & ")WHEN 'K' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Credit, Sum(Case(" & VGroup1 & ")WHEN 'S' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Checks, Sum(Case(" & VGroup1 & ")WHEN 'O' THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END)  AS Other, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Total FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        Else
            ' This branch makes the same split, but each row's amount is raised by its own VAT
            ' column. The 207 row from the other branch becomes 207 + 207 × VAT/100.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & VGroup1 & ")WHEN 'A' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) + Sum(Case(" & VGroup1 & ")WHEN 'x' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS Cash, Sum(Case(" & VGroup1 & ")WHEN 'B' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Visa, Sum(Case(" & VGroup1 & ")WHEN 'C' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Master, Sum(Case(" & VGroup1 & ")WHEN 'D' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Amex, Sum(Case(" & VGroup1 & ")WHEN 'E' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Barter, Sum(Case(" & VGroup1 & ")WHEN 'F' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Cityledger, Sum(Case(" & VGroup1 & ")WHEN 'K' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Credit, Sum(Case(" & VGroup1 & ")WHEN 'S' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Checks, Sum(Case(" & VGroup1 & ")WHEN 'O' THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END)  AS Other, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS Total FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        End If
        ' Clearing first stops the previous report's rows from staying in DSReport, because Fill
        ' appends to an existing table.
        DSReport.Clear()
        ' RepStart and RepEnd are spliced into the SQL text as they are, so their text form must
        ' compare with savedate inside SQLite. Only rows with BillNr above zero and del equal to
        ' the empty string are counted, and a NULL del fails that test as well.
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' If the day grouping produced no rows, KeineDaten handles the empty case and no print
        ' form opens.
        If ReportT.Rows.Count = 0 Then
            Call KeineDaten()
            Exit Sub
        End If
        ' The print form opens modally, so the handler ends only after it is closed.
        FrmPrint00.ShowDialog()

    End Sub

    ''' <summary>
    ''' Produces one row per SaveDate with the day's amounts split by the Konto value into cont1 to
    ''' cont7, plus a SumDay total, and previews it in FrmPrint05. The checks and data flow are the
    ''' same as in ButperDay04.
    ''' </summary>
    Private Sub ButperDayAcc05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperDayAcc05.Click
        ' The seven account values are fixed here and pasted into the query as integer literals.
        ' acc01 feeds cont1, acc02 feeds cont2 and so on, so changing one value changes which
        ' Konto lands in that column.
        Dim acc01 As Integer = 8000
        Dim acc02 As Integer = 8005
        Dim acc03 As Integer = 8010
        Dim acc04 As Integer = 8015
        Dim acc05 As Integer = 8020
        Dim acc06 As Integer = 8025
        Dim acc07 As Integer = 8030

        ' Uses the same range check as ButperDay04: nothing is queried when the start lies after
        ' the end.
        If RepStart > RepEnd Then
            Call ReportDatFalse()
            Me.DateTimePicker1.Focus()
            Exit Sub
        End If
        ' Takes the same early exit when VArt is "F", so PrintWas is set only when a report will
        ' actually run.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        Else
            PrintWas = "ButperDayAcc05"
        End If
        ' Konto replaces paywith as the split column. Unlike the paywith codes, the values
        ' compared here are unquoted numbers.
        Dim VGroup1 = "Konto"
        ' Uses the same VatInc switch: 0 or 2 leaves VAT out, and any other value adds each row's
        ' VAT percentage.
        If VatInc = 0 Or VatInc = 2 Then
            ' The per-row amount is identical to the paywith report, for example 207 for sellprice
            ' 200, PromPerc 10, local 5 and service 10. SumDay counts every row, so sales booked
            ' to a Konto other than the seven listed appear only in SumDay, and cont1 to cont7 can
            ' add up to less than it.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & VGroup1 & ")WHEN " & acc01 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont1, Sum(Case(" & VGroup1 & ")WHEN " & acc02 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont2, Sum(Case(" & VGroup1 & ")WHEN " & acc03 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont3, Sum(Case(" & VGroup1 & ")WHEN " & acc04 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont4, Sum(Case(" & VGroup1 & ")WHEN " & acc05 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont5, Sum(Case(" & VGroup1 & ")WHEN " & acc06 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont6, Sum(Case(" & VGroup1 & ")WHEN " & acc07 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont7, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS SumDay FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        Else
            ' In the VAT branch the same amounts grow by each row's VAT share, so 207 becomes 207
            ' + 207 × VAT/100. The column names stay cont1 to cont7 and SumDay, so the print form
            ' sees the same shape in both branches.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & VGroup1 & ")WHEN " & acc01 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont1, Sum(Case(" & VGroup1 & ")WHEN " & acc02 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont2, Sum(Case(" & VGroup1 & ")WHEN " & acc03 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont3, Sum(Case(" & VGroup1 & ")WHEN " & acc04 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont4, Sum(Case(" & VGroup1 & ")WHEN " & acc05 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont5, Sum(Case(" & VGroup1 & ")WHEN " & acc06 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont6, Sum(Case(" & VGroup1 & ")WHEN " & acc07 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont7, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS SumDay FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        End If
        ' Clearing before Fill keeps the new rows from being appended to the previous report's
        ' rows.
        DSReport.Clear()
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' With no grouped rows, KeineDaten is called and FrmPrint05 is never opened.
        If ReportT.Rows.Count = 0 Then
            Call KeineDaten()
            Exit Sub
        End If
        ' This report's columns are cont1 to cont7 and SumDay. They differ from the payment
        ' columns that ButperDay04 passes to FrmPrint00.
        FrmPrint05.ShowDialog()
    End Sub

End Class
