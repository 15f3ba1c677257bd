Imports Microsoft.Reporting.WinForms

''' <summary>
''' Time-frame report for the date range chosen on Frm05AdminMain: per day, the sum and the number
''' of sales lines in each of eight three-hour frames of the day, A (00-03) to H (21-24).
''' </summary>
Public Class FrmPrint12

    Private prms1, prms2, prms3 As ReportParameter

    Private Sub FrmPrint12_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        Dim DS As New DataSet("ZwRep")
        Me.ReportViewer1.Reset()
        Dim DataSource As New ReportDataSource("DS12", DS.Tables.Add("ZWreport"))
        Me.ReportViewer1.LocalReport.DataSources.Add(DataSource)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep12.rdlc"
        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "TimeFr") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("PrmCurr", Curr)
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ' Sales.time is "HH:mm:ss", so the frames compare as text on the hour. Each line is valued
        ' as in the other sales reports: the price net of its discount, plus local tax and service
        ' charge on that, plus VAT on the whole unless VatInc is 0 or 2.
        Dim Net As String = "(sellprice - sellprice * PromPerc / 100)"
        Dim Amount As String = "(" & Net & " + " & Net & " * local / 100 + " & Net & " * service / 100)"
        If Not (VatInc = 0 Or VatInc = 2) Then Amount = "(" & Amount & " + " & Amount & " * (VAT / 100))"
        PrintSQL = "SELECT SellDatum"
        For Frame As Integer = 0 To 7
            Dim Bounds As String = "time >= '" & Format(Frame * 3, "00") & "' AND time < '" & Format(Frame * 3 + 3, "00") & "'"
            PrintSQL &= ", Sum(CASE WHEN " & Bounds & " THEN " & Amount & " ELSE 0 END) AS Sum" & Chr(65 + Frame) &
                ", Sum(CASE WHEN " & Bounds & " THEN 1 ELSE 0 END) AS Ord" & Chr(65 + Frame)
        Next
        PrintSQL &= " FROM Sales WHERE del = '' AND billNr > 0 AND SellDatum Between @RepStart And @RepEnd GROUP BY SellDatum ORDER BY SellDatum"
        Dim DA As New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        DA.SelectCommand.Parameters.AddWithValue("@RepStart", RepStart)
        DA.SelectCommand.Parameters.AddWithValue("@RepEnd", RepEnd)
        DA.Fill(DS, "ZWreport")

        ReportViewer1.ResetPageSettings()
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.85
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub

    Private Sub FrmPrint12_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
