' Shows a print preview of sales that have not yet been billed, in one of two layouts picked with
' radio buttons: line by line grouped by table, or totals per producer and article. Table() and
' Value() both reset the shared ReportViewer1, bind the "Reports" table of the shared DSReport to
' an embedded report, set captions through GetCaption, refill that table from sales and render.
' While the form is open, Timer2 on Frm05AdminMain is stopped, and closing the form may restart
' it.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Windows
Imports System.Text.RegularExpressions
Imports System.Data.SQLite

Public Class FrmPrint19
    ''' <summary>
    ''' Report parameters shared by both layouts; each build overwrites the ones it uses.
    ''' </summary>
    Dim prms1, prms2, prms3, prms4, prms5, prms6 As ReportParameter
    Dim prms7, prms8, prms9, prms10 As ReportParameter
    Private Sub FrmPrint19_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Timer2 stays stopped until FormClosed, which restarts it only when Addi is set.
        Frm05AdminMain.Timer2.Stop()

        Me.Text = Titel
        ' Checking RBTable here can already raise RBTable_CheckedChanged, so Table() may run twice
        ' while loading.
        RBTable.Checked = True


        ButClose.Text = GetCaption(idLang, "j002")

        Label1.Text = GetCaption(idLang, "SalNoBill")
        RBTable.Text = GetCaption(idLang, "table")
        RBValue.Text = GetCaption(idLang, "LgStock") & " - " & GetCaption(idLang, "val")

        Table()
    End Sub

    ''' <summary>
    ''' Runs on every change of the check state, including when the button is cleared.
    ''' </summary>
    Private Sub RBTable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBTable.CheckedChanged
        Table()
    End Sub
    Private Sub RBValue_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBValue.CheckedChanged
        Value()
    End Sub
    ''' <summary>
    ''' Lists each unbilled, undeleted sale line with sellNr below 100000, sorted by table, table
    ''' colour, date and time.
    ''' </summary>
    Sub Table()
        ' Reset drops the previous report definition and data sources, so the Add below does not
        ' pile up sources across rebuilds.
        ReportViewer1.Reset()

        Dim ReportSource As ReportDataSource
        ReportSource = New ReportDataSource("DS19a")
        ' The data source holds the DataTable object, not a copy of its rows, so the Clear and
        ' Fill further down still show up in the report.
        ReportSource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(ReportSource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep19a.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "SalNoBill") & " / " & RBTable.Text)
        prms3 = New ReportParameter("prmZwSum", GetCaption(idLang, "sum"))
        prms4 = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))
        prms5 = New ReportParameter("Tisch", GetCaption(idLang, "table"))
        prms6 = New ReportParameter("Tag", GetCaption(idLang, "t008"))
        prms7 = New ReportParameter("Zeit", GetCaption(idLang, "time"))
        prms8 = New ReportParameter("Service", GetCaption(idLang, "serv"))
        prms9 = New ReportParameter("Curr", Curr)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)

        PrintSQL = "SELECT SellDatum, tablename, tablecolor, date, time, servicename, sellNR, sellTxt2 AS VerkaufTxt, sellprice From sales Where (((BillNr) = 0) And ((del) = '') And ((sellNr) < 100000)) ORDER BY tablename, tablecolor, date, time"

        ' Clear empties the rows but keeps the table, and Fill writes into that same table, so the
        ' data source bound above remains valid.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        ' Sizes the form from the main window, for example a height of 1000 gives 980 high and 800
        ' wide, placed 10 down and 50 right.
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = CInt(Frm05AdminMain.Height * 0.8)
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

    End Sub
    ''' <summary>
    ''' Counts and sums the unbilled, undeleted sale lines for each producer and article number.
    ''' </summary>
    Sub Value()
        'Bereich Stockverwaltung

        ReportViewer1.Reset()
        Dim ReportSource As ReportDataSource
        ReportSource = New ReportDataSource("DS19b")
        ReportSource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(ReportSource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep19b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "SalNoBill") & " / " & RBValue.Text)
        prms4 = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))

        ' Only four parameters are sent here; prms3 and prms5 to prms8 keep their old values but
        ' are not set on this report.
        prms9 = New ReportParameter("Curr", Curr)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms9)

        ' Grouping also by billNr lets HAVING keep only the groups where billNr is 0.
        PrintSQL = "SELECT makeby, Count(sellNR) AS CountsellNr, MIN(sellTxt2) AS VerkaufTxt, Sum(sellprice) AS Summevonsellprice, sellNR FROM sales WHERE (((del) = '') AND ((sellNR)<100000)) GROUP BY makeby, sellNR, billNr HAVING (((billNr)=0)) ORDER BY makeby, sellNR"

        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        ' Only the size changes here; the position stays wherever Table() put it.
        Me.Height = Frm05AdminMain.Height - 50
        Me.Width = CInt(Frm05AdminMain.Height * 0.8)

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub FrmPrint19_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm05AdminMain.Timer2.Start()
    End Sub

End Class
