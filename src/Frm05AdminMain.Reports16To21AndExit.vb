' Drives the report buttons and the exit paths of the admin main form. Most report handlers first
' reject a range where RepStart lies after RepEnd. They then put a query into PrintSQL and a tag
' into PrintWas, clear the shared DSReport and fill its "Reports" table from SQLconn4 through
' ReportA. After that they either call KeineDaten on an empty result or open a print form modally.
' The petty-cash report instead builds its own table, ReportT21a. Log-off, the two timers and form
' closing share one teardown: dispose the print forms' local reports, stop the timers, clear NFCok
' and, except on program end, return to Frm00selectPerson.
Imports System.Data.SQLite
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists one row per billed table visit between RepStart and RepEnd, with its customer counter
    ''' and bill total.
    ''' </summary>
    Private Sub ButKundenzaehler16_Click(sender As System.Object, e As System.EventArgs) Handles ButKundenzaehler16.Click
        ' Every dated report has this guard: a reversed range shows ReportDatFalse and returns
        ' focus to the first date picker without running a query.
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' When VArt is "F" no report is produced and a message dialog is shown instead. Msg, Msg1,
        ' MsgOK and MsgFarbe are filled first so they are already set when FrmXmessage opens.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        End If
        PrintWas = "ButKundenzaehler16"
        ' VatInc 0 or 2 sums prices without VAT, and any other value adds VAT on top. Each item is
        ' first reduced by PromPerc, then the local and service percentages of that reduced price
        ' are added. Example: sellprice 100, PromPerc 10, local 5, service 10 gives 90 + 4.5 + 9 =
        ' 103.5.
        If VatInc = 0 Or VatInc = 2 Then
            ' Grouping by date, bill and table gives one row per bill and table on each date, and
            ' MIN(KdZaehler) picks one counter value from its items. The HAVING clause drops rows
            ' with billNr 0, which are unbilled, and the WHERE clause drops rows whose del is not
            ' empty.
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, MIN(KdZaehler) AS KdZahl, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS Summevonsellprice FROM sales WHERE ([del] = '') GROUP BY SaveDate, billNr, tablename, tablecolor HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0)) ORDER BY SaveDate"
        Else
            ' Same as above plus VAT percent of the whole adjusted price: with VAT 7 the 103.5
            ' example becomes 103.5 * 1.07 = 110.745.
            PrintSQL = "SELECT SaveDate, billNr, tablename, tablecolor, MIN(KdZaehler) AS KdZahl, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as Summevonsellprice From sales WHERE ([del] = '') GROUP BY SaveDate, billNr, tablename, tablecolor HAVING (((SaveDate) Between " & RepStart & " And " & RepEnd & ") AND ((billNr)>0)) ORDER BY SaveDate"
        End If
        ' All report buttons share DSReport, so it is cleared before each fill to keep out rows of
        ' the previous report.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' An empty result leads to KeineDaten instead of an empty print preview.
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint00.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Lists open items with no bill yet (BillNr 0), not deleted and with sellNr under 100000,
    ''' sorted by table, then by date and time. The query has no date condition, so RepStart and
    ''' RepEnd only take part in the guard.
    ''' </summary>
    Private Sub ButSalNoBill19_Click(sender As System.Object, e As System.EventArgs) Handles ButSalNoBill19.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        PrintSQL = "SELECT tablename, tablecolor, date, time, servicename, sellTxt2 AS VerkaufTxt, sellprice, sellNR From sales Where (((BillNr) = 0) And ((del) = '') And ((sellNr) < 100000)) ORDER BY tablename, tablecolor, date, time"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint19.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Daily totals of billed, not deleted items per savedate, using the same price formula as the
    ''' customer counter report; here the range bounds are quoted inside the SQL text.
    ''' </summary>
    Private Sub ButMWST17_Click(sender As System.Object, e As System.EventArgs) Handles ButMWST17.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        PrintWas = "MWST17"
        ' Same VatInc switch: 0 or 2 leaves VAT out, and other values add it.
        If VatInc = 0 Or VatInc = 2 Then
            PrintSQL = "SELECT savedate, Sum((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) = '')) and (((billNr) > 0)) GROUP BY savedate ORDER BY savedate"
        Else
            PrintSQL = "SELECT savedate, Sum(((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))+((((sellprice-((sellprice*PromPerc)/100)))+(((sellprice-((sellprice*PromPerc)/100)))*(local)/100)+(((sellprice-((sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales WHERE ((savedate) Between '" & RepStart & "' And '" & RepEnd & "') and (((del) = '')) and (((billNr) > 0)) GROUP BY savedate ORDER BY savedate"
        End If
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
    ''' Bill list for reprinting, highest bill number first. It sums the raw sellprice without
    ''' promotion, local, service or VAT adjustments.
    ''' </summary>
    Private Sub ButReprintb20_Click(sender As System.Object, e As System.EventArgs) Handles ButReprintb20.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' Grouping also by del puts deleted and kept items of one bill in separate groups, so the
        ' HAVING clause can drop the deleted part while the rest of that bill still appears.
        PrintSQL = "SELECT billNr, Sum([sellprice]) AS total From sales WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ") GROUP BY billNr, del Having (((BillNr) > 0) And ((del) = '')) ORDER BY billNr DESC"
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint20.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Petty cash per day and account, with the account number replaced by its name, printed from
    ''' ReportT21a through FrmPrint14.
    ''' </summary>
    Private Sub ButPetty21_Click(sender As System.Object, e As System.EventArgs) Handles ButPetty21.Click
        If RepStart > RepEnd Then
            ReportDatFalse()
            DateTimePicker1.Focus()
            Exit Sub
        End If
        ' A separate local dataset holds the raw query result, so this report leaves DSReport
        ' untouched.
        Dim ZwRepDat As New DataSet("ZwRep")
        Dim myReportZW As SQLiteDataAdapter
        ' The table is added under the same name that Fill uses below, so Fill loads into this
        ' table and ReportZW sees the rows.
        Dim ReportZW As DataTable = ZwRepDat.Tables.Add("ZWreport")
        Dim l As Integer
        Dim n As Integer
        Dim s As String
        Dim a As String
        PrintWas = "ButPetty21"
        ' ReportT21a keeps its schema between clicks: columns are created only on the first run,
        ' and later runs just remove the old rows.
        If ReportT21a.Columns.Count = 0 Then
            With ReportT21a.Columns
                .Add("SaveDate", Type.GetType("System.String"))
                .Add("Konto", Type.GetType("System.String"))
                .Add("Preis", Type.GetType("System.Double"))
            End With
        Else
            ReportT21a.Rows.Clear()
        End If
        ' Sums price per SaveDate and Konto within the range, giving one row for each account on
        ' each day.
        PrintSQL = "SELECT SaveDate,Konto,Sum([price]) AS Preis FROM PettyCash where ((SaveDate) BETWEEN " & RepStart & " And " & RepEnd & ") GROUP BY SaveDate, Konto"
        myReportZW = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        myReportZW.Fill(ZwRepDat, "ZWreport")
        Dim ProgView As New DataView(ReportZW)
        If ProgView.Count > 0 Then
            l = ProgView.Count
            n = 0
            ' n advances together with i, so both index the same result row.
            For i As Integer = 0 To (l - 1)
                ' SaveDate is converted by StringToDate and then stored as text in the report
                ' column.
                s = CStr(StringToDate(ProgView(n)("SaveDate").ToString))
                Dim ProgView1 As New DataView(AccT) 'Kontonamen suchen
                ' The account name comes from AccT by matching AccNr against the Konto number; an
                ' account missing there shows as "---".
                ProgView1.RowFilter = "AccNr = " & ProgView(n)("Konto").ToString & ""
                If ProgView1.Count > 0 Then
                    a = ProgView1(0)("AccTxt").ToString
                Else
                    a = "---"
                End If

                ReportR = ReportT21a.NewRow
                ReportR("SaveDate") = s
                ReportR("Konto") = a
                ' Preis is assigned as text, and because the column is typed Double the DataRow
                ' converts it when the value is set.
                ReportR("Preis") = ProgView(n)("Preis").ToString

                ReportT21a.Rows.Add(ReportR)

                n = n + 1
            Next i
        End If
        ' Emptiness is checked on the rebuilt ReportT21a rather than on ReportT as in the other
        ' reports.
        If ReportT21a.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrint14.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Prints the menu held in table Tab1. The Tab02 to Tab06 handlers repeat this with only MenTab
    ''' and PrintWas changed.
    ''' </summary>
    Private Sub ButTab01_Click(sender As System.Object, e As System.EventArgs) Handles ButTab01.Click
        MenTab = "Tab1"
        ' RB1Langu picks the english or thai column. It is aliased as Menu so the same
        ' FrmPrintXmenu report serves both languages.
        If RB1Langu.Checked = True Then 'english
            Langu = "english"
        Else
            Langu = "thai"
        End If
        ' With RB0199 checked the list is sorted by id; otherwise it is sorted alphabetically by
        ' the chosen language column.
        If RB0199.Checked = True Then
            SortA99 = "id"
        Else
            SortA99 = Langu
        End If
        PrintWas = "ButTab01"
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        If ReportT.Rows.Count = 0 Then
            KeineDaten()
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    Private Sub ButTab02_Click(sender As System.Object, e As System.EventArgs) Handles ButTab02.Click
        MenTab = "Tab2"
        If RB1Langu.Checked = True Then 'english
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
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    Private Sub ButTab03_Click(sender As System.Object, e As System.EventArgs) Handles ButTab03.Click
        MenTab = "Tab3"
        If RB1Langu.Checked = True Then 'english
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
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    Private Sub ButTab04_Click(sender As System.Object, e As System.EventArgs) Handles ButTab04.Click
        MenTab = "Tab4"
        If RB1Langu.Checked = True Then 'english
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
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    Private Sub ButTab05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab05.Click
        MenTab = "Tab5"
        If RB1Langu.Checked = True Then 'english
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
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    Private Sub ButTab06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab06.Click
        MenTab = "Tab6"
        If RB1Langu.Checked = True Then 'english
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
        Else
            FrmPrintXmenu.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Lists every HappyHour row. There is no date guard because the query has no date condition.
    ''' </summary>
    Private Sub ButHappyH_Click(sender As System.Object, e As System.EventArgs) Handles ButHappyH.Click
        PrintWas = "ButHappyH"
        PrintSQL = "Select * FROM HappyHour"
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
    ''' Logs the admin out and returns to the person selection form.
    ''' </summary>
    Private Sub ButLogOff_Click(sender As System.Object, e As System.EventArgs) Handles ButLogOff.Click
        DGVTabNr = 0
        ' The LocalReport of each print form used here is disposed before leaving; the FormClosed
        ' handler repeats this.
        FrmPrint00.ReportViewer1.LocalReport.Dispose()
        FrmPrint05.ReportViewer1.LocalReport.Dispose()
        FrmPrint12.ReportViewer1.LocalReport.Dispose()
        FrmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        FrmPrint19.ReportViewer1.LocalReport.Dispose()
        FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        ' Close does not end this method: the remaining lines still run after the form is closed
        ' and its FormClosed handler has run.
        Me.Close()
        ' FillUsers runs before the selection form's grids are filled and its language is applied.
        FillUsers() 'neu
        ' UserStatus is reset to 0 and both timers are stopped, so neither Tick handler can
        ' trigger another logoff.
        UserStatus = 0
        Timer2.Stop()
        Timer3.Stop()
        NFCok = False
        Frm00selectPerson.Visible = True
        Frm00selectPerson.FillGrid() 'ModFunctions
        Frm00selectPerson.FillGrid2() 'ModFunctions
        Frm00selectPerson.ChangeLang() 'ModFunctions

    End Sub
    Private Sub BtnAdressdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdressdaten.Click
        Frm05AdressChange.ShowDialog()
    End Sub
    ''' <summary>
    ''' Ends the program after storing the current language.
    ''' </summary>
    Private Sub ButEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEnde.Click
        Cursor.Current = Cursors.WaitCursor
        sqlite_cmd = SQLconn6.CreateCommand
        'Action Language setzen
        sqlite_cmd.CommandText = "update tlang Set lang= @lang"
        ' The language value goes in as a parameter. The statement has no WHERE clause, so lang is
        ' set on every row of tlang.
        sqlite_cmd.Parameters.AddWithValue("@lang", idLang)
        Timer2.Stop()
        Timer3.Stop()
        NFCok = False
        ' SetPassword is called with DbPwL before Open. A failure in the password, open or update
        ' step only shows a message, and the exit continues.
        Try
            SQLconn6.SetPassword(DbPwL)
            SQLconn6.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Fehler beim Speichern der NET Language")
        End Try
        ' Close runs after the Try block in every case, including after a caught error.
        SQLconn6.Close()
        ' End below stops the process at once, so the report disposal is done here beforehand.
        Cursor.Current = Cursors.Default
        'Alle Reports disposen
        FrmPrint00.ReportViewer1.LocalReport.Dispose()
        FrmPrint05.ReportViewer1.LocalReport.Dispose()
        FrmPrint12.ReportViewer1.LocalReport.Dispose()
        FrmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        FrmPrint19.ReportViewer1.LocalReport.Dispose()
        FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        End

    End Sub
    ''' <summary>
    ''' Closing the form by any path disposes the reports, stops both timers and clears NFCok. This
    ''' also covers the Timer2 logoff, which stops only its own timer.
    ''' </summary>
    Private Sub Frm05AdminMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Alle Reports disposen
        FrmPrint00.ReportViewer1.LocalReport.Dispose()
        FrmPrint05.ReportViewer1.LocalReport.Dispose()
        FrmPrint12.ReportViewer1.LocalReport.Dispose()
        FrmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        FrmPrint19.ReportViewer1.LocalReport.Dispose()
        FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        Timer2.Stop()
        Timer3.Stop()
        NFCok = False
    End Sub
    Private Sub ButPrintSprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrintSprache.Click
        Frm05PrintSprache.ShowDialog()
    End Sub
    ''' <summary>
    ''' Timer2 polls for an automatic logoff: once AddiLog is "OUT" it runs the same sequence as
    ''' ButLogOff.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If AddiLog = "OUT" Then 'ohne NFC Cod User von einem Paralleltimer Runterfahren
            DGVTabNr = 0
            FrmPrint00.ReportViewer1.LocalReport.Dispose()
            FrmPrint05.ReportViewer1.LocalReport.Dispose()
            FrmPrint12.ReportViewer1.LocalReport.Dispose()
            FrmPrint14.ReportViewer1.LocalReport.Dispose()
            FrmPrint15.ReportViewer1.LocalReport.Dispose()
            FrmPrint19.ReportViewer1.LocalReport.Dispose()
            FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
            Me.Close()
            FillUsers() 'neu
            UserStatus = 0
            ' Only Timer2 is stopped here; Timer3 and NFCok are handled by the FormClosed handler
            ' that Me.Close above has run.
            Timer2.Stop()
            Frm00selectPerson.Visible = True
            Frm00selectPerson.FillGrid() 'ModFunctions
            Frm00selectPerson.FillGrid2() 'ModFunctions
            Frm00selectPerson.ChangeLang() 'ModFunctions
        End If
    End Sub
    ''' <summary>
    ''' NFC logoff: when NFCok is set and NFCid has become "nA", the admin is logged out as in
    ''' ButLogOff.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If NFCok = True And NFCid = "nA" Then 'NFC Code
            ' NFCok is cleared first so a later tick does not repeat the logoff.
            NFCok = False
            DGVTabNr = 0
            FrmPrint00.ReportViewer1.LocalReport.Dispose()
            FrmPrint05.ReportViewer1.LocalReport.Dispose()
            FrmPrint12.ReportViewer1.LocalReport.Dispose()
            FrmPrint14.ReportViewer1.LocalReport.Dispose()
            FrmPrint15.ReportViewer1.LocalReport.Dispose()
            FrmPrint19.ReportViewer1.LocalReport.Dispose()
            FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
            Me.Close()
            FillUsers()
            UserStatus = 0
            Timer3.Stop()
            Frm00selectPerson.Visible = True
            Frm00selectPerson.FillGrid() 'ModFunctions
            Frm00selectPerson.FillGrid2() 'ModFunctions
            Frm00selectPerson.ChangeLang() 'ModFunctions
        End If
    End Sub
End Class
