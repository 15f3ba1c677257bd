' Admin screen handlers that turn date-bounded queries over the sales, PettyCash, menu and
' HappyHour tables into printable reports, and that log off or quit. Each report handler checks
' the RepStart/RepEnd range, builds PrintSQL, fills the shared DSReport "Reports" table through
' ReportA on SQLconn4, and stops with KeineDaten when nothing came back before opening a print
' form. The petty cash report instead builds ReportT21a row by row. Log-off, the Timer2 tick and
' program exit all dispose the LocalReport of seven print forms, and PrintWas records which button
' started the print.
Imports System.Data.SQLite

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    Private Sub ButKundenzaehler16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButKundenzaehler16.Click
        ' Every dated report refuses an inverted range and puts focus back on the first date
        ' picker so the user can correct it.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' When VArt is "F" no report is built; a dialog with the "Free" caption and DistriWWW is
        ' shown instead.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        PrintWas = "ButKundenzaehler16"
        ' VatInc 0 or 2 sums without VAT; any other value adds VAT on top. Per line the net is
        ' price less promotion, plus local and service percentages of that net: sellprice 100,
        ' PromPerc 10, local 5, service 10 gives 90 + 4.5 + 9 = 103.5.
        If VatInc = 0 Or VatInc = 2 Then
            ' Rows are grouped per bill, with MIN(KdZaehler) giving one value per bill. RepStart
            ' and RepEnd are inlined without quotes, so SaveDate is compared against them as
            ' literals; billNr 0 rows are left out.
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, MIN(KdZaehler) AS KdZahl, " & _
                      "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Summevonsellprice " & _
                      "FROM sales WHERE ([del] = '') GROUP BY SaveDate, billNr, tablename, tablecolor HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0)) ORDER BY SaveDate"
        Else
            ' Same grouping, but each line's amount is multiplied by 1 + VAT/100: the 103.5
            ' example with VAT 7 becomes 110.745.
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, MIN(KdZaehler) AS KdZahl, " & _
                      "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice " & _
                      "From sales WHERE ([del] = '') GROUP BY SaveDate, billNr, tablename, tablecolor HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0)) ORDER BY SaveDate"
        End If
        ' Clearing first stops rows from a previous report mixing into this one, since every
        ' report fills the same "Reports" table.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' The empty check reads ReportT, so it relies on ReportT being the table the fill just
        ' wrote into.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub

    Private Sub ButSalNoBill19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSalNoBill19.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' Lists sales lines with BillNr 0 that are not deleted and have sellNr below 100000. The
        ' query does not use RepStart or RepEnd, so the date check above only gates the button.
        PrintSQL = "SELECT tablename, tablecolor, date, time, servicename, selltxt2 AS VerkaufTxt, sellprice, sellNR " & _
                   "From sales " & _
                   "Where (((BillNr) = 0) And ((del) = '') And ((sellNr) < 100000)) " & _
                   "ORDER BY tablename, tablecolor, date, time"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint19.ShowDialog()
    End Sub

    Private Sub ButReprintb20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReprintb20.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' Totals raw sellprice per bill, with no promotion, service or VAT applied. Grouping by
        ' del as well lets HAVING drop deleted lines, and bills come out with the highest number
        ' first.
        PrintSQL = "SELECT billNr, Sum([sellprice]) AS total " & _
                   "From sales " & _
                   "WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ") " & _
                   "GROUP BY billNr, del " & _
                   "Having (((BillNr) > 0) And ((del) = '')) " & _
                   "ORDER BY billNr DESC"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint20.ShowDialog()
    End Sub

    Private Sub ButPetty21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPetty21.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' This report uses its own dataset and adapter, so the shared DSReport is left untouched.
        Dim ZwRep As New DataSet("ZwRep")
        Dim adapterZw As SQLiteDataAdapter
        Dim tbZw As DataTable = ZwRep.Tables.Add("ZWreport")
        Dim dv8 As DataView
        PrintWas = "ButPetty21"
        ' ReportT21a keeps its schema between clicks: columns are added only on first use, and
        ' later runs just empty the rows.
        If ReportT21a.Columns.Count = 0 Then
            With ReportT21a.Columns
                .Add("SaveDate", Type.GetType("System.String"))
                .Add("Konto", Type.GetType("System.String"))
                .Add("Preis", Type.GetType("System.Double"))
            End With
        Else
            ReportT21a.Rows.Clear()
        End If
        ' Sums petty cash prices per day and account number within the range.
        PrintSQL = "SELECT SaveDate,Konto,Sum([price]) AS Preis FROM PettyCash where ((SaveDate) BETWEEN " & RepStart & " And " & RepEnd & ") GROUP BY SaveDate, Konto"
        adapterZw = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        adapterZw.Fill(ZwRep, "ZWreport")
        dv8 = New DataView(tbZw)

        If dv8.Count > 0 Then
            Dim saveDateprint As String
            Dim AccName As String
            Dim icounter As Integer = 0
            Dim accIndex As Integer = 0
            ' accIndex advances in step with jj, so each pass reads row jj of the grouped result.
            icounter = dv8.Count
            For jj = 0 To icounter - 1
                saveDateprint = StringToDate(dv8.Item(accIndex).Item("SaveDate").ToString)
                Dim dv10 = New DataView(AccT)
                ' Account number is matched against AccT to print the account text; an unknown
                ' number prints "---".
                dv10.RowFilter = "AccNr = " & dv8.Item(accIndex).Item("Konto").ToString & ""
                If dv10.Count > 0 Then
                    AccName = dv10.Item(0).Item("AccTxt").ToString
                Else
                    AccName = "---"
                End If
                ReportR = ReportT21a.NewRow
                ReportR.Item("SaveDate") = saveDateprint
                ReportR.Item("Konto") = AccName
                ' The price is stored as text into the Double column, and the DataRow converts it
                ' on assignment.
                ReportR.Item("Preis") = dv8.Item(accIndex).Item("Preis").ToString
                ReportT21a.Rows.Add(ReportR)
                accIndex = accIndex + 1
            Next
        End If
        ' Emptiness is judged on the built table, which has exactly as many rows as the query
        ' returned.
        If ReportT21a.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint14.ShowDialog()
    End Sub

    Private Sub ButTab01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab01.Click
        ' The six Tab buttons differ only in MenTab and PrintWas. The language radio picks the
        ' english or thai column as Menu, and RB0199 sorts by id or else by that same language
        ' column.
        MenTab = "Tab1"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab01"
        ' MenTab is placed in single quotes as the table name, and Langu and SortA99 go in as
        ' column names.
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButTab02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab02.Click
        MenTab = "Tab2"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab02"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButTab03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab03.Click
        MenTab = "Tab3"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab03"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButTab04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab04.Click
        MenTab = "Tab4"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab04"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButTab05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab05.Click
        MenTab = "Tab5"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab05"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButTab06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab06.Click
        MenTab = "Tab6"
        If RB1Langu.Checked = True Then
            Langu = "english"
        Else
            Langu = "thai"
        End If
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab06"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrintXmenu.ShowDialog()
    End Sub
    Private Sub ButHappyH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHappyH.Click
        ' Prints the whole HappyHour table through frmPrint00, the same form the bill report
        ' opens.
        PrintWas = "ButHappyH"
        PrintSQL = "Select * FROM HappyHour"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
            Exit Sub
        End If
        frmPrint00.ShowDialog()
    End Sub
    Private Sub ButLogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLogOff.Click
        ' Disposing each print form's LocalReport releases its loaded report before the user
        ' changes.
        DGVTabNr = 0
        frmPrint00.ReportViewer1.LocalReport.Dispose()
        frmPrint05.ReportViewer1.LocalReport.Dispose()
        frmPrint12.ReportViewer1.LocalReport.Dispose()
        frmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        frmPrint19.ReportViewer1.LocalReport.Dispose()
        frmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        ' Close does not end this method: FormClosed runs during the call, disposing the reports
        ' again and stopping Timer2, and the lines below still run afterwards to reset UserStatus
        ' and refresh and show the person selection form.
        Me.Close()
        FillUsers()
        UserStatus = 0
        Timer2.Stop()
        frm00selectPerson.Visible = True
        frm00selectPerson.fillGrid()
        frm00selectPerson.fillGrid2()
        frm00selectPerson.ChangeLang()
    End Sub

    Private Sub btnAdressdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdressdaten.Click
        frm05AdressChange.ShowDialog()
    End Sub

    Private Sub ButEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEnde.Click
        Cursor.Current = Cursors.WaitCursor
        ' The current language is written back to tlang before exit; the update has no WHERE, so
        ' every row in tlang gets idLang.
        sqlite_cmd = SQLconn6.CreateCommand
        sqlite_cmd.CommandText = "update tlang Set lang= @lang"
        sqlite_cmd.Parameters.AddWithValue("@lang", idLang)
        Timer2.Stop()
        Try
            ' The password is set while the connection is still closed, since it is used when Open
            ' runs.
            SQLconn6.SetPassword(DbPw)
            SQLconn6.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed save only shows a message; exit goes on regardless.
            MsgBox("Fehler beim Speichern der NET Language")
        End Try
        SQLconn6.Close()
        Cursor.Current = Cursors.Default
        ' End stops the process at once without raising FormClosed, so the report disposals that
        ' handler would do are done here by hand first.
        frmPrint00.ReportViewer1.LocalReport.Dispose()
        frmPrint05.ReportViewer1.LocalReport.Dispose()
        frmPrint12.ReportViewer1.LocalReport.Dispose()
        frmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        frmPrint19.ReportViewer1.LocalReport.Dispose()
        frmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        End
    End Sub

    ''' <summary>
    ''' Runs on every close of this form, including the Close calls in log-off and Timer2, and
    ''' always stops Timer2 so no tick fires after the form is gone.
    ''' </summary>
    Private Sub frm05AdminMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        frmPrint00.ReportViewer1.LocalReport.Dispose()
        frmPrint05.ReportViewer1.LocalReport.Dispose()
        frmPrint12.ReportViewer1.LocalReport.Dispose()
        frmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        frmPrint19.ReportViewer1.LocalReport.Dispose()
        frmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        Timer2.Stop()
    End Sub

    Private Sub ButPrintSprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrintSprache.Click
        Frm05PrintSprache.ShowDialog()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Timer2 polls AddiLog; when it reads "OUT" the same log-off sequence as ButLogOff runs.
        ' Nothing here resets AddiLog, but Timer2 is stopped, so the sequence runs once per start
        ' of the timer.
        If AddiLog = "OUT" Then
            DGVTabNr = 0
            frmPrint00.ReportViewer1.LocalReport.Dispose()
            frmPrint05.ReportViewer1.LocalReport.Dispose()
            frmPrint12.ReportViewer1.LocalReport.Dispose()
            frmPrint14.ReportViewer1.LocalReport.Dispose()
            FrmPrint15.ReportViewer1.LocalReport.Dispose()
            frmPrint19.ReportViewer1.LocalReport.Dispose()
            frmPrintXmenu.ReportViewer1.LocalReport.Dispose()
            Me.Close()
            FillUsers()
            UserStatus = 0
            Timer2.Stop()
            frm00selectPerson.Visible = True
            frm00selectPerson.fillGrid()
            frm00selectPerson.fillGrid2()
            frm00selectPerson.ChangeLang()
        End If
    End Sub
End Class
