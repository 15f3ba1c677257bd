' Maintains the happy-hour price list and runs the database backup and clear-out flow for the
' admin form. Happy-hour rows come from the HappyHT table into DGVhappyHour, and GroupBox4 is
' shown below the grid for adding or editing one entry. LblNewHH.Text acts as the mode flag: 0
' means insert, and any other value is the original id to update. The backup button copies
' Restaurant.Rdb into a folder named after the first and last sale dates, then shows GBoxBackup.
' From there the user may clear the sales data, which ends the application, or export to an .mdb
' file. Every dialog goes through the shared Msg/MsgOK/MsgYes/MsgNo/MsgFarbe fields and
' FrmXmessage, and JesNow carries the yes/no answer back.
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    Sub FillDGVhh()
        ' i drives the loop and j indexes both the view and the grid; the two stay equal, since
        ' rows are added in view order to a grid that has just been cleared.
        Dim i, j, d As Integer
        ' Columns are created only on the first call. The id, HHText and Price names are what the
        ' edit, delete and fill code use to look cells up, and ChangeLang runs once the headers
        ' exist.
        If DGVhappyHour.ColumnCount = 0 Then
            With DGVhappyHour.Columns
                .Add("id", "ID")
                .Add("HHText", "HHText")
                .Add("Price", "Price")
            End With
            ChangeLang()
        End If
        ' Row height is recalculated only while the edit panel is hidden, so the grid fits 17
        ' rows. While the panel is open the grid is shortened to 14 rows, and recalculating then
        ' would shrink the rows. Example: a grid height of 340 gives Rhigh 20.
        If GroupBox4.Visible = False Then Rhigh = DGVhappyHour.Height / 17
        With DGVhappyHour
            Dim Rwidth As Integer = DGVhappyHour.Width
            With DGVhappyHour
                .ColumnHeadersHeight = Rhigh
                .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                ' Widths are percentages of the grid width, 19/58/20, leaving 3% unused. Example:
                ' Rwidth 500 gives 95, 290 and 100.
                .Columns(0).Width = Rwidth / 100 * 19
                .Columns(1).Width = Rwidth / 100 * 58
                .Columns(2).Width = Rwidth / 100 * 20
            End With
            With DGVhappyHour
                ' Old rows are removed first so a refresh after a save or delete does not
                ' duplicate entries.
                .Rows.Clear()
                .Refresh()
                .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            Dim DView As New DataView(HappyHT)
            d = DView.Count
            If d > 0 Then
                With DGVhappyHour
                    j = 0
                    For i = 0 To d - 1
                        ' Price is stored as text formatted with two decimals, using the current
                        ' culture's decimal separator. ButHHedit_Click later copies it back into
                        ' TxtHHprice.
                        .Rows.Add(DView.Item(j)("id"), DView.Item(j)("HHText").ToString, Format(DView.Item(j)("Price"), "0.00"))
                        With .Rows.Item(j)
                            .Height = Rhigh
                        End With
                        j = j + 1
                    Next
                End With
            End If
        End With
    End Sub
    ''' <summary>
    ''' Closes the edit panel and restores the grid to its full 17 rows. It re-enables the id box,
    ''' which edit mode disables, and clears the inputs so the next new or edit starts empty.
    ''' </summary>
    Sub DeleteGroupBox4()
        GroupBox4.Visible = False
        TxtIdHH.Text = ""
        TxtIdHH.Enabled = True
        LblHHText.Text = ""
        TxtHHprice.Text = ""
        DGVhappyHour.Height = Rhigh * 17
        ButHHcance.Visible = False
    End Sub

    Private Sub ButHHcance_Click(sender As Object, e As EventArgs) Handles ButHHcance.Click
        DeleteGroupBox4()
    End Sub

    Private Sub ButHHnew_Click(sender As Object, e As EventArgs) Handles ButHHnew.Click
        ' Any open edit is discarded first so its field values cannot leak into the new entry.
        If GroupBox4.Visible = True Then DeleteGroupBox4()
        ' 0 selects the INSERT branch in ButHHsave_Click and the duplicate check in
        ' TxtIdHH_LostFocus.
        LblNewHH.Text = 0
        GroupBox4.Text = ButHHnew.Text
        ' The grid shrinks by three row heights to make room for GroupBox4.
        DGVhappyHour.Height = Rhigh * 14
        GroupBox4.Visible = True
        ButHHcance.Visible = True

        ButHHcance.Text = GetCaption(idLang, "b004")

        TxtIdHH.Focus()

    End Sub

    Private Sub TxtIdHH_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtIdHH.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtHHprice.Focus()
        End If
    End Sub

    Private Sub TxtIdHH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIdHH.KeyPress
        Dim MyKey As Integer = Asc(e.KeyChar)
        ' Only ASCII digits 48–57 and backspace (8) are accepted, so the id is always a plain
        ' non-negative integer or empty.
        If (MyKey >= 48 And MyKey <= 57) Or MyKey = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtIdHH_LostFocus(sender As Object, e As EventArgs) Handles TxtIdHH.LostFocus
        ' Both an empty box and 0 are ignored, because 0 is never a valid id here.
        If TxtIdHH.Text = "" Then Exit Sub
        If TxtIdHH.Text = 0 Then Exit Sub
        Dim RRid As Integer
        LblHHText.Text = ""
        ' The duplicate check runs only in insert mode. In edit mode the id box is disabled and
        ' already holds the existing id.
        If LblNewHH.Text = 0 Then
            Dim DView As New DataView(HappyHT)
            ' The RowFilter compares id with a quoted string built from Val(...). Example: typing
            ' 12 gives "id = '12'".
            DView.RowFilter = "id = '" & Val(TxtIdHH.Text) & "'"
            If DView.Count > 0 Then
                Msg = GetCaption(idLang, "MS38") & vbNewLine & TxtIdHH.Text & " = " & DView(0)("HHText").ToString
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtIdHH.Text = ""
                TxtIdHH.Focus()
                Exit Sub
            End If
        End If

        ' The id must also exist in ST. Its english and priceout columns supply the happy-hour
        ' text and a starting price.
        Dim DView1 As New DataView(ST)
        DView1.RowFilter = "id = '" & Val(TxtIdHH.Text) & "'"
        ' An unknown id shows the message and clears the box. LblHHText stays empty, which makes
        ' ButHHsave_Click refuse to save.
        If DView1.Count = 0 Then
            Msg = GetCaption(idLang, "1001")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtIdHH.Text = ""
            TxtIdHH.Focus()
        Else
            RRid = DView1(0)("id")
            LblHHText.Text = DView1(0)("english").ToString
            TxtHHprice.Text = Format(DView1(0)("priceout"), "0.00")
        End If
    End Sub


    Private Sub TxtHHprice_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtHHprice.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Commas are swapped for dots because Val parses only a dot as the decimal point.
            ' Example: "3,5" becomes "3.5", then 3.5, then "3.50" in the current culture.
            TxtHHprice.Text = Format(Val(Replace(TxtHHprice.Text, ",", ".")), "0.00")
            ButHHsave.Focus()
        End If
    End Sub

    Private Sub TxtHHprice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtHHprice.KeyPress
        With TxtHHprice
            Dim MyKey As Integer = Asc(e.KeyChar)
            ' 44 is the comma and 46 the period; both count as the one allowed decimal separator.
            If MyKey = 44 Or MyKey = 46 Then
                ' A separator is accepted only when none exists yet.
                If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                    ' When the box is empty or fully selected, "0," is written instead and the
                    ' keystroke is swallowed. Typing "." into an empty box therefore yields "0,".
                    ' Otherwise, for example after "12", the key passes through unchanged.
                    If .TextLength = 0 Or .SelectionLength = .TextLength Then
                        If .SelectionLength > 0 Then .Text = ""
                        .AppendText("0,")
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            ElseIf (MyKey >= 48 And MyKey <= 57) Or MyKey = 8 Then

            Else
                e.Handled = True
            End If
        End With
    End Sub

    Private Sub ButHHedit_Click(sender As Object, e As EventArgs) Handles ButHHedit.Click
        ' With no rows CurrentRow would be Nothing, so the method returns first.
        If DGVhappyHour.RowCount = 0 Then Exit Sub
        If GroupBox4.Visible = True Then DeleteGroupBox4()
        ' The selected id is kept in LblNewHH. It later serves both as the edit-mode flag and as
        ' @OldId in the UPDATE.
        LblNewHH.Text = DGVhappyHour.CurrentRow.Cells("id").Value
        TxtIdHH.Text = LblNewHH.Text
        ' The id box is locked in edit mode so LostFocus cannot run its lookup and overwrite the
        ' loaded text and price.
        TxtIdHH.Enabled = False
        LblHHText.Text = DGVhappyHour.CurrentRow.Cells("HHText").Value
        TxtHHprice.Text = DGVhappyHour.CurrentRow.Cells("Price").Value

        GroupBox4.Text = ButHHedit.Text
        DGVhappyHour.Height = Rhigh * 14
        GroupBox4.Visible = True
        ButHHcance.Visible = True

        ButHHcance.Text = GetCaption(idLang, "b004")

        TxtHHprice.Focus()

    End Sub

    Private Sub ButHHdelete_Click(sender As Object, e As EventArgs) Handles ButHHdelete.Click
        If GroupBox4.Visible = True Then DeleteGroupBox4()
        If DGVhappyHour.Rows.Count > 0 Then
            ' The id is read before the dialog opens so the statement deletes the row the user
            ' confirmed.
            Dim RRid As Integer = DGVhappyHour.CurrentRow.Cells("id").Value
            Dim DView As New DataView(HappyHT)
            DView.RowFilter = "id = " & RRid & ""
            Msg = GetCaption(idLang, "m007") & " - " & GetCaption(idLang, "youwdel") & vbNewLine & DGVhappyHour.CurrentRow.Cells("id").Value & " = " & DGVhappyHour.CurrentRow.Cells("HHText").Value
            MsgYes = GetCaption(idLang, "1yes")
            MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            ' JesNow is set by FrmXmessage when the user picks the yes button.
            If JesNow = True Then
                ' The write is bracketed by CreateTXT and DeleteTXT, the same pattern every
                ' database write in this file follows.
                Call CreateTXT()
                SQLconn1.Open()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & RRid & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                End Try
                SQLconn1.Close()
                Call DeleteTXT()

                ' The table is reloaded from the database, then the grid is rebuilt from it; the
                ' order matters because FillDGVhh reads HappyHT.
                FillHappyH()
                FillDGVhh()
            End If
        End If
    End Sub

    Private Sub ButHHsave_Click(sender As Object, e As EventArgs) Handles ButHHsave.Click
        ' LblHHText is filled only by a successful ST lookup or by loading a row for edit, so an
        ' empty label means no valid id was chosen.
        If LblHHText.Text = "" Then
            Msg = GetCaption(idLang, "MS30")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtIdHH.Focus()
            Exit Sub
        End If
        Dim RHprice As String = ChangeKomma(TxtHHprice.Text)
        Dim SaveOK As Boolean = True
        SQLconn1.Open()

        ' An LblNewHH value of 0 means insert. Any other value is the original id, which the
        ' UPDATE matches in its WHERE clause so the id can be rewritten in the same statement.
        If LblNewHH.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Insert Into HappyHour (id, HHText, Price)" & "values (@id, @HHText, @Price)"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(TxtIdHH.Text))
            sqlite_cmd.Parameters.AddWithValue("@HHText", Trim(LblHHText.Text))
            sqlite_cmd.Parameters.AddWithValue("@Price", RHprice)
            Call CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SaveOK = False
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
            End Try
            ' Parameters are cleared because sqlite_cmd is a shared field reused by other methods.
            sqlite_cmd.Parameters.Clear()
            Call DeleteTXT()
        Else
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Update HappyHour set id =@id, HHText = @HHText, Price = @Price where id = @OldId"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(TxtIdHH.Text))
            sqlite_cmd.Parameters.AddWithValue("@HHText", Trim(LblHHText.Text))
            sqlite_cmd.Parameters.AddWithValue("@Price", RHprice)
            sqlite_cmd.Parameters.AddWithValue("@OldId", LblNewHH.Text)
            Call CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SaveOK = False
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
            End Try
            sqlite_cmd.Parameters.Clear()
            Call DeleteTXT()
        End If
        SQLconn1.Close()
        FillHappyH()
        FillDGVhh()
        ' After a failed save the panel stays open, so the user can correct the input without
        ' retyping it.
        If SaveOK Then DeleteGroupBox4()
    End Sub

    Private Sub LblMenuChange_Click(sender As Object, e As EventArgs) Handles LblMenuChange.Click
        Frm05ChangeMenuTab.ShowDialog()
    End Sub

    Private Sub ButBackup_Click(sender As Object, e As EventArgs) Handles ButBackup.Click
        ' Other panels are reset and the backup group box is cleared before it is placed over
        ' LblPlace.
        DGVTabNr = 0
        GBvisible()
        ClearGBoxBackup()

        GBoxBackup.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxBackup.Visible = True

        LblWait.Text = GetCaption(idLang, "01Wait")
        LblWait.BackColor = Color.Red
        LblWait.Visible = True
        ' The box is repainted before StartBackup runs so the red wait label is visible while it
        ' works.
        GBoxBackup.Refresh()

        ProgressBar1.Visible = True

        StartBackup()

        ProgressBar1.Value = 100

        'ganzen Pfad ohne Datenbankname ermitteln 
        Call BackupPath()
        If Not BAckupph = "" Then
            ' The first and last SellDatum values are read from the Restaurant.Rdb in Backuppfad,
            ' the same file copied below.
            SQLconn4.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
            sqlite_cmd = SQLconn4.CreateCommand()
            sqlite_cmd.CommandText = "SELECT MIN(SellDatum) As FirstSD From sales"
            SQLconn4.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            ' MIN/MAX return NULL on an empty sales table, and "-" is used in its place in the
            ' folder name.
            If IsDBNull(sqlR("FirstSD")) Then
                strErst = "-"
            Else
                strErst = sqlR("FirstSD").ToString
            End If
            sqlR.Close()
            sqlite_cmd.CommandText = "SELECT MAX(SellDatum) As LastSD From sales"
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If IsDBNull(sqlR("LastSD")) Then
                strLast = "-"
            Else
                strLast = sqlR("LastSD").ToString
            End If
            sqlR.Close()
            SQLconn4.Close()
            ' The folder name is built as <first>-<last>_<yyyy.MM.dd_HH.mm.ss>_FGSbackup. The
            ' timestamp makes repeated backups land in separate folders, so File.Copy never hits
            ' an existing target.
            BAckupph = BAckupph & "\" & strErst & "-" & strLast & "_" & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "_FGSbackup\"
            System.IO.Directory.CreateDirectory(BAckupph)
            If System.IO.File.Exists(Backuppfad & "Restaurant.Rdb") Then
                System.IO.File.Copy(Backuppfad & "Restaurant.Rdb", BAckupph & "Restaurant.Rdb")
            End If

            Msg = GetCaption(idLang, "Backup4") & vbNewLine & BAckupph
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
        Else
            ' On cancel the method returns before CreateGroupBox, so the delete options are never
            ' offered without a backup.
            LblWait.BackColor = Color.DarkKhaki
            LblWait.Text = GetCaption(idLang, "Backup3")
            Exit Sub
        End If
        LblWait.Text = GetCaption(idLang, "Backup2")
        LblWait.BackColor = Color.Blue
        ProgressBar1.Visible = False
        Call CreateGroupBox()
    End Sub
    ''' <summary>
    ''' Asks for a folder starting at the desktop and stores it in BAckupph. Callers test for "" to
    ''' detect a cancel.
    ''' </summary>
    Sub BackupPath()
        Frm01selectDatabase.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.Desktop
        Frm01selectDatabase.FolderBrowserDialog1.ShowNewFolderButton = True
        If Frm01selectDatabase.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            BAckupph = Frm01selectDatabase.FolderBrowserDialog1.SelectedPath
        Else
            BAckupph = ""
            Exit Sub
        End If
    End Sub
    Sub CreateGroupBox()
        ' n encodes what blocks clearing: +1 if SalesT has rows, +3 if some staff are still
        ' clocked in. The result is therefore 0, 1, 3 or 4.
        Dim n, UAn As Integer
        Dim ddd As New DataView(SalesT)
        If ddd.Count > 0 Then n = 1
        Call GetSchichtw()
        ' Staff count as still clocked in when their StaffTime row has an empty ZeitOut for the
        ' shift date Schichtw. The query is left in the shared SQL field before FillUAnwesend is
        ' called, and its result is read from UAnwesendT.
        SQL = "SELECT StaffTime.rowid, StaffTime.ZeitID, StaffTime.ZeitName FROM StaffTime WHERE (((StaffTime.ZeitOut) = '') AND ((StaffTime.ZeitDatum)='" & Schichtw & "'))"
        Call FillUAnwesend()
        Dim ddd1 As New DataView(UAnwesendT)
        If ddd1.Count > 0 Then
            UAn = 1
            n = n + 3
        End If

        GBdelete.Visible = True
        ' The yes/no delete buttons appear only when n is 0, meaning nothing is open.
        If n = 0 Then
            GBdelete.Text = GetCaption(idLang, "delDB6")
            ButJes.Text = GetCaption(idLang, "1yes")
            ButJes.Visible = True
            ButNo.Text = GetCaption(idLang, "1no")
            ButNo.Visible = True

            ButAccess.Visible = True
        End If
        If n > 0 Then
            GBdelete.Text = GetCaption(idLang, "delDB3")
            GBdelete.BackColor = Color.Red
            GBdelete.Visible = True
            ButAccess.Visible = True
        End If
        ' 1 and 4 are exactly the cases in which SalesT has rows.
        If n = 1 Or n = 4 Then
            LblOpBill.Text = GetCaption(idLang, "delDB4")
            LblOpBill.Visible = True
            ButAccess.Visible = True
        End If

        If UAn = 1 Then
            LblTimeRec.Text = GetCaption(idLang, "delDB5")
            LblTimeRec.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Hides every control of the backup/delete panel. The group box itself stays visible.
    ''' </summary>
    Sub ClearGBoxBackup()
        LblWait.Visible = False
        GBdelete.Visible = False
        LblOpBill.Visible = False
        LblTimeRec.Visible = False
        ButJes.Visible = False
        ButNo.Visible = False
        ProgressBar1.Visible = False
        ButAccess.Visible = False
    End Sub

    Private Sub ButNo_Click(sender As Object, e As EventArgs) Handles ButNo.Click
        ClearGBoxBackup()
    End Sub

    Private Sub ButJes_Click(sender As Object, e As EventArgs) Handles ButJes.Click
        Dim RegNull As Integer = 0
        Dim DelErr As String = ""
        ' Holding Ctrl while clicking also clears RegNr, and the confirmation text then mentions
        ' bill number 1.
        If My.Computer.Keyboard.CtrlKeyDown = True Then RegNull = 1
        Msg = GetCaption(idLang, "delDB1")
        If RegNull = 1 Then Msg = Msg & vbNewLine & " " & GetCaption(idLang, "billNr") & ": 1"

        MsgYes = GetCaption(idLang, "1yes")
        MsgNo = GetCaption(idLang, "1no")
        MsgFarbe = Color.Red
        FrmXmessage.ShowDialog()
        If JesNow = True Then
            SQLconn1.Open()
            If RegNull = 1 Then
                Call CreateTXT()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from RegNr"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' Errors do not stop the remaining deletes. Only the last message is kept in
                    ' DelErr.
                    DelErr = ex.Message
                End Try
                Call DeleteTXT()

                ' Both branches delete Container.Rdb and empty Sales, PettyCash and StaffTime. The
                ' Ctrl branch additionally empties RegNr.
                If System.IO.File.Exists(DBpath & "Container.Rdb") Then
                    Kill(DBpath & "Container.Rdb")
                End If
                Call CreateTXT()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from Sales"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try

                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from PettyCash"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try

                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from StaffTime"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try
                Call DeleteTXT()
            Else
                If System.IO.File.Exists(DBpath & "Container.Rdb") Then
                    Kill(DBpath & "Container.Rdb")
                End If
                Call CreateTXT()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from Sales"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try

                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from PettyCash"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try

                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from StaffTime"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    DelErr = ex.Message
                End Try
                Call DeleteTXT()
            End If
            SQLconn1.Close()
            ' If any delete failed, the message is shown and the method returns before Compact,
            ' leaving the application running.
            If DelErr <> "" Then
                Msg = DelErr
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End If
            Call Compact()
            ClearGBoxBackup()
            LblWait.Text = GetCaption(idLang, "delDB2")
            LblWait.BackColor = Color.DarkGreen
            LblWait.Visible = True
            CheckToLarge()
            Msg = GetCaption(idLang, "x08")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            ' Report resources are released because the following End statement terminates the
            ' whole application after a successful clear-out.
            Call FrmPrint00.ReportViewer1.LocalReport.Dispose()
            Call FrmPrint05.ReportViewer1.LocalReport.Dispose()
            Call FrmPrint12.ReportViewer1.LocalReport.Dispose()
            Call FrmPrint14.ReportViewer1.LocalReport.Dispose()
            Call FrmPrint15.ReportViewer1.LocalReport.Dispose()
            Call FrmPrint19.ReportViewer1.LocalReport.Dispose()
            Call FrmPrintXmenu.ReportViewer1.LocalReport.Dispose()
            End
        End If
    End Sub
    Private Sub ButAccess_Click(sender As Object, e As EventArgs) Handles ButAccess.Click
        Call BackupPath()

        If Not BAckupph = "" Then
            ' The file name reuses strErst and strLast from the last ButBackup_Click run. Each
            ' Format(Now, ...) call reads the clock separately, and any existing file with that
            ' name is deleted before CreatedNewDB writes it.
            If System.IO.File.Exists(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest).mdb") Then
                Kill(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest).mdb")
            End If
            ClearGBoxBackup()
            Call CreatedNewDB(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest).mdb")
        Else
            Exit Sub
        End If
    End Sub

End Class
