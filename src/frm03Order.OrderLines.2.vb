' Builds order lines for the current table in the in-memory OrderT table, lists extras for the
' chosen item, removes pending or already saved lines, and writes pending lines to the SQLite
' sales table. ButAdd_Click decides how the current item text is finished (bar prefixes,
' date-suffixed repeats, account 8081 in program mode B) and then calls AddNewOrder, which copies
' the form's labels into a new OrderT row. ButOrder_Click inserts every OrderT row into sales,
' routes printing by the makeby codes, flags the table's sales as given and returns to
' frm02SelectTable. Deleting needs gOrder_CellClick to have set DelLfdNr or DelsellNr first.
' Class-level values such as Datum, EngOrder, ThaiOrder, orderChange and JesNow carry state
' between these handlers.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        ' DelsellNr is reset so that a later ButDelete does not act on a saved line that was
        ' picked before this add.
        DelsellNr = 0
        ' Text starting with LD, LC, BD or BC takes a short path only when lblLadyAnz shows a
        ' count above zero: BarOrder runs, then AddNewOrder, and the handler returns without
        ' touching the date logic below.
        If Strings.Left(lOrder.Text, 2) = "LD" Or Strings.Left(lOrder.Text, 2) = "LC" _
            Or Strings.Left(lOrder.Text, 2) = "BD" Or Strings.Left(lOrder.Text, 2) = "BC" _
            Then
            ' LD oder BD?
            If Convert.ToDouble(lblLadyAnz.Text) > 0 Then
                BarOrder()
                AddNewOrder()
                Return
            End If
        End If

        ' Fine1 and Fine2 are compared over their own lengths LenFine1 and LenFine2. Each press
        ' moves Datum one day on, so repeated presses add lines for consecutive days: a Datum of
        ' day N produces text carrying day N+1 in dd.MM.yy form.
        If Strings.Left(lOrder.Text, LenFine1) = Fine1 Or Strings.Left(lOrder.Text, LenFine2) = Fine2 Then
            Datum = Datum.AddDays(1)
            ' Both language labels get the same text here, while the dated path further down
            ' builds them from the separate EngOrder and ThaiOrder bases.
            lblEngTxt.Text = lblXX.Text + " " + Format(Datum, "dd.MM.yy") + " " + lblLadyName.Text + " / # " + lblLadyNr.Text
            lblThaiTxt.Text = lblXX.Text + " " + Format(Datum, "dd.MM.yy") + " " + lblLadyName.Text + " / # " + lblLadyNr.Text

            If idLang = "th" Then
                lOrder.Text = lblThaiTxt.Text
            Else
                lOrder.Text = lblEngTxt.Text
            End If
            ' When LadyPriVouch is set, a print is routed as "PRLady" with the English text before
            ' the row is added.
            If LadyPriVouch = True Then
                PRwas = "PRLady"
                Prtxt = lblEngTxt.Text
                Printerauswahl()
            End If
            AddNewOrder()

        Else
            ' In program mode B with account 8081, text already starting with MA is only cleared.
            ' Any other text is tagged LadyArt 5 with prefix MA, then BarOrder and AddNewOrder
            ' run. Both cases return, so the branches below never run for this account.
            If ProgArt = "B" And LKonto.Text = "8081" Then
                If Strings.Left(lOrder.Text, 2) = "MA" Then
                    Bereinigen()
                Else
                    lblLadyArt.Text = 5
                    lblXX.Text = "MA"
                    BarOrder()
                    AddNewOrder()
                    Bereinigen()
                End If
                Return
            End If

            If lOrder.Text <> "" Then

                ' A value above zero in lblAddDate means the item needs a date appended to its
                ' text.
                If lblAddDate.Text > 0 Then

                    ' A Datum other than this midnight literal means an earlier line already set a
                    ' date. The repeat then adds one day and rebuilds from EngOrder and ThaiOrder,
                    ' so each line carries a single date instead of a growing chain of dates.
                    If Datum <> "#12:00:00 AM#" Then

                        Datum = Datum.AddDays(1)
                        lblEngTxt.Text = EngOrder + " " + Format(Datum, "dd.MM.yy") + " " + lblEngZub.Text
                        lblThaiTxt.Text = ThaiOrder + " " + Format(Datum, "dd.MM.yy") + " " + lblThaiZub.Text
                        If idLang = "th" Then
                            lOrder.Text = lblThaiTxt.Text
                        Else
                            lOrder.Text = lblEngTxt.Text
                        End If

                        AddNewOrder()

                    Else
                        'Select Savedate
                        frm03Kalender.BackColor = Color.Blue
                        ' The calendar opens modally and AddDatumToOrder runs after it closes. The
                        ' label texts at that moment are saved as EngOrder and ThaiOrder, which
                        ' become the base for later one-day repeats.
                        frm03Kalender.ShowDialog()
                        AddDatumToOrder()
                        EngOrder = lblEngTxt.Text
                        ThaiOrder = lblThaiTxt.Text
                        lblEngTxt.Text = EngOrder + " " + Format(Datum, "dd.MM.yy") + " " + lblEngZub.Text
                        lblThaiTxt.Text = ThaiOrder + " " + Format(Datum, "dd.MM.yy") + " " + lblThaiZub.Text
                        If idLang = "th" Then
                            lOrder.Text = lblThaiTxt.Text
                        Else
                            lOrder.Text = lblEngTxt.Text
                        End If

                        AddNewOrder()

                    End If
                Else

                    AddNewOrder()

                End If

            Else
                ' An empty lOrder means no menu item was chosen, so caption 1001 is shown,
                ' TimNotMenue is started and the entry is cleared.
                lblNichtImMenu.Text = getCaption(idLang, "1001")
                lblNichtImMenu.Visible = True
                TimNotMenue.Start()
                Bereinigen()
                Return
            End If
        End If

    End Sub

    ''' <summary>
    ''' Without an item number in lNr nothing is added. Otherwise orderChange is set, so the next
    ''' digit button clears the entry before starting a new number.
    ''' </summary>
    Public Sub AddNewOrder()

        'Add New Order to OrderT

        If lNr.Text = "" Then
            Exit Sub
        End If
        getSchichtw()
        orderChange = True
        AnzOrder = AnzOrder + 1
        OrderR = OrderT.NewRow
        ' AnzOrder is the class-level counter; ButOrder_Click declares a local of the same name
        ' that hides it there. Each row gets the next value as OrIdNr, which ButDelete_Click uses
        ' as the key for Rows.Find.
        OrderR("OrIdNr") = AnzOrder
        OrderR("ANZ") = 1
        OrderR("SysNr") = SysNr
        OrderR("servicename") = EPerson
        OrderR("date") = GetGlobalDate(Now())
        OrderR("time") = Format(Now, "HH:mm:ss")
        OrderR("tablename") = TBname
        OrderR("tablecolor") = TBcolor
        ' Both texts are cut to their first 100 characters, so a 130-character text is stored as
        ' its first 100.
        OrderR("selltxt") = Mid(lblThaiTxt.Text, 1, 100)
        OrderR("selltxt2") = Mid(lblEngTxt.Text, 1, 100)
        OrderR("sellNR") = lNr.Text
        OrderR("makeby") = lblMakeBy.Text
        OrderR("sellprice") = Lprice.Text
        OrderR("sellin") = Lpricein.Text
        ' lblVatNo values 1 to 5 select Vat1 to Vat5. Any other value, 6 included, falls through
        ' to Vat6.
        OrderR("VAT") = IIf(lblVatNo.Text = 1, Vat1, IIf(lblVatNo.Text = 2, Vat2, IIf(lblVatNo.Text = 3, Vat3, IIf(lblVatNo.Text = 4, Vat4, IIf(lblVatNo.Text = 5, Vat5, Vat6)))))
        OrderR("Konto") = LKonto.Text
        ' Empty LadyArt and LadyNr labels are stored as 0, not as empty text.
        OrderR("LadyArt") = IIf(lblLadyArt.Text = "", 0, lblLadyArt.Text)
        OrderR("LadyNr") = IIf(lblLadyNr.Text = "", 0, lblLadyNr.Text)
        OrderR("LadyName") = lblLadyName.Text
        OrderR("SellDatum") = Schichtw
        OrderT.Rows.Add(OrderR)
        fillGridOrderLeo()
    End Sub

    ''' <summary>
    ''' Only the digits 0 to 9 (codes 48 to 57) pass. Their code goes to KA for KaUmwandeln, and
    ''' every other key is marked handled so it is dropped.
    ''' </summary>
    Private Sub GroupBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GroupBox1.KeyPress
        Dim i As Integer
        i = Asc(e.KeyChar)
        If i >= 48 AndAlso i <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds Gextras from up to three sources in this order: DrinkExT sorted by Id when DEx1 is
    ''' set, ExtrasT when MEx1 is set, and the Extras2T rows for the current item when Ex2 is set.
    ''' Each row holds Langu2 in column 0 and Langu1 in column 1. Column 0 is the one shown for Thai
    ''' and appended to the Thai text.
    ''' </summary>
    Public Sub fillGextras()        'Fill DataGridView Extras
        Dim tel As Integer
        Dim Ex1Count As Integer
        Gextras.Rows.Clear()
        Gextras.Refresh()
        If DEx1 = True Then
            tel = 0
            Dim DEXTAB As New DataView(DrinkExT)
            DEXTAB.Sort = "Id"
            Ex1Count = DEXTAB.Count
            If Ex1Count > 0 Then
                With Gextras.Rows
                    tel = 0
                    For i As Integer = 0 To Ex1Count - 1
                        Gextras.Rows.Add(DEXTAB(tel)("Langu2"), DEXTAB(tel)("Langu1"))
                        tel = tel + 1
                    Next
                End With
            End If
        End If
        If MEx1 = True Then
            tel = 0
            Dim EXTAB As New DataView(ExtrasT)
            Ex1Count = EXTAB.Count
            If Ex1Count > 0 Then
                With Gextras.Rows
                    tel = 0
                    For i As Integer = 0 To Ex1Count - 1
                        Gextras.Rows.Add(EXTAB(tel)("Langu2"), EXTAB(tel)("Langu1"))
                        tel = tel + 1

                    Next
                End With
            End If
        End If

        If Ex2 = True Then

            tel = 0
            Dim sX2 As New DataView(Extras2T)
            Dim eItem As Integer
            ' Passing lNr through CInt turns text such as "007" into "7" for the filter, which
            ' compares ItemNr as text. Non-numeric text in lNr makes CInt throw.
            eItem = CInt(lNr.Text)

            sX2.RowFilter = "ItemNr = '" + CStr(eItem) + "'"
            Ex1Count = sX2.Count
            If Ex1Count > 0 Then
                With Gextras.Rows
                    tel = 0
                    For i As Integer = 0 To Ex1Count - 1
                        Gextras.Rows.Add(sX2(tel)("Langu2"), sX2(tel)("Langu1"))
                        tel = tel + 1

                    Next
                End With
            End If
        End If

        ' The grid is only shown, and focus only moved to gOrder, when at least one extra was
        ' found.
        If Gextras.Rows.Count > 0 Then
            ResizeGextras()
            gOrder.Focus()
        End If

    End Sub

    Public Sub ResizeGextras()

        ' Only the column for the current language is shown: Thai shows column 0 (Langu2), any
        ' other language shows column 1 (Langu1).
        If idLang = "th" Then
            Gextras.Columns(0).Visible = True
            Gextras.Columns(1).Visible = False
        Else
            Gextras.Columns(0).Visible = False
            Gextras.Columns(1).Visible = True
        End If
        Gextras.Visible = True
        ResizeMich()
    End Sub

    Private Sub gOrder_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gOrder.CellClick
        clearSelect = True           'clear Datagridselect for give order
        ' Cell 10 holds the item number, which is fed back through Nummer and ClickZahl. Cell 0
        ' holds the line's OrIdNr. A 0 there marks a line already saved to sales, and its item
        ' number becomes DelsellNr for the saved-sale delete path.
        Nummer = CInt(gOrder.CurrentRow.Cells(10).Value.ToString)
        ClickZahl()
        DelLfdNr = CInt(gOrder.CurrentRow.Cells(0).Value.ToString)
        If DelLfdNr = 0 Then
            DelsellNr = Nummer
        End If
    End Sub

    Private Sub Gextras_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Gextras.CellContentClick

        ' Extras are ignored while GroupBoxMal is shown, and so are rows whose column 1 is empty.
        If GroupBoxMal.Visible = True Then Exit Sub
        Dim seX1 As String
        Dim seX2 As String

        If Gextras.CurrentRow.Cells(1).Value.ToString <> "" Then

            seX1 = Gextras.CurrentRow.Cells(0).Value.ToString
            seX2 = Gextras.CurrentRow.Cells(1).Value.ToString
            ' The extra is appended as "/ text" to both language labels, and EngOrder and
            ' ThaiOrder are updated so that later dated repeats keep it. lOrder receives only the
            ' text for the current language.
            lblThaiTxt.Text = lblThaiTxt.Text + "/ " + seX1
            ThaiOrder = lblThaiTxt.Text
            lblEngTxt.Text = lblEngTxt.Text + "/ " + seX2
            EngOrder = lblEngTxt.Text

            If idLang = "th" Then
                lOrder.Text = lOrder.Text + "/ " + seX1
            Else
                lOrder.Text = lOrder.Text + "/ " + seX2
            End If

        End If
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If GroupBoxMal.Visible = True Then Exit Sub


        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If

        ' A pending line (DelLfdNr above 0) is removed from OrderT after confirmation and the
        ' handler ends. Saved sales are handled further down.
        If DelLfdNr > 0 Then
            Msg = getCaption(idLang, "youwdel") + vbNewLine + "1x " & IIf(idLang = "th", gOrder.CurrentRow.Cells(8).Value.ToString, gOrder.CurrentRow.Cells(9).Value.ToString) & " ?"
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()

            If JesNow = True Then

                ' Setting OrIdNr as the primary key lets Rows.Find locate the pending row by the
                ' number AddNewOrder gave it.
                Dim key(1) As DataColumn
                key(0) = OrderT.Columns("OrIdNr")
                OrderT.PrimaryKey = key
                Dim aRow As DataRow = OrderT.Rows.Find(DelLfdNr)
                OrderT.Rows.Remove(aRow)
                fillGridOrderLeo()
                Bereinigen()
                Exit Sub
            End If
        End If

        ' Users with a UserStatus below 2 stop here, so they can only remove pending lines.
        If UserStatus < 2 Then
            Exit Sub
        End If
        If DelsellNr > 0 Then
            Msg = getCaption(idLang, "youwdel") + vbNewLine + "1x " & IIf(idLang = "th", gOrder.CurrentRow.Cells(8).Value.ToString, gOrder.CurrentRow.Cells(9).Value.ToString) & " ?"
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()

        End If
        If JesNow = True Then

            Dim DelSale As New DataView(SalesT)
            ' The saved sale is found by table name, table color, sellNr and English text, and the
            ' first match is used. Single quotes are doubled for the filter syntax, so Chef's
            ' becomes Chef''s.
            DelSale.RowFilter = "tablename = '" + TBname + "' and tablecolor = '" + TBcolor + "' and sellNr  = '" & CStr(DelsellNr) + "' and selltxt2 = '" + gOrder.CurrentRow.Cells(9).Value.ToString.Replace("'", "''") + "'"
            Dim dIndex As Integer = CInt(DelSale(0)("id"))
            sqlite_cmd = SQLconn1.CreateCommand
            getSchichtw()

            ' The sales row is kept, and its del column records the shift date, time and person,
            ' such as "<Schichtw> 14:05:09 <EPerson>". DelPrint then makes ButOrder_Click print
            ' even when no pending lines remain.
            Dim dTime As String = Schichtw + " " + Format(Now(), "HH:mm:ss") + " " + EPerson
            sqlite_cmd.CommandText = "Update sales set [del] = @del, Cashier = @Cashier, SaveDate = @SaveDate where ((sales.id)=" & dIndex & ")"
            sqlite_cmd.Parameters.AddWithValue("@del", dTime)
            sqlite_cmd.Parameters.AddWithValue("@SaveDate", Schichtw)
            sqlite_cmd.Parameters.AddWithValue("@Cashier", EPerson)
            CreateTXT()
            SQLconn1.Open()

            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            SQLconn1.Close()
            DeleteTXT()

            fillSales()
            fillGridOrderLeo()
            DelPrint = True
        End If
        Bereinigen()
    End Sub

    Private Sub ButOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOrder.Click
        If GroupBoxMal.Visible = True Then Exit Sub

        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If

        Cursor.Current = Cursors.WaitCursor

        'fill Sales TAble from all Orders of Check/Bill
        Dim csellin As String       'make all value without komma
        Dim csellprice As String
        Dim cVAT As String
        Dim cLocal As String
        Dim cService As String
        Dim sellin As String
        Dim sellprice As String
        Dim VAT As String
        Dim Local As String
        Dim Service As String
        Dim tel, AnzOrder As Integer
        ' This AnzOrder is a local count of the OrderT rows and does not change the class-level
        ' counter used by AddNewOrder.
        Dim Cust As New DataView(OrderT)
        AnzOrder = Cust.Count
        If AnzOrder > 0 Then
            ' In this file every database open and close is wrapped between CreateTXT and
            ' DeleteTXT.
            CreateTXT()
            sqlite_cmd = SQLconn1.CreateCommand
            SQLconn1.Open()
            Dim sentRows As New System.Collections.Generic.List(Of DataRow)
            Dim insertError As String = ""
            With gOrder.Rows
                tel = 0
                For i As Integer = 0 To AnzOrder - 1

                    csellin = CStr(Cust(tel).Item("sellin"))
                    csellprice = CStr(Cust(tel).Item("sellprice"))
                    cVAT = CStr(Cust(tel).Item("VAT"))
                    ' LocalTax and ServCharge go through the same ChangeKomma conversion as the
                    ' row values, and they are written straight into the SQL text instead of being
                    ' passed as parameters.
                    cLocal = CStr(LocalTax)
                    cService = CStr(ServCharge)
                    sellin = CStr(ChangeKomma(csellin))
                    sellprice = CStr(ChangeKomma(csellprice))
                    VAT = CStr(ChangeKomma(cVAT))
                    Local = CStr(ChangeKomma(cLocal))
                    Service = CStr(ChangeKomma(cService))
                    ' Fixed values are written for new rows: giveleo '0', payleo 1, an empty del
                    ' and mark 0.
                    sqlite_cmd.CommandText = ("Insert Into sales " + "(SysNr, " + _
                     "servicename, " + _
                     "[date], " + _
                     "[time]," + _
                     "tablename," + _
                     "tablecolor, " + _
                     "sellNR, " + _
                     "selltxt, " + _
                     "selltxt2, " + _
                     "makeby, " + _
                     "sellprice, " + _
                     "sellin, " + _
                     "giveleo, " + _
                     "payleo, " + _
                     "[del], " + _
                     "mark, " + _
                     "VAT, " + _
                     "[local], " + _
                     "[service], " + _
                     "Konto, " + _
                     "LadyArt, " + _
                     "LadyNr, " + _
                     "LadyName, " + _
                     "SellDatum)" + _
                     "values (@SysNr, @servicename, @date, @time, @tablename, @tablecolor, @sellNr, @selltxt, @selltxt2, @makeby, @sellprice, @sellin, '0', 1, '', 0, @VAT, " & _
                     Local & ", " & _
                     Service & ", @Konto, @LadyArt, @LadyNr, @LadyName, @SellDatum)")
                    ' The one command object is reused for every row, so its parameters are
                    ' cleared before each insert.
                    sqlite_cmd.Parameters.Clear()
                    sqlite_cmd.Parameters.AddWithValue("@SysNr", Cust(tel).Item("SysNr") & "")
                    sqlite_cmd.Parameters.AddWithValue("@servicename", Cust(tel).Item("servicename").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@date", Cust(tel).Item("date") & "")
                    sqlite_cmd.Parameters.AddWithValue("@time", Cust(tel).Item("time").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@tablename", Cust(tel).Item("tablename").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@tablecolor", Cust(tel).Item("tablecolor").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@sellNr", Cust(tel).Item("sellNr") & "")
                    sqlite_cmd.Parameters.AddWithValue("@selltxt", Cust(tel).Item("selltxt").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@selltxt2", Cust(tel).Item("selltxt2").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@makeby", Cust(tel).Item("makeby").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@sellprice", sellprice)
                    sqlite_cmd.Parameters.AddWithValue("@sellin", sellin)
                    sqlite_cmd.Parameters.AddWithValue("@VAT", VAT)
                    sqlite_cmd.Parameters.AddWithValue("@Konto", Cust(tel).Item("Konto") & "")
                    sqlite_cmd.Parameters.AddWithValue("@LadyArt", Cust(tel).Item("LadyArt") & "")
                    sqlite_cmd.Parameters.AddWithValue("@LadyNr", Cust(tel).Item("LadyNr") & "")
                    sqlite_cmd.Parameters.AddWithValue("@LadyName", Cust(tel).Item("LadyName").ToString)
                    sqlite_cmd.Parameters.AddWithValue("@SellDatum", Cust(tel).Item("SellDatum").ToString)
                    ' Each row that inserts successfully is collected in sentRows. A failure keeps
                    ' only the latest error message, and the loop goes on with the next row.
                    Try
                        sqlite_cmd.ExecuteNonQuery()
                        sentRows.Add(Cust(tel).Row)
                    Catch ex As Exception
                        insertError = ex.Message
                    End Try
                    tel = tel + 1
                Next
            End With

            SQLconn1.Close()
            DeleteTXT()
            ' After any failure, the rows already inserted are removed from OrderT so a retry will
            ' not insert them twice. The failed rows stay in the grid, and the method exits before
            ' printing and before the giveleo update.
            If insertError <> "" Then
                For Each sentRow As DataRow In sentRows
                    OrderT.Rows.Remove(sentRow)
                Next
                fillGridOrderLeo()
                Cursor.Current = Cursors.Default
                MsgBox(insertError)
                Exit Sub
            End If
        End If

        ' Printing runs when lines remain or a saved sale was deleted (DelPrint). The Orders table
        ' is sorted by makeby, and finding codes B, K, T or F routes a print to Beverage,
        ' Kitchen1, Kitchen2 or Kitchen3.
        If OrderT.Rows.Count = 0 And DelPrint = False Then
        Else
            fillSales()
            Dim Pr As New DataView(DataRest.Tables("Orders"), "", "makeby", DataViewRowState.CurrentRows)
            Dim found As DataRowView() = Pr.FindRows("B")
            If found.Length = 0 Then
            Else
                PRwas = "PRD"
                Prtxt = "Beverage"
                Printerauswahl()

            End If
            Dim Pr1 As New DataView(DataRest.Tables("Orders"), "", "makeby", DataViewRowState.CurrentRows)
            Dim found1 As DataRowView() = Pr.FindRows("K")
            If found1.Length = 0 Then
            Else
                PRwas = "PRK"
                Prtxt = "Kitchen1"
                Printerauswahl()
            End If
            Dim Pr2 As New DataView(DataRest.Tables("Orders"), "", "makeby", DataViewRowState.CurrentRows)
            Dim found2 As DataRowView() = Pr.FindRows("T")
            If found2.Length = 0 Then
            Else
                PRwas = "PRTK"
                Prtxt = "Kitchen2"
                Printerauswahl()
            End If
            Dim Pr3 As New DataView(DataRest.Tables("Orders"), "", "makeby", DataViewRowState.CurrentRows)
            Dim found3 As DataRowView() = Pr.FindRows("F")
            If found3.Length = 0 Then
            Else
                PRwas = "FRUE"
                Prtxt = "Kitchen3"
                Printerauswahl()
            End If

            ' A table whose color is "X" goes to frm04SelectBill.CheckBill instead of the customer
            ' print.
            If TBcolor = "X" Then
                frm04SelectBill.CheckBill()
            Else
                PRwas = "PRO"
                Prtxt = "Customer"
                Printerauswahl()
            End If

        End If

        sqlite_cmd = SQLconn1.CreateCommand
        ' Every sales row for this table name and color is flagged giveleo '1', including rows
        ' saved in earlier rounds.
        sqlite_cmd.CommandText = "Update sales set giveleo = '1' where ((sales.tablename)=@tablename) and ((sales.tablecolor)=@tablecolor)"
        sqlite_cmd.Parameters.AddWithValue("@tablename", TBname)
        sqlite_cmd.Parameters.AddWithValue("@tablecolor", TBcolor)
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SQLconn1.Close()
        DeleteTXT()

        'all orders save in database, Delete order temp Table
        If OrderT.Rows.Count > 0 Then OrderT.Rows.Clear()

        If gOrder.Rows.Count > 0 Then
            gOrder.Rows.Clear()
            gOrder.Refresh()
        End If

        Bereinigen()
        fillSales()
        ' The table selection form is refreshed and made visible before CloseFrmOrder runs, and
        ' Wait is reset only at the very end.
        frm02SelectTable.ChangeLanguage()
        frm02SelectTable.gEX.Rows.Clear()
        frm02SelectTable.ClearAtoZ()
        frm02SelectTable.setEx()
        frm02SelectTable.ResizeMich()
        frm02SelectTable.Visible = True
        Cursor.Current = Cursors.Default
        frm02SelectTable.CloseFrmOrder()
        frm02SelectTable.fillGridAtoF()

        Wait = False
    End Sub

    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        lblNichtImMenu.Visible = False
        Bereinigen()
    End Sub


    Private Sub But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But1.Click
        lblNichtImMenu.Visible = False
        ' If the last action added a line (orderChange), the entry is cleared first so this digit
        ' starts a new item number. Nummer is then set to the digit and passed to ClickZahl.
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 1
        ClickZahl()
    End Sub

    Private Sub But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But2.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 2
        ClickZahl()
    End Sub

    Private Sub But3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But3.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 3
        ClickZahl()
    End Sub

End Class
