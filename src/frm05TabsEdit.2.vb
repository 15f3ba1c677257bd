' Edits or creates one article row in the table named by lblTab.Text and writes it to SQLite. On
' Shown the form sets its captions and VAT labels and fills both extras grids. While the user
' edits, key handlers limit what the ID and price boxes accept, and the account box opens a
' floating picker grid. ButSave_Click checks the ID and names, turns the radio buttons into codes,
' and runs an Insert when lblNew is 0 or an Update keyed on lblAltID otherwise. It then reloads
' article data and the matching admin grid before closing. The admin form's Timer2 is stopped on
' Load and restarted on close only when Addi is True.
Imports QuataVel.ModFunctions
Imports QuataVel.ModOpenDB
Imports System.Data.SQLite

Public Class frm05TabsEdit
      
    Private Sub frm05TabsEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Stopped here and restarted in FormClosed only when Addi is True, so the admin timer
        ' stays idle while this dialog is open.
        frm05AdminMain.Timer2.Stop()
    End Sub
    Private Sub fm05TabsEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter acts like Tab and moves to the next control, so the fields can be filled from the
        ' keyboard alone.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub TxtName1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName1.LostFocus
        ' Single quotes become backticks when the box loses focus, before the text reaches
        ' ButSave_Click.
        TxtName1.Text = Replace(TxtName1.Text, "'", "`")
    End Sub
    Private Sub TxtName2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName2.LostFocus
        TxtName2.Text = Replace(TxtName2.Text, "'", "`")
    End Sub
    ''' <summary>
    ''' Despite its name this runs on Shown, not Load. It finishes by filling both extras grids,
    ''' which read lblTab and lblAltID, so the caller must set those labels before showing the form.
    ''' </summary>
    Private Sub fm05TabsEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ModFunctions.captionX(Me)

        GBvoucher.Text = ModFunctions.getCaption(idLang, "printerport")
        RBkit1.Text = getCaption(idLang, "k")
        RBkit2.Text = getCaption(idLang, "s")
        RBkit3.Text = getCaption(idLang, "s3")
        RBbar.Text = getCaption(idLang, "b1")
        RBnotPrint.Text = getCaption(idLang, "nP")
        Tranlation()
        GBVat.Text = getCaptionPr(PrLayout, "Bill_F5")

        Dim Txt As String
        ' The window title is the tab's print-layout caption plus a localized suffix.
        Txt = getCaptionPr(PrLayout, lblTab.Text)
        Text = Txt & " " & ModFunctions.getCaption(idLang, "b003")
        ' Each VAT button shows the shared rate Vat1 to Vat6 with a percent sign; ButSave_Click
        ' maps the checked button back to VatNo 1 to 6.
        RBvat1.Text = Vat1 & " %"
        RBvat2.Text = Vat2 & " %"
        RBvat3.Text = Vat3 & " %"
        RBvat4.Text = Vat4 & " %"
        RBvat5.Text = Vat5 & " %"
        RBvat6.Text = Vat6 & " %"

        FillDGVEx1()
        FillDGVEx2()
        txtID.Focus()

    End Sub
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Typed keys are limited to digits 0 to 9 (codes 48 to 57) and Backspace, so minus signs
        ' and separators never get in.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, Keys.Back
                ' Zahlen werden akzeptiert
            Case Else
                e.Handled = True 'alle anderen Eingaben werden verhindert
        End Select
    End Sub
    Private Sub txtID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.LostFocus
        ' Val of an empty box is 0, so an empty ID passes this test. Example: typing 12345 shows
        ' the MS30 message with "< 10.000" and empties txtID.
        If Val(txtID.Text) >= 10000 Then
            Msg = ModFunctions.getCaption(idLang, "MS30") & " < 10.000"
            MsgOK = ModFunctions.getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtID.Text = ""
        Else
            ' The duplicate check runs only for new rows (lblNew = 0). A match in ST shows that
            ' row's english name and clears the box.
            If lblNew.Text = 0 Then
                Dim dv As New DataView(ST)
                dv.RowFilter = "id = '" & Val(txtID.Text) & "'"
                If dv.Count > 0 Then
                    Msg = ModFunctions.getCaption(idLang, "MS30") & vbNewLine & txtID.Text & " = " & dv.Item(0).Item("english").ToString
                    MsgOK = ModFunctions.getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    txtID.Text = ""
                    txtID.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub TxtIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIn.KeyPress
        With TxtIn
            ' Comma (44) and period (46) both start the decimal part, and only one separator is
            ' allowed. If the box is empty or fully selected, the key is replaced by "0,", so
            ' typing "." first gives "0,". Otherwise the separator typed passes through unchanged.
            Select Case Asc(e.KeyChar)
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, Keys.Back
                    'OK
                Case Else
                    e.Handled = True  'alle anderen Eingaben werden verhindert
            End Select
        End With
    End Sub
    Private Sub TxtOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOut.KeyPress
        With TxtOut
            ' Same rules as TxtIn_KeyPress: at most one separator, and a leading separator becomes
            ' "0,".
            Select Case Asc(e.KeyChar)
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, Keys.Back
                    'OK
                Case Else
                    e.Handled = True  'alle anderen Eingaben werden verhindert
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the account picker every time the account box gets focus; the choice is made in the
    ''' grid, not by typing.
    ''' </summary>
    Private Sub TxtAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccount.GotFocus

        Dim rgb As Integer
        Dim rgbX As Integer
        Dim rgbD As Integer
        Dim rgbZ As Integer
        Dim dv As DataView

        ' Columns are created only on the first call; later calls keep them and just clear the
        ' rows.
        If DGVAcc.ColumnCount = 0 Then
            With DGVAcc.Columns
                .Add("AccNr", "AccNr")
                .Add("AccTxt", "AccTxt")
            End With
        End If

        ' Row height is the grid height over 16 when ProgKind is R and over 18 otherwise. Example:
        ' a 320-pixel grid gives 20 or 18 (17.78 rounded by CInt).
        If ProgKind = "R" Then
            rgb = CInt(DGVAcc.Height / 16)
        Else
            rgb = CInt(DGVAcc.Height / 18)
        End If
        With DGVAcc
            ' AccNr stays hidden but is still read when a row is picked.
            .Columns(0).Visible = False
            .Columns(1).Width = .Width
            .Rows.Clear()
            .Refresh()
        End With

        dv = New DataView(AccT)
        ' With ProgKind R only rows with AccChange = 'x' are offered; otherwise every AccT row is
        ' listed.
        If ProgKind = "R" Then
            dv.RowFilter = "AccChange = 'x'"
        End If
        rgbD = dv.Count
        If rgbD > 0 Then
            With DGVAcc
                rgbZ = 0
                ' rgbZ and rgbX advance together, so view row i becomes grid row i and gets the
                ' computed height.
                For rgbX = 0 To rgbD - 1
                    .Rows.Add(dv.Item(rgbZ).Item("AccNr"), dv.Item(rgbZ).Item("AccTxt").ToString)
                    With .Rows.Item(rgbZ)
                        .Height = rgb
                    End With
                    rgbZ = rgbZ + 1
                Next
            End With
        End If

        ' The grid sits to the right of the account box, with its bottom edge level with
        ' ButCancel's bottom edge.
        DGVAcc.Location = New Point((TxtAccount.Location.X + TxtAccount.Width), (ButCancel.Location.Y + ButCancel.Height) - DGVAcc.Height)
        DGVAcc.Visible = True
        ' Focus moves into the grid, so leaving it fires DGVAcc_LostFocus and hides it again.
        DGVAcc.Focus()
    End Sub
    Private Sub DGVAcc_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVAcc.CellContentClick
        ' Copies the account text and number, hides the grid and moves to Save. lblAccNr is later
        ' concatenated straight into the SQL.
        TxtAccount.Text = DGVAcc.CurrentRow.Cells("AccTxt").Value
        lblAccNr.Text = DGVAcc.CurrentRow.Cells("AccNr").Value
        DGVAcc.Visible = False
        ButSave.Focus()
    End Sub
    Private Sub DGVAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVAcc.KeyDown
        ' Enter does the same as a click but sends focus to CBEx2 instead of Save.
        If e.KeyCode = Keys.Enter Then
            TxtAccount.Text = DGVAcc.CurrentRow.Cells("AccTxt").Value
            lblAccNr.Text = DGVAcc.CurrentRow.Cells("AccNr").Value
            CBEx2.Focus()
            DGVAcc.Visible = False
        End If
    End Sub
    Private Sub DGVAcc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVAcc.LostFocus
        DGVAcc.Visible = False
    End Sub
    ''' <summary>
    ''' Fills the first extras grid with one name column. Tab1 reads DrinkExT and every other tab
    ''' reads ExtrasT; names come from Langu2 when idLang is th and from Langu1 otherwise.
    ''' </summary>
    Public Sub FillDGVEx1()

        Dim rgb As Integer
        Dim rgbX As Integer
        Dim rgbD As Integer
        Dim rgbZ As Integer
        Dim dv As DataView

        ' Each row is a ninth of the grid height, so about nine rows fit in view.
        rgb = CInt(DGVExtr1.Height / 9)
        If idLang = "th" Then
            ShowFiled = "Langu2"
        Else
            ShowFiled = "Langu1"
        End If

        If lblTab.Text = "Tab1" Then

            dv = New DataView(DrinkExT)
            rgbD = dv.Count
            With DGVExtr1
                .Columns.Add("", "")
                .Columns(0).Width = Me.Width
                .Rows.Clear()
                .Refresh()
            End With
            If rgbD > 0 Then
                With DGVExtr1
                    rgbZ = 0
                    For rgbX = 0 To rgbD - 1
                        .Rows.Add(dv.Item(rgbZ).Item(ShowFiled))
                        With .Rows.Item(rgbZ)
                            .Height = rgb
                        End With
                        rgbZ = rgbZ + 1
                    Next
                End With
            End If
        Else
            dv = New DataView(ExtrasT)
            rgbD = dv.Count
            With DGVExtr1
                .Columns.Add("", "")
                .Columns(0).Width = Me.Width
                .Rows.Clear()
                .Refresh()
            End With
            If rgbD > 0 Then
                With DGVExtr1
                    rgbZ = 0
                    For rgbX = 0 To rgbD - 1
                        .Rows.Add(dv.Item(rgbZ).Item(ShowFiled))
                        With .Rows.Item(rgbZ)
                            .Height = rgb
                        End With
                        rgbZ = rgbZ + 1
                    Next
                End With
            End If
        End If
    End Sub
    Private Sub CBEx1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBEx1.Click
        ' A tick stays only when DGVExtr1 has rows. With no extras listed the box is unticked
        ' again, and unticking is always allowed.
        If CBEx1.Checked = True Then
            If DGVExtr1.Rows.Count > 0 Then
                CBEx1.Checked = True
            Else
                CBEx1.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists only the second extras of this article: Extras2T rows whose ItemNr matches lblAltID,
    ''' the ID the form was opened with.
    ''' </summary>
    Public Sub FillDGVEx2()

        Dim rgb As Integer
        Dim rgbX As Integer
        Dim rgbD As Integer
        Dim rgbZ As Integer
        Dim dv As DataView

        ' Row height is DGVExtr1's height divided by 9.
        rgb = CInt(DGVExtr1.Height / 9)
        If idLang = "th" Then
            ShowFiled = "Langu2"
        Else
            ShowFiled = "Langu1"
        End If

        dv = New DataView(Extras2T)
        ' Val turns an empty lblAltID into 0, so a new article filters on ItemNr '0'.
        dv.RowFilter = "ItemNr = '" & Val(lblAltID.Text) & "'"
        rgbD = dv.Count
        With DGVExtr2
            .Columns.Add("", "")
            .Columns(0).Width = Me.Width
            .Rows.Clear()
            .Refresh()
        End With
        If rgbD > 0 Then
            With DGVExtr2
                rgbZ = 0
                For rgbX = 0 To rgbD - 1
                    .Rows.Add(dv.Item(rgbZ).Item(ShowFiled))
                    With .Rows.Item(rgbZ)
                        .Height = rgb
                    End With
                    rgbZ = rgbZ + 1
                Next
            End With
        End If
    End Sub
    Private Sub CBEx2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBEx2.Click
        ' Same rule as CBEx1_Click, applied to DGVExtr2.
        If CBEx2.Checked = True Then
            If DGVExtr2.Rows.Count > 0 Then
                CBEx2.Checked = True
            Else
                CBEx2.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the input, builds and runs the SQL, then refreshes and closes. Every Exit Sub leaves
    ''' the form open with nothing written.
    ''' </summary>
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' rgb defaults to B when no printer button is checked.
        Dim rgb As String = "B"
        Dim rgbVatNo As Integer
        Dim rgb3 As String
        Dim rgbIn As String
        Dim rgbOut As String

        ' The duplicate check is skipped when the ID is unchanged, so an article never collides
        ' with itself. Example: changing ID 15 to 22 looks up 22 in ST and stops if it exists.
        If Val(txtID.Text) <> Val(lblAltID.Text) Then
            Dim dv As New DataView(ST)
            dv.RowFilter = "id = '" & Val(txtID.Text) & "'"
            If dv.Count > 0 Then
                Msg = ModFunctions.getCaption(idLang, "MS30") & vbNewLine & txtID.Text & " = " & dv.Item(0).Item("english").ToString
                MsgOK = ModFunctions.getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                txtID.Text = ""
                txtID.Focus()
                Exit Sub
            End If
        End If
        ' An empty name is copied from the other one, so the save stops only when both names are
        ' empty.
        If TxtName1.Text = "" And TxtName2.Text <> "" Then
            TxtName1.Text = TxtName2.Text
        ElseIf TxtName2.Text = "" And TxtName1.Text <> "" Then
            TxtName2.Text = TxtName1.Text
        End If
        If TxtName1.Text = "" Then
            Msg = ModFunctions.getCaption(idLang, "MS31") & " >> " & LblName1.Text & " <<"
            MsgOK = ModFunctions.getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            TxtName1.Focus()
            Exit Sub
        End If
        ' Empty prices become 0 before ChangeKomma.
        If TxtIn.Text = "" Then TxtIn.Text = 0
        If TxtOut.Text = "" Then TxtOut.Text = 0
        ' The first checked button sets the makeby code: K, T, F, B or O.
        If RBkit1.Checked = True Then
            rgb = "K"
        ElseIf RBkit2.Checked = True Then
            rgb = "T"
        ElseIf RBkit3.Checked = True Then
            rgb = "F"
        ElseIf RBbar.Checked = True Then
            rgb = "B"
        ElseIf RBnotPrint.Checked = True Then
            rgb = "O"
        End If
        ' rgbVatNo stays 0 if no VAT button is checked.
        If RBvat1.Checked = True Then
            rgbVatNo = 1
        ElseIf RBvat2.Checked = True Then
            rgbVatNo = 2
        ElseIf RBvat3.Checked = True Then
            rgbVatNo = 3
        ElseIf RBvat4.Checked = True Then
            rgbVatNo = 4
        ElseIf RBvat5.Checked = True Then
            rgbVatNo = 5
        ElseIf RBvat6.Checked = True Then
            rgbVatNo = 6
        End If
        ' An account number of 0 falls back to 8070.
        If lblAccNr.Text = 0 Then
            lblAccNr.Text = "8070"
        End If

        rgb3 = ""
        ' The first extras flag goes to column ExDrinks for Tab1 and to column extras for the
        ' other tabs, matching the table choice in FillDGVEx1.
        If lblTab.Text = "Tab1" Then
            rgb3 = "ExDrinks"
        Else
            rgb3 = "extras"
        End If
        'ready to change ,, against .
        rgbIn = ChangeKomma(TxtIn.Text)
        rgbOut = ChangeKomma(TxtOut.Text)

        'write on data
        SQLconn1.Open()
        ' lblNew of 0 means insert. Any other value updates the row whose id equals lblAltID,
        ' which lets the ID itself change.
        If lblNew.Text = 0 Then
            'insert
            sqlite_cmd = SQLconn1.CreateCommand
            ' The id, names and prices go in as parameters; VatNo, the extras flags, makeby, Konto
            ' and DateStamp are concatenated. CheckState gives 0 unchecked, 1 checked and 2
            ' indeterminate.
            sqlite_cmd.CommandText = "Insert Into '" & lblTab.Text & "' (id, english, thai, priceinn, priceout, VatNo, '" & rgb3 & "', extras2, makeby, Konto, DateStamp)" & _
                                           "values (@id, @english, @thai, @priceinn, @priceout," & rgbVatNo & "," & CBEx1.CheckState & "," & CBEx2.CheckState & ",'" & rgb & "', " & lblAccNr.Text & ", " & CBAddDate.CheckState & ")"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
            sqlite_cmd.Parameters.AddWithValue("@english", Trim(TxtName1.Text))
            sqlite_cmd.Parameters.AddWithValue("@thai", Trim(TxtName2.Text))
            sqlite_cmd.Parameters.AddWithValue("@priceinn", rgbIn)
            sqlite_cmd.Parameters.AddWithValue("@priceout", rgbOut)

            ' CreateTXT runs before the command and DeleteTXT after it, on success and failure
            ' alike. On failure the connection is closed, the exception text is shown and the form
            ' stays open.
            CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = ModFunctions.getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()

        Else
            'update
            sqlite_cmd = SQLconn1.CreateCommand
            ' Sets the same columns as the insert; the where clause uses the old ID from lblAltID.
            sqlite_cmd.CommandText = "Update '" & lblTab.Text & "' set id = @id, english = @english, thai = @thai, priceinn = @priceinn, priceout = @priceout, VatNo = " & rgbVatNo & ",  '" & rgb3 & "' = " & CInt(CBEx1.CheckState) & ", extras2 = " & CInt(CBEx2.CheckState) & ", makeby = '" & rgb & "', Konto = " & lblAccNr.Text & ", DateStamp =  " & CInt(CBAddDate.CheckState) & " where id = " & lblAltID.Text & ""
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtID.Text))
            sqlite_cmd.Parameters.AddWithValue("@english", Trim(TxtName1.Text))
            sqlite_cmd.Parameters.AddWithValue("@thai", Trim(TxtName2.Text))
            sqlite_cmd.Parameters.AddWithValue("@priceinn", rgbIn)
            sqlite_cmd.Parameters.AddWithValue("@priceout", rgbOut)
            ' Same CreateTXT and DeleteTXT bracketing and error handling as the insert branch.
            CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = ModFunctions.getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()

        End If
        ' Closed here only on success; both failure paths close it before Exit Sub.
        SQLconn1.Close()

        ' Reloads article data, then refreshes only this tab's admin grid. A lblTab value other
        ' than Tab1 to Tab6 refreshes no grid.
        ModOpenDB.FillArtikel()

        If lblTab.Text = "Tab1" Then
            frm05AdminMain.FillDGVTab1()
        ElseIf lblTab.Text = "Tab2" Then
            frm05AdminMain.FillDGVTab2()
        ElseIf lblTab.Text = "Tab3" Then
            frm05AdminMain.FillDGVTab3()
        ElseIf lblTab.Text = "Tab4" Then
            frm05AdminMain.FillDGVTab4()
        ElseIf lblTab.Text = "Tab5" Then
            frm05AdminMain.FillDGVTab5()
        ElseIf lblTab.Text = "Tab6" Then
            frm05AdminMain.FillDGVTab6()
        End If
        Me.Close()

    End Sub
    Private Sub ButExtr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExtr.Click
        ' Passes the tab so the extras editor works on the same table; ShowDialog blocks until
        ' that form closes.
        frm05Extr1.lblTab.Text = lblTab.Text
        frm05Extr1.ShowDialog()

    End Sub
    Private Sub ButExtr2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExtr2.Click
        ' Hands over the current ID and the name in the display language, th using TxtName2.
        frm05ExtrAll.lblNum.Text = txtID.Text
        If idLang = "th" Then
            frm05ExtrAll.lblText.Text = TxtName2.Text
        Else
            frm05ExtrAll.lblText.Text = TxtName1.Text
        End If
        frm05ExtrAll.ShowDialog()
    End Sub
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ' Closing without saving still runs FormClosed and its timer check.
        Me.Close()
    End Sub
    Private Sub frm05TabsEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 restarts only when Addi is True; otherwise it stays stopped from Load.
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If

    End Sub

End Class
