' Handles order entry on the order form, from adding lines to choosing extras and deleting lines.
' ButAdd_Click builds the item text by the item's prefix, account and date settings, and
' AddNewOrder turns it into a pending row in OrderT. FillGextras lists extras from up to three
' tables, and clicking one appends it to the texts and to the saved bases EnGOrder/ThaiOrder. A
' grid click sets DelLfdNr/DelsellNr, which ButDelete_Click reads. A positive DelLfdNr removes a
' pending OrderT row; otherwise, for users of status 2 or more, it marks the matching sales record
' as deleted in the database.
Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        ' Cleared on each add so that a later delete cannot act on a sale picked by an earlier
        ' grid click.
        DelsellNr = 0
        If (Strings.Left(lOrder.Text, 2) = "LD" Or Strings.Left(lOrder.Text, 2) = "LC" Or Strings.Left(lOrder.Text, 2) = "BD" Or Strings.Left(lOrder.Text, 2) = "BC") AndAlso Convert.ToDouble(LblLadyAnz.Text) > 0 Then
            BarOrder()
            AddNewOrder()
        ElseIf Strings.Left(lOrder.Text, LenFine1) = Fine1 Or Strings.Left(lOrder.Text, LenFine2) = Fine2 Then
            ' Each add in this branch moves Datum one day on, so repeated clicks give successive
            ' days for the same lady.
            Datum = Datum.AddDays(1)
            LblEngTxt.Text = LblXX.Text & " " & Format(Datum, "dd.MM.yy") & " " & LblLadyName.Text & " / # " & LblLadyNr.Text
            LblThaiTxt.Text = LblXX.Text & " " & Format(Datum, "dd.MM.yy") & " " & LblLadyName.Text & " / # " & LblLadyNr.Text
            If idLang = "th" Then
                lOrder.Text = LblThaiTxt.Text
            Else
                lOrder.Text = LblEngTxt.Text
            End If
            ' Prints a voucher from the English text before the row is added.
            If LadyPriVouch = True Then
                PRwas = "PRLady"
                PrTxt = LblEngTxt.Text
                Printerauswahl()
            End If
            AddNewOrder()
        Else
            ' With ProgArt "B" on account 8081, an item whose text already starts with "MA" is
            ' only cleared. Any other item is recast as LadyArt 5 with prefix "MA" and added.
            If ProgArt = "B" And LKonto.Text = "8081" Then
                If Strings.Left(lOrder.Text, 2) = "MA" Then
                    Bereinigen()
                Else
                    LblLadyArt.Text = 5
                    LblXX.Text = "MA"
                    BarOrder()
                    AddNewOrder()
                    Bereinigen()
                End If
            Else
                If lOrder.Text <> "" Then
                    ' A positive LblAddDate means the item needs a date appended to its text.
                    If CDbl(LblAddDate.Text) > 0 Then
                        ' Takes this branch when Datum differs from the literal it is compared
                        ' with. The date is then advanced by one day and the text is rebuilt from
                        ' the saved base, so dates never pile up in the text.
                        If Datum <> "#12:00:00 AM#" Then
                            Datum = Datum.AddDays(1)
                            LblEngTxt.Text = EnGOrder & " " & Format(Datum, "dd.MM.yy") & " " & LblEngZub.Text
                            LblThaiTxt.Text = ThaiOrder & " " & Format(Datum, "dd.MM.yy") & " " & LblThaiZub.Text
                            If idLang = "th" Then
                                lOrder.Text = LblThaiTxt.Text
                            Else
                                lOrder.Text = LblEngTxt.Text
                            End If
                            AddNewOrder()
                        Else
                            Frm03Kalender.BackColor = Color.Blue
                            Frm03Kalender.ShowDialog()
                            AddDatumToOrder()
                            ' The base texts are captured before the date is appended. Later
                            ' clicks rebuild from these bases (see the branch above) instead of
                            ' adding a second date.
                            EnGOrder = LblEngTxt.Text
                            ThaiOrder = LblThaiTxt.Text
                            LblEngTxt.Text = EnGOrder & " " & Format(Datum, "dd.MM.yy") & " " & LblEngZub.Text
                            LblThaiTxt.Text = ThaiOrder & " " & Format(Datum, "dd.MM.yy") & " " & LblThaiZub.Text
                            If idLang = "th" Then
                                lOrder.Text = LblThaiTxt.Text
                            Else
                                lOrder.Text = LblEngTxt.Text
                            End If
                            AddNewOrder()
                        End If
                    Else
                        AddNewOrder()
                    End If
                Else
                    ' An empty item text shows the "not in menu" caption, and TimNotMenue is
                    ' started.
                    LblNichtImMenu.Text = GetCaption(idLang, "1001")
                    LblNichtImMenu.Visible = True
                    TimNotMenue.Start()
                    Bereinigen()
                End If
            End If
        End If
    End Sub

    Sub AddNewOrder()
        ' Without an item number nothing is added, so every row in OrderT carries a sellNR.
        If lNr.Text = "" Then
            Exit Sub
        End If
        ' Refreshes Schichtw, which is stored below as SellDatum.
        GetSchichtw()
        orderChange = True
        ' AnzOrder is a running counter that gives each pending row its OrIdNr. ButDelete_Click
        ' later finds rows by this key, so it must stay unique within OrderT.
        AnzOrder = AnzOrder + 1
        OrderR = OrderT.NewRow
        OrderR.Item("OrIdNr") = AnzOrder
        OrderR.Item("ANZ") = 1
        OrderR.Item("SysNr") = SysNr
        OrderR.Item("servicename") = EPerson
        OrderR.Item("date") = GetGlobalDate(Now)
        OrderR.Item("time") = Format(Now, "HH:mm:ss")
        OrderR.Item("tablename") = TBname
        OrderR.Item("tablecolor") = TBcolor
        ' Both texts are cut to their first 100 characters.
        OrderR.Item("sellTxt") = Mid(LblThaiTxt.Text, 1, 100)
        OrderR.Item("sellTxt2") = Mid(LblEngTxt.Text, 1, 100)
        OrderR.Item("sellNR") = lNr.Text
        OrderR.Item("makeby") = LblMakeBy.Text
        OrderR.Item("sellprice") = Lprice.Text
        OrderR.Item("sellin") = Lpricein.Text
        ' LblVatNo 1 to 5 selects Vat1 to Vat5. Any other value, 6 included, falls through to
        ' Vat6.
        OrderR.Item("VAT") = IIf(LblVatNo.Text = 1, Vat1, IIf(LblVatNo.Text = 2, Vat2, IIf(LblVatNo.Text = 3, Vat3, IIf(LblVatNo.Text = 4, Vat4, IIf(LblVatNo.Text = 5, Vat5, Vat6)))))
        OrderR.Item("Konto") = LKonto.Text
        ' An empty label is stored as 0 rather than as an empty string.
        OrderR.Item("LadyArt") = IIf(LblLadyArt.Text = "", 0, LblLadyArt.Text)
        OrderR.Item("LadyNr") = IIf(LblLadyNr.Text = "", 0, LblLadyNr.Text)
        OrderR.Item("LadyName") = LblLadyName.Text
        OrderR.Item("SellDatum") = Schichtw
        OrderT.Rows.Add(OrderR)
        FillGridOrderLeo()
    End Sub

    Private Sub GroupBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GroupBox1.KeyPress
        Dim asci As Integer
        asci = (Asc(e.KeyChar))
        ' ASCII 48 to 57 are the digits 0 to 9. Only these reach KaUmwandeln through KA; other
        ' keys are marked handled and suppressed.
        If asci >= 48 And asci <= 57 Then
            KA = Asc(e.KeyChar)
            KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the extras grid from scratch. Each enabled source appends its rows after the
    ''' previous one, with Langu2 in column 0 and Langu1 in column 1.
    ''' </summary>
    Sub FillGextras()
        Gextras.Rows.Clear()
        Gextras.Refresh()
        Dim Ca As Integer
        Dim C As Integer
        If DEx1 = True Then
            C = 0
            Dim dvc1 As New DataView(DrinkExT)
            With dvc1
                ' Only the drink extras are sorted, by Id. ExtrasT rows keep the view's default
                ' order.
                .Sort = "Id"
            End With
            Ca = dvc1.Count
            If Ca > 0 Then
                With Gextras.Rows
                    C = 0
                    Do Until C = Ca
                        Gextras.Rows.Add(dvc1.Item(C).Item("Langu2"), dvc1.Item(C).Item("Langu1"))
                        C = C + 1
                    Loop
                End With
            End If
        End If

        If MEx1 = True Then
            C = 0
            Dim dvc1 As New DataView(ExtrasT)
            Ca = dvc1.Count
            If Ca > 0 Then
                With Gextras.Rows
                    C = 0
                    Do Until C = Ca
                        Gextras.Rows.Add(dvc1.Item(C).Item("Langu2"), dvc1.Item(C).Item("Langu1"))
                        C = C + 1
                    Loop
                End With
            End If
        End If
        If Ex2 = True Then
            C = 0
            Dim dvc1 As New DataView(Extras2T)
            With dvc1
                ' lNr.Text must hold an integer here, or the conversion throws. Only Extras2T rows
                ' whose ItemNr matches the current item are listed.
                Dim sNR As Integer = lNr.Text
                .RowFilter = "ItemNr = '" & sNR & "'"
            End With
            Ca = dvc1.Count
            If Ca > 0 Then
                With Gextras.Rows
                    C = 0
                    Do Until C = Ca
                        Gextras.Rows.Add(dvc1.Item(C).Item("Langu2"), dvc1.Item(C).Item("Langu1"))
                        C = C + 1
                    Loop
                End With
            End If
        End If
        ' The grid is only shown and resized when at least one extra was found.
        If Gextras.Rows.Count > 0 Then
            ResizeGextras()
            GOrder.Focus()
        End If
    End Sub

    Sub ResizeGextras()
        ' Column 0 (Langu2) is the Thai text and column 1 the other language, matching how
        ' Gextras_CellContentClick reads them.
        If idLang = "th" Then
            Gextras.Columns.Item(0).Visible = True
            Gextras.Columns.Item(1).Visible = False
        Else
            Gextras.Columns.Item(0).Visible = False
            Gextras.Columns.Item(1).Visible = True
        End If
        Gextras.Visible = True
        ResizeMich()
    End Sub

    Private Sub GOrder_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GOrder.CellClick
        clearSelect = True
        ' Column 10 holds the sell number and column 0 the OrIdNr of a pending row.
        Nummer = GOrder.CurrentRow.Cells(10).Value.ToString()
        ClickZahl()
        DelLfdNr = GOrder.CurrentRow.Cells(0).Value.ToString()
        ' A zero in column 0 makes DelsellNr the target, so ButDelete_Click acts on the stored
        ' sale instead of a pending OrderT row.
        If DelLfdNr = 0 Then
            DelsellNr = Nummer
        End If
    End Sub

    Private Sub Gextras_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Gextras.CellContentClick
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If
        ' The English cell decides whether the row is a real extra. Both languages are then
        ' appended with "/ ".
        If Gextras.CurrentRow.Cells(1).Value.ToString() <> "" Then
            Dim ExThai As String = Gextras.CurrentRow.Cells(0).Value.ToString()
            Dim ExEng As String = Gextras.CurrentRow.Cells(1).Value.ToString()
            LblThaiTxt.Text = LblThaiTxt.Text & "/ " & ExThai
            ' Updating the bases as well keeps the extra when ButAdd_Click later rebuilds the text
            ' with a date.
            ThaiOrder = LblThaiTxt.Text
            LblEngTxt.Text = LblEngTxt.Text & "/ " & ExEng
            EnGOrder = LblEngTxt.Text
            If idLang = "th" Then
                lOrder.Text = lOrder.Text & "/ " & ExThai
            Else
                lOrder.Text = lOrder.Text & "/ " & ExEng
            End If
        End If
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        If GroupBoxMal.Visible = True Then
            Exit Sub
        End If
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If
        If DelLfdNr > 0 Then
            ' JesNow is read after FrmXmessage closes as the answer to this confirmation. Column 8
            ' supplies the Thai text and column 9 the English.
            Msg = GetCaption(idLang, "youwdel") & vbCrLf & "1x " & IIf(idLang = "th", GOrder.CurrentRow.Cells(8).Value.ToString(), GOrder.CurrentRow.Cells(9).Value.ToString()) & " ?"
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                Dim key(1) As DataColumn
                key(0) = OrderT.Columns("OrIdNr")
                ' OrderT needs a primary key on OrIdNr for Rows.Find to look up DelLfdNr.
                OrderT.PrimaryKey = key
                Dim foundRow As DataRow = OrderT.Rows.Find(DelLfdNr)
                OrderT.Rows.Remove(foundRow)
                FillGridOrderLeo()
                Bereinigen()
                Exit Sub
            End If
        End If
        ' Pending rows can be removed by anyone. Deleting stored sales requires UserStatus 2 or
        ' higher.
        If UserStatus < 2 Then
            Exit Sub
        End If
        If DelsellNr > 0 Then
            Msg = GetCaption(idLang, "youwdel") & vbCrLf & "1x " & IIf(idLang = "th", GOrder.CurrentRow.Cells(8).Value.ToString(), GOrder.CurrentRow.Cells(9).Value.ToString()) & " ?"
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
        End If
        If JesNow = True Then
            'Delete Sale 
            Dim dvc1 As New DataView(SalesT)
            With dvc1
                ' Matches the sale by table, colour, sell number and English text. Single quotes
                ' in the text are doubled for the filter expression. The first match is taken, so
                ' at least one row must exist.
                .RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr  = '" & DelsellNr & "' and sellTxt2 = '" & GOrder.CurrentRow.Cells(9).Value.ToString().Replace("'", "''") & "'"
            End With
            Dim DelID As Integer = dvc1(0).Item("id")
            sqlite_cmd = SQLconn1.CreateCommand
            GetSchichtw()
            Dim DelInfo As String = Schichtw & " " & Format(Now, "HH:mm:ss") & " " & EPerson
            ' The sale is not removed. Its del field records the shift date, time and person,
            ' which marks it as deleted.
            sqlite_cmd.CommandText = ("Update sales set [del] ='" & DelInfo & "', Cashier ='" & EPerson & "', SaveDate = " & Schichtw & " where ((sales.id)=" & DelID & ")")
            CreateTXT()
            SQLconn1.Open()
            Try
                ' Any exception from the update is caught and ignored. The connection is closed
                ' and the sales are reloaded either way.
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            SQLconn1.Close()
            DeleteTXT()
            FillSales()
            FillGridOrderLeo()
            DelPrint = True
        End If
        Bereinigen()
    End Sub
End Class
