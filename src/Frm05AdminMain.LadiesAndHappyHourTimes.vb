' Admin-form handlers for three areas: default values for a new entry in Frm05TabsEdit,
' maintenance of the DrinkPerson table (list, add, edit, change id, delete), and the happy hour
' days and times stored in zOption. Each area shows its group box at LblPlace's position after
' GBvisible runs. The lists are built from in-memory tables in ModFunctions. Every database write
' goes through the shared SQLconn1 and sqlite_cmd, wrapped between CreateTXT and DeleteTXT, and
' the in-memory data and grid are reloaded afterwards. Messages and yes/no prompts are set up
' through the shared Msg, MsgOK, MsgYes, MsgNo and MsgFarbe variables before
' FrmXmessage.ShowDialog, and the answer is read back from JesNow.
Imports System.Data
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Drawing
Imports System

Imports System.Drawing.Color
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prepares Frm05TabsEdit for a new entry by proposing the next free id and clearing the other
    ''' inputs.
    ''' </summary>
    Public Sub FillFrmTabsLeer()
        ' Sorting by id descending puts the highest existing id in TTT(0).
        Dim TTT As New DataView(ModFunctions.ST) : TTT.Sort = "id DESC"
        With Frm05TabsEdit
            If TTT.Count = 0 Then .TxtID.Text = ""
            If TTT.Count > 0 Then
                ' The proposed id is the highest id plus one, capped at 10000: a highest id of 57
                ' proposes 58, 9999 proposes 10000, and 10000 leaves the field empty because 10001
                ' exceeds the limit.
                If TTT(0).Item("id") + 1 <= 10000 Then .TxtID.Text = TTT(0).Item("id") + 1 Else .TxtID.Text = ""
            End If
            .TxtName1.Text = ""
            .TxtName2.Text = ""
            .TxtIn.Text = 0
            .TxtOut.Text = 0
            .RBvat1.Checked = True
            If ((ProgArt = "R") Or (ProgArt = "I")) And ((Frm05TabsEdit.LblTab.Text = "Tab2") Or (Frm05TabsEdit.LblTab.Text = "Tab3") Or (Frm05TabsEdit.LblTab.Text = "Tab4")) Then
                .TxtAccount.Text = "Food"
                .LblAccNr.Text = 0
            Else
                .TxtAccount.Text = ""
                .LblAccNr.Text = 0
            End If

            .CBEx1.Checked = False
            .CBEx2.Checked = False

        End With
    End Sub


