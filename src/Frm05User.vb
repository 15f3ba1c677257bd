''' <summary>
''' A dialog that creates or edits one row of the user table. IstNeu holds 0 for a new user or the
''' id of the user being edited. Load fills the fields from the in-memory table UallT, and the role
''' checkboxes keep a ladder of rights. Save checks the input, then inserts or updates the row
''' through SQLconn1 and refreshes FillUsers and the admin grid. Timer2 on Frm05AdminMain is stopped
''' while the dialog is open and is restarted on close only when Addi is set.
''' </summary>
Public Class Frm05User

    Private Sub Frm05User_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into a Tab keystroke so focus moves to the next control, and an
        ' OemQuotes key press is answered with a backspace keystroke.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.OemQuotes Then
            SendKeys.Send("{BS}")
        End If
    End Sub

    Private Sub Frm05User_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Stopped for the life of the dialog; FormClosed restarts it only when Addi is True, so
        ' closing without Addi leaves it stopped.
        Frm05AdminMain.Timer2.Stop()
        Me.Text = GetCaption(idLang, "l160") '// Setup User  
        CaptionX(Me)
        Label1.Text = GetCaption(idLang, "k007") & " - " & GetCaption(idLang, "name") '"Name1"
        Label2.Text = GetCaption(idLang, "k006") & " - " & GetCaption(idLang, "name") '"Name2"
        Label3.Text = GetCaption(idLang, "g103") & " - " & GetCaption(idLang, "MS34") '"PW"
        ' IstNeu.Text is compared with a number, so "0" selects the new-user branch and any other
        ' id selects edit.
        If IstNeu.Text = 0 Then
            ' Sorting by id descending puts the highest id in row 0, so the proposed id is max +
            ' 1: ids 1, 4, 7 give 8. UallT must hold at least one row here.
            Dim DViewFt As New DataView(UallT) With {.Sort = "id DESC"}
            TxtID.Text = DViewFt(0)("id") + 1
            TxtName1.Text = ""
            TxtName2.Text = ""
            TxtPW.Text = ""
            CBprintBill.Checked = False
            CBCashier.Checked = False
            CBadmin.Checked = False
            CBboss.Checked = False
            CBonlyTime.Checked = False
            ' AddiNr "0" with an empty Addimat label is the "no key" state, the same state
            ' PictureBox2 restores.
            TBaddiNr.Text = "0"
            LblAddiNummer.Text = ""
            If Addi Then
                GBaddi.Text = "ADDIMAT" & " - " & GetCaption(idLang, "TKkey") '"key"
                GBaddi.Visible = True
            End If
        Else
            ' Expects exactly one row whose id matches IstNeu, and reads row 0 for every field.
            Dim DViewFt As New DataView(UallT) With {.RowFilter = "id = " & IstNeu.Text & ""}

            TxtID.Text = DViewFt(0)("id").ToString
            TxtName1.Text = DViewFt(0)("nameengl").ToString
            TxtName2.Text = DViewFt(0)("namethai").ToString
            TxtPW.Text = DViewFt(0)("passwort").ToString
            ' The flag columns are converted to Boolean, and save writes them back as CheckState
            ' values 0 or 1.
            CBprintBill.Checked = DViewFt(0)("bill")
            CBCashier.Checked = DViewFt(0)("Cashier")
            CBadmin.Checked = DViewFt(0)("admin")
            CBboss.Checked = DViewFt(0)("Boss")
            CBonlyTime.Checked = DViewFt(0)("OnlyTime")
            TBaddiNr.Text = DViewFt(0)("AddiNr")
            LblAddiNummer.Text = DViewFt(0)("Addimat")
            ' In edit mode the key group also shows when the NFC reader with this exact name is
            ' present, not only when Addi is set.
            If Addi Or NFCname = "ACS ACR122 0" Then
                GBaddi.Text = GetCaption(idLang, "TKkey") & " or Card" '"key or card"
                GBaddi.Visible = True
            End If
        End If

        ' "TKonlyTimeSt" - Dieser User kann nur auf der Stampuhr (TimeKeeper) ein-/ausstempeln

    End Sub

    ''' <summary>
    ''' Clears all five role boxes so each click handler can rebuild the ladder from nothing.
    ''' </summary>
    Public Sub Unselect()
        If CBprintBill.Checked = True Then
            CBprintBill.Checked = False
        End If
        If CBCashier.Checked = True Then
            CBCashier.Checked = False
        End If
        If CBadmin.Checked = True Then
            CBadmin.Checked = False
        End If
        If CBboss.Checked = True Then
            CBboss.Checked = False
        End If
        If CBonlyTime.Checked = True Then
            CBonlyTime.Checked = False
        End If
    End Sub

    Private Sub TxtID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtID.LostFocus
        ' Val gives 0 for empty, non-numeric or zero input, and all three are refused with focus
        ' kept in the box.
        If Val(TxtID.Text) = 0 Then
            TxtID.Text = ""
            TxtID.Focus()
            Exit Sub
        End If
        ' Only new users are checked here; an edited id is checked again on save.
        If IstNeu.Text = 0 Then
            Dim dv As New DataView(UallT) With {.RowFilter = "id = " & TxtID.Text & ""}
            If dv.Count > 0 Then
                Msg = GetCaption(idLang, "MS30") '"Die ID existiert bereits."
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtID.Text = ""
                TxtID.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TxtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtID.KeyPress
        ' Only the digits 0–9 (codes 48–57) and backspace (8) get through; any other key press is
        ' swallowed by setting Handled.
        Dim ch As Integer = Asc(e.KeyChar)
        If (ch >= 48 AndAlso ch <= 57) OrElse ch = 8 Then
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TxtPW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPW.KeyPress
        ' The password has the same digits-only rule as the id.
        Dim ch As Integer = Asc(e.KeyChar)
        If (ch >= 48 AndAlso ch <= 57) OrElse ch = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtName1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName1.LostFocus
        ' Apostrophes become backquotes so the name can sit inside the single-quoted RowFilter
        ' used on save without ending the literal.
        TxtName1.Text = Replace(TxtName1.Text, "'", "`")
    End Sub

    Private Sub TxtName2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtName2.LostFocus
        TxtName2.Text = Replace(TxtName2.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Checked already holds the new state when Click runs. Bill is the lowest rung, so checking it
    ''' leaves only bill, and unchecking it clears every role.
    ''' </summary>
    Private Sub CBprintBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBprintBill.Click
        If CBprintBill.Checked = False Then
            Unselect()
        Else
            Unselect()
            CBprintBill.Checked = True   '// bill
        End If
    End Sub

    ''' <summary>
    ''' Cashier implies bill. Unchecking cashier still leaves bill checked, and checking it clears
    ''' admin and boss.
    ''' </summary>
    Private Sub CBCashier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBCashier.Click
        If CBCashier.Checked = False Then
            Unselect()
            CBprintBill.Checked = True   '// bill
        Else
            Unselect()
            CBprintBill.Checked = True   '// bill
            CBCashier.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Admin implies cashier and bill. Clicking admin off leaves bill plus cashier; clicking it on
    ''' gives bill, cashier and admin.
    ''' </summary>
    Private Sub CBadmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBadmin.Click
        If CBadmin.Checked = False Then
            Unselect()
            CBprintBill.Checked = True   '// bill
            CBCashier.Checked = True '// Cashier
        Else
            Unselect()
            CBprintBill.Checked = True   '// bill
            CBCashier.Checked = True '// Cashier
            CBadmin.Checked = True   '// admin
        End If
    End Sub

    ''' <summary>
    ''' Boss is the top rung and checks all three lower roles. Unchecking boss keeps bill, cashier
    ''' and admin.
    ''' </summary>
    Private Sub CBboss_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBboss.Click
        If CBboss.Checked = False Then
            Unselect()
            CBprintBill.Checked = True   '// bill
            CBCashier.Checked = True '// Cashier
            CBadmin.Checked = True   '// admin
        Else
            Unselect()
            CBprintBill.Checked = True   '// bill
            CBCashier.Checked = True '// Cashier
            CBadmin.Checked = True   '// admin
            CBboss.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' OnlyTime excludes every other role, since Unselect runs before it is set.
    ''' </summary>
    Private Sub CBonlyTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBonlyTime.Click
        If CBonlyTime.Checked = False Then
            Unselect()
        Else
            Unselect()
            CBonlyTime.Checked = True
        End If
    End Sub

    Private Sub ButUsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUsSave.Click

        sqlite_cmd = SQLconn1.CreateCommand()
        ' Summing the 0/1 boss column counts the boss users. The guard below runs only when
        ' exactly one exists.
        sqlite_cmd.CommandText = "SELECT SUM(boss) AS AnzBoss FROM user"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR("AnzBoss") = 1 Then
            sqlR.Close()

            sqlite_cmd = SQLconn1.CreateCommand()
            Dim Pa As Integer = Val(TxtID.Text)
            ' The row is looked up by the id typed in TxtID, not by IstNeu.
            sqlite_cmd.CommandText = "SELECT * FROM user Where id =  " & Pa & ""
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If sqlR.HasRows Then
                ' The empty branch lets the save go on when the sole boss keeps the boss flag and
                ' has a name and password.
                If sqlR("Boss") = 1 And Len(TxtName1.Text) > 0 And Len(TxtPW.Text) > 0 And CBboss.CheckState = CheckState.Checked Then
                Else
                    ' Otherwise, if this row is the sole boss, the dialog closes without saving
                    ' and the message appears, so the last boss cannot lose the flag or be saved
                    ' blank.
                    If sqlR("Boss") = 1 Then
                        sqlR.Close()
                        SQLconn1.Close()
                        Me.Close()
                        Msg = GetCaption(idLang, "Onli1Boss")
                        MsgOK = GetCaption(idLang, "b017") '// OK
                        MsgFarbe = Drawing.Color.Blue
                        FrmXmessage.ShowDialog()

                        Exit Sub
                    End If
                End If
            End If

        End If
        ' Closes the reader left open by either path above, including when the boss count is not
        ' 1.
        sqlR.Close()
        SQLconn1.Close()

        If TxtID.Text = "" Then
            Msg = GetCaption(idLang, "MS30")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtID.Focus()
            Exit Sub
        End If

        ' A missing name is filled from the other one. Only when both are empty does the check
        ' below stop the save.
        If TxtName1.Text = "" And TxtName2.Text <> "" Then
            TxtName1.Text = TxtName2.Text
        End If

        If TxtName2.Text = "" And TxtName1.Text <> "" Then
            TxtName2.Text = TxtName1.Text
        End If

        If TxtName1.Text = "" Then
            Msg = GetCaption(idLang, "MS31") & " >> " & Label1.Text & " <<"
            'MS31 Eintrag fehlt
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtName1.Focus()
            Exit Sub
        End If

        If IstNeu.Text = 0 Then
            ' Name uniqueness is checked only for new users, and only against the nameengl column.
            Dim dvG As New DataView(UallT) With {.RowFilter = "nameengl = '" & TxtName1.Text & "'"}
            If dvG.Count > 0 Then
                Msg = GetCaption(idLang, "MS31") & " >> " & GetCaption(idLang, "MS38") & " <<"
                ' MS31 Eintrag fehlt, Schon vorhanden
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                ' Clears the second name, which may have been copied from the first just above.
                TxtName2.Text = ""
                TxtName1.Focus()
                Exit Sub
            End If
        End If

        ' Every role except OnlyTime checks bill, so every such role needs a password.
        If CBprintBill.Checked = True And TxtPW.Text = "" Then
            Msg = GetCaption(idLang, "MS31") & " >> " & GetCaption(idLang, "g103") & " <<" ' PW 
            'MS31 Eintrag fehlt
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            FrmXmessage.ShowDialog()
            TxtPW.Focus()
            Exit Sub
        End If

        '' Neue ID??
        If Not TxtID.Text = IstNeu.Text Then

            Dim dv As New DataView(UallT) With {.RowFilter = "id = " & TxtID.Text & ""}
            If dv.Count > 0 Then
                Msg = GetCaption(idLang, "MS30") & " >> " & GetCaption(idLang, "MS38") & " <<" '"Die ID existiert bereits. MS38(schon vorhanden"
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                TxtID.Text = ""
                TxtID.Focus()
                Exit Sub
            End If
        End If

        ' Role flags and AddiNr are concatenated as numbers, while names, password and key go in
        ' as trimmed parameters.
        If IstNeu.Text = 0 Then
            sqlite_cmd = SQLconn1.CreateCommand()
            sqlite_cmd.CommandText = "Insert Into user (id, namethai, nameengl, passwort, bill, Cashier, admin, Boss, OnlyTime, AddiNr, Addimat)" _
                     & "values (" _
                     & Trim(TxtID.Text) & ", " _
                     & "@namethai, " _
                     & "@nameengl, " _
                     & "@passwort," _
                     & CBprintBill.CheckState & "," _
                     & CBCashier.CheckState & "," _
                     & CBadmin.CheckState & "," _
                     & CBboss.CheckState & "," _
                     & CBonlyTime.CheckState & ", " _
                     & Val(TBaddiNr.Text) & ", " _
                     & "@addimat)"
            sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtName2.Text))
            sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtName1.Text))
            sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(TxtPW.Text))
            sqlite_cmd.Parameters.AddWithValue("@addimat", Trim(LblAddiNummer.Text))
            ' CreateTXT is called before the write, and DeleteTXT runs on both the success path
            ' and the failure path.
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
        Else
            sqlite_cmd = SQLconn1.CreateCommand()
            ' Matches the row by its original id in IstNeu and writes TxtID into id, so an edit
            ' can renumber the user.
            sqlite_cmd.CommandText = "Update User set" & " id =" & Trim(TxtID.Text) & ", namethai = @namethai, nameengl = @nameengl, passwort = @passwort,bill = " & CBprintBill.CheckState & ", Cashier = " & CBCashier.CheckState & ", admin = " & CBadmin.CheckState & ", Boss = " & CBboss.CheckState & ", OnlyTime = " & CBonlyTime.CheckState & ", AddiNr = " & Val(TBaddiNr.Text) & ", Addimat = @addimat where id = " & IstNeu.Text & ""
            sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(TxtName2.Text))
            sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(TxtName1.Text))
            sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(TxtPW.Text))
            sqlite_cmd.Parameters.AddWithValue("@addimat", Trim(LblAddiNummer.Text))
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                Msg = ex.Message
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                Exit Sub
            End Try
            SQLconn1.Close()
            DeleteTXT()
        End If
        ' Both refreshes run only after a successful insert or update.
        Me.Close()
        FillUsers()
        Frm05AdminMain.FillDGVUser()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Removes the key assignment; save then writes AddiNr 0 and an empty Addimat.
        TBaddiNr.Text = "0"
        LblAddiNummer.Text = ""
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim Keyy As String = ""
        ' A key from AddiLog wins over one from NFCid. Either value is taken only when it is
        ' longer than 3 characters, otherwise Keyy stays empty.
        If Len(AddiLog) > 3 Then
            Keyy = AddiLog
        ElseIf Len(NFCid) > 3 Then
            Keyy = NFCid
        End If
        ' A time-clock-only user cannot be given a key.
        If CBonlyTime.Checked = True Then
            Msg = GetCaption(idLang, "TKnotTime") ': "If you have CheckBox (TRUE) in row 'Only Time', then you can not use Key for Cash."
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()

        Else
            ' Keyy is either empty or longer than 3 characters, so this catches the case where no
            ' key was read.
            If Len(Keyy) < 3 Then
                Msg = GetCaption(idLang, "TKnoKey") ': "Please, hold the Area cis3 key to Scanner"
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
            Else
                If Keyy <> "" Then
                    ' Searches every user, including the one being edited, and names the first
                    ' user that already holds this key.
                    Dim dvKey As New DataView(UallT) With {.RowFilter = "Addimat = '" & Keyy & "'"}
                    If dvKey.Count > 0 Then
                        Msg = GetCaption(idLang, "TKkeyLeo") & vbNewLine & dvKey.Item(0)("nameengl").ToString '"An area cis3 key is already entered for this user."
                        MsgOK = GetCaption(idLang, "b017")
                        MsgFarbe = Color.Red
                        FrmXmessage.ShowDialog()
                    Else
                        ' The key is only held in the label until save writes it to the Addimat
                        ' column.
                        LblAddiNummer.Text = Keyy
                        TBaddiNr.Select()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Frm05User_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Mirrors the Stop in Load, restarting the timer only when Addi is set. This runs for
        ' Cancel, Save and the early close in the boss guard.
        If Addi Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub

    Private Sub ButUsCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUsCancel.Click
        ' Closes without writing anything.
        Me.Close()
    End Sub
End Class
