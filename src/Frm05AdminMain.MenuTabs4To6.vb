' Manages the Tab5 and Tab6 item grids on the admin form, plus deletion for Tab4, working from the
' in-memory table ST. For each tab, the Fill routine builds the grid columns once, sizes them from
' the grid's dimensions, loads the ST rows for that tab sorted by id, and then reselects the row
' whose id equals the shared field DGVTabNr. Edit and double-click store the current row id in
' DGVTabNr before FillFrmTabsEdit copies that record into Frm05TabsEdit, while New blanks the
' dialog through FillFrmTabsLeer. Delete asks for confirmation through FrmXmessage, runs the SQL
' deletes between CreateTXT and DeleteTXT, then reloads the item, extras and happy-hour data and
' redraws the grid.
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

#Region "Tab 4 Sonstiges"
    ''' <summary>
    ''' Runs only when the grid has rows and uses CurrentRow's ID, which also keys the matching
    ''' ExtrPerItem rows (through ItemNr) and HappyHour rows.
    ''' </summary>
    Private Sub ButTab4Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab4Delete.Click
        If DGVtab4.Rows.Count > 0 Then
            Dim vdeltabNr As Integer = DGVtab4.CurrentRow.Cells("ID").Value
            Dim fView As New DataView(ST) With {
                .RowFilter = "id = " & vdeltabNr & ""
            }
            ' The prompt text, button captions and colour are placed in shared fields before the
            ' dialog is shown.
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbCrLf &
                DGVtab4.CurrentRow.Cells("ID").Value & " = " & DGVtab4.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            ' ShowDialog blocks until the dialog closes, so JesNow is read only after the user has
            ' answered.
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                ' CreateTXT is called before the connection opens and DeleteTXT after it closes,
                ' so both bracket the whole delete.
                CreateTXT()
                SQLconn1.Open()

                ' The deletes share one Try, so an exception stops the remaining deletes and is
                ' shown to the user. They share no transaction, so whatever succeeded stays
                ' deleted.
                Try
                    ' vdeltabNr is an Integer, so for id 17 the text becomes "delete from Tab4
                    ' where ((Tab4.id)=17)".
                    sqlite_cmd.CommandText = "delete from Tab4 where ((Tab4.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' The Catch does not rethrow, so the connection is closed even after a failed
                ' delete.
                SQLconn1.Close()
                DeleteTXT()
                ' The data lists are reloaded before the grid is rebuilt, so the grid no longer
                ' shows the deleted row.
                FillArtikel()
                FillExtras2()
                FillHappyH()
                FillDGVTab4()
            End If
        End If
    End Sub

#End Region

