''' <summary>
''' Adds or edits one item row in a tab table (Tab1 to Tab6) of the SQLite database, chosen by the
''' text of LblTab. When the form is shown, it loads captions and VAT labels and fills two extras
''' grids. While the user types, key handlers restrict the ID and price boxes, and a pop-up grid
''' fills in the account. ButSave checks the ID and names, turns the radio buttons into a
''' print-target letter and a VAT index, runs an INSERT when LblNew is 0 or otherwise an UPDATE
''' keyed by the old ID in LblAltID, and then refreshes the matching grid on Frm05AdminMain. Load
''' stops Frm05AdminMain.Timer2, and FormClosed starts it again only when Addi is True.
''' </summary>
Public Class Frm05TabsEdit

    ''' <summary>
    ''' The admin form's Timer2 stays stopped while this dialog is open; it is restarted only from
    ''' FormClosed, and only when Addi is True.
    ''' </summary>
    Private Sub Frm05TabsEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()
    End Sub

    Private Sub Fm05TabsEdit_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Enter is resent as Tab, so pressing Enter moves focus to the next field instead of
        ' acting on the current one.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")

    End Sub

    Private Sub TxtName1_LostFocus(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles TxtName1.LostFocus

        ' Every apostrophe becomes a backtick when the box loses focus, so "Chef's" is saved as
        ' "Chef`s".
        TxtName1.Text = Replace(TxtName1.Text, "'", "`")

    End Sub

    Private Sub TxtName2_LostFocus(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles TxtName2.LostFocus

        TxtName2.Text = Replace(TxtName2.Text, "'", "`")

    End Sub

    ''' <summary>
    ''' Runs on Shown, not Load. All captions come from idLang or PrLayout, and the title joins the
    ''' tab's caption with caption b003. Both extras grids must be filled before ButSave runs,
    ''' because CBEx1 and CBEx2 check their row counts.
    ''' </summary>
    Private Sub Fm05TabsEdit_Load(sender As Object, e As EventArgs) Handles Me.Shown

        CaptionX(Me)
        GBvoucher.Text = GetCaption(idLang, "printerport")
        RBkit1.Text = GetCaption(idLang, "k")
        RBkit2.Text = GetCaption(idLang, "s")
        RBkit3.Text = GetCaption(idLang, "s3")
        RBbar.Text = GetCaption(idLang, "b1")
        RBnotPrint.Text = GetCaption(idLang, "nP")
        Tranlation()
        GBVat.Text = GetCaptionPr(PrLayout, "Bill_F5")
        Dim k As String
        k = GetCaptionPr(PrLayout, LblTab.Text)
        Me.Text = k & " " & GetCaption(idLang, "b003")

        ' Each VAT button shows its rate followed by " %", so Vat1 = 7 shows "7 %". ButSave stores
        ' the button's index 1 to 6, not the rate.
        RBvat1.Text = CStr(Vat1) & " %"
        RBvat2.Text = CStr(Vat2) & " %"
        RBvat3.Text = CStr(Vat3) & " %"
        RBvat4.Text = CStr(Vat4) & " %"
        RBvat5.Text = CStr(Vat5) & " %"
        RBvat6.Text = CStr(Vat6) & " %"

        FillDGVEx1()
        FillDGVEx2()
        TxtID.Focus()

    End Sub

