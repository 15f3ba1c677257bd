' Runs two admin panels of the form: a list of drink persons and the happy hour days and times. A
' third routine blanks the tab edit form. The drink person grid is filled from the in-memory table
' LadyT. GroupBox3 adds, edits or deletes a row in the SQLite table DrinkPerson, using the shared
' SQLconn1 and sqlite_cmd with each write wrapped in CreateTXT and DeleteTXT. After each write,
' FillLadyBoys reloads the data and the grid is refilled. lblnewDP carries the edited row's
' original id between the edit handlers and the save, where 0 means a new entry. The happy hour
' panel reads and writes day1 to day7 and the from/to times kept in zOption.
Imports System.Data.SQLite
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets frm05TabsEdit to a blank entry and suggests the next free id from the table ST.
    ''' </summary>
    Public Sub FillFrmTabsLeer()
        Dim tabtmp As New DataView(ST)
        ' Sorting by id descending puts the highest id at index 0, so one lookup gives the current
        ' maximum.
        tabtmp.Sort = "id DESC"
        With frm05TabsEdit
            If tabtmp.Count = 0 Then
                frm05TabsEdit.txtID.Text = ""
            Else
                ' The suggested id is the maximum plus one, but only up to 10000; for example, a
                ' highest id of 41 suggests 42, while a highest id of 10000 leaves the field
                ' empty.
                If tabtmp(0).Item("id") + 1 <= 10000 Then
                    frm05TabsEdit.txtID.Text = tabtmp(0).Item("id") + 1
                Else
                    frm05TabsEdit.txtID.Text = ""
                End If
            End If
            .TxtName1.Text = ""
            .TxtName2.Text = ""
            .TxtIn.Text = 0
            .TxtOut.Text = 0
            .RBvat1.Checked = True
            ' The account defaults to "Food" only when ProgArt is "R" and the label reads Tab2,
            ' Tab3 or Tab4; every other case gets an empty account, and lblAccNr is 0 either way.
            If ProgArt = "R" And (frm05TabsEdit.lblTab.Text = "Tab2" Or frm05TabsEdit.lblTab.Text = "Tab3" Or frm05TabsEdit.lblTab.Text = "Tab4") Then
                .TxtAccount.Text = "Food"
                .lblAccNr.Text = 0
            Else
                .TxtAccount.Text = ""
                .lblAccNr.Text = 0
            End If
            .CBEx1.Checked = False
            .CBEx2.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' Clears DGVTabNr, runs GBvisible and moves the drink person panel to the spot marked by
    ''' lblPlace before filling its grid.
    ''' </summary>
    Private Sub ButLadys_Click(sender As Object, e As EventArgs) Handles ButLadys.Click
        DGVTabNr = 0
        GBvisible()
        GBoxLadyBoy.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxLadyBoy.Visible = True
        FillDGVDrinkPers()
    End Sub

    ''' <summary>
    ''' Builds the grid columns on first use, sizes the columns and rows from the grid's current
    ''' size, then adds one grid row per row of LadyT in the view's default order.
    ''' </summary>
    Sub FillDGVDrinkPers()
        Dim i As Integer = 0
        Dim XX As Integer = 0
        Dim X As Integer
        Dim wi As Integer
        Dim CB0 As New DataGridViewCheckBoxColumn
        Dim CB1 As New DataGridViewCheckBoxColumn
        Dim CB2 As New DataGridViewCheckBoxColumn
        Dim dicDrucke As DataView

        With DGVDrinkPers
            ' Columns are created only while the grid has none, so later calls reuse them;
            ' ChangeLang runs right after they are first added.
            If .ColumnCount = 0 Then
                With .Columns
                    .Add("id", "ID")
                    .Add("nameengl", "nameengl")
                    .Add("namethai", "namethai")
                    .Add(CB0)
                    CB0.Name = "OffDut"
                    .Add(CB1)
                    CB1.Name = "TimeRec"
                    .Add(CB2)
                    CB2.Name = "PriVouch"
                End With
                ChangeLang()
            End If

            ' Rhigh is recomputed only while the edit panel is hidden, because the grid is then at
            ' its full height of 20 rows; for example, a height of 400 gives rows 20 high.
            ' Recomputing while the grid is shrunk to 17 rows would make every row smaller.
            If GroupBox3.Visible = False Then
                Rhigh = .Height / 20
            End If

            wi = .Width
            .ColumnHeadersHeight = Rhigh
            With .ColumnHeadersDefaultCellStyle
                .Font = New Font("Microsoft Sans Serif", 8.0!)
                .ForeColor = Color.AntiqueWhite
                .BackColor = Color.Black
            End With
            ' Widths are percentages of the grid width that add up to 98. For example, wi = 500
            ' gives 40, 125, 125, 65, 65 and 70.
            .Columns(0).Width = wi / 100 * 8 ' id
            .Columns(1).Width = wi / 100 * 25 ' name englisch
            .Columns(2).Width = wi / 100 * 25 'name thai
            .Columns(3).Width = wi / 100 * 13 'offdut
            .Columns(4).Width = wi / 100 * 13 'timereceive
            .Columns(5).Width = wi / 100 * 14 ' print

            ' Old rows are removed so that a refill after saving or deleting shows no duplicates.
            .Rows.Clear()

            .Refresh()
            .Columns("id").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        dicDrucke = New DataView(LadyT)
        i = dicDrucke.Count
        If i > 0 Then
            With DGVDrinkPers
                X = 0
                ' XX drives the loop while X indexes both the view and the new grid row; both rise
                ' in step from 0.
                For XX = 0 To i - 1
                    .Rows.Add(dicDrucke(X).Item("id"), dicDrucke(X).Item("nameengl").ToString, dicDrucke(X).Item("namethai").ToString, _
                        dicDrucke(X).Item("OffDut"), dicDrucke(X).Item("TimeRec"), dicDrucke(X).Item("PriVouch"))
                    Dim Dgrow As DataGridViewRow = .Rows(X)
                    Dgrow.Height = Rhigh
                    X = X + 1
                Next
            End With 'DGVDrinkPers
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit panel for a new entry. The value 0 in lblnewDP tells the save that this is an
    ''' insert, and the id field gets the highest LadyT id plus one, or 1 when LadyT is empty.
    ''' </summary>
    Private Sub ButDPNew_Click(sender As Object, e As EventArgs) Handles ButDPNew.Click
        If GroupBox3.Visible = True Then
            DeleteGroupBox3()
        End If
        lblnewDP.Text = 0
        Dim top As New DataView(LadyT)
        top.Sort = "id DESC"
        If top.Count > 0 Then
            TxtIDdp.Text = top(0).Item("id") + 1
        Else
            TxtIDdp.Text = 1
        End If
        GroupBox3.Text = ButDPNew.Text
        ' The grid shrinks to 17 rows to make room for the panel, and DeleteGroupBox3 restores it
        ' to 20.
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = getCaption(idLang, "b004") 'cancel
        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the edit panel. lblnewDP keeps the original id, so the save
    ''' can tell whether the user changed it.
    ''' </summary>
    Private Sub ButDPEdit_Click(sender As Object, e As EventArgs) Handles ButDPEdit.Click
        If DGVDrinkPers.RowCount = 0 Then
            Exit Sub
        End If
        If GroupBox3.Visible = True Then
            DeleteGroupBox3()
        End If

        lblnewDP.Text = DGVDrinkPers.CurrentRow.Cells("id").Value
        TxtIDdp.Text = lblnewDP.Text
        txtSprache1.Text = DGVDrinkPers.CurrentRow.Cells("nameengl").Value 'this is englisch
        txtSprache2.Text = DGVDrinkPers.CurrentRow.Cells("namethai").Value 'this is thai
        CBoffDuty.Checked = DGVDrinkPers.CurrentRow.Cells("OffDut").Value
        CBtime.Checked = DGVDrinkPers.CurrentRow.Cells("TimeRec").Value
        CBprint.Checked = DGVDrinkPers.CurrentRow.Cells("PriVouch").Value
        GroupBox3.Text = ButDPEdit.Text
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = getCaption(idLang, "b004") 'cancel
        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Does the same as the edit button: loads the current row into the edit panel.
    ''' </summary>
    Private Sub DGVDrinkPers_DoubleClick(sender As Object, e As EventArgs) Handles DGVDrinkPers.DoubleClick
        If DGVDrinkPers.RowCount = 0 Then
            Exit Sub
        End If
        If GroupBox3.Visible = True Then
            DeleteGroupBox3()
        End If

        lblnewDP.Text = DGVDrinkPers.CurrentRow.Cells("id").Value
        TxtIDdp.Text = lblnewDP.Text
        txtSprache1.Text = DGVDrinkPers.CurrentRow.Cells("nameengl").Value 'this is englisch
        txtSprache2.Text = DGVDrinkPers.CurrentRow.Cells("namethai").Value 'this is thai
        CBoffDuty.Checked = DGVDrinkPers.CurrentRow.Cells("OffDut").Value
        CBtime.Checked = DGVDrinkPers.CurrentRow.Cells("TimeRec").Value
        CBprint.Checked = DGVDrinkPers.CurrentRow.Cells("PriVouch").Value
        GroupBox3.Text = ButDPEdit.Text
        DGVDrinkPers.Height = Rhigh * 17
        GroupBox3.Visible = True
        ButDPcancel.Visible = True
        ButDPcancel.Text = getCaption(idLang, "b004") 'cancel
        TxtIDdp.Focus()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the current row's id from DrinkPerson, reloads LadyT and
    ''' refills the grid.
    ''' </summary>
    Private Sub ButDPdelete_Click(sender As Object, e As EventArgs) Handles ButDPdelete.Click
        If GroupBox3.Visible = True Then
            DeleteGroupBox3()
        End If
        If DGVDrinkPers.Rows.Count > 0 Then
            Dim xx As Integer = DGVDrinkPers.CurrentRow.Cells("id").Value
            Dim TMP As New DataView(LadyT)
            TMP.RowFilter = "id = " & xx & ""
            Msg = getCaption(idLang, "m007") & " - " & getCaption(idLang, "youwdel") & vbNewLine & DGVDrinkPers.CurrentRow.Cells("id").Value & " = " & DGVDrinkPers.CurrentRow.Cells("nameengl").Value
            MsgYes = getCaption(idLang, "1yes") 'ja
            MsgNo = getCaption(idLang, "1no") 'nein
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog() 'ja

            ' The delete runs only when JesNow is True after the confirmation dialog returns.
            If JesNow = True Then
                CreateTXT()
                SQLconn1.Open()
                sqlite_cmd.CommandText = "delete from DrinkPerson where ((DrinkPerson.id)=" & xx & ")"
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failed delete shows the database message, but the connection is still
                    ' closed and the data reloaded below.
                    ShowDbError(ex.Message)
                End Try

                SQLconn1.Close()
                DeleteTXT()
                FillLadyBoys()
                FillDGVDrinkPers()
            End If
        End If
    End Sub

    Private Sub ButDPcancel_Click(sender As Object, e As EventArgs) Handles ButDPcancel.Click
        DeleteGroupBox3()
    End Sub

    ''' <summary>
    ''' Hides and clears the edit panel and gives the grid back its full height of 20 rows, matching
    ''' the Rhigh calculation in FillDGVDrinkPers.
    ''' </summary>
    Sub DeleteGroupBox3()
        GroupBox3.Visible = False
        TxtIDdp.Text = ""
        txtSprache1.Text = ""
        txtSprache2.Text = ""
        CBoffDuty.Checked = False
        CBtime.Checked = False
        CBprint.Checked = False
        DGVDrinkPers.Height = Rhigh * 20
        ButDPcancel.Visible = False
    End Sub

    Private Sub TxtIDdp_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtIDdp.KeyDown
        ' Key code 13 is Enter, which moves on to the first name field.
        If e.KeyCode = 13 Then
            txtSprache1.Focus()
        End If
    End Sub

    Private Sub TxtIDdp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtIDdp.KeyPress
        Dim ANSIValue As Integer = Asc(e.KeyChar)
        ' Lets only the digits 0 to 9 and backspace through, so a typed id is a whole number.
        If Not (ANSIValue >= 48 AndAlso ANSIValue <= 57) AndAlso Not ANSIValue = 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Warns when the typed id is already used, first in LadyT and then in UallT. A new entry is
    ''' always checked; an edited entry is checked only when its id differs from the original in
    ''' lblnewDP. ButDPsave does not repeat this check.
    ''' </summary>
    Private Sub TxtIDdp_LostFocus(sender As Object, e As EventArgs) Handles TxtIDdp.LostFocus
        If TxtIDdp.Text = "" Then
            Exit Sub
        End If
        If Val(lblnewDP.Text) = 0 Then
            Dim TMP As New DataView(LadyT)
            TMP.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
            If TMP.Count > 0 Then
                ' For example, typing 7 when LadyT already holds id 7 shows the shared message,
                ' then "7 = " and that row's name, and puts focus back on the id field.
                Msg = getCaption(idLang, "MS30") & vbNewLine & TxtIDdp.Text & " = " & TMP(0).Item("nameengl").ToString ' account number has been used already
                MsgOK = getCaption(idLang, "b017") 'ok
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                TxtIDdp.Focus()
            Else
                Dim TMP2 As New DataView(UallT)
                TMP2.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                If TMP2.Count > 0 Then
                    ' A clash found in UallT is shown the same way, with the caption l160 added in
                    ' brackets.
                    Msg = getCaption(idLang, "MS30") & vbNewLine & TxtIDdp.Text & " = " & TMP2(0).Item("nameengl").ToString & "  (" & getCaption(idLang, "l160") & ")" ' account number has been used already
                    MsgOK = getCaption(idLang, "b017") 'ok
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    TxtIDdp.Focus()
                Else
                End If
            End If
        Else
            If TxtIDdp.Text <> lblnewDP.Text Then
                Dim TMP As New DataView(LadyT)
                TMP.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                If TMP.Count > 0 Then
                    Msg = getCaption(idLang, "MS30") & vbNewLine & TxtIDdp.Text & " = " & TMP(0).Item("nameengl").ToString
                    MsgOK = getCaption(idLang, "b017") 'ok
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    TxtIDdp.Focus()
                    Exit Sub
                Else
                    Dim TMP2 As New DataView(UallT)
                    TMP2.RowFilter = "id = '" & Val(TxtIDdp.Text) & "'"
                    If TMP2.Count > 0 Then
                        Msg = getCaption(idLang, "MS30") & vbNewLine & TxtIDdp.Text & " = " & TMP2(0).Item("nameengl").ToString & "  (" & getCaption(idLang, "l160") & ")" ' account number has been used already
                        MsgOK = getCaption(idLang, "b017") 'ok
                        MsgFarbe = Color.Blue
                        frmXmessage.ShowDialog()
                        TxtIDdp.Focus()
                    Else
                    End If
                End If
            Else
                'ok
            End If
        End If
    End Sub

    Private Sub txtSprache1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSprache1.KeyDown
        If e.KeyCode = 13 Then
            txtSprache2.Focus()
        End If
        ' The quote key queues a backspace that removes the quote character this key just typed,
        ' so names never contain it.
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
    End Sub

    Private Sub txtSprache2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSprache2.KeyDown
        If e.KeyCode = 13 Then
            ButDPsave.Focus()
        End If
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
    End Sub

    ''' <summary>
    ''' Validates the panel and then takes one of three paths chosen by lblnewDP: an insert when it
    ''' is 0, a delete plus insert when the id was changed, or an update of the same id. On success
    ''' it closes the connection, refreshes the data and closes the panel.
    ''' </summary>
    Private Sub ButDPsave_Click(sender As Object, e As EventArgs) Handles ButDPsave.Click
        If TxtIDdp.Text = "" Then
            Msg = getCaption(idLang, "MS30")
            MsgOK = getCaption(idLang, "b017") 'ok
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            TxtIDdp.Focus()
            Exit Sub
        End If
        ' If only one name is filled in, it is copied into the other. A message appears only when
        ' both are empty.
        If txtSprache1.Text = "" And txtSprache2.Text <> "" Then
            txtSprache1.Text = txtSprache2.Text
        ElseIf txtSprache2.Text = "" And txtSprache1.Text <> "" Then
            txtSprache2.Text = txtSprache1.Text
        End If
        If txtSprache1.Text = "" Then
            Msg = getCaption(idLang, "MS31")
            MsgOK = getCaption(idLang, "b017") 'ok
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtSprache1.Focus()
            Exit Sub
        End If

        SQLconn1.Open()
        If lblnewDP.Text = 0 Then '    NEW DRINKPERSON
            sqlite_cmd = SQLconn1.CreateCommand
            ' The names go in as parameters, while the id and the three flags are written straight
            ' into the text. CheckState gives 0 for unchecked and 1 for checked.
            sqlite_cmd.CommandText = "Insert Into DrinkPerson (id, namethai, nameengl, OffDut, TimeRec, PriVouch)values (" & Val(Trim(TxtIDdp.Text)) & "," & _
                                     " @namethai," & _
                                     " @nameengl," & _
                                     CBoffDuty.CheckState & "," & _
                                     CBtime.CheckState & "," & _
                                     CBprint.CheckState & ")"
            sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtSprache2.Text))
            sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtSprache1.Text))
            CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                ShowDbError(ex.Message)
                Exit Sub
            End Try
            DeleteTXT()
        Else
            ' Changing the id replaces the row: for example, editing id 5 into 8 deletes row 5 and
            ' inserts row 8 in one transaction.
            If TxtIDdp.Text <> lblnewDP.Text Then  '        changed id

                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "delete from DrinkPerson where id = " & Val(lblnewDP.Text) & ""
                CreateTXT()
                Dim trans As SQLiteTransaction = SQLconn1.BeginTransaction()
                sqlite_cmd.Transaction = trans
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' The same command object is reused for the insert, so the name parameters are
                ' added only after the delete has run.
                sqlite_cmd.CommandText = "Insert Into DrinkPerson (id, namethai, nameengl, OffDut, TimeRec, PriVouch)values (" & Val(TxtIDdp.Text) & "," & _
                                         " @namethai," & _
                                         " @nameengl," & _
                                         CBoffDuty.CheckState & "," & _
                                         CBtime.CheckState & "," & _
                                         CBprint.CheckState & ")"
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtSprache2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtSprache1.Text))
                Try
                    sqlite_cmd.ExecuteNonQuery()
                    trans.Commit()
                Catch ex As Exception
                    ' Rolling back also undoes the delete, so the old row survives if the new id
                    ' cannot be inserted.
                    trans.Rollback()
                    SQLconn1.Close()
                    DeleteTXT()
                    ShowDbError(ex.Message)
                    Exit Sub
                End Try
                DeleteTXT()
            Else                                                '       update DrinkPerson
                sqlite_cmd = SQLconn1.CreateCommand
                sqlite_cmd.CommandText = "Update DrinkPerson set namethai = @namethai," & _
                                         " nameengl = @nameengl," & _
                                         "OffDut = " & CBoffDuty.CheckState & "," & _
                                         " TimeRec = " & CBtime.CheckState & "," & _
                                         " PriVouch = " & CBprint.CheckState & _
                                         " where id = " & Val(TxtIDdp.Text) & ""
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtSprache2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtSprache1.Text))
                CreateTXT()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    ShowDbError(ex.Message)
                    Exit Sub
                End Try
                DeleteTXT()
            End If
        End If

        SQLconn1.Close()
        FillLadyBoys()
        FillDGVDrinkPers()
        DeleteGroupBox3()
    End Sub

    ''' <summary>
    ''' Shows the happy hour panel, loads the stored days and times, fills its grid, resets
    ''' GroupBox4 through DeleteGroupBox4 and applies ChangeLang.
    ''' </summary>
    Private Sub ButHappy_Click(sender As Object, e As EventArgs) Handles ButHappy.Click
        DGVTabNr = 0
        GBvisible()
        GBoxHappy.Location = New Point(lblPlace.Location.X, lblPlace.Location.Y)
        GBoxHappy.Visible = True
        FillDayTime()
        FillDGVhh()
        DeleteGroupBox4()
        ChangeLang()
    End Sub

    ''' <summary>
    ''' Maps day1 to CBsonntag, through each day in turn, up to day7 to CBsamstag, and shows HHvon
    ''' and HHbis as 24-hour "HH:mm" text.
    ''' </summary>
    Sub FillDayTime()
        CBsonntag.Checked = day1
        CBmonday.Checked = day2
        CBdienstag.Checked = day3
        CBmittwoch.Checked = day4
        CBdonnerstag.Checked = day5
        CBfreitag.Checked = day6
        CBsamstag.Checked = day7
        MTBvon.Text = Format(HHvon, "HH:mm")
        MTBbis.Text = Format(HHbis, "HH:mm")
    End Sub

    ''' <summary>
    ''' Converting the text to Date raises an error for anything that is not a valid time. The error
    ''' jumps to L0, which shows Zeitfehler and selects the text for correcting, while a value such
    ''' as "17:30" passes silently.
    ''' </summary>
    Private Sub MTBvon_LostFocus(sender As Object, e As EventArgs) Handles MTBvon.LostFocus
        On Error GoTo L0
        Dim d1 As Date
        d1 = MTBvon.Text
        Exit Sub
L0:
        Msg = getCaption(idLang, "Zeitfehler")
        MsgOK = getCaption(idLang, "b017") 'ok
        MsgFarbe = Color.Blue
        frmXmessage.ShowDialog()
        MTBvon.Focus()
        MTBvon.SelectAll()
    End Sub

    Private Sub MTBbis_LostFocus(sender As Object, e As EventArgs) Handles MTBbis.LostFocus
        On Error GoTo L0
        Dim d1 As Date
        d1 = MTBbis.Text
        Exit Sub
L0:
        Msg = getCaption(idLang, "Zeitfehler")
        MsgOK = getCaption(idLang, "b017") 'ok
        MsgFarbe = Color.Blue
        frmXmessage.ShowDialog()
        MTBbis.Focus()
        MTBbis.SelectAll()
    End Sub

    ''' <summary>
    ''' Saves all seven day flags and both times into zOption, then reloads them through
    ''' fillUserFelder and FillDayTime.
    ''' </summary>
    Private Sub ButHHtimeSave_Click(sender As Object, e As EventArgs) Handles ButHHtimeSave.Click
        Dim use As Integer = 0
        If CBsonntag.Checked = True Or CBmonday.Checked = True Or CBdienstag.Checked = True Or CBmittwoch.Checked = True Or CBdonnerstag.Checked = True Or CBfreitag.Checked = True Or CBsamstag.Checked = True Then
            use = 1
        End If
        ' "  :" is the masked box with nothing typed in, and it becomes Nothing. Nothing then
        ' equals "" in the test below and is written as an empty string into the statement.
        Dim von As String = IIf(MTBvon.Text = "  :", Nothing, MTBvon.Text)
        Dim bis As String = IIf(MTBbis.Text = "  :", Nothing, MTBbis.Text)
        ' use is 1 only when at least one day is ticked and both times are filled in. For example,
        ' Monday ticked with from 17:00 and an empty to gives 0.
        If von = "" Or bis = "" Then
            use = 0
        End If
        sqlite_cmd = SQLconn1.CreateCommand
        ' The statement has no WHERE clause, so it writes every row of zOption.
        sqlite_cmd.CommandText = "Update zOption set day1 = " & CBsonntag.CheckState & ", day2 = " & CBmonday.CheckState & ", day3 = " & CBdienstag.CheckState & _
                                 ", day4 = " & CBmittwoch.CheckState & ", day5 = " & CBdonnerstag.CheckState & ", day6 = " & CBfreitag.CheckState & _
                                 ",day7 =  " & CBsamstag.CheckState & ", xfrom = '" & von & "', [to] = '" & bis & "', use = " & use & ""
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            ShowDbError(ex.Message)
        End Try
        SQLconn1.Close()
        DeleteTXT()
        fillUserFelder()
        FillDayTime()
    End Sub

    ''' <summary>
    ''' Shows a database error through the shared message dialog in red with a single OK button.
    ''' </summary>
    Private Sub ShowDbError(ByVal text As String)
        Msg = text
        MsgOK = getCaption(idLang, "b017") 'ok
        MsgFarbe = Color.Red
        frmXmessage.ShowDialog()
    End Sub

End Class