#Region "LadyBoy DrinkPers."
    Private Sub ButLadys_Click(sender As Object, e As System.EventArgs) Handles ButLadys.Click
        DGVTabNr = 0
        GBvisible()
        GBoxLadyBoy.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxLadyBoy.Visible = True
        FillDGVDrinkPers()
    End Sub

    ''' <summary>
    ''' Rebuilds the DrinkPerson grid from ModFunctions.LadyT, creating its six columns on the first
    ''' call and resizing columns and rows to fit the grid on every call.
    ''' </summary>
    Public Sub FillDGVDrinkPers()
        Dim dd1c As Integer = 0 : Dim dd1 As Integer = 0
        Dim i As Integer : Dim ZellDG As Integer


        Dim chk1 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
        Dim chk2 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
        Dim chk3 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
        With DGVDrinkPers
            ' The columns are added only while the grid has none, so later calls reuse them.
            ' ChangeLang runs just once, after they exist.
            If .ColumnCount = 0 Then
                With .Columns
                    .Add("id", "ID")
                    .Add("nameengl", "nameengl")
                    .Add("namethai", "namethai")
                    .Add(chk1)
                    chk1.Name = "OffDut"
                    .Add(chk2)
                    chk2.Name = "TimeRec"
                    .Add(chk3)
                    chk3.Name = "PriVouch"

                End With
                ChangeLang()

            End If
            ' Rhigh is recomputed only while the edit panel is hidden, when the grid is 20 rows
            ' tall. While editing, the grid is Rhigh * 17 tall, and recomputing then would shrink
            ' every row. For example, a 400-pixel grid gives Rhigh = 20.
            If GroupBox3.Visible = False Then
                Rhigh = .Height / 20
            End If
            ZellDG = .Width

            With DGVDrinkPers
                .ColumnHeadersHeight = Rhigh
                .ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.AntiqueWhite
                .ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                ' Widths are percentages of the grid width (8, 25, 25, 13, 13, 14, totalling 98).
                ' A 500-pixel grid gives 40, 125, 125, 65, 65 and 70 pixels.
                .Columns(0).Width = ZellDG / 100 * 8
                .Columns(1).Width = ZellDG / 100 * 25
                .Columns(2).Width = ZellDG / 100 * 25
                .Columns(3).Width = ZellDG / 100 * 13
                .Columns(4).Width = ZellDG / 100 * 13
                .Columns(5).Width = ZellDG / 100 * 14
            End With
            With DGVDrinkPers
                ' Clearing first makes new row indexes start at 0, so .Rows(dd1) below is the row
                ' just added.
                .Rows.Clear()
                .Refresh()
                .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End With
            Dim TTT As New DataView(ModFunctions.LadyT)
            dd1c = TTT.Count
            If dd1c > 0 Then
                With DGVDrinkPers
                    dd1 = 0
                    For i = 0 To dd1c - 1
                        ' Rows follow LadyT's default order. The three flag fields go into the
                        ' checkbox columns OffDut, TimeRec and PriVouch.
                        .Rows.Add(TTT(dd1).Item("id"), TTT(dd1).Item("nameengl").ToString, TTT(dd1).Item("namethai").ToString, TTT(dd1).Item("OffDut"), TTT(dd1).Item("TimeRec"), TTT(dd1).Item("PriVouch"))
                        Dim rr1 As DataGridViewRow = .Rows(dd1)
                        rr1.Height = Rhigh
                        dd1 = dd1 + 1
                    Next
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the edit panel in new mode. LblnewDP = 0 is the marker that ButDPsave_Click and
    ''' TxtIDdp_LostFocus read as a new record.
    ''' </summary>
    Private Sub ButDPNew_Click(sender As Object, e As EventArgs) Handles ButDPNew.Click
        If GroupBox3.Visible Then DeleteGroupBox3()
        LblnewDP.Text = 0
        Dim TTT As New DataView(ModFunctions.LadyT) : TTT.Sort = "id DESC"
        ' The proposed id is the highest LadyT id plus one, or 1 when the table is empty. There is
        ' no upper cap here.
        If TTT.Count > 0 Then TxtIDdp.Text = TTT(0).Item("id") + 1 Else TxtIDdp.Text = 1
        GroupBox3.Text = ButDPNew.Text
        ' The grid shrinks from 20 to 17 rows of height Rhigh to make room for GroupBox3.
        ' DeleteGroupBox3 restores it.
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = GetCaption(idLang, "b004")
        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Opens the edit panel for the selected row. LblnewDP keeps the original id so the save can
    ''' tell whether the user changed it.
    ''' </summary>
    Private Sub ButDPEdit_Click(sender As Object, e As EventArgs) Handles ButDPEdit.Click
        If DGVDrinkPers.RowCount = 0 Then Exit Sub
        If GroupBox3.Visible Then DeleteGroupBox3()
        LblnewDP.Text = DGVDrinkPers.CurrentRow.Cells("id").Value
        TxtIDdp.Text = LblnewDP.Text
        TxtSprache1.Text = DGVDrinkPers.CurrentRow.Cells("nameengl").Value
        TxtSprache2.Text = DGVDrinkPers.CurrentRow.Cells("namethai").Value
        CBoffDuty.Checked = DGVDrinkPers.CurrentRow.Cells("OffDut").Value
        CBtime.Checked = DGVDrinkPers.CurrentRow.Cells("TimeRec").Value
        CBprint.Checked = DGVDrinkPers.CurrentRow.Cells("PriVouch").Value
        GroupBox3.Text = ButDPEdit.Text
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = GetCaption(idLang, "b004")
        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Does the same as ButDPEdit_Click for the current row.
    ''' </summary>
    Private Sub DGVDrinkPers_DoubleClick(sender As Object, e As EventArgs) Handles DGVDrinkPers.DoubleClick
        If DGVDrinkPers.RowCount = 0 Then Exit Sub
        If GroupBox3.Visible Then DeleteGroupBox3()
        LblnewDP.Text = DGVDrinkPers.CurrentRow.Cells("id").Value
        TxtIDdp.Text = LblnewDP.Text
        TxtSprache1.Text = DGVDrinkPers.CurrentRow.Cells("nameengl").Value
        TxtSprache2.Text = DGVDrinkPers.CurrentRow.Cells("namethai").Value
        CBoffDuty.Checked = DGVDrinkPers.CurrentRow.Cells("OffDut").Value
        CBtime.Checked = DGVDrinkPers.CurrentRow.Cells("TimeRec").Value
        CBprint.Checked = DGVDrinkPers.CurrentRow.Cells("PriVouch").Value
        GroupBox3.Text = ButDPEdit.Text
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = GetCaption(idLang, "b004")

        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the selected DrinkPerson row by id after a red confirmation dialog, then reloads the
    ''' data and the grid.
    ''' </summary>
    Private Sub ButDPdelete_Click(sender As Object, e As EventArgs) Handles ButDPdelete.Click
        If GroupBox3.Visible Then DeleteGroupBox3()
        If DGVDrinkPers.Rows.Count > 0 Then
            Dim ID As Integer = DGVDrinkPers.CurrentRow.Cells("id").Value
            Dim DeltDrinkPer As New DataView(ModFunctions.LadyT)
            DeltDrinkPer.RowFilter = "id = " + CType(ID, String) + ""
            Msg = GetCaption(idLang, "m007") + " - " + GetCaption(idLang, "youwdel") + vbNewLine & DGVDrinkPers.CurrentRow.Cells("id").Value & " = " & DGVDrinkPers.CurrentRow.Cells("nameengl").Value
            MsgYes = GetCaption(idLang, "1yes") : MsgNo = GetCaption(idLang, "1no")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            ' JesNow is set by FrmXmessage when the user confirms. Anything else leaves the
            ' database untouched.
            If JesNow = True Then
                CreateTXT()
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from DrinkPerson where ((DrinkPerson.id)=" & ID & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                End Try
                ' The connection is closed even when the delete failed and its error was shown.
                SQLconn1.Close()
                DeleteTXT()
                ' FillLadyBoys is called before FillDGVDrinkPers, which builds its rows from
                ' ModFunctions.LadyT.
                FillLadyBoys()
                FillDGVDrinkPers()

            End If
        End If
    End Sub

    Private Sub ButDPcancel_Click(sender As Object, e As EventArgs) Handles ButDPcancel.Click
        DeleteGroupBox3()
    End Sub

    ''' <summary>
    ''' Hides and clears the edit panel and restores the grid to its full 20-row height. It is
    ''' called before opening the panel again, on cancel, and after a successful save.
    ''' </summary>
    Public Sub DeleteGroupBox3()
        GroupBox3.Visible = False
        TxtIDdp.Text = ""
        TxtSprache1.Text = ""
        TxtSprache2.Text = ""
        CBoffDuty.Checked = False
        CBtime.Checked = False
        CBprint.Checked = False
        DGVDrinkPers.Height = Rhigh * 20
        ButDPcancel.Visible = False
    End Sub

    Private Sub TxtIDdp_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtIDdp.KeyDown
        ' Key code 13 is Enter, which moves focus to the next field.
        If e.KeyCode = 13 Then TxtSprache1.Focus()
    End Sub

    Private Sub TxtIDdp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIDdp.KeyPress
        Dim keyAscii As Integer = Asc(e.KeyChar)
        ' Only digits (character codes 48 to 57) and Backspace (8) reach the textbox; every other
        ' character is swallowed.
        If (keyAscii >= 48) And (keyAscii <= 57) Or (keyAscii = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Warns, without blocking, when the typed id is already used in LadyT or, failing that, in
    ''' UallT, and returns focus to the id box.
    ''' </summary>
    Private Sub TxtIDdp_LostFocus(sender As Object, e As EventArgs) Handles TxtIDdp.LostFocus
        If TxtIDdp.Text = "" Then Exit Sub


        ' In new mode every id is checked. In edit mode the id is checked only when it differs
        ' from the original in LblnewDP.
        If Val(LblnewDP.Text) = 0 Then
            Dim zEx As New DataView(ModFunctions.LadyT)
            ' Val turns the text into a number before the filter is built, so "007" is looked up
            ' as 7.
            zEx.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
            If zEx.Count > 0 Then
                Msg = GetCaption(idLang, "MS30") + vbNewLine + TxtIDdp.Text + " = " + zEx(0).Item("nameengl").ToString
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtIDdp.Focus()
            Else
                Dim zEx2 As New DataView(ModFunctions.UallT)
                zEx2.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                If zEx2.Count > 0 Then
                    ' A match found only in UallT gets the l160 caption appended after the name.
                    Msg = GetCaption(idLang, "MS30") + vbNewLine + TxtIDdp.Text + " = " + zEx2(0).Item("nameengl").ToString + "  (" + GetCaption(idLang, "l160") + ")"
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    TxtIDdp.Focus()
                Else


                End If
            End If

        Else
            If TxtIDdp.Text <> LblnewDP.Text Then
                Dim zEx As New DataView(ModFunctions.LadyT)
                zEx.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                If zEx.Count > 0 Then
                    Msg = GetCaption(idLang, "MS30") + vbNewLine + TxtIDdp.Text + " = " + zEx(0).Item("nameengl").ToString
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    TxtIDdp.Focus()
                Else
                    Dim zEx2 As New DataView(ModFunctions.UallT)
                    zEx2.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                    If zEx2.Count > 0 Then
                        Msg = GetCaption(idLang, "MS30") + vbNewLine + TxtIDdp.Text + " = " + zEx2(0).Item("nameengl").ToString + "  (" + GetCaption(idLang, "l160") + ")"
                        MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                        FrmXmessage.ShowDialog()
                        TxtIDdp.Focus()
                    Else

                    End If
                End If
            Else

            End If
        End If

    End Sub


    Private Sub TxtSprache1_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSprache1.KeyDown
        If e.KeyCode = 13 Then TxtSprache2.Focus()
        ' Key code 222 (Keys.OemQuotes) queues a Backspace keystroke through SendKeys. TxtSprache2
        ' does the same.
        If e.KeyCode = 222 Then SendKeys.Send("{BS}")
    End Sub
    Private Sub TxtSprache2_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSprache2.KeyDown
        If e.KeyCode = 13 Then ButDPsave.Focus()
        If e.KeyCode = 222 Then SendKeys.Send("{BS}")
    End Sub

    ''' <summary>
    ''' Saves the edit panel. LblnewDP and TxtIDdp choose between insert, id change (delete plus
    ''' insert) and plain update.
    ''' </summary>
    Private Sub ButDPsave_Click(sender As Object, e As EventArgs) Handles ButDPsave.Click
        If TxtIDdp.Text = "" Then
            Msg = GetCaption(idLang, "MS30")
            MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtIDdp.Focus()
            Exit Sub
        End If
        ' A name missing in one language is copied from the other. Typing only the Thai name "X"
        ' stores "X" in both, so the check below fails only when both are empty.
        If TxtSprache1.Text = "" And TxtSprache2.Text <> "" Then TxtSprache1.Text = TxtSprache2.Text
        If TxtSprache2.Text = "" And TxtSprache1.Text <> "" Then TxtSprache2.Text = TxtSprache1.Text

        If TxtSprache1.Text = "" Then
            Msg = GetCaption(idLang, "MS31")
            MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtSprache1.Focus()
            Exit Sub
        End If

        SQLconn1.Open()
        If LblnewDP.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand
            ' The checkbox CheckState values are written into the SQL as numbers: 0 for unchecked,
            ' 1 for checked.
            sqlite_cmd.CommandText = "Insert Into DrinkPerson (id, namethai, nameengl, OffDut, TimeRec, PriVouch)values (@id, @namethai, @nameengl," & CBoffDuty.CheckState & "," & CBtime.CheckState & "," & CBprint.CheckState & ")"
            sqlite_cmd.Parameters.AddWithValue("@id", Trim(TxtIDdp.Text))
            sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtSprache2.Text))
            sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtSprache1.Text))
            CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the connection is closed and DeleteTXT runs before leaving. The panel
                ' stays open with its entries so the user can retry.
                SQLconn1.Close()
                DeleteTXT()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            DeleteTXT()
        Else
            ' An id change is done as a delete of the old id followed by an insert under the new
            ' one, inside one transaction.
            If TxtIDdp.Text <> LblnewDP.Text Then
                ' A SQLite transaction spans the whole connection, so the delete below is part of
                ' it too.
                Dim tr As SQLiteTransaction = SQLconn1.BeginTransaction()
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from DrinkPerson where id = " & Val(LblnewDP.Text) & ""
                CreateTXT()
                Try
                    ' An error from the delete is ignored and the insert still runs.
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try

                sqlite_cmd.CommandText = "Insert Into DrinkPerson (id, namethai, nameengl, OffDut, TimeRec, PriVouch)values (" & Val(TxtIDdp.Text) & ", @namethai, @nameengl," & CBoffDuty.CheckState & "," & CBtime.CheckState & "," & CBprint.CheckState & ")"
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtSprache2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtSprache1.Text))
                Try
                    sqlite_cmd.ExecuteNonQuery()
                    tr.Commit()
                Catch ex As Exception
                    ' When the insert fails, for example because id 15 is already taken while
                    ' moving row 12 to 15, the rollback also undoes the delete, so row 12 remains.
                    tr.Rollback()
                    SQLconn1.Close()
                    DeleteTXT()
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                    Exit Sub
                End Try
                DeleteTXT()

            Else
                ' ... reine Ummetzung
                sqlite_cmd = SQLconn1.CreateCommand
                ' Same id as before: only the names and flags are updated, in place.
                sqlite_cmd.CommandText = "Update DrinkPerson set namethai = @namethai, nameengl = @nameengl,OffDut = " & CBoffDuty.CheckState & ", TimeRec = " & CBtime.CheckState & ", PriVouch = " & CBprint.CheckState & " where id = " & Val(TxtIDdp.Text) & ""
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtSprache2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtSprache1.Text))
                CreateTXT()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    Msg = ex.Message
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Red
                    FrmXmessage.ShowDialog()
                    Exit Sub
                End Try
                DeleteTXT()

            End If
        End If
        ' Reached only on success. The data and grid are reloaded and the panel closes.
        SQLconn1.Close()
        FillLadyBoys()
        FillDGVDrinkPers()
        DeleteGroupBox3()
    End Sub

#End Region

#Region "HAPPE HOUR"

    ''' <summary>
    ''' Shows the happy hour panel and loads the saved days and times into its controls.
    ''' </summary>
    Private Sub ButHappy_Click(sender As Object, e As EventArgs) Handles ButHappy.Click
        DGVTabNr = 0
        GBvisible()
        GBoxHappy.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxHappy.Visible = True
        FillDayTime()
        FillDGVhh()
        DeleteGroupBox4()
        ChangeLang()
    End Sub

    ''' <summary>
    ''' Copies the happy hour settings from ModFunctions into the controls. day1 maps to Sunday,
    ''' through day7 for Saturday.
    ''' </summary>
    Public Sub FillDayTime()
        CBsonntag.Checked = ModFunctions.day1 : CBmonday.Checked = ModFunctions.day2
        CBdienstag.Checked = ModFunctions.day3 : CBmittwoch.Checked = ModFunctions.day4
        CBdonnerstag.Checked = ModFunctions.day5 : CBfreitag.Checked = ModFunctions.day6
        CBsamstag.Checked = ModFunctions.day7
        ' HH:mm is a 24-hour format, so 5:30 pm appears as 17:30.
        MTBvon.Text = Format(ModFunctions.HHvon, "HH:mm")
        MTBbis.Text = Format(ModFunctions.HHbis, "HH:mm")
    End Sub

    ''' <summary>
    ''' Checks only that the text converts to a Date; the value is discarded. Text such as "25:70"
    ''' throws, which jumps to L0 to show the Zeitfehler message and reselect the field.
    ''' </summary>
    Private Sub MTBvon_LostFocus(sender As Object, e As EventArgs) Handles MTBvon.LostFocus
        On Error GoTo L0
        Dim zz As Date = CType(MTBvon.Text, Date)
        Exit Sub