#Region "TxtbBox und Textanzeige fomatieren, ändern"

    Private Sub TxtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtID.KeyPress

        Dim KeyVal = Asc(e.KeyChar)
        ' Only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57) get through. Any other
        ' key is swallowed by setting Handled.
        If KeyVal = 8 OrElse ((KeyVal > 47) AndAlso (KeyVal < 58)) Then Exit Sub
        e.Handled = True

    End Sub

    Private Sub TxtID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtID.LostFocus

        ' IDs of 10000 or more are rejected and the box is cleared, so "12345" is cleared and
        ' "9999" passes. Empty text gives Val 0, which passes this test.
        If Val(TxtID.Text) >= 10000 Then
            Msg = GetCaption(idLang, "MS30") & " < 10.000"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtID.Text = ""
            Exit Sub
        End If

        ' The duplicate check runs only for a new item (LblNew is 0). When an ID is taken, the
        ' message shows the english name of the first matching row in ST, and the box is cleared.
        If LblNew.Text = 0 Then

            Dim DV As DataView
            DV = New DataView(ST)
            DV.RowFilter = "id = '" & Val(TxtID.Text) & "'"
            If DV.Count > 0 Then
                Msg = GetCaption(idLang, "MS30") & vbCrLf & TxtID.Text & " = " & DV(0)("english").ToString
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtID.Text = ""
                TxtID.Focus()
            End If

        End If

    End Sub

    Private Sub TxtIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIn.KeyPress

        With TxtIn
            Dim KeyVal = Asc(e.KeyChar)
            ' A comma (44) or period (46) is refused once either separator is already present. In
            ' an empty or fully selected box it is replaced by "0,", so typing "." there gives
            ' "0,". After digits it passes unchanged, so "12" followed by "." gives "12.".
            If KeyVal = 44 OrElse KeyVal = 46 Then
                If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then ' only if no comma yet
                    If .TextLength = 0 Or .SelectionLength = .TextLength Then
                        If .SelectionLength > 0 Then
                            .Text = "" ' in case user hit COMMA when SELECTED a part of txt
                        End If
                        .AppendText("0,")
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            ElseIf KeyVal = 8 OrElse ((KeyVal > 47) AndAlso (KeyVal < 58)) Then

            Else
                e.Handled = True
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same key rules as TxtIn: digits, Backspace and at most one separator, which starts as "0,"
    ''' in an empty or fully selected box.
    ''' </summary>
    Private Sub TxtOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOut.KeyPress

        With TxtOut
            Dim KeyVal = Asc(e.KeyChar)
            If KeyVal = 44 OrElse KeyVal = 46 Then
                If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then ' only if no comma yet
                    If .TextLength = 0 Or .SelectionLength = .TextLength Then
                        If .SelectionLength > 0 Then
                            .Text = "" ' in case user hit COMMA when SELECTED a part of txt
                        End If
                        .AppendText("0,")
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            ElseIf KeyVal = 8 OrElse ((KeyVal > 47) AndAlso (KeyVal < 58)) Then

            Else
                e.Handled = True
            End If

        End With

    End Sub

#End Region

#Region "Konto"

    Private Sub TxtAccount_GotFocus(ByVal sender As Object, _
  ByVal e As System.EventArgs) Handles TxtAccount.GotFocus

        ' The two columns are created only on the first focus; later calls reuse them and only
        ' clear the rows.
        With DGVAcc
            If .ColumnCount = 0 Then
                Dim collAcc As DataGridViewColumnCollection = .Columns
                collAcc.Add("AccNr", "AccNr")
                collAcc.Add("AccTxt", "AccTxt")
            End If
        End With


        Dim RH As Integer
        With DGVAcc
            ' When ProgArt is "R" or "I", the row height is the grid height divided by 16,
            ' otherwise divided by 18. A 320-pixel grid therefore gives rows of 20 or about 18
            ' pixels.
            If ProgArt = "R" Or ProgArt = "I" Then
                RH = .Height / 16
            Else
                RH = .Height / 18
            End If
            ' AccNr is hidden and AccTxt fills the full width, but the number stays readable from
            ' the hidden cell when a row is picked.
            .Columns(0).Visible = False
            .Columns(1).Width = .Width

            .Rows.Clear()
            .Refresh()
        End With

        Dim DV As DataView = New DataView(AccT)
        ' For ProgArt "R" or "I", only accounts with AccChange = 'x' are offered; otherwise every
        ' row of AccT is listed.
        If ProgArt = "R" Or ProgArt = "I" Then
            DV.RowFilter = "AccChange = 'x'"
        End If
        Dim idxMst As Integer

        Dim Count As Integer = DV.Count
        If Count > 0 Then
            With DGVAcc
                Dim layer As Integer = 0

                For idxMst = 0 To Count - 1

                    .Rows.Add(DV(layer)("AccNr"), DV(layer)("AccTxt").ToString)
                    With .Rows.Item(layer)
                        .Height = RH
                    End With

                    layer += 1
                Next
            End With
        End If
        ' The grid opens to the right of TxtAccount, with its bottom edge level with the bottom of
        ' ButCancel. It then takes focus, so its LostFocus handler can hide it again.
        DGVAcc.Location = New Point(TxtAccount.Location.X + TxtAccount.Width, ButCancel.Location.Y + ButCancel.Height - DGVAcc.Height)
        DGVAcc.Visible = True
        DGVAcc.Focus()

    End Sub

    Private Sub DGVAcc_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVAcc.CellContentClick

        ' LblAccNr receives the account number that ButSave stores as Konto; TxtAccount only shows
        ' the text.
        TxtAccount.Text = DGVAcc.CurrentRow.Cells("AccTxt").Value
        LblAccNr.Text = DGVAcc.CurrentRow.Cells("AccNr").Value
        DGVAcc.Visible = False
        ButSave.Focus()

    End Sub

    Private Sub DGVAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVAcc.KeyDown
        ' Enter picks the row just as a click does, but focus moves on to CBEx2 instead of
        ' ButSave.
        If e.KeyCode = Keys.Enter Then
            TxtAccount.Text = DGVAcc.CurrentRow.Cells("AccTxt").Value
            LblAccNr.Text = DGVAcc.CurrentRow.Cells("AccNr").Value
            CBEx2.Focus()
            DGVAcc.Visible = False
        End If
    End Sub

    Private Sub DGVAcc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVAcc.LostFocus
        ' Any focus change hides the picker, so clicking elsewhere closes it without changing the
        ' account.
        DGVAcc.Visible = False
    End Sub


