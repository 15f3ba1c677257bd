' Shows unbilled sales (BillNr 0) as one of two local RDLC reports in a ReportViewer, chosen by
' two radio buttons. Each report builder resets the viewer and binds the shared DSReport "Reports"
' table. It then passes language captions as report parameters, refills that table from SQLite and
' refreshes the viewer. Loading the form stops Timer2 on the admin main form, and closing it
' restarts that timer only when Addi is True.
#Region "Imports"
Imports System.Data.SQLite
Imports Microsoft.Reporting.WinForms
#End Region

Public Class frmPrint19

#Region "Declarations"
    ''' <summary>
    ''' Shared by both report builders; Value reassigns only prms1, prms2, prms4 and prms9.
    ''' </summary>
    Dim prms1, prms2, prms3, prms4, prms5, prms6, prms7, prms8, prms9, prms10 As ReportParameter

#End Region

#Region "Events"

    Private Sub frmPrint19_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        frm05AdminMain.Timer2.Stop()

        Me.Text = Titel
        ' If this changes the radio state, RBTable_CheckedChanged builds the table report before
        ' the explicit Table call below.
        RBTable.Checked = True

        ' --- language Assignments
        ButClose.Text = getCaption(idLang, "j002") '  Close
        Label1.Text = getCaption(idLang, "SalNoBill")
        RBTable.Text = getCaption(idLang, "table")
        RBValue.Text = getCaption(idLang, "LgStock") + " - " + getCaption(idLang, "val")

        ' -- Report
        Table()

    End Sub

    ' --- table
    Private Sub RBTable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBTable.CheckedChanged
        ' Checked is not tested, so this runs both when the button is checked and when it is
        ' unchecked.
        Table()
    End Sub

    ' --- value
    Private Sub RBValue_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBValue.CheckedChanged
        Value()
    End Sub

    ' --- table
    Sub Table()
        ' Reset gives a fresh LocalReport, so the other report's data source and parameters do not
        ' carry over.
        ReportViewer1.Reset()

        ' --- DS einbinden
        Dim DataSource19a As New ReportDataSource("DS19a")
        ' The source refers to the table that is filled further down; RefreshReport reads it only
        ' after the fill.
        DataSource19a.Value = DSReport.Tables("Reports")
        Me.ReportViewer1.LocalReport.DataSources.Add(DataSource19a)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep19a.rdlc"

        ' -- Parameter an die Reportviewerform übergeben
        prms1 = New ReportParameter("Titel01", Owner1)
        ' The title joins two captions, e.g. "<SalNoBill caption> / <table caption>".
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "SalNoBill") + " / " + RBTable.Text)
        prms3 = New ReportParameter("prmZwSum", getCaption(idLang, "sum"))
        prms4 = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        prms5 = New ReportParameter("Tisch", getCaption(idLang, "table"))
        prms6 = New ReportParameter("Tag", getCaption(idLang, "t008"))
        prms7 = New ReportParameter("Zeit", getCaption(idLang, "time"))
        prms8 = New ReportParameter("Service", getCaption(idLang, "serv"))
        prms9 = New ReportParameter("Curr", Curr)

        ' Each call sets one parameter, and its name has to exist in Rep19a.rdlc.
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)
        ReportViewer1.LocalReport.SetParameters(prms7)
        ReportViewer1.LocalReport.SetParameters(prms8)
        ReportViewer1.LocalReport.SetParameters(prms9)

        ' -- SQLite Report
        PrintSQL = "SELECT SellDatum, tablename, tablecolor, date, time, servicename, sellNR, selltxt2 AS VerkaufTxt, sellprice " + _
                   "From sales " + _
                   "Where (((BillNr) = 0) And ((del) = '') And ((sellNr) < 100000)) " + _
                   "ORDER BY tablename, tablecolor, date, time"

        ' The query above keeps unbilled, undeleted rows with sellNr below 100000, ordered so each
        ' table's rows come together by date and time. Clear empties every table in DSReport so
        ' rows from the previous report do not remain.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        ' The width follows the main form's height: a main form 1000 high gives this form 980 high
        ' and 800 wide, placed 10 down and 50 right of it.
        Me.Width = frm05AdminMain.Height * 0.8
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)   ' view page in style
    End Sub

    ' --- value
    Sub Value()
        ReportViewer1.Reset()

        ' --- DS einbinden
        Dim DataSource19b As New ReportDataSource("DS19b")
        DataSource19b.Value = DSReport.Tables("Reports")
        Me.ReportViewer1.LocalReport.DataSources.Add(DataSource19b)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep19b.rdlc"

        ' -- Parameter an die Reportviewerform übergeben
        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "SalNoBill") + " / " + RBValue.Text)
        prms4 = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        prms9 = New ReportParameter("Curr", Curr)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ' This report gets only four parameters, which match Rep19b.rdlc.
        ReportViewer1.LocalReport.SetParameters(prms9)

        ' -- SQLite Report
        PrintSQL = "SELECT makeby, Count(sellNR) AS CountsellNr, MIN(selltxt2) AS VerkaufTxt, Sum(sellprice) AS Summevonsellprice, sellNR " + _
                   "FROM sales WHERE (((del) = '') AND ((sellNR)<100000)) " + _
                   "GROUP BY makeby, sellNR, billNr " + _
                   "HAVING (((billNr)=0)) " + _
                   "ORDER BY makeby, sellNR"

        ' One result row is produced per makeby and sellNR among unbilled rows. Three rows for
        ' sellNR 12 by the same makeby at 2.50 each give CountsellNr 3 and Summevonsellprice 7.50.
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        ' Top and Left are not changed here, so the form keeps its current position.
        Me.Height = frm05AdminMain.Height - 50
        Me.Width = frm05AdminMain.Height * 0.8

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)   ' Hier wird der Report angezeigt

    End Sub

    Private Sub butClose_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub frmPrint19_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' When Addi is not True, Timer2 stays stopped from Load.
        If Addi = True Then frm05AdminMain.Timer2.Start()
    End Sub
#End Region


End Class
