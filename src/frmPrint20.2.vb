''' <summary>
''' Lets a user browse closed bills whose SaveDate lies between RepStart and RepEnd, preview the
''' selected bill on a narrow receipt page, print it on a chosen printer, reopen it or mark it
''' deleted. FillGrid loads one total per bill into DGVbills. Selecting a row stores its number in
''' RegNu, which every query and both page handlers read. createPrintBill binds the preview document
''' PRI to PPC1 with ShowPrintBill, while the print button binds PriBill to PRIbill_PrintpagePaper
''' and prints it. Both handlers draw only while Printed is 0 and then set it to 1, so each path
''' that selects a bill or prints again resets Printed first. Reopen and delete write the same
''' change to several connections in a fixed order and then reload the grid.
''' </summary>
Public Class frmPrint20
    ''' <summary>
    ''' Preview document. createPrintBill gives it the 306 x 5000 custom paper size and the
    ''' ShowPrintBill handler, then hands it to PPC1.
    ''' </summary>
    Dim PRI As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Document sent to a physical printer by the print button. Its printer name comes from
    ''' ComboBox1 and its page handler is PRIbill_PrintpagePaper. Load reads its starting
    ''' PrinterName to preselect that printer in the list.
    ''' </summary>
    Dim PriBill As New Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Bill number of the selected grid row, read from column 0. Every SQL statement in this form
    ''' filters on it, so it must be set before createPrintBill, FillOldBill or FillOldVat run.
    ''' </summary>
    Private RegNu As Integer
    ''' <summary>
    ''' Gate for both page handlers: 0 lets the next PrintPage event draw the bill, and 1 makes the
    ''' handler skip drawing. It is set to 1 at the end of each drawn page and back to 0 when a bill
    ''' is selected, reopened, deleted or printed, or when the form is closed with the close button.
    ''' </summary>
    Private Printed As Integer
    ''' <summary>
    ''' Table name and colour of the bill being reopened. The first query in ButReopen_Click fills
    ''' them, and they are used for the occupied-table check and the result message.
    ''' </summary>
    Dim TischN As String
    Dim TischC As String
    ''' <summary>
    ''' The two halves of an item line longer than 28 characters. Both page handlers set them just
    ''' before drawing them.
    ''' </summary>
    Dim strTeil1 As String
    Dim strTeil2 As String
    ''' <summary>
    ''' Stops Timer2 on the admin form while this form is open; FormClosed restarts it only when
    ''' Addi is True. The form is sized from the main form: height is the main height minus 20, and
    ''' width is 0.9 times the main form's height, so a main form 800 tall gives a form 780 tall and
    ''' 720 wide.
    ''' </summary>
    Private Sub frmPrint20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ButReopen.Text = getCaption(idLang, "reopen")
        ButDelete.Text = getCaption(idLang, "b005")
        ButClose.Text = getCaption(idLang, "j002")
        ButPrint.Text = getCaption(idLang, "R4")
        Label1.Text = getCaption(idLang, "head") + " " + getCaption(idLang, "b003")
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = frm05AdminMain.Height * 0.9
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50
        ' FillGrid must run before a row is selected, because the grid has no rows until its
        ' DataSource is set there. Bills come newest first, so row 0 holds the highest bill
        ' number.
        FillGrid()
        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            ' The cell value is converted into the Integer RegNu. With an empty grid, RegNu keeps
            ' its previous value, which is 0 on first load.
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
        End If
        ' The list is rebuilt from the installed printers on each load. The combo text then shows
        ' the printer PriBill starts with, and the print button copies the combo text back to
        ' PriBill before printing.
        ComboBox1.Items.Clear()
        For Each sPrinter In Drawing.Printing.PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(sPrinter)
        Next
        ComboBox1.Text = PriBill.PrinterSettings.PrinterName
        ' createPrintBill attaches the preview handler now that RegNu is set, and ResizeMich fits
        ' the columns to the grid's current scroll bar state.
        createPrintBill()
        ResizeMich()
    End Sub