#End Region

#Region "Entext"

    ''' <summary>
    ''' Lists every row of DrinkExT for Tab1, or of ExtrasT for any other tab, with no filter. Names
    ''' come from Langu2 under Thai and Langu1 otherwise, kept in the shared field ShowFiled, which
    ''' FillDGVEx2 also sets. Each row is a ninth of the grid height.
    ''' </summary>
    Public Sub FillDGVEx1()

        Dim RH As Integer
        RH = DGVExtr1.Height / 9

        If idLang = "th" Then
            ShowFiled = "Langu2"
        Else
            ShowFiled = "Langu1"
        End If

        Dim i, Count As Integer

        If LblTab.Text = "Tab1" Then
            Dim V As DataView
            V = New DataView(DrinkExT)
            Count = V.Count
            With DGVExtr1
                .Columns.Add("", "")
                .Columns(0).Width = Me.Width
                .Rows.Clear()
                .Refresh()
            End With
            If Count > 0 Then
                With DGVExtr1
                    For idxMst As Integer = 0 To Count - 1
                        .Rows.Add(V(i)(ShowFiled))
                        With .Rows.Item(i)
                            .Height = RH
                        End With
                        i = i + 1
                    Next
                End With
            End If
        Else
            Dim V As DataView
            V = New DataView(ExtrasT)
            Count = V.Count
            With DGVExtr1
                .Columns.Add("", "")
                .Columns(0).Width = Me.Width
                .Rows.Clear()
                .Refresh()
            End With
            If Count > 0 Then
                With DGVExtr1
                    For idxMst As Integer = 0 To Count - 1
                        .Rows.Add(V(i)(ShowFiled))
                        With .Rows.Item(i)
                            .Height = RH
                        End With
                        i = i + 1
                    Next
                End With
            End If
        End If

    End Sub

    Private Sub CBEx1_Click(sender As Object, e As EventArgs) Handles CBEx1.Click

        ' A tick is removed again when DGVExtr1 has no rows, so @ex1 can be saved as checked only
        ' when extras are listed.
        If CBEx1.Checked = True Then
            If DGVExtr1.Rows.Count > 0 Then  ' There are entries in EX1
                CBEx1.Checked = True
            Else
                CBEx1.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lists only the Extras2T rows whose ItemNr equals the old ID in LblAltID. Empty LblAltID
    ''' gives Val 0, so only ItemNr 0 rows match. The row height is taken from DGVExtr1, not
    ''' DGVExtr2.
    ''' </summary>
    Public Sub FillDGVEx2()

        Dim RH As Integer
        RH = DGVExtr1.Height / 9

        If idLang = "th" Then
            ShowFiled = "Langu2"
        Else
            ShowFiled = "Langu1"
        End If

        Dim i, Count As Integer
        Dim V As DataView
        V = New DataView(Extras2T)
        V.RowFilter = "ItemNr = '" & Val(LblAltID.Text) & "'"
        Count = V.Count
        With DGVExtr2
            .Columns.Add("", "")
            .Columns(0).Width = Me.Width
            .Rows.Clear()
            .Refresh()
        End With
        If Count > 0 Then
            With DGVExtr2
                For idxMst As Integer = 0 To Count - 1
                    .Rows.Add(V(i)(ShowFiled))
                    With .Rows.Item(i)
                        .Height = RH
                    End With
                    i = i + 1
                Next
            End With
        End If

    End Sub

    Private Sub CBEx2_Click(sender As Object, e As EventArgs) Handles CBEx2.Click

        ' As with CBEx1, CBEx2 cannot stay ticked while DGVExtr2 is empty.
        If CBEx2.Checked = True Then
            If DGVExtr2.Rows.Count > 0 Then  ' There are entries in EX2
                CBEx2.Checked = True
            Else
                CBEx2.Checked = False
            End If
        End If

    End Sub

    Private Sub ButExtr_Click(sender As Object, e As EventArgs) Handles ButExtr.Click

        ' Frm05Extr1 needs the tab name before it is shown modally, so it is set first.
        Frm05Extr1.LblTab.Text = LblTab.Text
        Frm05Extr1.ShowDialog()

    End Sub

    Private Sub ButExtr2_Click(sender As Object, e As EventArgs) Handles ButExtr2.Click

        Frm05ExtrAll.LblNum.Text = TxtID.Text
        ' The extras form receives the item number and the Thai name2 under Thai, name1 otherwise.
        If idLang = "th" Then
            Frm05ExtrAll.LblText.Text = TxtName2.Text
        Else
            Frm05ExtrAll.LblText.Text = TxtName1.Text
        End If
        Frm05ExtrAll.ShowDialog()

    End Sub