L0:
        Msg = GetCaption(idLang, "Zeitfehler")
        MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
        FrmXmessage.ShowDialog()
        MTBvon.Focus() : MTBvon.SelectAll()

    End Sub

    ''' <summary>
    ''' Same check as MTBvon_LostFocus, for the end time.
    ''' </summary>
    Private Sub MTBbis_LostFocus(sender As Object, e As EventArgs) Handles MTBbis.LostFocus
        On Error GoTo L0
        Dim zz As Date = CType(MTBbis.Text, Date)
        Exit Sub
L0:
        Msg = GetCaption(idLang, "Zeitfehler")
        MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
        FrmXmessage.ShowDialog()
        MTBbis.Focus() : MTBbis.SelectAll()
    End Sub

    ''' <summary>
    ''' Writes the happy hour days, start and end times and the use flag to zOption, then reloads
    ''' the settings and redisplays them.
    ''' </summary>
    Private Sub ButHHtimeSave_Click(sender As Object, e As EventArgs) Handles ButHHtimeSave.Click
        Dim use As Integer = 0
        ' use is 1 only when at least one day is checked. It is cleared again below when either
        ' time is missing.
        If CBsonntag.Checked Or CBmonday.Checked Or CBdienstag.Checked Or CBmittwoch.Checked Or CBdonnerstag.Checked Or CBfreitag.Checked Or CBsamstag.Checked Then use = 1
        Dim von As String = ""
        Dim bis As String = ""
        ' The text "  :" is the masked box with no digits entered, and is treated as no time.
        ' Nothing compares equal to "" in Visual Basic, so the check below catches it.
        von = IIf(MTBvon.Text = "  :", Nothing, MTBvon.Text)
        bis = IIf(MTBbis.Text = "  :", Nothing, MTBbis.Text)
        ' With Monday checked, a start of 17:00 and an empty end time, use ends up 0, while the
        ' days and the start time are still saved.
        If von = "" Or bis = "" Then use = 0
        sqlite_cmd = SQLconn1.CreateCommand
        ' The statement has no WHERE clause, so every row in zOption receives these values. The
        ' column name to is bracketed because TO is an SQL keyword.
        sqlite_cmd.CommandText = "Update zOption set day1 = " & CBsonntag.CheckState & ", day2 = " & CBmonday.CheckState & ", day3 = " & CBdienstag.CheckState & ", day4 = " & CBmittwoch.CheckState & ", day5 = " & CBdonnerstag.CheckState & ", day6 = " & CBfreitag.CheckState & ",day7 =  " & CBsamstag.CheckState & ", xfrom = @von, [to] = @bis, use = " & use & ""
        ' Appending "" turns Nothing into an empty string, so a missing time is stored as "".
        sqlite_cmd.Parameters.AddWithValue("@von", von & "")
        sqlite_cmd.Parameters.AddWithValue("@bis", bis & "")
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            Msg = ex.Message
            MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
        End Try
        SQLconn1.Close()
        DeleteTXT()
        ' FillDayTime redisplays from the ModFunctions fields after modLimit.FillUserFelder has
        ' run, so it must stay after that call.
        modLimit.FillUserFelder()
        FillDayTime()

    End Sub

#End Region

End Class