#Region "Resize"
    ''' <summary>
    ''' Splits the grid width 39/59 between the bill number column and the total column, after
    ''' subtracting the width of the grid's child control at index 1 when that control is visible.
    ''' Example: a grid 500 wide with a child 17 wide gives W 483, so the columns become 188 and 285
    ''' after rounding to Integer, and the rest of the width is left unassigned. Runs from Load,
    ''' ResizeEnd and the end of every PrintPage call.
    ''' </summary>
    Sub ResizeMich()
        Dim W As Integer = DGVbills.Width
        If DGVbills.Controls(1).Visible = True Then
            W = DGVbills.Width - DGVbills.Controls(1).Width
        End If
        With DGVbills
            .Columns(0).Width = 39 * W / 100
            .Columns(1).Width = 59 * W / 100
        End With
    End Sub
    ''' <summary>
    ''' Recomputing only on ResizeEnd means the column widths catch up with the grid once a drag
    ''' finishes, not while it is in progress.
    ''' </summary>
    Private Sub frmPrint20_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        ResizeMich()
    End Sub
#End Region

    ''' <summary>
    ''' Clicking any cell selects that bill. RegNu is taken from column 0 of the current row,
    ''' Printed is reset so the preview draws again, and createPrintBill rebinds PRI to PPC1.
    ''' </summary>
    Private Sub DGVbills_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVbills.CellClick
        RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
        Printed = 0
        createPrintBill()
    End Sub

    ''' <summary>
    ''' Turns a closed bill back into an open order. It reads the table from SQLconn1, refuses if
    ''' that table already has an open order, resets billNr and the payment fields on SQLconn1 and
    ''' then on SQLconn4, and reloads the grid.
    ''' </summary>
    Private Sub ButReopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReopen.Click
        If DGVbills.Rows.Count = 0 Then Exit Sub
        ' When VArt is "F", the "Free" caption is shown with Msg1 set to DistriWWW and nothing in
        ' the database changes. ButDelete_Click has the same gate.
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If

        ' The bill is looked up on SQLconn1 only. If that database holds no rows for RegNu, the
        ' reopen is refused with a message, even though the grid lists bills from SQLconn4.
        sqlite_cmd = SQLconn1.CreateCommand()
        SQLconn1.Open()
        '--------------------- Bill Nr > Tischname auslesen
        sqlite_cmd.CommandText = "SELECT  tablename, tablecolor FROM sales Where  billNr=" & RegNu & ""
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' HasRows is tested after Read. Each early exit closes the reader and SQLconn1 before
        ' leaving.
        If Not sqlR.HasRows Then
            Msg = getCaption(idLang, "OpBill8") & vbCrLf & getCaption(idLang, "OpBill1") & " " & getCaption(idLang, "OpBill5")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            sqlR.Close()
            SQLconn1.Close()
            Exit Sub
        End If
        TischN = sqlR("tablename").ToString
        TischC = sqlR("tablecolor").ToString
        sqlR.Close()

        '----------------------------------------------------  Check Bill-open besetzt

        sqlite_cmd = SQLconn1.CreateCommand()
        ' An open order here means rows with billNr 0, an empty del mark and sellNr below 100000
        ' that have the same table name and colour. If any such row exists, the method shows the
        ' bill and table in a red message and changes nothing.
        sqlite_cmd.CommandText = "SELECT tablename FROM sales Where tablename=@tablename AND tablecolor=@tablecolor" _
                           & " AND billNr=0 AND [del] = '' AND [sellNr]<100000"
        sqlite_cmd.Parameters.AddWithValue("@tablename", If(TischN, ""))
        sqlite_cmd.Parameters.AddWithValue("@tablecolor", If(TischC, ""))
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then
            Msg = getCaption(idLang, "OpBill3") & " - " & RegNu & " - " & getCaption(idLang, "OpBill5") & vbCrLf & getCaption(idLang, "OpBill6") & " - " & TischN & "/" & _
                  TischC & " - "
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            sqlR.Close()
            SQLconn1.Close()
            Exit Sub
        End If
        sqlR.Close()

        '------------------------------------------------------------------------wiedereroeffnen
        sqlite_cmd = SQLconn1.CreateCommand()
        ' The reset sets billNr to 0, paywith to 'x', billDatTime and Cashier to a single space,
        ' and SaveDate and PromPerc to 0. Zeroing PromPerc means a discount stored on the bill is
        ' dropped when it is reopened.
        sqlite_cmd.CommandText = "UPDATE sales SET paywith = 'x', billNr = 0, billDatTime= ' ', Cashier= ' ', SaveDate = 0, " + _
            "PromPerc = 0 WHERE (((billNr)=" & RegNu & "))"

        ' CreateTXT is called before the write, and DeleteTXT after it on both the success and the
        ' failure path, so the two always come in pairs around this UPDATE.
        CreateTXT()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            DeleteTXT()
            SQLconn1.Close()
            MsgBox(ex.Message)
            Exit Sub
        End Try
        DeleteTXT()
        SQLconn1.Close()

        ' The same UPDATE is repeated on SQLconn4, the connection the grid and the printouts read.
        ' It runs only after SQLconn1 succeeded; a failure here shows the message and leaves the
        ' bill already reopened on SQLconn1.
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand()
        sqlite_cmd.CommandText = "UPDATE sales SET paywith = 'x', billNr = 0, billDatTime= ' ', Cashier= ' ', SaveDate = 0, " + _
            "PromPerc = 0 WHERE (((billNr)=" & RegNu & "))"

        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch Exc As Exception
            SQLconn4.Close()
            MsgBox(Exc.Message)
            Exit Sub
        End Try
        SQLconn4.Close()

        Msg = getCaption(idLang, "OpBill1") & " - " & RegNu & " - " & getCaption(idLang, "OpBill4") & vbCrLf & getCaption(idLang, "OpBill7") + " -- " + TischN + " " + TischC + " -- "
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.Green
        frmXmessage.ShowDialog()
        ' Reloading the grid drops the reopened bill, because FillGrid keeps only bills with
        ' billNr above 0. The first remaining row is then selected and previewed.
        FillGrid()
        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
            Printed = 0
            createPrintBill()
        End If
    End Sub

    ''' <summary>
    ''' Marks a bill instead of removing it. After a yes/no confirmation, it writes a text stamp
    ''' into the del column of every row with this bill number: on SQLconn1 if the bill is there,
    ''' otherwise on SQLconn2, and then on SQLconn4.
    ''' </summary>
    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If DGVbills.Rows.Count = 0 Then Exit Sub
        If VArt = "F" Then
            Msg = getCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        Msg = getCaption(idLang, "billNr") + " " + RegNu.ToString + " " + getCaption(idLang, "x06")
        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()
        ' JesNow is read after the dialog closes; only True continues. With MsgYes and MsgNo set,
        ' the dialog acts as the confirmation step.
        If JesNow = False Then Exit Sub
        ' The stamp is Schichtw, a space, the time as HH:mm:ss, EPerson and '#' with the bill
        ' number. For bill 1234 at 14:05:33 it ends in "14:05:33 ", then EPerson, then " #1234".
        Dim DelTxt As String = Schichtw + " " + Format(Now(), "HH:mm:ss") + " " + EPerson + " #" + RegNu.ToString

        SQLconn1.Open()
        '--------------------- Bill Nr > Tischname auslesen
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT  tablename FROM sales Where  billNr=" & RegNu & ""
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' If SQLconn1 has rows for the bill, the mark goes there, with the reader still open on
        ' the same connection while the UPDATE runs; otherwise it goes to SQLconn2. A failure on
        ' either branch exits before SQLconn4 is touched.
        If sqlR.HasRows Then
            sqlite_cmd = SQLconn1.CreateCommand()

            CreateTXT()
            sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" + RegNu.ToString + ""
            sqlite_cmd.Parameters.AddWithValue("@del", DelTxt)
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch Exc As Exception
                DeleteTXT()
                sqlR.Close()
                SQLconn1.Close()
                MsgBox(Exc.Message)
                Exit Sub
            End Try
            DeleteTXT()
            sqlR.Close()
            SQLconn1.Close()
        Else
            sqlR.Close()
            SQLconn1.Close()
            SQLconn2.Open()
            sqlite_cmd = SQLconn2.CreateCommand()
            sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" + RegNu.ToString + ""
            sqlite_cmd.Parameters.AddWithValue("@del", DelTxt)
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch Exc As Exception
                SQLconn2.Close()
                MsgBox(Exc.Message)
                Exit Sub
            End Try
            SQLconn2.Close()
        End If

        ' SQLconn4 always gets the mark last. FillGrid keeps only groups with an empty del, so the
        ' bill then vanishes from the list.
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand()
        sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" + RegNu.ToString + ""
        sqlite_cmd.Parameters.AddWithValue("@del", DelTxt)
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch Exc As Exception
            SQLconn4.Close()
            MsgBox(Exc.Message)
            Exit Sub
        End Try
        SQLconn4.Close()

        Msg = getCaption(idLang, "billnr") + " #" + RegNu.ToString + " " + getCaption(idLang, "o7")
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.Green
        frmXmessage.ShowDialog()
        FillGrid()
        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
            Printed = 0
            createPrintBill()
        End If
    End Sub
    ''' <summary>
    ''' Loads one row per closed bill, holding the billNr and its total within the RepStart to
    ''' RepEnd SaveDate range. The rows come from SQLconn4 into DataRest's BillOld table, which is
    ''' bound to DGVbills.
    ''' </summary>
    Sub FillGrid()
        ' DataAdapter.Fill appends to an existing table of the same name instead of replacing it.
        ' billOldT is cleared only when the grid already shows rows.
        If DGVbills.Rows.Count > 0 Then
            billOldT.Clear()
            DGVbills.Refresh()
        End If
        '---------------------------------Rabatt ----mit Service-Local----------
        If VatInc = 0 Or VatInc = 2 Then 'mwst dabei oder 
            ' For each sale row, p is sellprice less PromPerc percent, and the row total is p +
            ' p*local/100 + p*service/100. Example: sellprice 10, PromPerc 10, local 5 and service
            ' 10 give p = 9 and a total of 9 + 0.45 + 0.9 = 10.35. VatInc 0 and 2 use this amount
            ' as it is.
            SQL = "SELECT billNr, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS total " + _
            "From sales " + _
            "WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ") " + _
            "GROUP BY billNr, del Having (((BillNr) > 0) And ((del) = '')) ORDER BY billNr DESC"
        Else
            ' For any other VatInc, the same per-row amount is also increased by VAT/100 of itself
            ' before summing, so the listed total includes added tax.
            SQL = "SELECT billNr, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS total " +
            "From sales " +
            "WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ") " +
            "GROUP BY billNr, del Having (((BillNr) > 0) And ((del) = '')) ORDER BY billNr DESC"
        End If

        ' Grouping by billNr and del and keeping only an empty del hides bills marked by
        ' ButDelete. Keeping billNr above 0 hides open orders and reopened bills. The DESC order
        ' puts the newest bill in row 0.
        billOldA = New SQLite.SQLiteDataAdapter(SQL, SQLconn4)
        SQLconn4.Open()
        ' SQLconn4 is opened explicitly around Fill and closed right after, so it is closed again
        ' when the grid is bound.
        billOldA.Fill(DataRest, "BillOld")
        SQLconn4.Close()
        DGVbills.DataSource = DataRest.Tables("BillOld")
        DGVbills.Refresh()
        With DGVbills
            .Columns(0).Width = 39 * (.Width) / 100
            .Columns(1).Width = 59 * (.Width) / 100
            ' "000000" pads the bill number to six digits, so 42 shows as 000042. The total column
            ' gets thousands separators, two decimals and the Curr suffix.
            .Columns(0).DefaultCellStyle.Format = "000000"
            .Columns(1).DefaultCellStyle.Format = "#,##0.00 " + Curr
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        DGVbills.Refresh()
    End Sub

    ''' <summary>
    ''' Prepares the preview document PRI. It reads the layout name from PrinterT row 6 into
    ''' PrLayout, which getCaptionPr uses for every caption, attaches ShowPrintBill and sets the
    ''' custom paper size.
    ''' </summary>
    Sub createPrintBill()

        Dim PrintBill1 As New PageSetupDialog
        Dim CustomPaperSize As New Drawing.Printing.PaperSize
        ' PaperSize is measured in hundredths of an inch, so 306 x 5000 is a strip 3.06 inches
        ' wide and 50 inches long. The page handlers never set HasMorePages, so a whole bill has
        ' to fit on this one page.
        CustomPaperSize.Width = 306
        CustomPaperSize.Height = 5000
        PrinterR = PrinterT.Rows(6)
        PrLayout = PrinterR.Item("PriLayout").ToString

        ' ShowPrintBill is detached before it is attached, so PRI keeps a single handler. The
        ' Printed flag lets it draw a page only while Printed = 0; otherwise it skips to
        ' ResizeMich.
        RemoveHandler PRI.PrintPage, AddressOf ShowPrintBill
        AddHandler PRI.PrintPage, AddressOf ShowPrintBill

        ' PRI is assigned to PPC1 after the handler is attached. The preview draws with whatever
        ' RegNu and Printed hold when PrintPage fires.
        PPC1.Document = PRI
        PRI.DefaultPageSettings.PaperSize = CustomPaperSize

        With PrintBill1
            .PrinterSettings = PRI.PrinterSettings
            PRI.DefaultPageSettings.PaperSize = CustomPaperSize
            .PageSettings = PRI.DefaultPageSettings
            .PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        End With

    End Sub
    ''' <summary>
    ''' PrintPage handler for the preview. It draws from top to bottom with L1 as the running y
    ''' position, advancing by the current font height after each line; L0 is the left edge, L2 the
    ''' right edge for right-aligned amounts, and C1 the centre. The header comes from SQLconn4, the
    ''' items through FillOldBill and the tax lines through FillOldVat.
    ''' </summary>
    Private Sub ShowPrintBill(ByVal sender As Object, _
           ByVal e As Drawing.Printing.PrintPageEventArgs)

        If Printed = 0 Then

            Dim Summ As Double

            Dim billDatTime As String = ""
            Dim Tischname As String = ""
            Dim Tischcolor As String = ""
            Dim Cashier As String = ""
            Dim rabperc As Double
            Dim localTax As Double
            Dim servTax As Double
            Dim strText As String
            Dim DrCount As Integer
            Dim ri As Integer '--Zeilennummer
            Dim L0, L1, L2 As Single
            Dim C1 As Single
            Dim sf_Right As New Drawing.StringFormat()
            sf_Right.Alignment = Drawing.StringAlignment.Far
            Dim sf_Center As New Drawing.StringFormat()
            sf_Center.Alignment = Drawing.StringAlignment.Center
            Dim fFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim fHeight As Single = fFont.GetHeight(e.Graphics)
            ' Content is inset 20 units from the left and right margin bounds and 20 below the top
            ' margin.
            L0 = e.MarginBounds.Left + 20
            '---------------------- Druckbreite Bon ----------
            L1 = e.MarginBounds.Top + 20
            L2 = e.MarginBounds.Right - 20

            C1 = (L0 + L2) * 0.5

            '-----------------------------------------------------------------------
            '---------------LOGO-----------------------------------------

            Dim ImgPath As String = Logo
            ' The logo is drawn only when the file named by Logo exists. Its width is the
            ' printable width minus 20 and its height follows the aspect ratio. Example: a 400 x
            ' 200 image on a printable width of 306 gives w 286 and h 143, and the text then
            ' starts at L1 = 173, which replaces the top inset instead of adding to it.
            If System.IO.File.Exists(ImgPath) Then
                Dim imgLogo As System.Drawing.Image = System.Drawing.Image.FromFile(ImgPath)

                Dim ImgR As Double = imgLogo.Height / imgLogo.Width
                Dim w As Integer = e.PageSettings.PrintableArea.Width - 20

                Dim h As Integer = imgLogo.Height / (imgLogo.Width / w)
                Dim ptLogo As New Point(((L2 + 17 - w) / 2), e.PageBounds.Top + 10)
                Dim orig As New Rectangle(ptLogo.X, ptLogo.Y, w, CInt(w * ImgR))
                e.Graphics.DrawImage(imgLogo, orig)
                imgLogo.Dispose()
                fHeight = h
                L1 = fHeight + 30
            End If
            '-----------------------------------------------------------
            sqlite_cmd = SQLconn4.CreateCommand()
            ' The query can return one row per sale of the bill. Only the first row supplies the
            ' table, cashier, time and the three percentages. With no rows, the strings stay empty
            ' and the percentages stay zero.
            sqlite_cmd.CommandText = "SELECT sales.tablename, sales.tablecolor, sales.billDatTime, sales.Cashier, sales.PromPerc, " + _
                "sales.[local], sales.service FROM sales WHERE (((sales.billNr)=" & RegNu & "))"
            SQLconn4.Open()
            Try
                sqlR = sqlite_cmd.ExecuteReader()
            Catch ex As Exception
                SQLconn4.Close()
                e.Cancel = True
                Exit Sub
            End Try
            sqlR.Read()
            If sqlR.HasRows Then
                rabperc = sqlR("PromPerc")
                localTax = sqlR("local")
                servTax = sqlR("service")
                billDatTime = sqlR("billDatTime").ToString
                Tischname = sqlR("tablename").ToString
                Tischcolor = sqlR("tablecolor").ToString
                Cashier = sqlR("Cashier").ToString
                sqlR.Close()
            End If
            SQLconn4.Close()
            '----------------------------------------------------- Head------------------------------------------
            fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            '------------ Firma-Name
            strText = Owner1
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 1.5)
            '-------ADRESSE LINIE 1  

            fFont = New Font("Microsoft Sans Serif", 10)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = Street
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight
            ' The postal code is prefixed only when it is longer than one character; otherwise Ort
            ' is printed alone.
            strText = CStr(IIf(Len(plz) > 1, plz & " " & Ort, Ort))
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight
            strText = Telefon
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight * 2

            '-----------'-------------BILLH2---------DUBLICAT------------------------------------
            fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = getCaptionPr(PrLayout, "Bill_head")
            e.Graphics.DrawString(strText, fFont, Brushes.Black, C1, L1, sf_Center)
            L1 = L1 + fHeight
            '-------nr-----------  -------------
            fFont = New Font("Microsoft Sans Serif", 10)
            fHeight = fFont.GetHeight(e.Graphics)
            ' The bill number is zero-padded to eight digits, so 1234 prints as #00001234. The
            ' header then leaves three line heights of space.
            strText = "#" + Format(RegNu, "00000000")
            e.Graphics.DrawString(strText, fFont, Brushes.Black, C1, L1, sf_Center)
            L1 = L1 + fHeight * 3
            '-----------------------------Tax-Nummer---------------------------------------
            If Len(TaxId) > 1 Then
                strText = getCaptionPr(PrLayout, "Bill_TaxID") + ": " + TaxId
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                L1 = L1 + fHeight
            End If
            '-----------------osv angaben-------------------------------------
            strText = getCaptionPr(PrLayout, "table") & ": " & Tischname & " / " & Tischcolor
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            L1 = L1 + fHeight
            strText = getCaptionPr(PrLayout, "serv") & ": " & Cashier ' am tisch
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            L1 = L1 + fHeight
            strText = billDatTime  'Datum Uhrzeit von Speicherung
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            '----------------------------------------------------------------------
            L1 = L1 + (fHeight * 1.5)
            '-------------------------Trennlinie 1-----------------------
            strText = "------------------------------------------------------------"
            ' Separator strings are drawn right-aligned at L2 so they end at the right edge. Where
            ' the left end falls depends on the font, and it can reach past L0.
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
            L1 = L1 + (fHeight * 1.5)
            '-----------------------------------------------------------------
            FillOldBill()
            ' The DataView is built over billT after FillOldBill. Each row is one item with its
            ' count Anz and its summed price Summevonsellprice.
            Dim dvBill As DataView = New DataView(billT)
            DrCount = dvBill.Count
            If DrCount > 0 Then
                With dvBill
                    '-------------------------Waren--------------------------------------------------
                    For ri = 0 To DrCount - 1
                        ' PrLangu picks the text column: 2 uses selltxt, any other value uses
                        ' selltxt2. In this form only the print button sets PrLangu, from PrinterT
                        ' row 7, so the preview uses whatever value was loaded last.
                        If PrLangu = 2 Then
                            strText = dvBill.Item(ri).Item("Anz").ToString & " x " & dvBill.Item(ri).Item("selltxt").ToString
                        Else
                            strText = dvBill.Item(ri).Item("Anz").ToString & " x " & dvBill.Item(ri).Item("selltxt2").ToString
                        End If
                        ' Everything from the first "/" on is cut off, so "2 x Pizza/Large"
                        ' becomes "2 x Pizza".
                        If InStr(1, strText, "/") > 0 Then
                            strText = Mid(strText, 1, InStr(1, strText, "/") - 1)
                        End If
                        ' Lines over 28 characters are split in two: at the first space at or
                        ' after position 17, or after 25 characters when there is none. Example:
                        ' "3 x Spaghetti Carbonara grande" (30 characters) breaks at 24 into "3 x
                        ' Spaghetti Carbonara" and six spaces plus " grande". The second part is
                        ' capped at 50 characters, and the price is printed on the second line.
                        If Len(strText) > 28 Then
                            Dim strTeil As Integer
                            If InStr(17, strText, " ") <> 0 Then
                                strTeil1 = Microsoft.VisualBasic.Left(strText, InStr(17, strText, " ") - 1)
                                strTeil = Len(strTeil1) + 1
                            Else
                                strTeil1 = Microsoft.VisualBasic.Left(strText, 25)
                                strTeil = Len(strTeil1) + 1
                            End If
                            strTeil2 = "      " + Mid(strText, strTeil, 50)
                            e.Graphics.DrawString(strTeil1, fFont, Brushes.Black, L0, L1)
                            L1 = L1 + fHeight
                            e.Graphics.DrawString(strTeil2, fFont, Brushes.Black, L0, L1)
                        Else
                            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                        End If

                        strText = Format(dvBill.Item(ri).Item("Summevonsellprice"), "#,##0.00 " + Curr)
                        ' Summ adds the undiscounted sellprice sums. The discount, service and
                        ' local tax are applied below to this total, not to each item.
                        Summ = Summ + dvBill.Item(ri).Item("Summevonsellprice")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)

                        L1 = L1 + fHeight
                    Next '----------- alte Positionen-------------
                End With
                L1 = L1 + (fHeight * 0.5)
                strText = "------------------------------------------------------------"
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If
            '----------------------- Rabatt---------------------------------OK--------------------------------

            If rabperc > 0 Then 'Rabatt
                '------------------subtotal------------------------------------
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                '----------------------------------------------------------------------
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = "./. " + getCaptionPr(PrLayout, "discount") + " " & rabperc & " %"
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ * rabperc / 100, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                Summ = Summ - (Summ * rabperc) / 100
            End If
            '------------------------------------------------------Service-----------------------------------------------      
            If servTax > 0 Or localTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If

            Dim ServiceT As Double
            ' Service and local tax are both computed on the same discounted Summ, not on each
            ' other. Example: 45 with 10 % service and 5 % local gives 4.50 and 2.25, so Summ
            ' becomes 51.75. This matches FillGrid's per-row formula when every row shares the
            ' same percentages.
            If servTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = getCaptionPr(PrLayout, "serv") + " " & servTax & " %"

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                ServiceT = (Summ * servTax) / 100
                '-----------------------------------------------------------------------------------------------
                strText = Format(ServiceT, "#,##0.00 " + Curr)

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If
            Dim LocalT As Double
            If localTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = getCaptionPr(PrLayout, "locTax") + " " & localTax & " %"

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                LocalT = (Summ * localTax) / 100
                '-----------------------------------------------------------------------------------------------
                strText = Format(LocalT, "#,##0.00 " + Curr)

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If

            Summ = Summ + ServiceT + LocalT
            ' VatInc 0 with VatSum above 0 means the prices already contain VAT. The total is
            ' printed first, the VAT breakdown below it is for information only, and Summ is not
            ' changed.
            If VatInc = 0 And VatSum > 0 Then 'inkl
                L1 = L1 + (fHeight * 1.5)
                fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                '----------------------------
                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + fHeight
                FillOldVat()

                Dim dvVat As DataView = New DataView(VatT)
                DrCount = dvVat.Count
                ' More than one rate gets a four-column table with net, tax and gross per rate, at
                ' L0, L0 + L2/4, L0 + L2/2 and right-aligned at L2. Exactly one rate gets a single
                ' 'inclVat' line, and no rate prints nothing.
                If DrCount > 1 Then
                    '----------- ----
                    fFont = New Font("Microsoft Sans Serif", 10)
                    fHeight = fFont.GetHeight(e.Graphics)
                    strText = "------------------------------------------------------------"
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    L1 = L1 + (fHeight)
                    '--------------------
                    strText = getCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                    strText = getCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + (L2 / 4), L1)

                    strText = getCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + ((L2 / 4) * 2), L1)

                    strText = getCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    L1 = L1 + fHeight
                    '-------------
                    For ri = 0 To DrCount - 1
                        strText = dvVat.Item(ri).Item("VAT").ToString + " %"
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(ri).Item("Net"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + (L2 / 4), L1)

                        ' In this mode STEU is Brut/(VAT+100)*VAT. Example: a Brut of 51.75 at 15
                        ' % gives 6.75 tax and a Net of 45.
                        strText = Format(dvVat.Item(ri).Item("STEU"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + ((L2 / 4) * 2), L1)

                        strText = Format(dvVat.Item(ri).Item("Brut"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                        L1 = L1 + fHeight
                    Next
                    '----------
                    strText = "------------------------------------------------------------"
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                ElseIf VatInc = 0 Then 'Mwst inkl
                    If DrCount = 1 Then
                        fFont = New Font("Microsoft Sans Serif", 10)
                        fHeight = fFont.GetHeight(e.Graphics)
                        strText = getCaptionPr(PrLayout, "inclVat") + " " + dvVat.Item(0).Item("VAT").ToString + " %"
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(0).Item("STEU"), "#,##0.00 ") + Curr
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    End If
                End If

            ElseIf VatInc = 1 And VatSum > 0 Then 'mwst excl 
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                FillOldVat()

                Dim dvVat As DataView = New DataView(VatT)
                DrCount = dvVat.Count
                ri = 0
                If DrCount > 0 Then
                    For ri = 0 To DrCount - 1
                        fFont = New Font("Microsoft Sans Serif", 10)
                        fHeight = fFont.GetHeight(e.Graphics)
                        strText = dvVat.Item(ri).Item("VAT").ToString + " % " + getCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(ri).Item("STEU"), "#,##0.00 ") + Curr
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                        L1 = L1 + fHeight
                        Summ = Summ + dvVat.Item(ri).Item("STEU")

                    Next
                    '----------
                    L1 = L1 + (fHeight)
                    fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    fHeight = fFont.GetHeight(e.Graphics)
                    strText = getCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                    strText = Format(Summ, "#,##0.00 " + Curr)
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)

                End If
            Else
                L1 = L1 + (fHeight)
                fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
            End If

            '-------------------------OK-----------------------------------------------------------------------------------
            L1 = L1 + (fHeight * 2)
            '-----------------------------------------F.E. --------------------------
            fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            ' FE1 and FE2 are drawn as centred dark red footer lines.
            strText = FE1
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 1.5)
            strText = FE2
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 2)

            e.Graphics.Dispose()
            ' Setting Printed after drawing stops later PrintPage calls from redrawing until one
            ' of the reset paths sets it back to 0.
            Printed = 1
        End If
        ' ResizeMich runs on every call, whether or not anything was drawn.
        ResizeMich()
    End Sub

    ''' <summary>
    ''' Fills DataRest's Bill table with one row per distinct selltxt, selltxt2 and sellNR of bill
    ''' RegNu, with the count Anz and the summed sellprice. Only rows with sellNR below 100000 are
    ''' kept, ordered by sellNR. SQLconn4 is not opened here, because Fill opens and closes a closed
    ''' connection itself.
    ''' </summary>
    Sub FillOldBill()
        ' billT is cleared only once it has more than one column, that is after it has been given
        ' a schema; otherwise Fill appends.
        If billT.Columns.Count > 1 Then billT.Clear()
        billA = New SQLite.SQLiteDataAdapter( _
                  "select sales.selltxt, sales.selltxt2, sales.sellNR, Count(sales.sellNR) AS Anz,Sum(sales.sellprice) AS Summevonsellprice " + _
            "from sales " + _
            "where (((sales.[billnr])=" & RegNu & ")) " + _
            " GROUP BY sales.selltxt, sales.selltxt2, sales.sellNR HAVING (((sales.sellNR)<100000)) ORDER BY sales.sellNR", SQLconn4)
        ' AddWithKey lets Fill add primary key information to the table's schema along with the
        ' columns.
        billA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        billA.Fill(DataRest, "Bill")
    End Sub
    ''' <summary>
    ''' Loads per-VAT-rate totals of bill RegNu into DataRest's Vat table, opening SQLconn4 around
    ''' the Fill.
    ''' </summary>
    Sub FillOldVat()
        If VatT.Columns.Count > 1 Then VatT.Clear()
        SQLconn4.Open()
        '--------------------- mit Netto------------------------------------------------------------
        If VatInc = 0 Or VatInc = 2 Then ' inkl mwst oder nur Tabelle
            SQL = "SELECT sales.billNr, sales.VAT, " + _
                        "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS Brut, " +
                        "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*VAT AS STEU, " +
                                   "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*100 AS Net " +
            "From sales " +
            "WHERE (((sales.sellNR)<100000)) " +
            "GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & RegNu & "))"
        Else ' mwst extra
            ' In the other modes only STEU is returned, as Brut times VAT/100. The exclusive
            ' branch of the page handlers adds it onto Summ.
            SQL = "SELECT sales.billNr, sales.VAT, " +
            "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100) AS STEU " +
            "From sales " +
            "GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & RegNu & "))"
        End If
        VatA = New SQLite.SQLiteDataAdapter(SQL, SQLconn4)
        VatA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VatA.Fill(DataRest, "Vat")
        SQLconn4.Close()
    End Sub

    ''' <summary>
    ''' Printed is reset so the preview draws again when the form is next shown; FormClosed then
    ''' deals with Timer2.
    ''' </summary>
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Printed = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads settings from PrinterT row 7: PrWeite from dbpass, CutPaper, PrLayout, and PrLangu
    ''' from MenuNo. It sets the printer to the ComboBox1 text, attaches PRIbill_PrintpagePaper
    ''' once, resets Printed and prints directly. The PrLayout set here stays in effect for later
    ''' preview redraws until createPrintBill reads row 6 again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        Dim dlg As New PrintPreviewDialog
        Dim PrintBill1 As New PageSetupDialog
        PrinterR = PrinterT.Rows(7)
        ' The combo text is used as the printer name as it stands, so it has to match an installed
        ' printer.
        PriBill.PrinterSettings.PrinterName = ComboBox1.Text
        PrWeite = (PrinterR.Item("dbpass"))
        CutPaper = (PrinterR.Item("Cutpaper"))
        PrLayout = PrinterR.Item("PriLayout").ToString
        PrLangu = (PrinterR.Item("MenuNo"))
        PriBill.DocumentName = Prtxt
        '---------------------------
        RemoveHandler PriBill.PrintPage, AddressOf PRIbill_PrintpagePaper
        AddHandler PriBill.PrintPage, AddressOf PRIbill_PrintpagePaper
        dlg.Document = PriBill
        With PrintBill1
            .PrinterSettings = PriBill.PrinterSettings
            .PageSettings = PriBill.DefaultPageSettings
            .PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        End With
        Printed = 0
        PriBill.Print()
    End Sub
    ''' <summary>
    ''' Uses the same bill layout and arithmetic as ShowPrintBill, with three differences: the width
    ''' comes from PrWeite instead of the page margins, there is no 20-unit inset, and a small line
    ''' with Distributor is added at the bottom. Changes to totals or captions have to be made in
    ''' both handlers.
    ''' </summary>
    Private Sub PRIbill_PrintpagePaper(ByVal sender As Object, _
    ByVal e As Drawing.Printing.PrintPageEventArgs)

        If Printed = 0 Then
            Dim Summ As Double

            Dim billDatTime As String = ""
            Dim Tischname As String = ""
            Dim Tischcolor As String = ""
            Dim Cashier As String = ""
            Dim rabperc As Double
            Dim localTax As Double
            Dim servTax As Double
            Dim strText As String
            Dim DrCount As Integer
            Dim ri As Integer '--Zeilennummer
            Dim Lini As Integer 'Linienbreite
            Dim LinHei As Integer
            Dim L0, L1, L2 As Single
            Dim C1 As Single
            Dim sf_Right As New Drawing.StringFormat()
            sf_Right.Alignment = Drawing.StringAlignment.Far
            Dim sf_Center As New Drawing.StringFormat()
            sf_Center.Alignment = Drawing.StringAlignment.Center
            Dim fFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim fHeight As Single = fFont.GetHeight(e.Graphics)
            LinHei = fHeight
            '-----------------------------------------------------------------------
            L0 = e.MarginBounds.Left
            '---------------------- Druckbreite Bon ----------
            Lini = CInt(PrWeite * 3.92 - 50) ' Linienbreite in Pixels
            L1 = e.MarginBounds.Top
            L2 = Lini
            C1 = (L0 + L2) * 0.5
            '----------------------------------------------------------------------
            '---------------LOGO-----------------------------------------

            Dim ImgPath As String = Logo
            ' The logo spans the full width L2, starts at x 0 because (L2 - w)/2 is 0, and sits at
            ' the top margin. L1 then advances by the logo height plus one line of the 10 pt font.
            If System.IO.File.Exists(ImgPath) Then
                Dim imgLogo As System.Drawing.Image = System.Drawing.Image.FromFile(ImgPath)

                Dim ImgR As Double = imgLogo.Height / imgLogo.Width
                Dim w As Integer = L2
                Dim h As Integer = imgLogo.Height / (imgLogo.Width / w)
                Dim ptLogo As New Point((L2 - w) / 2, L1)
                Dim orig As New Rectangle(ptLogo.X, ptLogo.Y, w, CInt(w * ImgR))
                e.Graphics.DrawImage(imgLogo, orig)
                imgLogo.Dispose()
                fHeight = h
                L1 = L1 + fHeight + LinHei
            End If
            '-----------------------------------------------------------

            sqlite_cmd = SQLconn4.CreateCommand()
            sqlite_cmd.CommandText = "SELECT sales.tablename, sales.tablecolor, sales.billDatTime, sales.Cashier, sales.PromPerc, " + _
                "sales.[local], sales.service FROM sales WHERE (((sales.billNr)=" & RegNu & "))"
            SQLconn4.Open()
            Try
                sqlR = sqlite_cmd.ExecuteReader()
            Catch ex As Exception
                SQLconn4.Close()
                e.Cancel = True
                Exit Sub
            End Try
            sqlR.Read()
            If sqlR.HasRows Then
                rabperc = sqlR("PromPerc")
                localTax = sqlR("local")
                servTax = sqlR("service")
                billDatTime = sqlR("billDatTime").ToString
                Tischname = sqlR("tablename").ToString
                Tischcolor = sqlR("tablecolor").ToString
                Cashier = sqlR("Cashier").ToString
                sqlR.Close()
            End If
            SQLconn4.Close()
            '----------------------------------------------------- Head------------------------------------------
            fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            '------------ Firma-Name
            strText = Owner1
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 1.5)
            fFont = New Font("Microsoft Sans Serif", 10)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = Street
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight
            strText = CStr(IIf(Len(plz) > 1, plz & " " & Ort, Ort))
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight
            strText = Telefon
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + fHeight * 2

            '-----------'-------------BILLH2---------DUBLICAT------------------------------------
            fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = getCaptionPr(PrLayout, "Bill_head")
            e.Graphics.DrawString(strText, fFont, Brushes.Black, C1, L1, sf_Center)
            L1 = L1 + fHeight
            '-------nr-----------  -------------
            fFont = New Font("Microsoft Sans Serif", 10)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = "#" + Format(RegNu, "00000000")
            e.Graphics.DrawString(strText, fFont, Brushes.Black, C1, L1, sf_Center)
            L1 = L1 + fHeight * 3
            '-----------------------------Tax-Nummer---------------------------------------
            If Len(TaxId) > 1 Then
                strText = getCaptionPr(PrLayout, "Bill_TaxID") + ": " + TaxId
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                L1 = L1 + fHeight
            End If
            '-----------------osv angaben-------------------------------------
            strText = getCaptionPr(PrLayout, "table") & ": " & Tischname & " / " & Tischcolor
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            L1 = L1 + fHeight
            strText = getCaptionPr(PrLayout, "serv") & ": " & Cashier ' am tisch
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            L1 = L1 + fHeight
            strText = billDatTime  'Datum Uhrzeit von Speicherung
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
            '----------------------------------------------------------------------
            L1 = L1 + (fHeight * 1.5)
            '-------------------------Trennlinie 1-----------------------
            strText = "------------------------------------------------------------"
            e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
            L1 = L1 + (fHeight * 1.5)
            '-----------------------------------------------------------------
            FillOldBill()
            Dim dvBill As DataView = New DataView(billT)
            DrCount = dvBill.Count
            If DrCount > 0 Then
                With dvBill
                    '-------------------------Waren--------------------------------------------------
                    For ri = 0 To DrCount - 1
                        If PrLangu = 2 Then
                            strText = dvBill.Item(ri).Item("Anz").ToString & " x " & dvBill.Item(ri).Item("selltxt").ToString
                        Else
                            strText = dvBill.Item(ri).Item("Anz").ToString & " x " & dvBill.Item(ri).Item("selltxt2").ToString
                        End If
                        If InStr(1, strText, "/") > 0 Then
                            strText = Mid(strText, 1, InStr(1, strText, "/") - 1)
                        End If
                        If Len(strText) > 28 Then
                            Dim strTeil As Integer
                            If InStr(17, strText, " ") <> 0 Then
                                strTeil1 = Microsoft.VisualBasic.Left(strText, InStr(17, strText, " ") - 1)
                                strTeil = Len(strTeil1) + 1
                            Else
                                strTeil1 = Microsoft.VisualBasic.Left(strText, 25)
                                strTeil = Len(strTeil1) + 1
                            End If
                            strTeil2 = "      " + Mid(strText, strTeil, 50)
                            e.Graphics.DrawString(strTeil1, fFont, Brushes.Black, L0, L1)
                            L1 = L1 + fHeight
                            e.Graphics.DrawString(strTeil2, fFont, Brushes.Black, L0, L1)
                        Else
                            e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                        End If

                        strText = Format(dvBill.Item(ri).Item("Summevonsellprice"), "#,##0.00 " + Curr)
                        Summ = Summ + dvBill.Item(ri).Item("Summevonsellprice")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                        L1 = L1 + fHeight
                    Next '----------- alte Positionen-------------
                End With
                L1 = L1 + (fHeight * 0.5)
                strText = "------------------------------------------------------------"
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If
            '----------------------- Rabatt-------------------------OK--------------------------------

            If rabperc > 0 Then 'Rabatt
                '------------------subtotal------------------------------------
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                '----------------------------------------------------------------------
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = "./. " + getCaptionPr(PrLayout, "discount") + " " & rabperc & " %"
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ * rabperc / 100, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                Summ = Summ - (Summ * rabperc) / 100
            End If
            '------------------------------------------------------Service-------------------------------      
            If servTax > 0 Or localTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If

            Dim ServiceT As Double
            If servTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = getCaptionPr(PrLayout, "serv") + " " & servTax & " %"

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                ServiceT = (Summ * servTax) / 100
                '-----------------------------------------------------------------------------------------------
                strText = Format(ServiceT, "#,##0.00 " + Curr)

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If
            Dim LocalT As Double
            If localTax > 0 Then
                fFont = New Font("Microsoft Sans Serif", 10)
                strText = getCaptionPr(PrLayout, "locTax") + " " & localTax & " %"

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                LocalT = (Summ * localTax) / 100
                '-----------------------------------------------------------------------------------------------
                strText = Format(LocalT, "#,##0.00 " + Curr)

                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
            End If


            Summ = Summ + ServiceT + LocalT
            If VatInc = 0 And VatSum > 0 Then 'inkl
                L1 = L1 + (fHeight * 1.5)
                fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                '----------------------------
                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + fHeight
                FillOldVat()

                Dim dvVat As DataView = New DataView(VatT)
                DrCount = dvVat.Count
                If DrCount > 1 Then
                    '----------- ----
                    fFont = New Font("Microsoft Sans Serif", 10)
                    fHeight = fFont.GetHeight(e.Graphics)
                    strText = "------------------------------------------------------------"
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    L1 = L1 + (fHeight)
                    '--------------------
                    strText = getCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)
                    strText = getCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + (L2 / 4), L1)

                    strText = getCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + ((L2 / 4) * 2), L1)

                    strText = getCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    L1 = L1 + fHeight
                    '-------------
                    For ri = 0 To DrCount - 1
                        strText = dvVat.Item(ri).Item("VAT").ToString + " %"
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(ri).Item("Net"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + (L2 / 4), L1)

                        strText = Format(dvVat.Item(ri).Item("STEU"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0 + ((L2 / 4) * 2), L1)

                        strText = Format(dvVat.Item(ri).Item("Brut"), "#,##0.00")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                        L1 = L1 + fHeight
                    Next
                    '----------
                    strText = "------------------------------------------------------------"
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                ElseIf VatInc = 0 Then 'Mwst inkl
                    If DrCount = 1 Then
                        fFont = New Font("Microsoft Sans Serif", 10)
                        fHeight = fFont.GetHeight(e.Graphics)
                        strText = getCaptionPr(PrLayout, "inclVat") + " " + dvVat.Item(0).Item("VAT").ToString + " %"
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(0).Item("STEU"), "#,##0.00 ") + Curr
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                    End If
                End If
            ElseIf VatInc = 1 And VatSum > 0 Then 'mwst excl 
                fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "subtotal")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                L1 = L1 + (fHeight * 1.5)
                FillOldVat()

                Dim dvVat As DataView = New DataView(VatT)
                DrCount = dvVat.Count
                ri = 0
                If DrCount > 0 Then
                    For ri = 0 To DrCount - 1
                        fFont = New Font("Microsoft Sans Serif", 10)
                        fHeight = fFont.GetHeight(e.Graphics)
                        strText = dvVat.Item(ri).Item("VAT").ToString + " % " + getCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                        strText = Format(dvVat.Item(ri).Item("STEU"), "#,##0.00 ") + Curr
                        e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
                        L1 = L1 + fHeight
                        Summ = Summ + dvVat.Item(ri).Item("STEU")

                    Next
                    '----------
                    L1 = L1 + fHeight
                    fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    fHeight = fFont.GetHeight(e.Graphics)
                    strText = getCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                    strText = Format(Summ, "#,##0.00 " + Curr)
                    e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)

                End If
            Else
                L1 = L1 + (fHeight)
                fFont = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                fHeight = fFont.GetHeight(e.Graphics)
                strText = getCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L0, L1)

                strText = Format(Summ, "#,##0.00 " + Curr)
                e.Graphics.DrawString(strText, fFont, Brushes.Black, L2, L1, sf_Right)
            End If

            '--------------------------------------------------------------------------------------------------
            L1 = L1 + (fHeight * 2)
            '------------------------------------F.E. --------------------------
            fFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            fHeight = fFont.GetHeight(e.Graphics)
            strText = FE1
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 1.5)
            strText = FE2
            e.Graphics.DrawString(strText, fFont, Brushes.DarkRed, C1, L1, sf_Center)
            L1 = L1 + (fHeight * 2)
            '----------------------------------------------------------------
            fFont = New Font("Microsoft Sans Serif", 6)
            fHeight = fFont.GetHeight(e.Graphics)
            ' A final centred 6 pt line shows "Software: " followed by Distributor; ShowPrintBill
            ' draws no such line.
            strText = "Software: " + Distributor
            e.Graphics.DrawString(strText, fFont, Brushes.Black, C1, L1, sf_Center)

            ' As in the preview, Printed = 1 makes further PrintPage events skip drawing; the
            ' print button sets it back to 0 before each print.
            Printed = 1
        End If
        ResizeMich()
    End Sub

    ''' <summary>
    ''' Timer2 is restarted only when Addi is True. When it is False, the timer that Load stopped
    ''' stays stopped after the form closes.
    ''' </summary>
    Private Sub frmPrint20_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
