' Shows a staff timekeeping report for the date range picked on Frm05AdminMain, in an overview
' layout or a detail layout ordered by name. On load and on each radio button change, Overall or
' Detail rebuilds the viewer: it binds DSReport's Reports15 table, sets localized parameters,
' refills the module-level ReportT15 table from StaffTime and works out each entry's minutes. Both
' builders share ReportT15 and ReportR, and end by sizing this form from the main form. The main
' form's Timer2 is stopped while this form is open and restarted on close only when Addi is set.
Imports Microsoft.Reporting.WinForms

Public Class FrmPrint15

    ''' <summary>
    ''' Each build reassigns the parameters it passes to SetParameters, so no value carries over
    ''' from the other layout.
    ''' </summary>
    Private prms1, prms2, prms3, prms4, prms5, prms6, prms7, prms8, prms9, prms10 As ReportParameter

    Private Sub FrmPrint15_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' FormClosed restarts this timer, but only when Addi is true.
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ' If RBoverview was not already checked, this raises CheckedChanged and runs Overall
        ' before the captions below are set; the call at the end rebuilds with the localized
        ' caption in RepZeit.
        RBoverview.Checked = True
        Me.Label1.Text = GetCaption(idLang, "TKTimekeep")
        Me.LblTime.Text = Frm05AdminMain.DateTimePicker1.Text + " - " + Frm05AdminMain.DateTimePicker2.Text
        Me.RBoverview.Text = GetCaption(idLang, "ovview")
        Me.RBdetail.Text = GetCaption(idLang, "g001")
        Me.ButClose.Text = GetCaption(idLang, "j002")
        Call Overall()
    End Sub

    ''' <summary>
    ''' This fires both when the button is checked and when it is unchecked, because the handler
    ''' does not test Checked; a layout switch therefore runs both builders.
    ''' </summary>
    Private Sub RBoverview_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBoverview.CheckedChanged
        Call Overall()
    End Sub

    Private Sub RBdetail_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RBdetail.CheckedChanged
        Call Detail()
    End Sub

    ''' <summary>
    ''' Builds layout Rep15a through data source DS15a, with all staff entries in one list ordered
    ''' by clock-in time.
    ''' </summary>
    Sub Overall()
        Dim DS As New DataSet("ZwRep")
        Dim DA As SQLite.SQLiteDataAdapter
        Dim DT1 As DataTable = DS.Tables.Add("ZWreport")
        ' Reset drops the previous report definition and data sources, so the data source name of
        ' the other layout does not stay attached.
        Me.ReportViewer1.Reset()
        Dim DataSource As New Microsoft.Reporting.WinForms.ReportDataSource("DS15a")
        ' DS15a must match the dataset name in Rep15a.rdlc, or the report finds no data.
        DataSource.Value = DSReport.Tables("Reports15")
        Me.ReportViewer1.LocalReport.DataSources.Add(DataSource)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep15a.rdlc"
        prms1 = New ReportParameter("Titel01", Owner1)  ''Title REPORT
        prms2 = New ReportParameter("RepZeit", Me.RBoverview.Text + " " + GetCaption(idLang, "TKTimekeep") + " " + GetCaption(idLang, "l136") + " " + Frm05AdminMain.DateTimePicker1.Text + " " + GetCaption(idLang, "to") + " " + Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("komm", GetCaption(idLang, "come"))
        prms4 = New ReportParameter("geht", GetCaption(idLang, "go"))
        prms5 = New ReportParameter("StdMin", GetCaption(idLang, "std") + " : " + GetCaption(idLang, "min"))

        ReportViewer1.LocalReport.SetParameters(prms1)   ''Report header
        ReportViewer1.LocalReport.SetParameters(prms2)   ''Report Time 
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)

        ' The first build creates the seven columns, and later builds only clear rows. The columns
        ' therefore persist across both layouts and across reopening the form.
        If ReportT15.Columns.Count = 0 Then
            With ReportT15.Columns
                .Add("ZeitID", GetType(Integer))
                .Add("ZeitName", GetType(String))
                .Add("ZeitDatum", GetType(String))
                .Add("ZeitIn", GetType(String))
                .Add("ZeitOut", GetType(String))
                .Add("ZeitDiff", GetType(String))
                .Add("ZeitMin", GetType(Integer))
            End With
        Else
            ReportT15.Rows.Clear()
        End If

        ' RepStart and RepEnd go into the SQL as text and must already match how ZeitDatum is
        ' stored. ZeitIn is shaped dd.MM.yyyy HH:mm:ss, so characters 7–10 give the year, 4–5 the
        ' month, 1–2 the day and 12 onward the time. Sorting by them in that order is
        ' chronological, which sorting the raw text is not.
        PrintSQL = "SELECT ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut From StaffTime " & _
            "WHERE (((ZeitDatum) Between " & RepStart & " And " & RepEnd & "))  " & _
            "ORDER BY substr(ZeitIn, 7, 4), substr(ZeitIn, 4, 2), substr(ZeitIn, 1, 2), substr(ZeitIn, 12)"
        DA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        DA.Fill(DS, "ZWreport")
        ' The filled rows stay in DT1 after the adapter and its command are disposed.
        DA.SelectCommand.Dispose() : DA.Dispose()
        Dim Tabelle As DataView = New DataView(DT1)
        Dim Anzahl, WR As Integer
        Anzahl = 0 : WR = 0
        ' WR advances with x, so it is the row index into the view.
        If Tabelle.Count > 0 Then
            Anzahl = Tabelle.Count
            For x = 0 To Anzahl - 1
                ReportR = ReportT15.NewRow
                ReportR.Item("ZeitID") = Tabelle(WR).Item("ZeitID").ToString
                ReportR.Item("ZeitName") = Tabelle(WR).Item("ZeitName").ToString
                ReportR.Item("ZeitDatum") = Tabelle(WR).Item("ZeitDatum").ToString
                ' Right(…, 8) keeps only the HH:mm:ss part, and an empty ZeitOut stays empty.
                ReportR.Item("ZeitIn") = Microsoft.VisualBasic.Right(Tabelle(WR).Item("ZeitIn").ToString, 8)
                ReportR.Item("ZeitOut") = Microsoft.VisualBasic.Right(Tabelle(WR).Item("ZeitOut").ToString, 8)
                ' An entry with no clock-out gets an empty ZeitDiff and 0 minutes, so it adds
                ' nothing to totals. Otherwise ParseExact throws if either stamp differs from
                ' dd.MM.yyyy HH:mm:ss.
                If Tabelle(WR).Item("ZeitOut").ToString <> "" Then
                    Dim Firststart As DateTime = DateTime.ParseExact(Tabelle(WR).Item("ZeitIn"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                    Dim Firstend As DateTime = DateTime.ParseExact(Tabelle(WR).Item("ZeitOut"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                    ' Clocking in at 08:00:00 and out at 16:30:00 gives 510 minutes, and
                    ' FromMinutes turns that into a span of 8 hours 30 minutes. A clock-out
                    ' earlier than the clock-in gives a negative count.
                    Dim AnzMin As Double = Int(DateDiff("n", Firststart, Firstend))
                    Dim Diff As New TimeSpan
                    Diff = TimeSpan.FromMinutes(AnzMin)
                    ' ZeitDiff carries the span for display, and ZeitMin carries the same span as
                    ' whole minutes for the report to sum.
                    ReportR.Item("ZeitDiff") = Diff
                    ReportR.Item("ZeitMin") = AnzMin
                Else
                    ReportR.Item("ZeitDiff") = ""
                    ReportR.Item("ZeitMin") = 0
                End If
                ReportT15.Rows.Add(ReportR)
                WR += 1
            Next
        End If
        ReportViewer1.ResetPageSettings()
        ' The form takes its size from the main form, and the width also comes from the main
        ' form's height. With a main form 800 high, this form is 780 high and 680 wide, placed 10
        ' down and 50 right of it.
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.85
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ' The report renders here, after ReportT15 is filled, and is then shown in page view.
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub

    ''' <summary>
    ''' Mirrors Overall, but uses Rep15b through DS15b, adds a grand total caption and orders rows
    ''' by ZeitName first.
    ''' </summary>
    Sub Detail()
        Dim DS As New DataSet("ZwRep")
        Dim DA As SQLite.SQLiteDataAdapter
        Dim DT1 As DataTable = DS.Tables.Add("ZWreport")
        Me.ReportViewer1.Reset()
        Dim DataSource As New Microsoft.Reporting.WinForms.ReportDataSource("DS15b")
        DataSource.Value = DSReport.Tables("Reports15")
        Me.ReportViewer1.LocalReport.DataSources.Add(DataSource)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep15b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)  ''Title REPORT
        prms2 = New ReportParameter("RepZeit", Me.RBdetail.Text + " " + GetCaption(idLang, "TKTimekeep") + " " + GetCaption(idLang, "l136") + " " + Frm05AdminMain.DateTimePicker1.Text + " " + GetCaption(idLang, "to") + " " + Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("komm", GetCaption(idLang, "come"))
        prms4 = New ReportParameter("geht", GetCaption(idLang, "go"))
        prms5 = New ReportParameter("StdMin", GetCaption(idLang, "std") + " : " + GetCaption(idLang, "min"))
        ' Only the detail layout takes a Total parameter, so Rep15a is never passed one.
        prms6 = New ReportParameter("Total", GetCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)   ''Report header
        ReportViewer1.LocalReport.SetParameters(prms2)   ''Report Time 
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)

        If ReportT15.Columns.Count = 0 Then
            With ReportT15.Columns
                .Add("ZeitID", GetType(Integer))
                .Add("ZeitName", GetType(String))
                .Add("ZeitDatum", GetType(String))
                .Add("ZeitIn", GetType(String))
                .Add("ZeitOut", GetType(String))
                .Add("ZeitDiff", GetType(String))
                .Add("ZeitMin", GetType(Integer))
            End With
        Else
            ReportT15.Rows.Clear()
        End If

        ' Putting ZeitName first keeps each person's entries together, and each person's entries
        ' stay in chronological order.
        PrintSQL = "SELECT ZeitID,ZeitName, ZeitDatum, ZeitIn, ZeitOut From StaffTime " & _
                  "WHERE (((ZeitDatum) Between " & RepStart & " And " & RepEnd & "))  " & _
                 "ORDER BY ZeitName, substr(ZeitIn, 7, 4), substr(ZeitIn, 4, 2), substr(ZeitIn, 1, 2), substr(ZeitIn, 12)"
        DA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        DA.Fill(DS, "ZWreport")
        DA.SelectCommand.Dispose() : DA.Dispose()
        Dim Tabelle As DataView = New DataView(DT1)
        Dim Anzahl, WR As Integer
        Anzahl = 0 : WR = 0
        If Tabelle.Count > 0 Then
            Anzahl = Tabelle.Count
            For x = 0 To Anzahl - 1
                ReportR = ReportT15.NewRow
                ReportR.Item("ZeitID") = Tabelle(WR).Item("ZeitID").ToString
                ReportR.Item("ZeitName") = Tabelle(WR).Item("ZeitName").ToString
                ReportR.Item("ZeitDatum") = Tabelle(WR).Item("ZeitDatum").ToString
                ReportR.Item("ZeitIn") = Microsoft.VisualBasic.Right(Tabelle(WR).Item("ZeitIn").ToString, 8)
                ReportR.Item("ZeitOut") = Microsoft.VisualBasic.Right(Tabelle(WR).Item("ZeitOut").ToString, 8)
                If Tabelle(WR).Item("ZeitOut").ToString <> "" Then
                    Dim Firststart As DateTime = DateTime.ParseExact(Tabelle(WR).Item("ZeitIn"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                    Dim Firstend As DateTime = DateTime.ParseExact(Tabelle(WR).Item("ZeitOut"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                    Dim AnzMin As Double = Int(DateDiff("n", Firststart, Firstend))
                    Dim Diff As New TimeSpan
                    Diff = TimeSpan.FromMinutes(AnzMin)
                    ReportR.Item("ZeitDiff") = Diff
                    ReportR.Item("ZeitMin") = AnzMin
                Else
                    ReportR.Item("ZeitDiff") = ""
                    ReportR.Item("ZeitMin") = 0
                End If
                ReportT15.Rows.Add(ReportR)
                WR += 1
            Next
        End If
        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.85
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub

    Private Sub ButClose_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The timer is left stopped when Addi is false.
    ''' </summary>
    Private Sub FrmPrint15_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
