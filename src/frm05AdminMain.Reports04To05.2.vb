' Two report buttons on the admin form each build one SQLite query over the sales table and pass
' the result to a print dialog. The query returns one row per SaveDate, with a revenue column for
' each category and a day total. ButperDay04_Click splits each day by the paywith code, and
' ButperDayAcc05_Click splits it by the Konto account number. Both handlers read and write shared
' form state (RepStart, RepEnd, VArt, VatInc, PrintWas, PrintSQL, DSReport, ReportA, SQLconn4) and
' run the same steps in order: check the range, check VArt, pick the pricing formula by VatInc,
' build PrintSQL, clear and fill DSReport, then either report no data or open the print form.
Imports System.Data.SQLite
Imports System.Net.Mime.MediaTypeNames
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Daily takings split by payment code. The dialog that finally opens is frmPrint00, which is
    ''' shown only when the query returned rows.
    ''' </summary>
    Private Sub ButperDay04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperDay04.Click
        ' RepStart greater than RepEnd is an inverted range, so ReportDatFalse is called, focus
        ' goes back to the first date picker and no query runs. Equal dates pass, and the report
        ' then covers a single SaveDate at most.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' When VArt is "F" the report is not produced at all. The handler fills the message fields
        ' and shows frmXmessage modally, and ShowDialog blocks until that dialog closes. It then
        ' exits before PrintSQL is touched, so PrintSQL and DSReport keep whatever the previous
        ' report left in them.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If

        ' PrintWas is given the button's name before the query is built and the dialog opens. This
        ' file only assigns it and never reads it back.
        PrintWas = "ButperDay04"

        ' GHsGetraenk holds the column name that every CASE below tests. It is spliced into each
        ' CASE(...) of both queries, so changing this one string changes the column that all the
        ' payment columns read.
        Dim GHsGetraenk As String = "paywith"

        ' VatInc 0 or 2 selects the formula without VAT, and any other value takes the Else
        ' branch, which adds VAT on top. Both queries keep only rows with SaveDate between
        ' RepStart and RepEnd inclusive, a positive BillNr and a passing del test, and group and
        ' order by SaveDate ascending. RepStart and RepEnd are concatenated unquoted, so their
        ' text form is what SQLite compares with savedate.
        If VatInc = 0 Or VatInc = 2 Then
            ' Every column sums the same per-line amount. First net = sellprice minus PromPerc
            ' percent of it; then local percent of net and service percent of net are added.
            ' Example: sellprice 100, PromPerc 10, local 5, service 10 gives net 90, then 90 + 4.5
            ' + 9 = 103.5. Cash adds two conditional sums, for paywith 'A' and 'x'. Each other
            ' column takes one code. Total has no CASE, so a line with any other paywith code
            ' counts only there.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & GHsGetraenk & ")WHEN 'A' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) + " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'x' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS Cash, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'B' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Visa, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'C' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Master, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'D' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Amex, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'E' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Barter, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'F' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Cityledger, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'K' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Credit, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'S' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Checks, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'O' THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END)  AS Other, " &
                  "Sum(" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " AS Total FROM sales WHERE " &
                       "((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " &
                       "GROUP BY SaveDate ORDER BY SaveDate"
        Else
            ' Same columns, filter and grouping as the other branch, but each line amount is
            ' raised by that row's own VAT percent, as line + line*VAT/100. Continuing the
            ' example, 103.5 with VAT 7 becomes 103.5 + 7.245 = 110.745. VAT is read per row, so
            ' lines with different rates can add into one day's column.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & GHsGetraenk & ")WHEN 'A' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) + " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'x' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS Cash, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'B' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Visa, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'C' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Master, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'D' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Amex, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'E' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Barter, " &
                   "Sum(Case(" & GHsGetraenk & ")WHEN 'F' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Cityledger, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'K' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Credit, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'S' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Checks, " &
                  "Sum(Case(" & GHsGetraenk & ")WHEN 'O' THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END)  AS Other, " &
                  "Sum(" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " AS Total FROM sales WHERE " &
                       "((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " &
                       "GROUP BY SaveDate ORDER BY SaveDate"
        End If

        ' Fill adds rows to an existing table rather than replacing them. Without this Clear, a
        ' second click would leave the previous report's rows mixed in with the new ones.
        DSReport.Clear()
        ' A new adapter is built on every click from the PrintSQL just assembled, using the
        ' SQLconn4 connection.
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ' The grouped result goes into a table named "Reports" inside DSReport, which was emptied
        ' just above.
        ReportA.Fill(DSReport, "Reports")
        ' The empty check reads ReportT's row count, not the value Fill returns. A range with no
        ' qualifying sales yields no groups, so no rows come back. KeineDaten is then called and
        ' the print dialog is skipped.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        ' The dialog opens modally only after PrintSQL, PrintWas and DSReport are all set for this
        ' report.
        frmPrint00.ShowDialog()
    End Sub

    ''' <summary>
    ''' Daily takings split by account number, following the same guard, formula choice, fill and
    ''' empty check as ButperDay04_Click, but opening frmPrint05 instead.
    ''' </summary>
    Private Sub ButperDayAcc05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButperDayAcc05.Click
        ' The seven account numbers, 8000 to 8030 in steps of 5, map in order onto cont1 to cont7.
        ' They are written into the SQL as bare numbers, so editing one changes which Konto value
        ' that column collects.
        Dim Acc0 As Integer = 8000
        Dim Acc1 As Integer = 8005
        Dim Acc2 As Integer = 8010
        Dim Acc3 As Integer = 8015
        Dim Acc4 As Integer = 8020
        Dim Acc5 As Integer = 8025
        Dim Acc6 As Integer = 8030

        ' Same inverted-range guard as the payment report: nothing is queried and focus returns to
        ' the first date picker.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' Same VArt "F" exit as the payment report, taken before PrintWas or PrintSQL are
        ' assigned.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If

        ' PrintWas takes this button's name, and this file only writes it.
        PrintWas = "ButperDayAcc05"

        ' GHsKonto names the column matched by every CASE in both account queries below.
        Dim GHsKonto As String = "Konto"

        ' VatInc 0 or 2 again chooses amounts without VAT, and any other value adds each row's VAT
        ' percent. The row filter and the grouping by SaveDate are the same as in the payment
        ' report.
        If VatInc = 0 Or VatInc = 2 Then
            ' Each contN column sums the line amount where Konto equals the matching account
            ' number, and the else branch adds '0' for the rest. SumDay sums every line regardless
            ' of account. Example: sellprice 50, PromPerc 0, local 0, service 10 gives 55. On
            ' Konto 8010 that 55 lands in cont3 and SumDay; on Konto 8012 it lands only in SumDay.
            ' So cont1 to cont7 add up to less than SumDay whenever some Konto falls outside the
            ' seven values.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & GHsKonto & ")WHEN " & Acc0 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont1, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc1 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont2, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc2 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont3, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc3 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont4, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc4 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont5, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc5 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont6, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc6 & " THEN (" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " Else '0' END) AS cont7, " &
                  "Sum(" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                       "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)" &
                          "))" &
                       " AS SumDay FROM sales WHERE " &
                       "((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) " &
                       "AND (([del]) = '') " &
                       "GROUP BY SaveDate ORDER BY SaveDate"
        Else
            ' VAT-inclusive twin of the query above, with the same columns cont1 to cont7 and
            ' SumDay, so the print form gets the same layout. Each line amount becomes line +
            ' line*VAT/100, for example 55 with VAT 10 gives 60.5.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & GHsKonto & ")WHEN " & Acc0 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont1, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc1 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont2, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc2 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont3, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc3 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont4, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc4 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont5, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc5 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont6, " &
                  "Sum(Case(" & GHsKonto & ")WHEN " & Acc6 & " THEN (" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " Else '0' END) AS cont7, " &
                  "Sum(" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" &
                       "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" &
                        "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" &
                       " AS SumDay FROM sales WHERE " &
                       "((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) " &
                       "AND (([del]) = '') " &
                       "GROUP BY SaveDate ORDER BY SaveDate"
        End If

        ' Clearing first keeps rows from an earlier report, of either kind, out of this one,
        ' because Fill appends.
        DSReport.Clear()
        ' A new adapter is created from the freshly built account query on SQLconn4.
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' An empty result, meaning no sales in the range, calls KeineDaten and returns without
        ' opening the print form.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        ' frmPrint05 opens modally after PrintWas, PrintSQL and DSReport are set for this account
        ' report.
        frmPrint05.ShowDialog()
    End Sub

End Class