#Region "Tab 5 Sonstiges"
    ''' <summary>
    ''' Resetting DGVTabNr to 0 means MarkerDGVTab5 selects a row only if one has id 0. The group
    ''' box is moved to LblPlace's position before it is shown.
    ''' </summary>
    Private Sub ButTab5_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab5.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxTab5.Visible = True
        FillDGVTab5()
    End Sub
    ''' <summary>
    ''' Can be called repeatedly. Columns are created once, but sizing, styling and rows are redone
    ''' on every call, so a resized grid picks up new proportions on the next refresh.
    ''' </summary>
    Sub FillDGVTab5()
        Dim HKt As Integer

        Dim xrows1, xrows2, x As Integer
        Dim DGVCB1 As New DataGridViewCheckBoxColumn()
        Dim DGVCB2 As New DataGridViewCheckBoxColumn()

        ' Both checkbox columns are named after being added, and the Columns("...") lookups below
        ' depend on those names.
        If DGVtab5.ColumnCount = 0 Then
            With DGVtab5.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(DGVCB1)
                DGVCB1.Name = "extras"
                .Add(DGVCB2)
                DGVCB2.Name = "extras2"
            End With
        End If

        ' Called on every refill, before the grid is sized and filled.
        ChangeLang()
        ' Header height and row height are both one twentieth of the grid height. Assigning to an
        ' Integer rounds, so a height of 410 gives 20.5, which rounds to 20.
        HKt = Me.DGVtab5.Height / 20
        ' xrows2 first holds the grid width in pixels and is later reused as the loop counter.
        xrows2 = Me.DGVtab5.Width

        With DGVtab5
            .ColumnHeadersHeight = HKt
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            '0
            .Columns(0).Width = (xrows2 / 100) * 8
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '1
            .Columns(1).Width = (xrows2 / 100) * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '2
            .Columns(2).Width = (xrows2 / 100) * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '3
            .Columns(3).Width = (xrows2 / 100) * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '4
            .Columns(4).Width = (xrows2 / 100) * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '5
            .Columns(5).Width = (xrows2 / 100) * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '6
            .Columns(6).Width = (xrows2 / 100) * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab5
            ' Clearing first stops a repeated call from adding the same rows twice.
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' Fill Data
        Dim vA As New DataView(ST) With {
            .RowFilter = "Tabelle = 'tab5'",
            .Sort = "id"
        }
        ' Only ST rows whose Tabelle is "tab5" are loaded, in ascending id order.
        xrows1 = vA.Count
        If xrows1 > 0 Then
            With DGVtab5
                x = 0
                For xrows2 = 0 To xrows1 - 1
                    ' Prices are added as text with two decimals, so 45 becomes "45.00". The
                    ' shoExtr and extras2 values fill the two checkbox columns. Because the grid
                    ' was cleared, index x is the row just added.
                    .Rows.Add(vA(x).Item("ID"), vA(x).Item("english").ToString, vA(x).Item("thai").ToString, Format(vA(x).Item("priceinn"), "0.00"), Format(vA(x).Item("priceout"), "0.00"), vA(x).Item("shoExtr"), vA(x).Item("extras2"))
                    Dim row As DataGridViewRow = .Rows(x)
                    row.Height = HKt
                    x = x + 1
                Next
            End With
        End If
        ' Runs after the rows exist so that the selection can be restored.
        MarkerDGVTab5()
    End Sub
    ''' <summary>
    ''' Compares column 0 of every row with DGVTabNr, then scrolls to and selects each match. If no
    ''' row matches, the scroll position and selection are left as they were.
    ''' </summary>
    Sub MarkerDGVTab5()
        Dim xrows2 As Integer
        For xrows2 = 0 To DGVtab5.Rows.Count - 1
            If DGVtab5.Rows(xrows2).Cells(0).Value = DGVTabNr Then
                DGVtab5.FirstDisplayedScrollingRowIndex = xrows2
                DGVtab5.Rows(xrows2).Selected = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' DGVTabNr must be set before FillFrmTabsEdit, which looks up the record by that value. LblTab
    ''' tells the dialog which tab the record belongs to.
    ''' </summary>
    Private Sub ButTab5Edit_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5Edit.Click
        If DGVtab5.Rows.Count > 0 Then
            DGVTabNr = DGVtab5.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab5"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Uses CurrentRow rather than e.RowIndex, so the edited record is whichever row is current
    ''' when the double-click fires.
    ''' </summary>
    Private Sub DGVtab5_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab5.CellDoubleClick
        If DGVtab5.Rows.Count > 0 Then
            DGVTabNr = DGVtab5.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab5"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Zero in LblNew and LblAltID marks a new record, whereas FillFrmTabsEdit sets LblNew to 1 and
    ''' LblAltID to the existing id.
    ''' </summary>
    Private Sub ButTab5New_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab5"
            .LblNew.Text = 0
            .LblAltID.Text = 0
        End With
        FillFrmTabsLeer()
        ' RBkit1 is checked after FillFrmTabsLeer, so it is the default for a new record.
        Frm05TabsEdit.RBkit1.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same flow as the Tab4 delete, but against the Tab5 table and followed by a refill of this
    ''' grid.
    ''' </summary>
    Private Sub ButTab5Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab5Delete.Click
        If DGVtab5.Rows.Count > 0 Then
            Dim vdeltabNr As Integer = DGVtab5.CurrentRow.Cells("ID").Value
            Dim fView As New DataView(ST) With {
                .RowFilter = "id = " & vdeltabNr & ""
            }
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbCrLf &
                DGVtab5.CurrentRow.Cells("ID").Value & " = " & DGVtab5.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                CreateTXT()
                SQLconn1.Open()

                Try
                    ' The three deletes share one Try with no transaction, so a failure stops the
                    ' remaining statements and any rows already deleted stay deleted.
                    sqlite_cmd.CommandText = "delete from Tab5 where ((Tab5.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                SQLconn1.Close()
                DeleteTXT()
                FillArtikel()
                FillExtras2()
                FillHappyH()
                ' DGVTabNr is not changed here, so the marker reselects the previous id if it
                ' still exists.
                FillDGVTab5()
            End If
        End If
    End Sub
#End Region

