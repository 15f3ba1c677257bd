' Maintains the happy-hour price list and handles backing up and clearing the sales database from
' the admin form. Happy-hour entries come from HappyHT and the HappyHour table. FillDGVhh shows
' them in a grid, and GroupBox4 is the editor opened by the new and edit buttons. In the editor,
' the id box looks up the item in ST, and save inserts or updates depending on whether lblNewHH
' holds 0. Each write through SQLconn1 is bracketed by CreateTXT and DeleteTXT. The backup button
' copies Restaurant.Rdb into a folder named after the first and last SellDatum, and createGroupBox
' then decides whether the yes button may be offered; that button empties Sales, PettyCash and
' StaffTime and ends the program.
Option Explicit On
Imports System.Data.SQLite
Imports System.IO
Imports Microsoft.ReportingServices
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    Private DGVTabNr%
    ''' <summary>
    ''' Height of one grid row in pixels. The grid height is kept at Rhigh * 17 while the editor is
    ''' closed and Rhigh * 14 while it is open.
    ''' </summary>
    Private Rhigh%   'Zeilenhöhe
    ''' <summary>
    ''' First and last SellDatum found by the last backup, or "-" if sales was empty;
    ''' ButAccess_Click reuses them for its file name.
    ''' </summary>
    Private strErst$, strLast$
    ''' <summary>
    ''' Folder picked in BackupPath, or "" when the dialog was cancelled; ButBackup_Click then
    ''' extends it to the new backup folder.
    ''' </summary>
    Private BAckupph$

    ''' <summary>
    ''' Rebuilds the happy-hour grid from HappyHT, one row per entry in the DataView's order, with
    ''' prices shown as "0.00".
    ''' </summary>
    Public Sub FillDGVhh()
        Dim DVanzahl%, r%, f%

        ' Columns are created only on the first call, and ChangeLang runs once after they exist.
        If DGVhappyHour.ColumnCount = 0 Then
            With DGVhappyHour.Columns
                .Add("id", "ID")
                .Add("HHText", "HHText")
                .Add("Price", "Price")
            End With
            ChangeLang()
        End If
        ' Rhigh is recomputed only while the editor is closed, because the grid then spans 17
        ' rows. While open it spans 14, and dividing by 17 would shrink the rows. Example: height
        ' 340 gives Rhigh 20.
        If GroupBox4.Visible = False Then Rhigh = DGVhappyHour.Height / 17

        Dim Dgvh% = DGVhappyHour.Width

        With DGVhappyHour
            .ColumnHeadersHeight = Rhigh
            With .ColumnHeadersDefaultCellStyle
                .Font = New Font("Microsoft Sans Serif", 8)
                .ForeColor = Color.AntiqueWhite
                .BackColor = Color.Black
            End With
            ' Widths are percentages of the grid width, rounded to Integer: width 500 gives 95,
            ' 290 and 100 pixels. The 97% total leaves room for the border.
            .Columns(0).Width = Dgvh / 100 * 19
            .Columns(1).Width = Dgvh / 100 * 58
            .Columns(2).Width = Dgvh / 100 * 20
        End With

        With DGVhappyHour
            .Rows.Clear()
            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Dim tempSTWdv As New DataView(HappyHT)
        DVanzahl = tempSTWdv.Count
        If DVanzahl > 0 Then
            Dim STWdvt = DGVhappyHour
            r = 0
            For f = 0 To DVanzahl - 1
                ' The id and text are shown unchanged; the price is formatted with two decimals in
                ' the current culture.
                STWdvt.Rows.Add({tempSTWdv(r)("id"), tempSTWdv(r)("HHText").ToString, Format(tempSTWdv(r)("Price"), "0.00")})
                With STWdvt.Rows(r)
                    .Height = Rhigh
                End With
                r += 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Closes the editor, clears its fields, and re-enables the id box that edit mode disables. It
    ''' also restores the grid to 17 rows of height Rhigh.
    ''' </summary>
    Public Sub DeleteGroupBox4()
        GroupBox4.Visible = False
        txtIdHH.Text = ""
        txtIdHH.Enabled = True
        lblHHText.Text = ""
        txtHHprice.Text = ""
        DGVhappyHour.Height = Rhigh * 17
        ButHHcance.Visible = False
    End Sub
    Private Sub ButHHcance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHHcance.Click
        DeleteGroupBox4()
    End Sub
    ''' <summary>
    ''' A "0" in lblNewHH marks insert mode; edit mode stores the existing id there instead. Closing
    ''' an already open editor first resets its fields.
    ''' </summary>
    Private Sub ButHHnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHHnew.Click
        If GroupBox4.Visible Then DeleteGroupBox4()

        lblNewHH.Text = 0

        GroupBox4.Text = ButHHnew.Text
        ' Shrinking the grid to 14 rows leaves room for GroupBox4 below it.
        DGVhappyHour.Height = Rhigh * 14
        GroupBox4.Visible = True
        ButHHcance.Visible = True
        ButHHcance.Text = getCaption(idLang, "b004")
        txtIdHH.Focus()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the price box, which triggers the LostFocus lookup of the typed id.
    ''' </summary>
    Private Sub txtIdHH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIdHH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHHprice.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace reach the box; every other key is swallowed.
    ''' </summary>
    Private Sub txtIdHH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdHH.KeyPress
        Dim KeyA As Integer

        KeyA = Asc(e.KeyChar)
        If (KeyA >= 48 AndAlso KeyA <= 57) OrElse KeyA = 8 Then
            'einzig erlaubte Eingabe ist 0-9, Backspace
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On leaving the id box, looks the id up and fills the item text and its default price from
    ''' ST. An empty id or one equal to 0 (such as "00") is ignored.
    ''' </summary>
    Private Sub txtIdHH_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdHH.LostFocus

        If txtIdHH.Text = "" Then Exit Sub
        If txtIdHH.Text = 0 Then Exit Sub

        lblHHText.Text = ""

        ' The duplicate check runs only in insert mode; in edit mode the id box is disabled and
        ' holds the entry's own id.
        If lblNewHH.Text = 0 Then
            Dim ID_HHalt As New DataView(HappyHT)
            ID_HHalt.RowFilter = "id = '" & Val(txtIdHH.Text) & "'"
            If ID_HHalt.Count > 0 Then
                Msg = getCaption(idLang, "MS38") & vbCrLf & txtIdHH.Text & " = " & ID_HHalt.Item(0)("HHText").ToString
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                txtIdHH.Text = ""
                txtIdHH.Focus()
                Exit Sub
            End If
        End If

        Dim STdv As New DataView(ST)

        STdv.RowFilter = "id = '" & Val(txtIdHH.Text) & "'"
        ' Unknown id: after the message the box is cleared and refocused, so lblHHText stays empty
        ' and save refuses the entry.
        If STdv.Count = 0 Then
            Msg = getCaption(idLang, "1001")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtIdHH.Text = ""
            txtIdHH.Focus()
        Else

            Dim SaID As Integer = STdv.Item(0)("id")

            lblHHText.Text = STdv.Item(0)("english").ToString
            txtHHprice.Text = Format(STdv.Item(0)("priceout"), "0.00")

        End If

    End Sub
    ''' <summary>
    ''' On Enter, normalises the price by turning "," into "." for Val, then reformats it. "0,5"
    ''' becomes 0.5 and is shown as "0.50" or "0,50", depending on the culture.
    ''' </summary>
    Private Sub txtHHprice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHHprice.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtHHprice.Text = Format(Val(Replace(txtHHprice.Text, ",", ".")), "0.00")
            ButHHsave.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, backspace and at most one decimal separator. A separator typed into an empty
    ''' or fully selected box is replaced by "0,", so "." on an empty box gives "0,". A second
    ''' separator is blocked.
    ''' </summary>
    Private Sub txtHHprice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHHprice.KeyPress
        With txtHHprice
            Select Case Asc(e.KeyChar)
                Case 44, 46  'Komma,Punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 8, 48 To 57
                    'einzig erlaubte Eingabe ist 0-9, Backspace 
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    Private Sub ButHHedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHHedit.Click

        ' With no rows there is no CurrentRow to read.
        If DGVhappyHour.RowCount = 0 Then Exit Sub

        If GroupBox4.Visible Then DeleteGroupBox4()

        lblNewHH.Text = DGVhappyHour.CurrentRow.Cells("id").Value
        txtIdHH.Text = lblNewHH.Text
        txtIdHH.Enabled = False
        lblHHText.Text = DGVhappyHour.CurrentRow.Cells("HHText").Value
        txtHHprice.Text = DGVhappyHour.CurrentRow.Cells("Price").Value

        GroupBox4.Text = ButHHedit.Text
        DGVhappyHour.Height = Rhigh * 14
        GroupBox4.Visible = True
        ButHHcance.Visible = True
        ButHHcance.Text = getCaption(idLang, "b004")
        txtHHprice.Focus()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes the selected entry from HappyHour by id, and reloads the list
    ''' and grid.
    ''' </summary>
    Private Sub ButHHdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHHdelete.Click
        If GroupBox4.Visible Then DeleteGroupBox4()

        If DGVhappyHour.Rows.Count > 0 Then
            Dim DGVid As Integer = DGVhappyHour.CurrentRow.Cells("id").Value
            Dim ID_HHdel As New DataView(HappyHT)
            ID_HHdel.RowFilter = "id = " & DGVid & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbCrLf & DGVhappyHour.CurrentRow.Cells("id").Value & " = " & DGVhappyHour.CurrentRow.Cells("HHText").Value
            MsgYes = getCaption(idLang, "1yes")
            MsgNo = getCaption(idLang, "1no")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            ' JesNow is read after the dialog closes; on "no" nothing is deleted.
            If Not JesNow Then Exit Sub
            Call CreateTXT()
            SQLconn1.Open()
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from HappyHour where ((HappyHour.id)=" & DGVid & ")"

            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            SQLconn1.Close()
            DeleteTXT()
            FillHappyH()
            FillDGVhh()
        End If
    End Sub
    ''' <summary>
    ''' Saves the editor's entry as an insert when lblNewHH is 0, otherwise as an update of the row
    ''' whose id was in lblNewHH.
    ''' </summary>
    Private Sub ButHHsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHHsave.Click

        ' An empty item text means the id lookup in txtIdHH_LostFocus never succeeded.
        If lblHHText.Text = "" Then
            Msg = getCaption(idLang, "MS30")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtIdHH.Focus()
            Exit Sub
        End If

        Dim STWHp As String = ChangeKomma(txtHHprice.Text)

        SQLconn1.Open()
        If lblNewHH.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Insert Into HappyHour (id, HHText, Price)values (@id, @HHText, @Price)"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtIdHH.Text))
            sqlite_cmd.Parameters.AddWithValue("@HHText", Trim(lblHHText.Text))
            sqlite_cmd.Parameters.AddWithValue("@Price", STWHp)
            Call CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Red
                frmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()
        Else
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "Update HappyHour set id = @id, HHText = @HHText, Price = @Price where id = @oldId"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(txtIdHH.Text))
            sqlite_cmd.Parameters.AddWithValue("@HHText", Trim(lblHHText.Text))
            sqlite_cmd.Parameters.AddWithValue("@Price", STWHp)
            sqlite_cmd.Parameters.AddWithValue("@oldId", lblNewHH.Text)
            Call CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                Msg = ex.Message
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Red
                frmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()
        End If
        SQLconn1.Close()
        ' The list is reloaded and the grid rebuilt before the editor is closed, so the grid is
        ' resized to 17 rows with the new data.
        FillHappyH()
        FillDGVhh()
        DeleteGroupBox4()
    End Sub
    Private Sub LblMenuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMenuChange.Click
        frm05ChangeMenuTab.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs StartBackup, asks for a target folder, and copies Restaurant.Rdb from Backuppfad into a
    ''' new subfolder. It then shows the delete options through createGroupBox. Cancelling the
    ''' folder dialog stops after the status text, without the delete options.
    ''' </summary>
    Private Sub ButBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBackup.Click
        DGVTabNr = 0

        GBvisible()
        ClearGBoxBackup()
        GBoxBackup.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxBackup.Visible = True
        lblWait.Text = getCaption(idLang, "01Wait")
        lblWait.BackColor = Color.Red
        lblWait.Visible = True
        GBoxBackup.Refresh()
        ProgressBar1.Visible = True
        StartBackup()
        ProgressBar1.Value = 100
        BackupPath()
        If Not BAckupph = "" Then
            SQLconn4.ConnectionString = "Data Source=" & Backuppfad & "Restaurant.Rdb"
            sqlite_cmd = SQLconn4.CreateCommand
            ' MIN and MAX return NULL on an empty sales table; that case is stored as "-".
            sqlite_cmd.CommandText = "SELECT MIN(SellDatum) As FirstSD From sales"
            SQLconn4.Open()
            sqlR = sqlite_cmd.ExecuteReader
            sqlR.Read()
            If IsDBNull(sqlR.Item("FirstSD")) Then
                strErst = "-"
            Else
                strErst = sqlR.Item("FirstSD").ToString
            End If
            sqlR.Close()
            sqlite_cmd.CommandText = "SELECT MAX(SellDatum) As LastSD From sales"
            sqlR = sqlite_cmd.ExecuteReader
            sqlR.Read()
            If IsDBNull(sqlR.Item("LastSD")) Then
                strLast = "-"
            Else
                strLast = sqlR.Item("LastSD").ToString
            End If
            sqlR.Close()
            SQLconn4.Close()
            ' The folder name is "<first>-<last>_yyyy.MM.dd_HH.mm.ss_FGSbackup". With an empty
            ' sales table it starts with "---_", because both parts are "-".
            BAckupph = BAckupph & "\" & strErst & "-" & strLast & "_" & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "_FGSbackup\"
            System.IO.Directory.CreateDirectory(BAckupph)
            If File.Exists(Backuppfad & "Restaurant.Rdb") Then
                System.IO.File.Copy(Backuppfad & "Restaurant.Rdb", BAckupph & "Restaurant.Rdb")
            End If
            Msg = getCaption(idLang, "Backup4") & vbCrLf & BAckupph
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
        Else
            lblWait.BackColor = Color.DarkKhaki
            lblWait.Text = getCaption(idLang, "Backup3")
            Exit Sub
        End If
        lblWait.Text = getCaption(idLang, "Backup2")
        lblWait.BackColor = Color.Blue
        ProgressBar1.Visible = False
        createGroupBox()
    End Sub
    ''' <summary>
    ''' Shows the folder dialog owned by frm01selectDatabase, starting at the desktop, and stores
    ''' the choice in BAckupph, or "" on cancel.
    ''' </summary>
    Public Sub BackupPath()

        frm01selectDatabase.FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        frm01selectDatabase.FolderBrowserDialog1.ShowNewFolderButton = True
        If frm01selectDatabase.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            BAckupph = frm01selectDatabase.FolderBrowserDialog1.SelectedPath
        Else
            BAckupph = ""
        End If
    End Sub
    ''' <summary>
    ''' Decides what the delete box offers. delDB gets 1 when SalesT has rows and 3 more when staff
    ''' are still clocked in, giving 0, 1, 3 or 4. Only 0 shows the yes and no buttons; any other
    ''' value turns the box red. The values 1 and 4 also show the open-bill notice.
    ''' </summary>
    Public Sub createGroupBox()
        Dim delDB%, delTime%
        Dim delON As DataView
        delON = New DataView(SalesT)
        If delON.Count > 0 Then delDB = 1 'offene Rechnung vorhanden

        getSchichtw()
        ' Selects StaffTime rows with an empty ZeitOut for the shift date from getSchichtw. The
        ' text is placed in SQL before FillUAnwesend runs, and UAnwesendT is checked afterwards.
        SQL = "SELECT StaffTime.rowid, StaffTime.ZeitID, StaffTime.ZeitName FROM StaffTime " & "WHERE (((StaffTime.ZeitOut) = '') AND ((StaffTime.ZeitDatum)='" & Schichtw & "'))"
        FillUAnwesend()

        Dim UAnwesenddv As New DataView(UAnwesendT)
        If UAnwesenddv.Count > 0 Then 'Anmeldezeit nicht löschbar weil User anwesend
            delTime = 1
            delDB = delDB + 3
        End If  'Anmeldezeit nicht löschbar weil User anwesend

        GBdelete.Visible = True
        If delDB = 0 Then       'löschen möglich
            GBdelete.Text = getCaption(idLang, "delDB6")
            ButJes.Text = getCaption(idLang, "1yes")
            ButJes.Visible = True
            ButNo.Text = getCaption(idLang, "1no")
            ButNo.Visible = True
            ButAccess.Visible = True
        End If 'löschen möglich

        If delDB > 0 Then   'löschen nicht möglich
            GBdelete.Text = getCaption(idLang, "delDB3")
            GBdelete.BackColor = Color.Red
            GBdelete.Visible = True
            ButAccess.Visible = True
        End If  'löschen nicht möglich --> Abbruch

        If delDB = 1 Or delDB = 4 Then  'Offen Bill ist vorhanden
            lblOpBill.Text = getCaption(idLang, "delDB4")
            lblOpBill.Visible = True
            ButAccess.Visible = True
        End If 'Offen Bill ist vorhanden

        If delTime = 1 Then 'User anwesend
            lblTimeRec.Text = getCaption(idLang, "delDB5")
            lblTimeRec.Visible = True
        End If  'User anwesend

    End Sub
    ''' <summary>
    ''' Hides every control of the backup box so the next backup step starts from a blank state.
    ''' </summary>
    Public Sub ClearGBoxBackup()
        lblWait.Visible = False
        GBdelete.Visible = False
        lblOpBill.Visible = False
        lblTimeRec.Visible = False
        ButJes.Visible = False
        ButNo.Visible = False
        ProgressBar1.Visible = False
        ButAccess.Visible = False
    End Sub
    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        ClearGBoxBackup()
    End Sub
    ''' <summary>
    ''' Empties Sales, PettyCash and StaffTime and removes Container.Rdb, then compacts and
    ''' terminates the program. With Ctrl held, RegNr is emptied as well, and the confirmation text
    ''' mentions bill number 1.
    ''' </summary>
    Private Sub ButJes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButJes.Click
        Dim nr% = 0
        Dim delErr$ = ""

        If My.Computer.Keyboard.CtrlKeyDown Then
            nr = 1
        End If

        Msg = getCaption(idLang, "delDB1")
        If nr = 1 Then
            Msg = Msg & vbCrLf & " " & getCaption(idLang, "billNr") & ": 1"
        End If
        MsgYes = getCaption(idLang, "1yes")
        MsgNo = getCaption(idLang, "1no")
        MsgFarbe = Color.Red

        frmXmessage.ShowDialog()
        If Not JesNow Then Exit Sub

        SQLconn1.Open()
        If nr = 1 Then
            CreateTXT()

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from RegNr"
            ' Each delete runs in its own Try, so later deletes still run after a failure. delErr
            ' keeps only the last message.
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try

            DeleteTXT()

            If System.IO.File.Exists(DBpath & "Container.Rdb") Then
                Kill(DBpath & "Container.Rdb")
            End If

            CreateTXT()
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from Sales"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try

            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from PettyCash"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from StaffTime"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try
            DeleteTXT()
        Else
            If System.IO.File.Exists(DBpath & "Container.Rdb") Then
                Kill(DBpath & "Container.Rdb")
            End If
            CreateTXT()
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from Sales"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from PettyCash"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try
            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "delete from StaffTime"
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                delErr = ex.Message
            End Try
            DeleteTXT()
        End If
        SQLconn1.Close()
        ' On any delete error the message is shown and the method stops before compact and End.
        If delErr <> "" Then
            Msg = delErr
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            Exit Sub
        End If
        compact()
        ClearGBoxBackup()
        lblWait.Text = getCaption(idLang, "delDB2")
        lblWait.BackColor = Color.DarkGreen
        lblWait.Visible = True
        CheckToLarge()
        Msg = getCaption(idLang, "x08")
        MsgOK = getCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        frmXmessage.ShowDialog()
        ' The report viewers' local reports are disposed before End terminates the process at
        ' once, so the program has to be started again.
        frmPrint00.ReportViewer1.LocalReport.Dispose()
        frmPrint05.ReportViewer1.LocalReport.Dispose()
        frmPrint12.ReportViewer1.LocalReport.Dispose()
        FrmPrint14.ReportViewer1.LocalReport.Dispose()
        FrmPrint15.ReportViewer1.LocalReport.Dispose()
        FrmPrint19.ReportViewer1.LocalReport.Dispose()
        frmPrintXmenu.ReportViewer1.LocalReport.Dispose()
        End

    End Sub

    ''' <summary>
    ''' Asks for a folder and passes CreatedNewDB an .mdb path built from the last backup's strErst
    ''' and strLast plus the current time. Any existing file of that name is removed first.
    ''' </summary>
    Private Sub ButAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAccess.Click

        BackupPath()
        If Not BAckupph = "" Then
            If System.IO.File.Exists(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest)" & ".mdb") Then
                Kill(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest)" & ".mdb")
            End If
            ClearGBoxBackup()
            CreatedNewDB(BAckupph & "\" & strErst & " - " & strLast & " _ " & Format(Now, "yyyy.MM.dd_HH.mm.ss") & "(Rest)" & ".mdb")
        Else

        End If
    End Sub

End Class
