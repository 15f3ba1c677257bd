' Shows the current menu table in one of two ways: as an RDLC report in ReportViewer1, or as a
' plain list of id and name drawn for a roll printer. Loading the form stops the main admin form's
' Timer2, sets the translated captions and builds the report. The two radio buttons switch between
' the report viewer and the printer picker with PPC1. On the roll path, PrintDocument objects call
' PrintPage handlers that query the table again and draw it line by line. The shared Printed flag
' stops a page from being drawn again after a pass that drew rows.
Imports System.Data.SQLite
Imports Microsoft.Reporting.WinForms

Public Class FrmPrintXmenu
    Private Primenu As New Drawing.Printing.PrintDocument
    Private PriMenuPaper As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Printed is reset to 0 before each preview or print. A PrintPage handler sets it to 1 once it
    ''' has drawn at least one row, and while it is 1 both handlers draw nothing.
    ''' </summary>
    Dim Printed As Integer
    Private prms1 As ReportParameter
    Private prms2 As ReportParameter
    Private prms3 As ReportParameter
    Private prms4 As ReportParameter
    Private prmsMon As ReportParameter
    Private prms5 As ReportParameter
    Private prms6 As ReportParameter
    Private prms7 As ReportParameter
    Private prms8 As ReportParameter
    Private prms9 As ReportParameter
    Private prms10 As ReportParameter
    Private prms11 As ReportParameter
    Private prms12 As ReportParameter
    Private prms13 As ReportParameter

    Private Sub FrmPrintXmenu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        Tranlation()
        Dim TabXart As Object
        ' Tab6 under program type B has its own caption key, so the lookup uses "tab6b"; in every
        ' other case the table name itself is the key.
        If MenTab = "Tab6" And ProgArt = "B" Then
            TabXart = "tab6b"
        Else
            TabXart = MenTab
        End If
        Label1.Text = GetCaption(idLang, "PrM")
        Label2.Text = GetCaptionPr(idLang, CStr(TabXart))
        ButClose.Text = GetCaption(idLang, "j002")
        RBnormal.Text = GetCaption(idLang, "PapNorm")
        RBrollenprinter.Text = GetCaption(idLang, "PapRoll")
        RBnormal.Checked = True
        ' NormalPrinter must run after Label2 is set, because its Xwas parameter copies
        ' Label2.Text, as do both drawn captions.
        NormalPrinter()
    End Sub

    Sub NormalPrinter()
        ReportViewer1.Reset()
        Dim rptDataSource As ReportDataSource
        rptDataSource = New ReportDataSource("DSx1")
        ' The data source is bound to the Reports table before the query runs. DSReport.Clear
        ' removes the rows but keeps the table, so the refill below shows through this binding.
        rptDataSource.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(rptDataSource)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.RepX1.rdlc"


        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("Xwas", Label2.Text)

        prms3 = New ReportParameter("Curr", Curr)

        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)

        ' The column, table and sort order all come from globals joined into the SQL text, and the
        ' chosen language column is aliased as Menu. This query uses SQLconn4, while the print
        ' handlers use SQLconn1.
        PrintSQL = "SELECT id, " & Langu & " as Menu, priceout from '" & MenTab & "' order by " & SortA99 & ""
        DSReport.Clear()
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)

        ReportA.Fill(DSReport, "Reports")
        ReportViewer1.ResetPageSettings()

        ' The size follows the main admin form, and the width is derived from its height. For
        ' example, a main height of 1000 gives a window 980 high and 850 wide, placed 10 below and
        ' 50 right of the main form's corner.
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.85
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when this button is cleared, so this rebuilds the printer list and
    ''' the roll document then as well.
    ''' </summary>
    Private Sub RBrollenprinter_CheckedChanged(sender As Object, e As EventArgs) Handles RBrollenprinter.CheckedChanged
        ReportViewer1.Visible = False
        ComboBox1.Items.Clear()
        For Each sPrinter As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(sPrinter)
        Next
        ' A new PrintDocument's PrinterSettings name the system default printer, so the combo
        ' starts on that printer.
        ComboBox1.Text = Primenu.PrinterSettings.PrinterName
        ComboBox1.Visible = True
        ButPrint.Visible = True
        ButPrint.Text = GetCaption(idLang, "R4")

        PPC1.Visible = True
        ' Printed is reset so that the next PrintPage pass on Primenu actually draws the list.
        Printed = 0
        CreateRollmenu()
    End Sub

    Private Sub RBnormal_CheckedChanged(sender As Object, e As EventArgs) Handles RBnormal.CheckedChanged
        PPC1.Visible = False
        ComboBox1.Visible = False
        ButPrint.Visible = False
        ReportViewer1.Visible = True
    End Sub

    Sub CreateRollmenu()
        Dim ps As New PageSetupDialog
        Dim paperSize As New Drawing.Printing.PaperSize
        ' PaperSize dimensions are in hundredths of an inch, so this is one page 3.06 inches wide
        ' and 80 inches long. Rollenprinter never sets HasMorePages, so the whole list must fit on
        ' it.
        paperSize.Width = 306
        paperSize.Height = 8000

        ' Removing before adding keeps exactly one Rollenprinter subscription, since this runs
        ' every time the roll option changes.
        RemoveHandler Primenu.PrintPage, AddressOf Rollenprinter
        AddHandler Primenu.PrintPage, AddressOf Rollenprinter
        PPC1.Document = Primenu
        Primenu.DefaultPageSettings.PaperSize = paperSize

        With ps
            .PrinterSettings = Primenu.PrinterSettings
            Primenu.DefaultPageSettings.PaperSize = paperSize
            .PageSettings = Primenu.DefaultPageSettings
            ' The dialog's PageSettings is the document's DefaultPageSettings object, so zeroing
            ' the margins here also zeroes them on Primenu.
            .PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        End With
    End Sub

    Private Sub Rollenprinter(sender As Object, e As Drawing.Printing.PrintPageEventArgs)
        ' Only the first pass after Printed is reset draws anything. If the query returns no rows,
        ' Printed stays 0 and the next call queries again.
        If Printed = 0 Then
            Dim ds As New DataSet("RollRep")
            Dim da As SQLiteDataAdapter
            Dim prt1 As DataTable = ds.Tables.Add("RollReport")

            ' Text is inset 20 units inside the margin bounds. With bounds from 0 to 306 this
            ' gives left 20, right 286 and a caption centre of 153.
            Dim leftMargin As Single = e.MarginBounds.Left + 20
            Dim topMargin As Single = e.MarginBounds.Top + 20
            Dim rightMargin As Single = e.MarginBounds.Right - 20
            Dim centerMargin As Single = (leftMargin + rightMargin) * 0.5
            Dim yPos As Single
            Dim fmtR As New StringFormat
            fmtR.Alignment = StringAlignment.Far
            Dim fmtc As New StringFormat
            fmtc.Alignment = StringAlignment.Center

            '' ** Caption 1 ** ' 
            Dim fnt1 As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Dim lineHeight As Single = fnt1.GetHeight(e.Graphics)
            Dim PapText As String = Label2.Text
            e.Graphics.DrawString(PapText, fnt1, Brushes.DarkRed, centerMargin, topMargin, fmtc)
            ' Rows start one and a half caption lines below the top.
            yPos = topMargin + (lineHeight * 1.5)

            Dim prtLeft As String
            ' The table is queried again here rather than reusing DSReport, built from the same
            ' global pieces as the report query.
            SQL = "SELECT id, " & Langu & " as Menu from '" & MenTab & "' order by " & SortA99 & ""
            da = New SQLiteDataAdapter(SQL, SQLconn1)
            da.Fill(ds, "RollReport")
            Dim dv As New DataView(prt1)
            Dim RowC, RowNo As Integer
            RowNo = 0
            If dv.Count > 0 Then
                RowC = dv.Count
                ' RowNo advances in step with y, so each row of the view is drawn once as "id
                ' Menu", in 10 pt text spaced 1.5 lines apart.
                For y = 0 To RowC - 1
                    fnt1 = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    lineHeight = fnt1.GetHeight(e.Graphics)
                    prtLeft = dv(RowNo).Item("id").ToString & "  " & dv(RowNo).Item("Menu").ToString
                    e.Graphics.DrawString(prtLeft, fnt1, Brushes.Black, leftMargin, yPos)
                    yPos = yPos + (lineHeight * 1.5)
                    RowNo = RowNo + 1
                Next
                e.Graphics.Dispose()
                Printed = 1
            End If
        End If
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub ButPrint_Click(sender As Object, e As EventArgs) Handles ButPrint.Click
        Dim ps As New PrintPreviewDialog
        Dim pt As New PageSetupDialog
        ' Settings come from the sixth row of PrinterT. The page width is taken from its dbpass
        ' column and must convert with CDbl, or PRIMenu_PrintpagePaper throws.
        PrinterR = PrinterT.Rows(5)
        ' The printer picked in ComboBox1 becomes the target of the paper document.
        PriMenuPaper.PrinterSettings.PrinterName = ComboBox1.Text
        PrWeite = CStr(PrinterR("dbpass"))
        CutPaper = CBool(PrinterR("Cutpaper"))
        PrLayout = PrinterR("PriLayout").ToString
        PrLangu = CStr(PrinterR("MenuNo"))

        PriMenuPaper.DocumentName = PrTxt
        RemoveHandler PriMenuPaper.PrintPage, AddressOf PRIMenu_PrintpagePaper
        AddHandler PriMenuPaper.PrintPage, AddressOf PRIMenu_PrintpagePaper
        ps.Document = PriMenuPaper
        With pt
            .PrinterSettings = PriMenuPaper.PrinterSettings
            .PageSettings = PriMenuPaper.DefaultPageSettings
            ' As in CreateRollmenu, this sets zero margins on PriMenuPaper's own default page
            ' settings.
            .PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        End With
        ' Printed is reset so the handler draws on this print. Print sends the document straight
        ' to the printer named above.
        Printed = 0
        PriMenuPaper.Print()
    End Sub

    Private Sub PRIMenu_PrintpagePaper(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        If Printed = 0 Then
            Dim ds As New DataSet("RollRep")
            Dim da As SQLiteDataAdapter
            Dim prt1 As DataTable = ds.Tables.Add("RollReport")
            Dim PriArt As String = ""
            Dim PThead1 As String = ""
            Dim PThead2 As String = ""
            Dim PTfoot1 As String = ""
            ' Unlike Rollenprinter there is no 20-unit inset, and the right edge comes from the
            ' stored width rather than the margin bounds.
            Dim leftMargin As Single = e.MarginBounds.Left
            Dim topMargin As Single = e.MarginBounds.Top
            Dim pageWidth As Integer
            ' For example, PrWeite "80" gives 80 × 3.92 − 50 = 263.6, stored as the Integer 264;
            ' with a left bound of 0 the caption centre is 132.
            pageWidth = (CDbl(PrWeite) * 3.92) - 50
            Dim rightMargin As Single = pageWidth
            Dim centerMargin As Single = (leftMargin + rightMargin) * 0.5
            Dim lineHeight As Single
            Dim yPos As Single
            Dim fmtR As New StringFormat
            fmtR.Alignment = StringAlignment.Far
            Dim fmtc As New StringFormat
            fmtc.Alignment = StringAlignment.Center

            '' ** Caption 1 ** ' 
            Dim fnt1 As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            lineHeight = fnt1.GetHeight(e.Graphics)
            Dim PapText As String = Label2.Text
            e.Graphics.DrawString(PapText, fnt1, Brushes.DarkRed, centerMargin, topMargin, fmtc)
            yPos = topMargin + (lineHeight * 1.5)

            Dim prtLeft As String
            SQL = "SELECT id, " & Langu & " as Menu from '" & MenTab & "' order by " & SortA99 & ""
            da = New SQLiteDataAdapter(SQL, SQLconn1)
            da.Fill(ds, "RollReport")
            Dim dv As New DataView(prt1)
            Dim RowC, RowNo As Integer
            RowNo = 0
            ' From here on the drawing matches Rollenprinter: one line per row, and Printed is set
            ' only when rows were found.
            If dv.Count > 0 Then
                RowC = dv.Count
                For y = 0 To RowC - 1
                    fnt1 = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    lineHeight = fnt1.GetHeight(e.Graphics)
                    prtLeft = dv(RowNo).Item("id").ToString & "  " & dv(RowNo).Item("Menu").ToString
                    e.Graphics.DrawString(prtLeft, fnt1, Brushes.Black, leftMargin, yPos)
                    yPos = yPos + (lineHeight * 1.5)
                    RowNo = RowNo + 1
                Next
                e.Graphics.Dispose()
                Printed = 1
            End If
        End If
    End Sub

    Private Sub FrmPrintXmenu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Load stops Timer2 every time, but it is restarted only when Addi is True.
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