#Region "Tab 6 Sonstiges"
    ''' <summary>
    ''' Same layout flow as Tab5, but for GBoxTab6 and DGVtab6.
    ''' </summary>
    Private Sub ButTab6_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6.Click
        DGVTabNr = 0
        GBvisible()
        GBoxTab6.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxTab6.Visible = True
        FillDGVTab6()
    End Sub
    ''' <summary>
    ''' Same as FillDGVTab5, except that rows are filtered with Tabelle = 'tab6'.
    ''' </summary>
    Sub FillDGVTab6()
        Dim HKt As Integer

        Dim xrows1, xrows2, x As Integer
        Dim DGVCB1 As New DataGridViewCheckBoxColumn()
        Dim DGVCB2 As New DataGridViewCheckBoxColumn()

        If DGVtab6.ColumnCount = 0 Then
            With DGVtab6.Columns
                .Add("id", "ID")
                .Add("english", "english")
                .Add("thai", "thai")
                .Add("priceinn", "priceinn")
                .Add("priceout", "priceout")
                .Add(DGVCB1)
                DGVCB1.Name = "extras"
                .Add(DGVCB2)
                DGVCB2.Name = "extras2"
            End With
        End If

        ChangeLang()
        ' As in Tab5, one twentieth of the grid height is used for the header and for every row.
        HKt = Me.DGVtab6.Height / 20
        xrows2 = Me.DGVtab6.Width

        With DGVtab6
            .ColumnHeadersHeight = HKt
            .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
            '0
            .Columns(0).Width = (xrows2 / 100) * 8
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '1
            .Columns(1).Width = (xrows2 / 100) * 26
            .Columns(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '2
            .Columns(2).Width = (xrows2 / 100) * 26
            .Columns(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '3
            .Columns(3).Width = (xrows2 / 100) * 11
            .Columns(3).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '4
            .Columns(4).Width = (xrows2 / 100) * 12
            .Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '5
            .Columns(5).Width = (xrows2 / 100) * 8
            .Columns(5).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
            '6
            .Columns(6).Width = (xrows2 / 100) * 8
            .Columns(6).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 10)
        End With

        With DGVtab6
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("priceinn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("priceout").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' Fill Data
        Dim vA As New DataView(ST) With {
            .RowFilter = "Tabelle = 'tab6'",
            .Sort = "id"
        }
        xrows1 = vA.Count
        If xrows1 > 0 Then
            With DGVtab6
                x = 0
                For xrows2 = 0 To xrows1 - 1
                    ' Each added row takes its index from x, which matches the loop counter
                    ' because the grid was cleared.
                    .Rows.Add(vA(x).Item("ID"), vA(x).Item("english").ToString, vA(x).Item("thai").ToString, Format(vA(x).Item("priceinn"), "0.00"), Format(vA(x).Item("priceout"), "0.00"), vA(x).Item("shoExtr"), vA(x).Item("extras2"))
                    Dim row As DataGridViewRow = .Rows(x)
                    row.Height = HKt
                    x = x + 1
                Next
            End With
        End If
        MarkerDGVTab6()
    End Sub
    ''' <summary>
    ''' Any row whose id equals DGVTabNr is scrolled into view and selected.
    ''' </summary>
    Sub MarkerDGVTab6()
        Dim xrows2 As Integer
        For xrows2 = 0 To DGVtab6.Rows.Count - 1
            If DGVtab6.Rows(xrows2).Cells(0).Value = DGVTabNr Then
                DGVtab6.FirstDisplayedScrollingRowIndex = xrows2
                DGVtab6.Rows(xrows2).Selected = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Stores the current id before loading the dialog, and labels it "Tab6".
    ''' </summary>
    Private Sub ButTab6Edit_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6Edit.Click
        If DGVtab6.Rows.Count > 0 Then
            DGVTabNr = DGVtab6.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab6"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same as the Edit button, based on the current row.
    ''' </summary>
    Private Sub DGVtab6_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab6.CellDoubleClick
        If DGVtab6.Rows.Count > 0 Then
            DGVTabNr = DGVtab6.CurrentRow.Cells("id").Value
            FillFrmTabsEdit()
            Frm05TabsEdit.LblTab.Text = "Tab6"
            Frm05TabsEdit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Unlike Tab5, a new Tab6 record may start with a preset account.
    ''' </summary>
    Private Sub ButTab6New_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6New.Click
        With Frm05TabsEdit
            .LblTab.Text = "Tab6"
            .LblNew.Text = 0
            .LblAltID.Text = 0
            ' When ProgArt is anything other than "R", the account number 8081 and the text in
            ' Massa are filled in before FillFrmTabsLeer runs.
            If ProgArt <> "R" Then
                .LblAccNr.Text = 8081
                .TxtAccount.Text = Massa
            End If
        End With
        FillFrmTabsLeer()
        Frm05TabsEdit.RBkit1.Checked = True
        Frm05TabsEdit.ShowDialog()
    End Sub
    ''' <summary>
    ''' Mirrors the Tab5 delete, with Tab6 as the first table.
    ''' </summary>
    Private Sub ButTab6Delete_Click(sender As System.Object, e As System.EventArgs) Handles ButTab6Delete.Click
        If DGVtab6.Rows.Count > 0 Then
            Dim vdeltabNr As Integer = DGVtab6.CurrentRow.Cells("ID").Value
            Dim fView As New DataView(ST) With {
                .RowFilter = "id = " & vdeltabNr & ""
            }
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbCrLf &
                DGVtab6.CurrentRow.Cells("ID").Value & " = " & DGVtab6.CurrentRow.Cells("english").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            If JesNow = True Then
                CreateTXT()
                SQLconn1.Open()

                Try
                    ' Removes the item, then its ExtrPerItem entries and its HappyHour row, all
                    ' keyed by the same number.
                    sqlite_cmd.CommandText = "delete from Tab6 where ((Tab6.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from ExtrPerItem where ((ExtrPerItem.ItemNr)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()

                    sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & vdeltabNr & ")"
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                SQLconn1.Close()
                DeleteTXT()
                FillArtikel()
                FillExtras2()
                FillHappyH()
                FillDGVTab6()
            End If
        End If
    End Sub
#End Region

#Region "Fill Frm5TabsEdit"
    ''' <summary>
    ''' Loads the record for DGVTabNr into Frm05TabsEdit and marks it as an edit of that id. The
    ''' filter uses only id, not Tabelle, so it takes the first ST row with that id, and vFView(0)
    ''' fails if ST has no such row.
    ''' </summary>
    Sub FillFrmTabsEdit()
        Frm05TabsEdit.LblNew.Text = 1
        Frm05TabsEdit.LblAltID.Text = DGVTabNr

        Dim vFView As New DataView(ST) With {
            .RowFilter = "id = " & DGVTabNr & ""
        }

        Frm05TabsEdit.TxtID.Text = vFView(0)("id")
        Frm05TabsEdit.TxtName1.Text = (vFView(0)("english")).ToString()
        Frm05TabsEdit.TxtName2.Text = (vFView(0)("thai")).ToString()
        Frm05TabsEdit.TxtIn.Text = Format(vFView(0)("priceinn"), "0.00")
        Frm05TabsEdit.TxtOut.Text = Format(vFView(0)("priceout"), "0.00")

        ' Each makeby code K, T, F or B checks one radio button. Any other value leaves the radio
        ' buttons as they were.
        If vFView(0)("makeby") = "K" Then
            Frm05TabsEdit.RBkit1.Checked = True
        ElseIf vFView(0)("makeby") = "T" Then
            Frm05TabsEdit.RBkit2.Checked = True
        ElseIf vFView(0)("makeby") = "F" Then
            Frm05TabsEdit.RBkit3.Checked = True
        ElseIf vFView(0)("makeby") = "B" Then
            Frm05TabsEdit.RBbar.Checked = True
        End If
        ' VatNo values 1 to 6 each select one VAT radio button. Other values change nothing.
        If vFView(0)("VatNo") = 1 Then
            Frm05TabsEdit.RBvat1.Checked = True
        ElseIf vFView(0)("VatNo") = 2 Then
            Frm05TabsEdit.RBvat2.Checked = True
        ElseIf vFView(0)("VatNo") = 3 Then
            Frm05TabsEdit.RBvat3.Checked = True
        ElseIf vFView(0)("VatNo") = 4 Then
            Frm05TabsEdit.RBvat4.Checked = True
        ElseIf vFView(0)("VatNo") = 5 Then
            Frm05TabsEdit.RBvat5.Checked = True
        ElseIf vFView(0)("VatNo") = 6 Then
            Frm05TabsEdit.RBvat6.Checked = True
        End If
        ' FillAcc runs before the lookup in AccT. The account text comes from the first AccT row
        ' whose AccNr equals the record's Konto, and vfView3(0) fails if no account matches.
        FillAcc()
        Frm05TabsEdit.LblAccNr.Text = vFView(0)("Konto")
        Dim vfView3 As New DataView(AccT)
        vfView3.RowFilter = "AccNr = " & vFView(0)("Konto") & ""
        Frm05TabsEdit.TxtAccount.Text = (vfView3(0)("AccTxt")).ToString()

        ' Each of these three flags is checked only when its value equals 1; any other value
        ' clears the checkbox.
        If vFView(0)("DateStamp") = 1 Then
            Frm05TabsEdit.CBAddDate.Checked = True
        Else
            Frm05TabsEdit.CBAddDate.Checked = False
        End If
        If vFView(0)("shoExtr") = 1 Then
            Frm05TabsEdit.CBEx1.Checked = True
        Else
            Frm05TabsEdit.CBEx1.Checked = False
        End If
        If vFView(0)("extras2") = 1 Then
            Frm05TabsEdit.CBEx2.Checked = True
        Else
            Frm05TabsEdit.CBEx2.Checked = False
        End If
    End Sub

#End Region


End Class
