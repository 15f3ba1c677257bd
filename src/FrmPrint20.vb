' Lists closed, non-deleted bills whose SaveDate lies between RepStart and RepEnd, shows the
' selected bill as a receipt preview, and lets the user print, reopen or mark it deleted. The grid
' is filled from SQLconn4, and the bill number in its first column is copied into RegNu. Every
' query reads RegNu, as do the preview handler ShowPrintBill on PRI and the printer handler
' PRIbill_PrintpagePaper on PriBill. Reopen and delete write their change to SQLconn1 (or to
' SQLconn2 when deleting), then repeat it on SQLconn4, refill the grid and reselect the first row.
' Printed must be 0 before a print job starts, because each page handler draws only while it is 0
' and sets it to 1 once the receipt is drawn.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing


Public Class FrmPrint20
    ''' <summary>
    ''' PRI feeds the on-screen preview PPC1 through ShowPrintBill, while PriBill goes to the
    ''' printer named in ComboBox1 through PRIbill_PrintpagePaper.
    ''' </summary>
    Dim PRI As New Printing.PrintDocument 'Drucker für block
    Dim PriBill As New Printing.PrintDocument
    ''' <summary>
    ''' RegNu is an Integer filled from the grid cell's text, and it is concatenated into every SQL
    ''' statement of this form. Printed is 0 while a receipt still has to be drawn and 1 afterwards,
    ''' so a later PrintPage event only re-sizes the grid columns until a caller resets Printed to
    ''' 0.
    ''' </summary>
    Dim RegNu, Printed As Integer
    ''' <summary>
    ''' Table name and colour of the bill being reopened, used for the open-order check and for the
    ''' result messages.
    ''' </summary>
    Dim TischN, TischC As String
    ''' <summary>
    ''' The two halves of an item text longer than 28 characters, set by the wrapping step in both
    ''' page handlers.
    ''' </summary>
    Dim strTeil1, strTeil2 As String

    ''' <summary>
    ''' Timer2 on the main form stays stopped while this form is open, and FormClosed restarts it
    ''' only when Addi is True.
    ''' </summary>
    Private Sub FrmPrint20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ' Each button caption comes from GetCaption with idLang and a fixed key.
        ButReopen.Text = GetCaption(idLang, "reopen")
        ButDelete.Text = GetCaption(idLang, "b005")
        ButClose.Text = GetCaption(idLang, "j002")
        ButPrint.Text = GetCaption(idLang, "R4")


        Label1.Text = GetCaption(idLang, "head") & " " & GetCaption(idLang, "b003")

        ' The size follows the main form, and the width is based on its height: a main form 800
        ' high gives this form a height of 780 and a width of 720, placed 10 down and 50 right of
        ' the main form's corner.
        Me.Height = Frm05AdminMain.Height - 20
        Me.Width = Frm05AdminMain.Height * 0.9
        Me.Top = Frm05AdminMain.Top + 10
        Me.Left = Frm05AdminMain.Left + 50
        ' FillGrid orders by billNr descending, so row 0 holds the highest bill number in the
        ' range and becomes the first selection. When the range holds no bills, RegNu is left
        ' unchanged.
        FillGrid()

        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
        End If

        ComboBox1.Items.Clear()

        ' Every installed printer is offered, and the combo starts on PriBill's default printer
        ' name. Whatever text the combo holds when ButPrint is clicked becomes the target printer.
        For Each printer As Object In PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(printer)
        Next
        ComboBox1.Text = PriBill.PrinterSettings.PrinterName

        ' The preview for RegNu is built before the columns are sized for the first time.
        CreatePrintBill()
        ResizeMich()
    End Sub

    ''' <summary>
    ''' Splits the usable grid width into 39% for the bill number and 59% for the total, leaving 2%
    ''' slack. For example, a grid 420 wide with a 20-wide scroll bar gives Breite 400, so the
    ''' columns become 156 and 236.
    ''' </summary>
    Sub ResizeMich()

        Dim Breite As Integer = DGVbills.Width
        ' In a DataGridView, Controls(1) is the vertical scroll bar. When it is visible, its width
        ' is taken off so both columns fit beside it.
        If DGVbills.Controls(1).Visible = True Then Breite = DGVbills.Width - DGVbills.Controls(1).Width

        With DGVbills
            .Columns(0).Width = 39 * Breite / 100
            .Columns(1).Width = 59 * Breite / 100
        End With

    End Sub

    ''' <summary>
    ''' Re-applies the column split once the user finishes resizing the form.
    ''' </summary>
    Private Sub FrmPrint20_ResizeEnd(sender As Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        ResizeMich()
    End Sub

    Private Sub DGVbills_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVbills.CellClick
        ' Clicking any cell selects that row's bill. Printed is reset so the new bill can be
        ' drawn, and CreatePrintBill assigns PRI to PPC1 again so the preview shows the new
        ' number.
        RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
        Printed = 0
        CreatePrintBill()

    End Sub

    Private Sub ButReopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReopen.Click
        ' With an empty grid there is no bill to act on.
        If DGVbills.Rows.Count = 0 Then Exit Sub

        ' When VArt is "F", reopening is refused with a message that includes DistriWWW, and
        ' nothing is changed. ButDelete_Click has the same gate.
        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        End If

        sqlite_cmd = SQLconn1.CreateCommand

        SQLconn1.Open()
        ' The bill must still have rows in SQLconn1's sales table. A bill listed from SQLconn4 but
        ' absent there gets the OpBill8 message and is not reopened. The first matching row
        ' supplies the table name and colour.
        sqlite_cmd.CommandText = "SELECT  tablename, tablecolor FROM sales Where  billNr=" & RegNu & ""
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR.HasRows = False Then
            Msg = GetCaption(idLang, "OpBill8") & vbNewLine & GetCaption(idLang, "OpBill1") & " " & GetCaption(idLang, "OpBill5")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            sqlR.Close()
            SQLconn1.Close()
            Exit Sub
        End If
        TischN = sqlR("tablename").ToString
        TischC = sqlR("tablecolor").ToString
        sqlR.Close()
        sqlite_cmd = SQLconn1.CreateCommand()
        ' Refuses when the same table, matched by both name and colour, already has an open order:
        ' rows with billNr 0, an empty del and sellNr below 100000. Resetting this bill to billNr
        ' 0 would otherwise put its rows among those open rows.
        sqlite_cmd.CommandText = "SELECT tablename FROM sales Where tablename=@tablename AND tablecolor=@tablecolor AND billNr=0 AND [del] = '' AND [sellNr]<100000"
        sqlite_cmd.Parameters.AddWithValue("@tablename", TischN)
        sqlite_cmd.Parameters.AddWithValue("@tablecolor", TischC)
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR.HasRows Then
            Msg = GetCaption(idLang, "OpBill3") & " - " & RegNu & " - " & GetCaption(idLang, "OpBill5") & vbNewLine & GetCaption(idLang, "OpBill6") & " - " & TischN & "/" & TischC & " - "
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            sqlR.Close()
            SQLconn1.Close()
            Exit Sub
        End If

        sqlR.Close()
        sqlite_cmd = SQLconn1.CreateCommand()
        ' Turns the bill back into an open order. billNr 0 is the open state tested above, paywith
        ' becomes 'x', and time, cashier, SaveDate and discount are cleared. With billNr 0 the
        ' bill also drops out of FillGrid, which keeps only billNr above 0.
        sqlite_cmd.CommandText = "UPDATE sales SET paywith = 'x', billNr = 0, billDatTime= ' ', Cashier= ' ', SaveDate = 0, PromPerc = 0 WHERE (((billNr)=" & RegNu & "))"

        ' CreateTXT runs before the write, and DeleteTXT runs after it on both the success and the
        ' error path, so the two always come as a pair around this update.
        CreateTXT()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            DeleteTXT()
            SQLconn1.Close()
            ZeigeFehler(ex.Message)
            Exit Sub
        End Try
        DeleteTXT()
        SQLconn1.Close()

        ' The same reset is applied to SQLconn4 as a separate statement, because the grid and both
        ' printouts read that database. If it throws, the error is shown and the method returns
        ' before the success message and the grid refill.
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand()
        sqlite_cmd.CommandText = "UPDATE sales SET paywith = 'x', billNr = 0, billDatTime= ' ', Cashier= ' ', SaveDate = 0, PromPerc = 0 WHERE (((billNr)=" & RegNu & "))"
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            SQLconn4.Close()
            ZeigeFehler(ex.Message)
            Exit Sub
        End Try
        SQLconn4.Close()

        ' The success message names the bill and its table. The grid is then refilled and, if it
        ' still has rows, the newest bill is selected and previewed.
        Msg = GetCaption(idLang, "OpBill1") & " - " & RegNu & " - " & GetCaption(idLang, "OpBill4") & vbNewLine & GetCaption(idLang, "OpBill7") & " -- " & TischN & " " & TischC & " -- "
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Green
        FrmXmessage.ShowDialog()
        FillGrid()
        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
            Printed = 0
            CreatePrintBill()
        End If

    End Sub

    ''' <summary>
    ''' Marks a bill deleted by stamping its del column rather than removing its rows. FillGrid
    ''' lists only bills whose del is empty, so the stamp hides the bill.
    ''' </summary>
    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If DGVbills.Rows.Count = 0 Then Exit Sub

        If VArt = "F" Then
            Msg = GetCaption(idLang, "Free")
            Msg1 = DistriWWW
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.SteelBlue
            FrmXmessage.ShowDialog()
            Exit Sub
        End If

        ' Asks for confirmation. JesNow, read after the dialog closes, must be True to go on.
        Msg = GetCaption(idLang, "billNr") & " " & RegNu & " " & GetCaption(idLang, "x06")
        MsgYes = GetCaption(idLang, "1yes")
        MsgNo = GetCaption(idLang, "1no")
        MsgFarbe = Color.Red
        FrmXmessage.ShowDialog()

        If JesNow = False Then Exit Sub
        Dim User1 As String
        ' Builds the stamp. With Schichtw "S1", EPerson "E1" and bill 42 at 14:05:09, the result
        ' is "S1 14:05:09 E1 #42". Any non-empty value hides the bill from the list.
        User1 = Schichtw & " " & Format(Now, "HH:mm:ss") & " " & EPerson & " #" & RegNu

        SQLconn1.Open()
        sqlite_cmd = SQLconn1.CreateCommand()
        ' If the bill still has rows in SQLconn1, the stamp is written there, bracketed by
        ' CreateTXT and DeleteTXT as in reopening. Otherwise it is written to SQLconn2.
        sqlite_cmd.CommandText = "SELECT  tablename FROM sales Where  billNr=" & RegNu & ""
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR.HasRows = True Then
            sqlite_cmd = SQLconn1.CreateCommand
            CreateTXT()
            sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" & RegNu & ""
            sqlite_cmd.Parameters.AddWithValue("@del", User1)
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                sqlR.Close()
                SQLconn1.Close()
                ZeigeFehler(ex.Message)
                Exit Sub
            End Try

            DeleteTXT()
            sqlR.Close()
            SQLconn1.Close()
        Else
            sqlR.Close()
            SQLconn1.Close()
            ' This branch is taken only when SQLconn1 has no rows for the bill. Its reader and
            ' connection are closed before SQLconn2 is opened.
            SQLconn2.Open()
            sqlite_cmd = SQLconn2.CreateCommand()
            sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" & RegNu & ""
            sqlite_cmd.Parameters.AddWithValue("@del", User1)
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn2.Close()
                ZeigeFehler(ex.Message)
                Exit Sub
            End Try
            SQLconn2.Close()
        End If

        ' SQLconn4 is stamped in every case once the first write succeeded, since the grid and the
        ' printouts read from it. A failed first write has already returned.
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand()
        sqlite_cmd.CommandText = "UPDATE sales SET del =@del where billNr=" & RegNu & ""
        sqlite_cmd.Parameters.AddWithValue("@del", User1)
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            SQLconn4.Close()
            ZeigeFehler(ex.Message)
            Exit Sub
        End Try
        SQLconn4.Close()
        Msg = GetCaption(idLang, "billnr") & " #" & RegNu & " " & GetCaption(idLang, "o7")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Green
        FrmXmessage.ShowDialog()
        FillGrid()
        If DGVbills.Rows.Count > 0 Then
            DGVbills.CurrentCell = DGVbills.Rows(0).Cells(0)
            RegNu = DGVbills.CurrentRow.Cells(0).Value.ToString
            Printed = 0
            CreatePrintBill()
        End If

    End Sub

    ''' <summary>
    ''' Shows an error text in red with the OK caption. Each caller closes its connection before
    ''' calling this and returns right after it.
    ''' </summary>
    Private Sub ZeigeFehler(ByVal Text As String)
        Msg = Text
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Red
        FrmXmessage.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads one row per closed bill into DataRest's BillOld table, binds it to DGVbills, and
    ''' formats the number and total columns.
    ''' </summary>
    Sub FillGrid()
        ' billOldT is cleared only when the grid already shows rows, that is, on a refill after
        ' the first load.
        If DGVbills.Rows.Count > 0 Then
            billOldT.Clear()
            DGVbills.Refresh()
        End If


        ' Builds the per-row total. With p = sellprice less PromPerc percent, the total is p +
        ' p×local/100 + p×service/100. For example, sellprice 10, PromPerc 10, local 5 and service
        ' 10 give 9 + 0.45 + 0.90 = 10.35. This form is used when VatInc is 0 or 2.
        If VatInc = 0 Or VatInc = 2 Then
            ' Between is inclusive of RepStart and RepEnd. Grouping by billNr and del, with billNr
            ' > 0 and del = '', keeps only closed bills that are not deleted, highest number
            ' first.
            SQL = "SELECT billNr, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS total From sales WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ")" & " GROUP BY billNr, del Having (((BillNr) > 0) And ((del) = '')) ORDER BY billNr DESC"
        Else
            ' Any other VatInc adds VAT on top of the same amount. At VAT 19, 10.35 becomes 10.35
            ' × 1.19 = 12.3165.
            SQL = "SELECT billNr, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS total From sales WHERE ((SaveDate) Between " & RepStart & " And " & RepEnd & ") GROUP BY billNr, del Having (((BillNr) > 0) And ((del) = '')) ORDER BY billNr DESC"
        End If

        ' The adapter uses SQLconn4, which is opened just for this Fill and closed right after it.
        billOldA = New SQLiteDataAdapter(SQL, SQLconn4)
        SQLconn4.Open()
        billOldA.Fill(DataRest, "BillOld")
        SQLconn4.Close()

        ' Column 0 is billNr and column 1 is total, in SELECT order, and the sizing and formats
        ' below rely on that order.
        DGVbills.DataSource = DataRest.Tables("BillOld")

        DGVbills.Refresh()

        With DGVbills
            .Columns(0).Width = 39 * .Width / 100
            .Columns(1).Width = 59 * .Width / 100

            ' "000000" pads the bill number to six digits, so 42 shows as 000042. The total shows
            ' grouping, two decimals and Curr appended: 1234.5 shows as "1,234.50 " plus Curr
            ' under a culture that groups with commas.
            .Columns(0).DefaultCellStyle.Format = "000000"
            .Columns(1).DefaultCellStyle.Format = "#,##0.00 " & Curr
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        DGVbills.Refresh()

    End Sub

    ''' <summary>
    ''' Prepares PRI for the preview: it sets the paper size, takes the layout key from PrinterT row
    ''' 6, attaches ShowPrintBill, and zeroes the margins.
    ''' </summary>
    Sub CreatePrintBill()
        Dim Printdialog As PageSetupDialog = New PageSetupDialog
        Dim pagepaper As PaperSize = New PaperSize 'Papiermaße
        With pagepaper
            ' PaperSize is measured in hundredths of an inch, so this is a strip 3.06 inches wide
            ' and 50 inches long. The whole receipt fits on one page, and neither handler sets
            ' HasMorePages.
            .Width = 306
            .Height = 5000
        End With
        ' Row 6 of PrinterT gives PriLayout, the key passed to GetCaptionPr for every printed
        ' label in the preview. ButPrint reads row 7 instead.
        PrinterR = PrinterT.Rows(6)
        ' Removing the handler before adding it keeps exactly one ShowPrintBill subscription
        ' however often this runs. RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler PRI.PrintPage, AddressOf ShowPrintBill
        PrLayout = PrinterR("PriLayout").ToString

        AddHandler PRI.PrintPage, AddressOf ShowPrintBill ' Anzeige Print to Preview    

        ' Assigning PRI to PPC1 makes the control render its preview by raising PRI's PrintPage,
        ' which runs ShowPrintBill.
        PPC1.Document = PRI
        PRI.DefaultPageSettings.PaperSize = pagepaper

        With Printdialog
            .PrinterSettings = PRI.PrinterSettings
            PRI.DefaultPageSettings.PaperSize = pagepaper
            ' PageSettings here holds PRI's own DefaultPageSettings object, so setting Margins to
            ' zero changes the margins PRI prints with.
            .PageSettings = PRI.DefaultPageSettings
            .PageSettings.Margins = New Margins(0, 0, 0, 0)
        End With

    End Sub

    ''' <summary>
    ''' Draws the receipt for RegNu on the preview page from top to bottom. YPos tracks the current
    ''' line, and each step advances it by Zeilenabstand or a multiple of it.
    ''' </summary>
    Private Sub ShowPrintBill(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If Printed = 0 Then
            Dim Billtime, Tablename, Tablecolor, Cashier As String
            Dim subtotal, Lokal, Serv, Prom As Double
            Dim YPos, Bmitte As Single
            Dim showText As String = ""
            Dim VatB, VatS As Double
            Dim i As Integer
            Billtime = "" : Tablename = "" : Tablecolor = "" : Cashier = ""

            Dim MyleftMargin, MyRightMargin As Single
            ' The text area is inset 20 on each side of the margin bounds, and Bmitte is its
            ' centre for centred lines.
            MyleftMargin = e.MarginBounds.Left + 20
            YPos = e.MarginBounds.Top + 20

            MyRightMargin = e.MarginBounds.Right - 20
            Bmitte = (MyleftMargin + MyRightMargin) * 0.5

            Dim rightAlign As New StringFormat() : rightAlign.Alignment = StringAlignment.Far
            Dim CenterAlign As New StringFormat() : CenterAlign.Alignment = StringAlignment.Center


            Dim Schrift As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            ' Zeilenabstand is the height of the current font. It is recomputed after each font
            ' change, so gaps scale with the text size.
            Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics)

            Dim LogoAdr As String = Logo

            ' The logo is scaled to the printable width less 20, keeping its aspect ratio. A
            ' 600×300 logo on a 300-wide area becomes 280 wide with Hneu01 = 300 / (600/280) =
            ' 140. It is drawn 10 below the page top, and YPos becomes 140 + 30 = 170 so the text
            ' starts below it.
            If System.IO.File.Exists(LogoAdr) Then
                Dim i1 As Image = Image.FromFile(LogoAdr)
                Dim i01 As Image = i1
                Dim verhaeltnis As Double = i01.Height / i01.Width
                Dim Bneu01 As Integer = e.PageSettings.PrintableArea.Width - 20
                Dim Hneu01 As Integer = i01.Height / (i01.Width / Bneu01)
                Dim p01 As New Point(CInt((MyRightMargin + 17 - Bneu01) / 2), (e.PageBounds.Top) + 10)
                Dim r1 As New Rectangle(p01.X, p01.Y, Bneu01, Bneu01 * verhaeltnis)
                e.Graphics.DrawImage(i01, r1)
                i1.Dispose()
                Zeilenabstand = Hneu01 : YPos = Zeilenabstand + 30
            End If

            sqlite_cmd = SQLconn4.CreateCommand
            ' Header fields come from the bill's first sales row. If the query throws, the handler
            ' returns with nothing drawn and Printed still 0. If the bill has no rows, the texts
            ' stay empty and PromPerc, local and service stay 0.
            sqlite_cmd.CommandText = "SELECT sales.tablename, sales.tablecolor, sales.billDatTime, sales.Cashier, sales.PromPerc, sales.[local], sales.service FROM sales WHERE (((sales.billNr)=" & RegNu & "))"
            SQLconn4.Open()

            Try
                sqlR = sqlite_cmd.ExecuteReader()
            Catch
                SQLconn4.Close()
                Exit Sub
            End Try
            sqlR.Read()

            If sqlR.HasRows Then
                Prom = sqlR("PromPerc")
                Lokal = sqlR("local")
                Serv = sqlR("service")

                Billtime = sqlR("billDatTime").ToString
                Tablename = sqlR("tablename").ToString
                Tablecolor = sqlR("tablecolor").ToString
                Cashier = sqlR("Cashier").ToString
                sqlR.Close()
            End If
            SQLconn4.Close()

            Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = Owner1
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign)

            YPos = YPos + Zeilenabstand * 1.5
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = Street
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand
            ' The postcode is printed only when it is longer than one character. Otherwise only
            ' Ort appears.
            showText = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand
            showText = Telefon
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 2

            Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = GetCaptionPr(PrLayout, "Bill_head")
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            ' "00000000" pads the number to eight digits, so bill 42 prints as #00000042.
            showText = "#" & Format(RegNu, "00000000")
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 3

            ' The tax ID line appears only when TaxId is longer than one character.
            If Len(TaxId) > 1 Then
                showText = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            End If

            showText = GetCaptionPr(PrLayout, "table") & ": " & Tablename & " / " & Tablecolor
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            showText = GetCaptionPr(PrLayout, "serv") & ": " & Cashier
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            showText = Billtime
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand * 1.5
            showText = "------------------------------------------------------------"
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5


            ' FillOldBill reloads the item rows for RegNu, and billT is read right after it.
            FillOldBill()

            Dim MyBill As New DataView(billT)
            Dim rowCount As Integer = MyBill.Count

            If rowCount > 0 Then

                Dim drv As DataView = MyBill
                Dim i0 As Integer = 0

                Do While i0 <= (rowCount - 1) ' .Count
                    ' PrLangu 2 selects sellTxt and any other value selects sellTxt2. The preview
                    ' uses whatever PrLangu currently holds, which ButPrint sets from PrinterT row
                    ' 7.
                    If PrLangu = 2 Then
                        showText = drv.Item(i0).Item("Anz").ToString & " x " & drv.Item(i0).Item("sellTxt").ToString
                    Else
                        showText = drv.Item(i0).Item("Anz").ToString & " x " & drv.Item(i0).Item("sellTxt2").ToString
                    End If
                    ' Everything from the first "/" on is dropped, so "1 x Soup/Suppe" prints as
                    ' "1 x Soup".
                    If InStr(1, showText, "/") > 0 Then showText = Mid(showText, 1, InStr(1, showText, "/") - 1)
                    ' Wraps texts longer than 28 characters at the first space at or after
                    ' position 17, or after 25 characters if there is no such space. For example,
                    ' "2 x Grilled chicken with rice and salad" finds its space at 20, so line one
                    ' is "2 x Grilled chicken". Line two is six spaces plus up to 50 characters
                    ' from position 20.
                    If Len(showText) > 28 Then

                        Dim strNaechstesLeerzeichenPos As Integer
                        If InStr(17, showText, " ") <> 0 Then
                            strTeil1 = Strings.Left(showText, InStr(17, showText, " ") - 1)
                            strNaechstesLeerzeichenPos = Len(strTeil1) + 1
                        Else
                            strTeil1 = Strings.Left(showText, 25)
                            strNaechstesLeerzeichenPos = Len(strTeil1) + 1
                        End If

                        strTeil2 = "      " & Mid(showText, strNaechstesLeerzeichenPos, 50)
                        e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, MyleftMargin, YPos)
                        YPos = YPos + Zeilenabstand
                        e.Graphics.DrawString(strTeil2, Schrift, Brushes.Black, MyleftMargin, YPos)
                    Else
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    End If
                    ' The amount is printed on the item's last line. subtotal adds the raw
                    ' sellprice sums, before discount, service or local.
                    showText = Format(drv.Item(i0).Item("Summevonsellprice"), "#,##0.00 " & Curr)
                    subtotal += drv.Item(i0).Item("Summevonsellprice")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                    YPos = YPos + Zeilenabstand
                    i0 = i0 + 1
                Loop

                YPos = YPos + Zeilenabstand * 0.5
                showText = "------------------------------------------------------------"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
            End If


            ' With subtotal 50 and Prom 10, the discount line shows 5.00 and subtotal becomes 45.
            If Prom > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                showText = "./. " & GetCaptionPr(PrLayout, "discount") & " " & Prom & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal * Prom / 100, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
                subtotal = subtotal - (subtotal * Prom / 100)
            End If

            ' One bold subtotal line precedes the service and local lines when either rate is set.
            If Serv > 0 Or Lokal > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
            End If
            ' Service and local are each a percentage of the discounted subtotal, not of each
            ' other. For 45 with service 10 and local 5, they are 4.50 and 2.25, and the sum below
            ' gives 51.75, the same formula FillGrid uses.
            If Serv > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)

                showText = GetCaptionPr(PrLayout, "serv") & " " & Serv & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                VatS = subtotal * Serv / 100
                showText = Format(VatS, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

            End If
            If Lokal > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)

                showText = GetCaptionPr(PrLayout, "locTax") & " " & Lokal & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                VatB = subtotal * Lokal / 100
                showText = Format(VatB, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

            End If

            ' VatS and VatB stay 0 when their rate is 0, so the sum then equals the discounted
            ' subtotal.
            subtotal = subtotal + VatS + VatB

            ' For VatInc 0, the total is printed first and the VAT is then taken out of it per
            ' rate. Brut 51.75 at VAT 15 gives STEU = 51.75/115×15 = 6.75 and Net = 51.75/115×100
            ' = 45.00. More than one rate prints a table, exactly one prints a single line, and
            ' none prints nothing.
            If VatInc = 0 And VatSum > 0 Then '  Steuern am Schluss Bill-Anzeige ohne Steuer
                YPos = YPos + Zeilenabstand * 1.5
                Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                YPos = YPos + Zeilenabstand
                FillOldVat()

                Dim MyVat As New DataView(VatT)
                rowCount = MyVat.Count

                ' Table columns: the rate at the left margin, Net at the left margin plus a
                ' quarter of MyRightMargin, STEU at plus half, and Brut right-aligned.
                If rowCount > 1 Then

                    Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                    Zeilenabstand = Schrift.GetHeight(e.Graphics)
                    showText = "------------------------------------------------------------"
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand
                    showText = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    showText = GetCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4), YPos)
                    showText = GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4) * 2, YPos)
                    showText = GetCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                    YPos = YPos + Zeilenabstand

                    i = 0
                    Dim drv1 As DataView = MyVat
                    Dim rowCount1 As Integer = MyVat.Count
                    Do While i <= (rowCount1 - 1)

                        showText = drv1.Item(i).Item("VAT").ToString & " %"
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(drv1.Item(i).Item("Net"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4), YPos)

                        showText = Format(drv1.Item(i).Item("STEU"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4) * 2, YPos)

                        showText = Format(drv1.Item(i).Item("Brut"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                        YPos = YPos + Zeilenabstand
                        i = i + 1
                    Loop
                    showText = "------------------------------------------------------------"
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                ElseIf VatInc = 0 Then
                    If rowCount = 1 Then

                        Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                        Zeilenabstand = Schrift.GetHeight(e.Graphics)

                        showText = GetCaptionPr(PrLayout, "inclVat") & " " & MyVat.Item(0).Item("VAT").ToString & " %"
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(MyVat.Item(0).Item("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)

                    End If
                End If

            ElseIf VatInc = 1 And VatSum > 0 Then 'Vat inclusive jeder Posten
                ' For VatInc 1, VAT is added on top per rate. A subtotal of 51.75 at one rate of
                ' 19 gives STEU 9.8325, printed as 9.83, and a sum of 61.5825, printed as 61.58.
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

                FillOldVat()

                Dim MyVat As New DataView(VatT)
                rowCount = MyVat.Count
                i = 0
                If rowCount > 0 Then

                    Dim drv1 As DataView = MyVat
                    Dim rowCount1 As Integer = MyVat.Count
                    Do While i <= (rowCount1 - 1)

                        Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                        Zeilenabstand = Schrift.GetHeight(e.Graphics)
                        showText = drv1.Item(i).Item("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(drv1.Item(i).Item("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                        YPos = YPos + Zeilenabstand
                        subtotal = subtotal + drv1.Item(i).Item("STEU")
                        i = i + 1
                    Loop

                    YPos = YPos + Zeilenabstand
                    Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Zeilenabstand = Schrift.GetHeight(e.Graphics)
                    showText = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    showText = Format(subtotal, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                End If

            Else
                ' Every other combination of VatInc and VatSum prints only the sum, without any
                ' VAT section.
                YPos = YPos + Zeilenabstand
                Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
            End If

            YPos = YPos + Zeilenabstand * 2
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            ' FE1 and FE2 are two centred footer lines in dark red.
            showText = FE1
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 1.5
            showText = FE2
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 2

            e.Graphics.Dispose()

            Printed = 1 '  Bill für Preview nur 1 mal ausdrucken
        End If

        ' The grid columns are re-sized after every PrintPage event, whether or not a receipt was
        ' drawn.
        ResizeMich()

    End Sub

    ''' <summary>
    ''' Builds one row per item of the bill, grouped by sellTxt, sellTxt2 and sellNR. Anz counts the
    ''' sale rows, so three rows of one item give Anz 3, and Summevonsellprice adds their raw
    ''' sellprice. Items with sellNR 100000 or more are left out.
    ''' </summary>
    Sub FillOldBill()
        ' Clears billT only once it has a schema of more than one column. On the first call, Fill
        ' creates the columns.
        If billT.Columns.Count > 1 Then billT.Clear()

        billA = New SQLiteDataAdapter("select sales.sellTxt, sales.sellTxt2, sales.sellNR, " &
                                            "Count(sales.sellNR) AS Anz," &
                                            "Sum(sales.sellprice) AS Summevonsellprice " &
                                            "from sales where (((sales.[billnr])=" & RegNu & "))  " &
                                            "GROUP BY sales.sellTxt, sales.sellTxt2, sales.sellNR " &
                                            "HAVING (((sales.sellNR)<100000)) " &
                                            "ORDER BY sales.sellNR", SQLconn4)


        ' AddWithKey also loads key information from the source along with the schema.
        billA.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' There is no explicit Open here: DataAdapter.Fill opens a closed connection itself and
        ' closes it again afterwards.
        billA.Fill(DataRest, "Bill")
    End Sub

    ''' <summary>
    ''' Loads one row per VAT rate of the bill into DataRest's Vat table. For VatInc 1 only the
    ''' added VAT is computed.
    ''' </summary>
    Sub FillOldVat()
        If VatT.Columns.Count > 1 Then VatT.Clear()
        SQLconn4.Open()

        If VatInc = 0 Or VatInc = 2 Then
            ' Uses the same gross amount as FillGrid and splits it by rate. STEU =
            ' gross/(VAT+100)×VAT and Net = gross/(VAT+100)×100, while Brut is the gross itself.
            SQL = "SELECT sales.billNr, sales.VAT, " & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))" &
            "+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)" &
            "+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS Brut, " &
            "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*VAT AS STEU, " &
            "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))/(VAT+100)*100 AS Net" &
            " From sales WHERE (((sales.sellNR)<100000)) GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & RegNu & "))"
        Else
            ' Here STEU is the amount before VAT times VAT/100, and there are no Net or Brut
            ' columns. Only the VatInc 1 branches call this path, and they read just VAT and STEU.
            SQL = "SELECT sales.billNr, sales.VAT, " & "Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100) AS STEU From sales GROUP BY sales.billNr, sales.VAT HAVING (((sales.billnr)=" & RegNu & "))"
        End If

        VatA = New SQLiteDataAdapter(SQL, SQLconn4)
        VatA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        VatA.Fill(DataRest, "Vat")
        SQLconn4.Close()

    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        ' Printed is reset so the next opening of a preview draws again.
        Printed = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the selected bill to the printer named in ComboBox1, using settings from PrinterT row
    ''' 7. dbpass gives PrWeite, which sets the receipt width, and MenuNo gives PrLangu, which picks
    ''' the item text column.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        Dim Printdialog As PrintPreviewDialog = New PrintPreviewDialog
        Dim SetupDialog As PageSetupDialog = New PageSetupDialog
        PrinterR = PrinterT.Rows(7)
        PriBill.PrinterSettings.PrinterName = ComboBox1.Text
        PrWeite = PrinterR("dbpass")
        CutPaper = PrinterR("Cutpaper")
        PrLayout = PrinterR("PriLayout").ToString
        PrLangu = PrinterR("MenuNo")


        PriBill.DocumentName = PrTxt    ' Name für Anzeige Popup-Drucker
        ' As with PRI, removing the handler first keeps a single PrintPage subscription across
        ' repeated clicks.
        RemoveHandler PriBill.PrintPage, AddressOf PRIbill_PrintpagePaper
        AddHandler PriBill.PrintPage, AddressOf PRIbill_PrintpagePaper

        Printdialog.Document = PriBill
        With SetupDialog
            .PrinterSettings = PriBill.PrinterSettings
            .PageSettings = PriBill.DefaultPageSettings
            ' As in CreatePrintBill, this zeroes the margins of PriBill's own default page
            ' settings.
            .PageSettings.Margins = New Margins(0, 0, 0, 0)

        End With
        ' Printed must be 0 before Print, or the handler would draw nothing.
        Printed = 0

        PriBill.Print()
    End Sub

    ''' <summary>
    ''' Draws the same receipt as ShowPrintBill, with three differences. The right edge comes from
    ''' PrWeite rather than the page, the left edge has no 20 inset, and a small "Software:" line is
    ''' added at the end.
    ''' </summary>
    Private Sub PRIbill_PrintpagePaper(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If Printed = 0 Then
            Dim Billtime, Tablename, Tablecolor, Cashier As String
            Dim subtotal, Lokal, Serv, Prom As Double
            Dim YPos, Bmitte As Single
            Dim showText As String = ""
            Dim VatB, VatS As Double
            Dim i, iw As Integer
            Billtime = "" : Tablename = "" : Tablecolor = "" : Cashier = ""

            Dim Breite As Integer
            Dim MyleftMargin, MyRightMargin As Single
            MyleftMargin = e.MarginBounds.Left
            YPos = e.MarginBounds.Top
            ' With PrWeite 80, Breite = 80 × 3.92 − 50 = 263.6, stored in the Integer as 264. It
            ' is the right edge for right-aligned text and the logo width, and Bmitte lies halfway
            ' between it and the left margin.
            Breite = PrWeite * 3.92 - 50
            MyRightMargin = Breite
            Bmitte = (MyleftMargin + MyRightMargin) * 0.5

            Dim rightAlign As New StringFormat() : rightAlign.Alignment = StringAlignment.Far
            Dim CenterAlign As New StringFormat() : CenterAlign.Alignment = StringAlignment.Center

            Dim Schrift As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics)
            ' iw keeps the 10-point line height as the gap below the logo, because Zeilenabstand
            ' is overwritten with the logo height.
            iw = Zeilenabstand

            Dim LogoAdr As String = Logo

            If System.IO.File.Exists(LogoAdr) Then
                Dim i1 As Image = Image.FromFile(LogoAdr)
                Dim i01 As Image = i1
                Dim verhaeltnis As Double = i01.Height / i01.Width
                ' The logo width equals MyRightMargin, so X is 0. A 600×300 logo with width 264
                ' gives Hneu01 = 300/(600/264) = 132, and YPos grows by 132 + iw.
                Dim Bneu01 As Integer = MyRightMargin
                Dim Hneu01 As Integer = i01.Height / (i01.Width / Bneu01)
                Dim p01 As New Point((MyRightMargin - Bneu01) / 2, YPos)
                Dim r01 As New Rectangle(p01.X, p01.Y, Bneu01, Bneu01 * verhaeltnis)
                e.Graphics.DrawImage(i01, r01)
                i1.Dispose()
                Zeilenabstand = Hneu01 : YPos = YPos + Zeilenabstand + iw
            End If

            sqlite_cmd = SQLconn4.CreateCommand
            ' As in the preview, a failing query returns with Printed still 0, and a bill without
            ' rows leaves the header empty and all rates at 0.
            sqlite_cmd.CommandText = "SELECT sales.tablename, sales.tablecolor, sales.billDatTime, sales.Cashier, sales.PromPerc, sales.[local], sales.service FROM sales WHERE (((sales.billNr)=" & RegNu & "))"
            SQLconn4.Open()

            Try
                sqlR = sqlite_cmd.ExecuteReader()
            Catch
                SQLconn4.Close()
                Exit Sub
            End Try
            sqlR.Read()

            If sqlR.HasRows Then
                Prom = sqlR("PromPerc")
                Lokal = sqlR("local")
                Serv = sqlR("service")

                Billtime = sqlR("billDatTime").ToString
                Tablename = sqlR("tablename").ToString
                Tablecolor = sqlR("tablecolor").ToString
                Cashier = sqlR("Cashier").ToString
                sqlR.Close()
            End If
            SQLconn4.Close()

            Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = Owner1
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign)

            YPos = YPos + Zeilenabstand * 1.5
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = Street
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand
            showText = IIf(Len(plz) > 1, plz & " " & Ort, Ort)
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand

            showText = Telefon
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 2

            Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = GetCaptionPr(PrLayout, "Bill_head")
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = "#" & Format(RegNu, "00000000")
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 3

            If Len(TaxId) > 1 Then
                showText = GetCaptionPr(PrLayout, "Bill_TaxID") & ": " & TaxId
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            End If

            showText = GetCaptionPr(PrLayout, "table") & ": " & Tablename & " / " & Tablecolor
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            showText = GetCaptionPr(PrLayout, "serv") & ": " & Cashier
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand
            showText = Billtime
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos) : YPos = YPos + Zeilenabstand * 1.5
            showText = "------------------------------------------------------------"
            e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

            FillOldBill()

            Dim MyBill As New DataView(billT)
            Dim rowCount As Integer = MyBill.Count

            If rowCount > 0 Then

                Dim drv As DataView = MyBill
                Dim i0 As Integer = 0

                Do While i0 <= (rowCount - 1) ' .Count
                    If PrLangu = 2 Then
                        showText = drv.Item(i0).Item("Anz").ToString & " x " & drv.Item(i0).Item("sellTxt").ToString
                    Else
                        showText = drv.Item(i0).Item("Anz").ToString & " x " & drv.Item(i0).Item("sellTxt2").ToString
                    End If
                    If InStr(1, showText, "/") > 0 Then showText = Mid(showText, 1, InStr(1, showText, "/") - 1)
                    ' The wrapping rule is the preview's: the break falls at the first space from
                    ' position 17, or after 25 characters, and line two is indented six spaces.
                    If Len(showText) > 28 Then

                        Dim strNaechstesLeerzeichenPos As Integer
                        If InStr(17, showText, " ") <> 0 Then
                            strTeil1 = Strings.Left(showText, InStr(17, showText, " ") - 1)
                            strNaechstesLeerzeichenPos = Len(strTeil1) + 1
                        Else
                            strTeil1 = Strings.Left(showText, 25)
                            strNaechstesLeerzeichenPos = Len(strTeil1) + 1
                        End If

                        strTeil2 = "      " & Mid(showText, strNaechstesLeerzeichenPos, 50)
                        e.Graphics.DrawString(strTeil1, Schrift, Brushes.Black, MyleftMargin, YPos)
                        YPos = YPos + Zeilenabstand
                        e.Graphics.DrawString(strTeil2, Schrift, Brushes.Black, MyleftMargin, YPos)
                    Else
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    End If
                    showText = Format(drv.Item(i0).Item("Summevonsellprice"), "#,##0.00 " & Curr)
                    subtotal += drv.Item(i0).Item("Summevonsellprice")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                    YPos = YPos + Zeilenabstand
                    i0 = i0 + 1
                Loop

                YPos = YPos + Zeilenabstand * 0.5
                showText = "------------------------------------------------------------"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
            End If

            ' The discount, service, local and VAT steps below repeat the preview's arithmetic, so
            ' a change to one handler needs the same change in the other.
            If Prom > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                showText = "./. " & GetCaptionPr(PrLayout, "discount") & " " & Prom & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal * Prom / 100, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
                subtotal = subtotal - (subtotal * Prom / 100)
            End If

            If Serv > 0 Or Lokal > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5
            End If
            If Serv > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)

                showText = GetCaptionPr(PrLayout, "serv") & " " & Serv & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                VatS = subtotal * Serv / 100
                showText = Format(VatS, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

            End If
            If Lokal > 0 Then
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10)

                showText = GetCaptionPr(PrLayout, "locTax") & " " & Lokal & " %"
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                VatB = subtotal * Lokal / 100
                showText = Format(VatB, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

            End If


            subtotal = subtotal + VatS + VatB

            ' VatInc 0 prints the total first and then the VAT taken out per rate, as a table for
            ' several rates or a single line for one.
            If VatInc = 0 And VatSum > 0 Then '  Steuern am Schluss Bill-Anzeige ohne Steuer
                YPos = YPos + Zeilenabstand * 1.5
                Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                YPos = YPos + Zeilenabstand
                FillOldVat()

                Dim MyVat As New DataView(VatT)
                rowCount = MyVat.Count

                If rowCount > 1 Then

                    Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                    Zeilenabstand = Schrift.GetHeight(e.Graphics)
                    showText = "------------------------------------------------------------"
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand
                    showText = GetCaptionPr(PrLayout, "incl")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    showText = GetCaptionPr(PrLayout, "Bill_Netto")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4), YPos)
                    showText = GetCaptionPr(PrLayout, "Bill_F5")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4) * 2, YPos)
                    showText = GetCaptionPr(PrLayout, "BillBrutto")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                    YPos = YPos + Zeilenabstand

                    i = 0
                    Dim drv1 As DataView = MyVat
                    Dim rowCount1 As Integer = MyVat.Count
                    Do While i <= (rowCount1 - 1)

                        showText = drv1.Item(i).Item("VAT").ToString & " %"
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(drv1.Item(i).Item("Net"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4), YPos)

                        showText = Format(drv1.Item(i).Item("STEU"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin + (MyRightMargin / 4) * 2, YPos)

                        showText = Format(drv1.Item(i).Item("Brut"), "#,##0.00")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                        YPos = YPos + Zeilenabstand
                        i = i + 1
                    Loop
                    showText = "------------------------------------------------------------"
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                ElseIf VatInc = 0 Then
                    If rowCount = 1 Then

                        Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                        Zeilenabstand = Schrift.GetHeight(e.Graphics)

                        showText = GetCaptionPr(PrLayout, "inclVat") & " " & MyVat.Item(0).Item("VAT").ToString & " %"
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(MyVat.Item(0).Item("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)

                    End If
                End If


            ElseIf VatInc = 1 And VatSum > 0 Then 'Vat inclusive jeder Posten
                ' VatInc 1 adds each rate's STEU to subtotal before printing the sum.
                Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "suBtotal")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign) : YPos = YPos + Zeilenabstand * 1.5

                FillOldVat()

                Dim MyVat As New DataView(VatT)
                rowCount = MyVat.Count
                i = 0
                If rowCount > 0 Then

                    Dim drv1 As DataView = MyVat
                    Dim rowCount1 As Integer = MyVat.Count
                    Do While i <= (rowCount1 - 1)

                        Schrift = New Drawing.Font("Microsoft Sans Serif", 10)
                        Zeilenabstand = Schrift.GetHeight(e.Graphics)
                        showText = drv1.Item(i).Item("VAT").ToString & " % " & GetCaptionPr(PrLayout, "Bill_F5")
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)

                        showText = Format(drv1.Item(i).Item("STEU"), "#,##0.00 ") & Curr
                        e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)
                        YPos = YPos + Zeilenabstand
                        subtotal = subtotal + drv1.Item(i).Item("STEU")
                        i = i + 1
                    Loop

                    YPos = YPos + Zeilenabstand
                    Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    Zeilenabstand = Schrift.GetHeight(e.Graphics)
                    showText = GetCaptionPr(PrLayout, "sum")
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                    showText = Format(subtotal, "#,##0.00 " & Curr)
                    e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)

                End If

            Else
                ' Every other combination of VatInc and VatSum prints only the sum.
                YPos = YPos + Zeilenabstand
                Schrift = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                Zeilenabstand = Schrift.GetHeight(e.Graphics)
                showText = GetCaptionPr(PrLayout, "sum")
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyleftMargin, YPos)
                showText = Format(subtotal, "#,##0.00 " & Curr)
                e.Graphics.DrawString(showText, Schrift, Brushes.Black, MyRightMargin, YPos, rightAlign)

            End If

            YPos = YPos + Zeilenabstand * 2
            Schrift = New Drawing.Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = FE1
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 1.5

            showText = FE2
            e.Graphics.DrawString(showText, Schrift, Brushes.DarkRed, Bmitte, YPos, CenterAlign) : YPos = YPos + Zeilenabstand * 2

            ' The printer output ends with a 6-point centred line built from DistriButor, which
            ' the preview does not draw.
            Schrift = New Drawing.Font("Microsoft Sans Serif", 6)
            Zeilenabstand = Schrift.GetHeight(e.Graphics)
            showText = "Software: " & DistriButor

            e.Graphics.DrawString(showText, Schrift, Brushes.Black, Bmitte, YPos, CenterAlign)

            Printed = 1 '  Bill für Preview nur 1 mal ausdrucken
        End If

        ResizeMich()
    End Sub

    Private Sub FrmPrint20_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Timer2 was stopped in Load, and it is restarted only when Addi is True.
        If Addi = True Then Frm05AdminMain.Timer2.Start()
    End Sub

End Class
