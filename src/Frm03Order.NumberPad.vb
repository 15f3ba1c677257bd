' Lets staff build an item number with the number pad or the keyboard, look it up as they go, and
' send the finished order of a table to the sales table and the printers. Digit clicks and digit
' key presses all end in ClickZahl, which appends Nummer to idFood and calls SearchFood to fill
' the labels from ST. ButOrder_Click works out the next KdNummer for the open sales of
' TBname/TBcolor and inserts every OrderT row under it in one transaction. It then prints by
' makeby code, marks the table's sales with giveleo '1', clears the entry and hands control back
' to Frm02SelectTable.
Option Explicit On

Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the pending order. The order of steps matters: insert rows, print, update giveleo, and
    ''' only then clear OrderT and the grid, because the print decision reads OrderT while it still
    ''' holds the sent rows.
    ''' </summary>
    Private Sub ButOrder_Click(sender As System.Object, e As System.EventArgs) Handles ButOrder.Click
        ' Nothing is sent while GroupBoxMal is shown; the handler returns before any database
        ' work.
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If
        ' CreateTXT is called before each database block and DeleteTXT after it. Every exit path
        ' below, including the failed insert, keeps that pairing.
        Cursor.Current = Cursors.WaitCursor
        CreateTXT()
        ' OrdNr starts at 0 and is always replaced below, by 1 or by the highest open KdNummer
        ' plus one.
        OrdNr = 0
        sqlite_cmd = SQLconn1.CreateCommand
        ' Only rows still open count: billNr 0 and del empty, for this table name and colour.
        ' Sorting by KdNummer descending puts the highest number in the first row read.
        sqlite_cmd.CommandText = "SELECT sales.KdNummer FROM sales where ((sales.tablename)=@TBname) and ((sales.tablecolor)=@TBcolor) and ((sales.billNr)=0) AND ((sales.del =''))  ORDER BY sales.KdNummer DESC"
        sqlite_cmd.Parameters.AddWithValue("@TBname", TBname)
        sqlite_cmd.Parameters.AddWithValue("@TBcolor", TBcolor)
        If CloseConn1 = False Then SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' Worked case: if the first row holds KdNummer 3, OrdNr becomes 4. With no open rows, or a
        ' null in that column, the order gets number 1.
        If sqlR.HasRows = True Then
            If IsDBNull(sqlR.Item("KdNummer")) = True Then
                OrdNr = 1
            Else
                OrdNr = CInt(sqlR.Item("KdNummer"))
                OrdNr = OrdNr + 1
            End If
        Else
            OrdNr = 1
        End If
        sqlR.Close()
        ' The view has no filter, so numRows is every row in OrderT. iCount advances with i and
        ' indexes the view row being inserted.
        Dim myView As New DataView(OrderT)
        Dim sellin As String
        Dim sellprice As String
        Dim vat As String
        Dim Local As String
        Dim Service As String
        Dim iCount As Integer
        Dim i As Integer
        Dim numRows As Integer
        numRows = myView.Count
        ' With an empty OrderT no transaction is opened; the connection is only closed.
        If numRows > 0 Then
            sqlite_cmd = SQLconn1.CreateCommand
            ' All inserts of this send share one transaction, so either every row is stored or,
            ' through the rollback below, none is.
            Dim tr As SQLite.SQLiteTransaction = SQLconn1.BeginTransaction()
            With GOrder
                With .Rows
                    iCount = 0
                    For i = 0 To numRows - 1
                        ' Each price and tax value is run through ChangeKomma before it is bound.
                        ' LocalTax and ServCharge are the same for every row of the send.
                        sellin = CStr(myView(iCount).Item("sellin"))
                        sellprice = CStr(myView(iCount).Item("sellprice"))
                        vat = CStr(myView(iCount).Item("VAT"))
                        Local = LocalTax
                        Service = ServCharge
                        sellin = ChangeKomma(sellin)
                        sellprice = ChangeKomma(sellprice)
                        vat = ChangeKomma(vat)
                        Local = ChangeKomma(Local)
                        Service = ChangeKomma(Service)
                        ' New rows always get giveleo '0', payleo 1, an empty del and mark 0.
                        ' Every row of this send carries the same KdNummer, OrdNr.
                        sqlite_cmd.CommandText = "Insert Into sales " _
                         & "(SysNr, servicename, [date], [time],tablename,tablecolor, sellNR, sellTxt, sellTxt2, makeby, sellprice, sellin, giveleo, payleo, [del], mark, VAT, [local], [service], Konto, LadyArt, LadyNr, LadyName, SellDatum, KdNummer)" _
                         & "values (@SysNr, @servicename, @date, @time, @tablename, @tablecolor, @sellNr, " _
                         & "@sellTxt, @sellTxt2, @makeby, @sellprice, @sellin, " _
                         & "'0', 1, '', 0, @VAT, @local, @service, " _
                         & "@Konto, @LadyArt, @LadyNr, @LadyName, @SellDatum, @KdNummer)"
                        ' The same command object is reused for every row, so its parameters are
                        ' cleared first and each insert binds only its own row's values.
                        sqlite_cmd.Parameters.Clear()
                        sqlite_cmd.Parameters.AddWithValue("@SysNr", "" & myView(iCount).Item("SysNr"))
                        sqlite_cmd.Parameters.AddWithValue("@servicename", myView(iCount).Item("servicename").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@date", "" & myView(iCount).Item("date"))
                        sqlite_cmd.Parameters.AddWithValue("@time", myView(iCount).Item("time").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@tablename", myView(iCount).Item("tablename").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@tablecolor", myView(iCount).Item("tablecolor").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@sellNr", "" & myView(iCount).Item("sellNr"))
                        sqlite_cmd.Parameters.AddWithValue("@sellTxt", myView(iCount).Item("sellTxt").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@sellTxt2", myView(iCount).Item("sellTxt2").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@makeby", myView(iCount).Item("makeby").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@sellprice", sellprice)
                        sqlite_cmd.Parameters.AddWithValue("@sellin", sellin)
                        sqlite_cmd.Parameters.AddWithValue("@VAT", vat)
                        sqlite_cmd.Parameters.AddWithValue("@local", Local)
                        sqlite_cmd.Parameters.AddWithValue("@service", Service)
                        sqlite_cmd.Parameters.AddWithValue("@Konto", "" & myView(iCount).Item("Konto"))
                        sqlite_cmd.Parameters.AddWithValue("@LadyArt", "" & myView(iCount).Item("LadyArt"))
                        sqlite_cmd.Parameters.AddWithValue("@LadyNr", "" & myView(iCount).Item("LadyNr"))
                        sqlite_cmd.Parameters.AddWithValue("@LadyName", myView(iCount).Item("LadyName").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@SellDatum", myView(iCount).Item("SellDatum").ToString)
                        sqlite_cmd.Parameters.AddWithValue("@KdNummer", CStr(OrdNr))
                        ' If a row fails to insert, no row of this send is kept and the order
                        ' stays in the grid.
                        Try
                            sqlite_cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' On failure the transaction is rolled back and the connection closed
                            ' before returning. Wait is reset so the form is not left in its
                            ' waiting state.
                            tr.Rollback()
                            SQLconn1.Close()
                            DeleteTXT()
                            Cursor.Current = Cursors.Default
                            Wait = False
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        iCount = iCount + 1
                    Next
                End With
            End With

            ' The commit happens only after the loop has inserted every row without an exception.
            tr.Commit()
            SQLconn1.Close()

            DeleteTXT()
        Else
            SQLconn1.Close()
            DeleteTXT()
        End If

        ' Printing is skipped only when OrderT is empty and DelPrint is False. Either a non-empty
        ' order or DelPrint set leads to the print path.
        If OrderT.Rows.Count = 0 And DelPrint = False Then
        Else
            ' FillSales runs before the view is built. The view is sorted on makeby, which
            ' FindRows needs in order to search by that column.
            FillSales()
            Dim SalView As New DataView(DataRest.Tables("Orders"), "", "makeby", DataViewRowState.CurrentRows)
            Dim rowView() As DataRowView
            ' Each makeby code triggers its own print only if at least one row carries it. B goes
            ' with PRD, K with PRK, T with PRTK and F with FRUE. PRwas and PrTxt are set right
            ' before each Printerauswahl call.
            rowView = SalView.FindRows("B")
            If rowView.Length = 0 Then
            Else
                PRwas = "PRD"
                PrTxt = "Beverage"
                Printerauswahl()
            End If
            Dim rowKitchen1() As DataRowView
            rowKitchen1 = SalView.FindRows("K")
            If rowKitchen1.Length = 0 Then
            Else
                PRwas = "PRK"
                PrTxt = "Kitchen1"
                Printerauswahl()
            End If
            Dim rowView2() As DataRowView
            rowView2 = SalView.FindRows("T")
            If rowView2.Length = 0 Then
            Else
                PRwas = "PRTK"
                PrTxt = "Kitchen2"
                Printerauswahl()
            End If
            Dim rowView3() As DataRowView
            rowView3 = SalView.FindRows("F")
            If rowView3.Length = 0 Then
            Else
                PRwas = "FRUE"
                PrTxt = "Kitchen3"
                Printerauswahl()
            End If
            ' Table colour "X" goes to Frm04SelectBill.CheckBill instead of the customer print.
            If TBcolor = "X" Then
                Frm04SelectBill.CheckBill()
            Else
                PRwas = "PRO"
                PrTxt = "Customer"
                Printerauswahl()
            End If
        End If

        sqlite_cmd = SQLconn1.CreateCommand

        ' Every sales row of this table name and colour is set to giveleo '1', not only the rows
        ' just inserted. The filter does not look at billNr or del.
        sqlite_cmd.CommandText = "Update sales set giveleo = '1' where ((sales.tablename)=@TBname) and ((sales.tablecolor)=@TBcolor)"
        sqlite_cmd.Parameters.AddWithValue("@TBname", TBname)
        sqlite_cmd.Parameters.AddWithValue("@TBcolor", TBcolor)
        CreateTXT()
        ' The connection is opened here without checking CloseConn1. An error in the update is
        ' caught and discarded, so the steps after it still run.
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        SQLconn1.Close()
        DeleteTXT()

        ' Clearing happens only now because the print check above needed OrderT to still hold the
        ' sent rows.
        If OrderT.Rows.Count > 0 Then
            OrderT.Rows.Clear()
        End If
        If GOrder.Rows.Count > 0 Then
            GOrder.Rows.Clear()
            GOrder.Refresh()
        End If

        ' Resets the entry fields and reloads the sales. It then refreshes and shows
        ' Frm02SelectTable and calls its CloseFrmOrder. Wait is cleared last.
        Bereinigen()
        FillSales()
        Frm02SelectTable.ChangeLanguage()
        Frm02SelectTable.gEX.Rows.Clear()
        Frm02SelectTable.ClearAtoZ()
        Frm02SelectTable.SetEx()
        Frm02SelectTable.ResizeMich()
        Frm02SelectTable.Visible = True
        Cursor.Current = Cursors.Default
        Frm02SelectTable.CloseFrmOrder()
        Frm02SelectTable.FillGridAtoF()
        Wait = False
    End Sub

    Private Sub ButClear_Click(sender As System.Object, e As System.EventArgs) Handles ButClear.Click
        LblNichtImMenu.Visible = False
        Bereinigen()
    End Sub

    ''' <summary>
    ''' Each digit button follows this pattern with its own digit. If orderChange is set, the entry
    ''' is reset first, so the digit starts a fresh number instead of extending the old one.
    ''' </summary>
    Private Sub But1_Click(sender As System.Object, e As System.EventArgs) Handles But1.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 1
        ClickZahl()
    End Sub
    Private Sub But2_Click(sender As System.Object, e As System.EventArgs) Handles But2.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 2
        ClickZahl()
    End Sub
    Private Sub But3_Click(sender As System.Object, e As System.EventArgs) Handles But3.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 3
        ClickZahl()
    End Sub
    Private Sub But4_Click(sender As System.Object, e As System.EventArgs) Handles But4.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 4
        ClickZahl()
    End Sub
    Private Sub But5_Click(sender As System.Object, e As System.EventArgs) Handles But5.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 5
        ClickZahl()
    End Sub
    Private Sub But6_Click(sender As System.Object, e As System.EventArgs) Handles But6.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 6
        ClickZahl()
    End Sub
    Private Sub But7_Click(sender As System.Object, e As System.EventArgs) Handles But7.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 7
        ClickZahl()
    End Sub
    Private Sub But8_Click(sender As System.Object, e As System.EventArgs) Handles But8.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 8
        ClickZahl()
    End Sub
    Private Sub But9_Click(sender As System.Object, e As System.EventArgs) Handles But9.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 9
        ClickZahl()
    End Sub

    Private Sub But0_Click(sender As System.Object, e As System.EventArgs) Handles But0.Click
        LblNichtImMenu.Visible = False
        If orderChange = True Then
            Bereinigen()
            orderChange = False
        End If
        Nummer = 0
        ClickZahl()
    End Sub
    ''' <summary>
    ''' Key presses on the pad buttons accept only '0' to '9' (codes 48 to 57) and pass them on
    ''' through KA. Any other key is marked handled, so it has no further effect. Unlike the clicks,
    ''' key presses do not check orderChange.
    ''' </summary>
    Private Sub But0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But0.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But1.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But2.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But3.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But4.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But5.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But6.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But7.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But8.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub But9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles But9.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The ButAdd and ButDelete key handlers filter digits the same way but leave LblNichtImMenu as
    ''' it is.
    ''' </summary>
    Private Sub ButAdd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ButAdd.KeyPress
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub ButClear_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ButClear.KeyPress
        LblNichtImMenu.Visible = False
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub ButDelete_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ButDelete.KeyPress
        Dim intKey As Integer = Asc(e.KeyChar)
        If intKey >= 48 AndAlso intKey <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Maps the character code in KA to its digit, for example KA 55 gives Nummer 7. For any code
    ''' outside 48 to 57, Nummer keeps its last value and ClickZahl still runs with it.
    ''' </summary>
    Public Sub KaUmwandeln()
        If KA = 48 Then
            Nummer = 0
        ElseIf KA = 49 Then
            Nummer = 1
        ElseIf KA = 50 Then
            Nummer = 2
        ElseIf KA = 51 Then
            Nummer = 3
        ElseIf KA = 52 Then
            Nummer = 4
        ElseIf KA = 53 Then
            Nummer = 5
        ElseIf KA = 54 Then
            Nummer = 6
        ElseIf KA = 55 Then
            Nummer = 7
        ElseIf KA = 56 Then
            Nummer = 8
        ElseIf KA = 57 Then
            Nummer = 9
        End If
        ClickZahl()
    End Sub
    ''' <summary>
    ''' Appends one digit to the typed item number and searches again. If clearSelect is set, the
    ''' entry is reset first, so the digit starts a new number. For example, idFood "12" with Nummer
    ''' 5 becomes "125" before SearchFood runs.
    ''' </summary>
    Public Sub ClickZahl()
        If clearSelect = True Then
            Bereinigen()
        End If
        If idFood.Text = "" Then
            idFood.Text = Nummer
        Else
            idFood.Text = idFood.Text & Nummer
        End If
        SearchFood()
        clearSelect = False
    End Sub

    ''' <summary>
    ''' Looks up the typed number in ST and fills the order labels, the price and the extras list.
    ''' It is called after each digit, so partial numbers are searched too. idFood must hold digits,
    ''' which ClickZahl ensures by appending at least one before calling.
    ''' </summary>
    Public Sub SearchFood()

        IDrExtr.Text = ""
        Gextras.Visible = False
        Dim idNR As Double
        ' Converting to Double drops leading zeros, so the text "012" searches for id 12.
        idNR = CDbl(idFood.Text)

        Dim SalView As New DataView(ST)
        ' The id column is compared against the number as quoted text. This filter yields at most
        ' the rows matching that id, and only the first is read.
        SalView.RowFilter = "id = '" & idNR & "'"

        If SalView.Count > 0 Then
            LblThaiTxt.Text = SalView(0)("thai").ToString
            ThaiOrder = LblThaiTxt.Text
            LblEngTxt.Text = SalView(0)("english").ToString
            EnGOrder = LblEngTxt.Text
            lNr.Text = SalView(0)("id").ToString
            ' The order label shows the Thai text when idLang is "th", otherwise the English text.
            lOrder.Text = IIf(idLang = "th", SalView(0)("thai").ToString, SalView(0)("english").ToString)
            Lpricein.Text = SalView(0)("priceinn").ToString
            LblVatNo.Text = SalView(0)("VatNo").ToString
            LblMakeBy.Text = SalView(0)("makeby").ToString
            LblAddDate.Text = SalView(0)("DateStamp").ToString
            LKonto.Text = SalView(0)("Konto").ToString
            Lprice.Text = SalView(0)("priceout").ToString

            ' During happy hour, the price from GetPriceHappyH replaces priceout before it is
            ' formatted.
            If HappyOH = True Then
                Lprice.Text = GetPriceHappyH()
            End If

            Dim dPrice As Double = CDbl(Lprice.Text)
            ' For example, a price of 1250 shows as "1,250.00 " followed by Curr.
            ShowPrice.Text = Format(dPrice, "#,##0.00 " & Curr)
            Label1.Visible = True
            ButChangePrice.Visible = True
            ' MEx1, DEx1 and Ex2 are reset for each search.
            MEx1 = False
            DEx1 = False
            Ex2 = False
            If SalView(0)("Tabelle").ToString = "Tab2" And SalView(0)("shoExtr") = 1 Then
                MEx1 = True
            End If
            If SalView(0)("Tabelle").ToString = "Tab3" And SalView(0)("shoExtr") = 1 Then
                MEx1 = True
            End If
            If SalView(0)("Tabelle").ToString = "Tab4" And SalView(0)("shoExtr") = 1 Then
                MEx1 = True
            End If
            If SalView(0)("Tabelle").ToString = "Tab5" And SalView(0)("shoExtr") = 1 Then
                MEx1 = True
            End If
            If SalView(0)("Tabelle").ToString = "Tab6" And SalView(0)("shoExtr") = 1 Then
                MEx1 = True
            End If
            If SalView(0)("Tabelle").ToString = "Tab1" And SalView(0)("shoExtr") = 1 Then
                DEx1 = True
            End If
            If SalView(0)("extras2") = 1 Then
                Ex2 = True
            End If
            If MEx1 = True Or DEx1 = True Or Ex2 = True Then
                FillGextras()
            End If
        Else
            ' With no match, the item labels and the price controls are emptied and hidden. The
            ' typed number stays in idFood so more digits can follow.
            LblThaiTxt.Text = ""
            LblEngTxt.Text = ""
            lOrder.Text = ""
            Lpricein.Text = ""
            LblVatNo.Text = ""
            Lprice.Text = ""
            ShowPrice.Text = ""
            LblVatNo.Text = ""
            LblMakeBy.Text = ""
            Label1.Visible = False
            ButChangePrice.Visible = False
        End If

        ' A number of four or more digits with no match shows caption 1001 from GetCaption and
        ' starts TimNotMenue. It also resets the entry. For example, "12" without a match waits
        ' for more digits, while "1234" without a match triggers the notice.
        If Len(idFood.Text) >= 4 And lOrder.Text = "" Then
            LblNichtImMenu.Text = GetCaption(idLang, "1001")
            LblNichtImMenu.Visible = True
            TimNotMenue.Start()
            Bereinigen()
        End If

    End Sub

End Class