#End Region

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click

        ' makeby starts as "B", so with no print button checked the item saves as "B". vat keeps
        ' its default 0 when no VAT button is checked.
        Dim makeby As String = "B"
        Dim vat As Integer

        ' The uniqueness check runs only when TxtID differs from the old ID, so an edit that keeps
        ' its ID does not collide with its own row.
        If Val(TxtID.Text) <> Val(LblAltID.Text) Then
            Dim DV As DataView
            DV = New DataView(ST)
            DV.RowFilter = "id = '" & Val(TxtID.Text) & "'"
            If DV.Count > 0 Then
                Msg = GetCaption(idLang, "MS30") & vbCrLf & TxtID.Text & " = " & DV(0)("english").ToString
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtID.Text = ""
                TxtID.Focus()
                Exit Sub
            End If
        End If

        ' When only one name is given, it is copied to the other box. An empty TxtName1 after this
        ' means both were empty, and the save stops.
        If TxtName1.Text = "" And TxtName2.Text <> "" Then
            TxtName1.Text = TxtName2.Text
        ElseIf TxtName2.Text = "" And TxtName1.Text <> "" Then
            TxtName2.Text = TxtName1.Text
        End If

        If TxtName1.Text = "" Then
            Msg = GetCaption(idLang, "MS31") & " >> " & LblName1.Text & " <<"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtName1.Focus()
            Exit Sub
        End If

        ' Empty prices become 0, so ChangeKomma and Val always get a number.
        If TxtIn.Text = "" Then TxtIn.Text = 0
        If TxtOut.Text = "" Then TxtOut.Text = 0

        ' Each print-target button maps to one stored letter: RBkit1 K, RBkit2 T, RBkit3 F, RBbar
        ' B, RBnotPrint O.
        If RBkit1.Checked = True Then
            makeby = "K"
        ElseIf RBkit2.Checked = True Then
            makeby = "T"
        ElseIf RBkit3.Checked = True Then
            makeby = "F"
        ElseIf RBbar.Checked = True Then
            makeby = "B"
        ElseIf RBnotPrint.Checked = True Then
            makeby = "O"
        End If

        If RBvat1.Checked = True Then
            vat = 1
        ElseIf RBvat2.Checked = True Then
            vat = 2
        ElseIf RBvat3.Checked = True Then
            vat = 3
        ElseIf RBvat4.Checked = True Then
            vat = 4
        ElseIf RBvat5.Checked = True Then
            vat = 5
        ElseIf RBvat6.Checked = True Then
            vat = 6
        End If


        ' An account number of 0 is replaced by 8070 before saving.
        If LblAccNr.Text = 0 Then LblAccNr.Text = 8070


        Dim Tab As String
        Tab = ""
        Dim priceInn, priceOut As String

        ' The extras flag column is named ExDrinks for Tab1 and extras for the other tabs; it
        ' receives the @ex1 value.
        If LblTab.Text = "Tab1" Then
            Tab = "ExDrinks"
        Else
            Tab = "extras"
        End If

        ' The price text goes through ChangeKomma first. Val in AddItemParameters reads only a
        ' period as a decimal point, so "1,5" passed straight to Val would give 1.
        priceInn = ChangeKomma(TxtIn.Text)
        priceOut = ChangeKomma(TxtOut.Text)
        ' The connection opened here is closed on both error paths and again at the end, so each
        ' exit leaves it closed.
        SQLconn1.Open()

        If LblNew.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand()

            sqlite_cmd.CommandText = _
            ("Insert Into '" & LblTab.Text & "' (id, english, thai, priceinn, priceout, VatNo, '" & Tab & "', extras2, makeby, Konto, DateStamp)" _
            & "values (@id, @english, @thai, @priceinn, @priceout, @vat, @ex1, @ex2, @makeby, @konto, @datestamp)")
            AddItemParameters(priceInn, priceOut, vat, makeby)
            ' CreateTXT runs before the command, and DeleteTXT follows on both the success path
            ' and the error path.
            CreateTXT() ' Create txt file from SQLite

            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            ' DeleteTXT runs here after a successful command; on an error the catch above runs it.
            DeleteTXT()

        Else    'Update

            sqlite_cmd = SQLconn1.CreateCommand()
            sqlite_cmd.CommandText = ("Update '" & LblTab.Text & "' set id = @id, english = @english, thai = @thai" _
            & ", priceinn = @priceinn, priceout = @priceout, VatNo = @vat,  '" & Tab & "' = @ex1, extras2 = @ex2, makeby = @makeby" _
            & ", Konto = @konto, DateStamp = @datestamp where id = @altid")
            AddItemParameters(priceInn, priceOut, vat, makeby)
            ' The WHERE clause uses the old ID, so a changed TxtID renumbers the existing row
            ' instead of adding a new one.
            sqlite_cmd.Parameters.AddWithValue("@altid", CLng(Val(LblAltID.Text)))
            CreateTXT() ' Create txt file from SQLite
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()
        End If

        SQLconn1.Close()
        ' FillArtikel reloads the items after saving. Only the admin grid named by LblTab (Tab1 to
        ' Tab6) is refilled; any other tab name refreshes none.
        FillArtikel()

        If LblTab.Text = "Tab1" Then
            Frm05AdminMain.FillDGVTab1()
        ElseIf LblTab.Text = "Tab2" Then
            Frm05AdminMain.FillDGVTab2()
        ElseIf LblTab.Text = "Tab3" Then
            Frm05AdminMain.FillDGVTab3()
        ElseIf LblTab.Text = "Tab4" Then
            Frm05AdminMain.FillDGVTab4()
        ElseIf LblTab.Text = "Tab5" Then
            Frm05AdminMain.FillDGVTab5()
        ElseIf LblTab.Text = "Tab6" Then
            Frm05AdminMain.FillDGVTab6()
        End If

        Me.Close()

    End Sub

    Private Sub AddItemParameters(ByVal priceInn As String, ByVal priceOut As String, ByVal vat As Integer, ByVal makeby As String)
        sqlite_cmd.Parameters.AddWithValue("@id", CLng(Val(Trim(TxtID.Text))))
        sqlite_cmd.Parameters.AddWithValue("@english", Trim(TxtName1.Text))
        sqlite_cmd.Parameters.AddWithValue("@thai", Trim(TxtName2.Text))
        sqlite_cmd.Parameters.AddWithValue("@priceinn", Val(priceInn))
        sqlite_cmd.Parameters.AddWithValue("@priceout", Val(priceOut))
        sqlite_cmd.Parameters.AddWithValue("@vat", vat)
        sqlite_cmd.Parameters.AddWithValue("@ex1", CInt(CBEx1.CheckState))
        sqlite_cmd.Parameters.AddWithValue("@ex2", CInt(CBEx2.CheckState))
        sqlite_cmd.Parameters.AddWithValue("@makeby", makeby)
        sqlite_cmd.Parameters.AddWithValue("@konto", CLng(Val(LblAccNr.Text)))
        sqlite_cmd.Parameters.AddWithValue("@datestamp", CInt(CBAddDate.CheckState))
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        ' Closes without saving; FormClosed still runs and may restart Timer2.
        Me.Close()
    End Sub

    Private Sub Frm05TabsEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 is started again only when Addi is True; otherwise it stays stopped from this
        ' form's Load.
        If Addi = True Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
