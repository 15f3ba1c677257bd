Imports Larcom.ReSize
Imports System.Data.SQLite

''' <summary>
''' Edit form for one row of the user table. IstNeu.Text holds 0 for a new user, or else the id of
''' the row being edited. Load fills the fields from UallT, the role boxes are kept in a chain by
''' their Click handlers, and the save button checks the input against UallT and the database before
''' it runs an INSERT or UPDATE on SQLconn1.
''' </summary>
Public Class frm05User
    'Usereingabe

    Private Sub frm05User_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is sent on as Tab so that Enter moves to the next field.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
        ' A Backspace is sent after the quote key, so the quote just typed is removed again.
        If e.KeyCode = Keys.OemQuotes Then SendKeys.Send("{BS}")

    End Sub

    Private Sub frm05User_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 on the admin main form always stops while this form is open, but FormClosed
        ' restarts it only when Addi is set.
        frm05AdminMain.Timer2.Stop()

        Me.Text = getCaption(idLang, "l160")
        captionX(Me)

        Label1.Text = getCaption(idLang, "k007") & " - " & getCaption(idLang, "name")
        Label2.Text = getCaption(idLang, "k006") & " - " & getCaption(idLang, "name")
        Label3.Text = getCaption(idLang, "g103") & " - " & getCaption(idLang, "MS34")

        ' IstNeu.Text compared to 0 picks the branch: 0 starts an empty new user, any other value
        ' loads that id from UallT.
        If IstNeu.Text = 0 Then     'neu
            ' The new id is one more than the highest id in UallT, found by sorting descending and
            ' taking row 0; e.g. ids 1, 2 and 7 give 8.
            Dim mView As New DataView(UallT)
            mView.Sort = "id DESC"
            txtID.Text = mView.Item(0)("id") + 1
            txtName1.Text = ""
            txtName2.Text = ""
            txtPW.Text = ""
            CBprintBill.Checked = False
            CBCashier.Checked = False
            CBadmin.Checked = False
            CBboss.Checked = False
            CBonlyTime.Checked = False
            ' A key number of 0 and an empty key label mean no key is assigned, the same values
            ' PictureBox2 sets when clearing.
            TBaddiNr.Text = "0"
            lblAddiNummer.Text = ""

            ' The key group box is made visible only when Addi is set.
            If Addi Then
                GBaddi.Text = "ADDIMAT - " & getCaption(idLang, "TKkey")
                GBaddi.Visible = True
            End If


        Else                        'anpassen
            Dim mView As New DataView(UallT)
            ' The row is found by filtering UallT on the id held in IstNeu; Item(0) is taken as
            ' the one matching row.
            mView.RowFilter = "id = " & IstNeu.Text & ""
            txtID.Text = mView.Item(0)("id").ToString
            txtName1.Text = mView.Item(0)("nameengl").ToString
            txtName2.Text = mView.Item(0)("namethai").ToString
            txtPW.Text = mView.Item(0)("passwort").ToString
            ' The role columns are stored as integers and turned into Booleans with CBool, so any
            ' nonzero value checks the box.
            CBprintBill.Checked = CBool(mView.Item(0)("bill"))
            CBCashier.Checked = CBool(mView.Item(0)("Cashier"))
            CBadmin.Checked = CBool(mView.Item(0)("admin"))
            CBboss.Checked = CBool(mView.Item(0)("Boss"))
            CBonlyTime.Checked = CBool(mView.Item(0)("OnlyTime"))
            TBaddiNr.Text = mView.Item(0)("AddiNr")
            lblAddiNummer.Text = mView.Item(0)("Addimat")
            If Addi Then
                GBaddi.Text = "ADDIMAT - " & getCaption(idLang, "TKkey")
                GBaddi.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears all five role boxes; each role's Click handler calls this first and then re-checks
    ''' only the boxes that role implies.
    ''' </summary>
    Sub Unselect()
        If CBprintBill.Checked Then CBprintBill.Checked = False
        If CBCashier.Checked Then CBCashier.Checked = False
        If CBadmin.Checked Then CBadmin.Checked = False
        If CBboss.Checked Then CBboss.Checked = False
        If CBonlyTime.Checked Then CBonlyTime.Checked = False
    End Sub

    Private Sub txtID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtID.LostFocus
        ' Val gives 0 for blank or non-numeric text, so an empty field or an id of 0 is cleared
        ' and focus stays in the box.
        If Val(txtID.Text) = 0 Then
            txtID.Text = ""
            txtID.Focus()
            Exit Sub
        End If
        ' Only a new user's typed id is checked against UallT here; when editing, the save button
        ' runs this check instead, and only if the id was changed.
        If IstNeu.Text = 0 Then
            Dim mView As New DataView(UallT)
            mView.RowFilter = "id = " & txtID.Text & ""
            If mView.Count > 0 Then
                Msg = getCaption(idLang, "MS30") 'bereits vergeben
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                txtID.Text = ""
                txtID.Focus()
            End If
        End If
    End Sub
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Only the digits 0 to 9 (codes 48 to 57) and Backspace (8) pass; setting Handled drops
        ' every other typed key.
        Select Case Asc(e.KeyChar)          'Numerisch  einschließlich BackSpace
            Case 48 To 57 : Exit Sub
            Case 8 : Exit Sub
            Case Else : e.Handled = True
        End Select
    End Sub
    ''' <summary>
    ''' Same rule as the id field: the password takes only digits and Backspace.
    ''' </summary>
    Private Sub txtPW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPW.KeyPress            'Numerisch  einschließlich BackSpace
        Select Case Asc(e.KeyChar)
            Case 48 To 57 : Exit Sub
            Case 8 : Exit Sub
            Case Else : e.Handled = True
        End Select
    End Sub

    Private Sub txtName1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName1.LostFocus
        ' Single quotes become backticks on leaving the field; the save path puts nameengl inside
        ' quotes in a RowFilter expression, where a quote would end the string.
        txtName1.Text = Replace(txtName1.Text, "'", "`")
    End Sub
    Private Sub txtName2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName2.LostFocus
        txtName2.Text = Replace(txtName2.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Roles form a chain: print bill, cashier, admin, boss. Checking a role also checks every
    ''' lower one, and unchecking it leaves only the lower ones set. By the time Click runs, Checked
    ''' already holds the new state. E.g. unchecking admin leaves bill and cashier checked.
    ''' </summary>
    Private Sub CBprintBill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBprintBill.Click
        If Not CBprintBill.Checked Then
            Unselect()

        Else
            Unselect()
            CBprintBill.Checked = True

        End If
    End Sub
    Private Sub CBCashier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBCashier.Click
        If Not CBCashier.Checked Then
            Unselect()
            CBprintBill.Checked = True


        Else
            Unselect()
            CBprintBill.Checked = True
            CBCashier.Checked = True
        End If
    End Sub
    Private Sub CBadmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBadmin.Click
        If Not CBadmin.Checked Then
            Unselect()
            CBprintBill.Checked = True
            CBCashier.Checked = True

        Else
            Unselect()
            CBprintBill.Checked = True
            CBCashier.Checked = True
            CBadmin.Checked = True
        End If
    End Sub
    Private Sub CBboss_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBboss.Click
        If Not CBboss.Checked Then
            Unselect()
            CBprintBill.Checked = True
            CBCashier.Checked = True
            CBadmin.Checked = True

        Else
            Unselect()
            CBprintBill.Checked = True
            CBCashier.Checked = True
            CBadmin.Checked = True
            CBboss.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' OnlyTime stands apart from the chain. Checking it clears every other role, and checking any
    ''' chain role clears it through Unselect.
    ''' </summary>
    Private Sub CBonlyTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBonlyTime.Click
        If Not CBonlyTime.Checked Then
            Unselect()

        Else
            Unselect()
            CBonlyTime.Checked = True

        End If
    End Sub

    Private Sub ButUsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUsSave.Click

        '---------Boss suchen für Konfiguration einfach-----------------------------------------------------------------
        sqlite_cmd = SQLconn1.CreateCommand
        ' SUM(boss) counts the users flagged as boss, since the column is saved as 0 or 1 from the
        ' box's CheckState.
        sqlite_cmd.CommandText = "SELECT SUM(boss) AS AnzBoss FROM user"
        SQLconn1.Open()

        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' When there is exactly one boss and the entered id is that boss's row, the save goes on
        ' only if name and password are filled and Boss stays checked. Otherwise the form closes
        ' and the only-one-boss message is shown. E.g. editing the single boss and unchecking Boss
        ' is refused.
        If sqlR("AnzBoss") = 1 Then
            sqlR.Close()
            sqlite_cmd = SQLconn1.CreateCommand
            Dim mView As Integer = CInt(Val(txtID.Text))
            sqlite_cmd.CommandText = "SELECT * FROM user Where id =  " & mView & ""
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            If sqlR.HasRows Then
                If sqlR("Boss") = 1 And Len(txtName1.Text) > 0 And Len(txtPW.Text) > 0 And CBboss.CheckState = CheckState.Checked Then

                Else
                    If sqlR("Boss") = 1 Then
                        sqlR.Close()
                        SQLconn1.Close()
                        Me.Close()
                        Msg = getCaption(idLang, "Onli1Boss") 'nur 1 Boss möglich
                        MsgOK = getCaption(idLang, "b017")
                        MsgFarbe = Color.Blue
                        frmXmessage.ShowDialog()
                        Exit Sub
                    End If
                End If
            End If
        End If
        '----------------------------------------------------------------------------

        sqlR.Close()
        SQLconn1.Close()


        ' The message key here is the same one used for an id that is already taken.
        If txtID.Text = "" Then
            Msg = getCaption(idLang, "MS30") ' eine Nummer eingeben
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtID.Focus()
            Exit Sub
        End If
        ' A name given in only one of the two fields is copied into the other. The save is refused
        ' only when both are blank.
        If txtName1.Text = "" And txtName2.Text <> "" Then txtName1.Text = txtName2.Text
        If txtName2.Text = "" And txtName1.Text <> "" Then txtName2.Text = txtName1.Text
        If txtName1.Text = "" Then
            Msg = getCaption(idLang, "MS31") & " >> " & Label1.Text & " <<" 'keine Angabe machen möglich
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtName1.Focus()
            Exit Sub
        End If

        ' For a new user, nameengl must not already exist in UallT. On a match, txtName2 is
        ' cleared and focus returns to the first name.
        If IstNeu.Text = 0 Then
            Dim mView As New DataView(UallT)
            mView.RowFilter = "nameengl = '" & txtName1.Text & "'"
            If mView.Count > 0 Then
                Msg = getCaption(idLang, "MS31") & " >> " & getCaption(idLang, "MS38") & " <<" 'keine Angabe machen möglich ; existiert bereits
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                txtName2.Text = ""
                txtName1.Focus()
                Exit Sub
            End If

        End If

        ' A user with print bill needs a password, and so does every higher role since they imply
        ' it. Only users without it, such as OnlyTime, may have a blank password.
        If CBprintBill.Checked And txtPW.Text = "" Then
            Msg = getCaption(idLang, "MS31") & " >> " & getCaption(idLang, "g103") & " <<" 'keine Angabe machen möglich
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            txtPW.Focus()
            Exit Sub
        Else
            ' The string comparison is true for every new user (IstNeu is "0"), and for an edit
            ' only when the id was changed. Either way the new id must not already be in UallT.
            If Not txtID.Text = IstNeu.Text Then
                Dim mView As New DataView(UallT)
                mView.RowFilter = "id = " & txtID.Text & ""
                If mView.Count > 0 Then
                    Msg = getCaption(idLang, "MS30") & " >> " & getCaption(idLang, "MS38") & " <<" 'keine Angabe machen möglich ; existiert bereits
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    txtID.Text = ""
                    txtID.Focus()
                    Exit Sub
                End If
            End If


            If IstNeu.Text = 0 Then
                sqlite_cmd = SQLconn1.CreateCommand
                ' The id, role flags and key number go into the SQL text as numbers, while names,
                ' password and key go in as parameters. CInt(CheckState) gives 1 for checked and 0
                ' for unchecked, and Val gives 0 for a non-numeric key number.
                sqlite_cmd.CommandText = "Insert Into user (id, namethai, nameengl, passwort, bill, Cashier, admin, Boss, OnlyTime, AddiNr, Addimat)" & _
                                    "values (" & Trim(txtID.Text) & ", @namethai, @nameengl, @passwort," & CInt(CBprintBill.CheckState) & "," & CInt(CBCashier.CheckState) & "," & CInt(CBadmin.CheckState) & "," & CInt(CBboss.CheckState) & "," & CInt(CBonlyTime.CheckState) & ", " & Val(TBaddiNr.Text) & ", @addimat)"
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtName2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtName1.Text))
                sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(txtPW.Text))
                sqlite_cmd.Parameters.AddWithValue("@addimat", Trim(lblAddiNummer.Text))
                ' CreateTXT runs before the write and DeleteTXT runs after it on both the success
                ' and the failure path, so the two always bracket the database write.
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                    Exit Sub
                End Try
                SQLconn1.Close()
                DeleteTXT()

            Else
                sqlite_cmd = SQLconn1.CreateCommand
                ' The UPDATE can move a user to a new id: it sets id from txtID and finds the old
                ' row by IstNeu. E.g. IstNeu 4 and txtID 9 turn row 4 into row 9.
                sqlite_cmd.CommandText = "Update User set id =" & Trim(txtID.Text) & ", " & _
                                    "namethai = @namethai, " & _
                                    "nameengl = @nameengl, " & _
                                    "passwort = @passwort," & _
                                    "bill = " & CInt(CBprintBill.CheckState) & ", " & _
                                    "Cashier = " & CInt(CBCashier.CheckState) & ", " & _
                                    "admin = " & CInt(CBadmin.CheckState) & ", " & _
                                    "Boss = " & CInt(CBboss.CheckState) & ", " & _
                                    "OnlyTime = " & CInt(CBonlyTime.CheckState) & ", " & _
                                    "AddiNr = " & Val(TBaddiNr.Text) & ", " & _
                                    "Addimat = @addimat" & _
                                    " where id = " & IstNeu.Text & ""
                sqlite_cmd.Parameters.AddWithValue("@namethai", Trim(txtName2.Text))
                sqlite_cmd.Parameters.AddWithValue("@nameengl", Trim(txtName1.Text))
                sqlite_cmd.Parameters.AddWithValue("@passwort", Trim(txtPW.Text))
                sqlite_cmd.Parameters.AddWithValue("@addimat", Trim(lblAddiNummer.Text))
                CreateTXT()
                SQLconn1.Open()
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                    SQLconn1.Close()
                    DeleteTXT()
                    Msg = ex.Message
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Red
                    frmXmessage.ShowDialog()
                    Exit Sub
                End Try

                SQLconn1.Close()
                DeleteTXT()
            End If

            ' The user lists are refilled only after a write that did not throw.
            Me.Close()
            FillUsers()
            frm05AdminMain.FillDGVUser()
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Clears the assigned key back to the new-user values: number 0 and an empty label.
        TBaddiNr.Text = "0"
        lblAddiNummer.Text = ""
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' An OnlyTime user cannot get a key, so only the message is shown.
        If CBonlyTime.Checked Then      'Zeiterfassung darf nicht benutzt werden mit addimat
            Msg = getCaption(idLang, "TKnotTime")    'Aufzeichnen im Zeiterfassungstabelle
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
        Else
            ' AddiLog needs at least 4 characters to count as a read key; anything shorter,
            ' including empty, gives the no-key message.
            If Len(AddiLog) < 4 Then
                Msg = getCaption(idLang, "TKnoKey")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Red
                frmXmessage.ShowDialog()

            Else
                If Len(AddiLog) > 3 Then
                    Dim mView As New DataView(UallT)
                    ' A key already stored on any row of UallT is refused and that row's nameengl
                    ' is shown. Otherwise it goes into the label and focus moves to the key number
                    ' field.
                    mView.RowFilter = "Addimat = '" & AddiLog & "'"
                    If mView.Count > 0 Then                                'schon vergeben
                        Msg = getCaption(idLang, "TKkeyLeo") & vbNewLine & mView.Item(0)("nameengl").ToString
                        MsgOK = getCaption(idLang, "b017")
                        MsgFarbe = Color.Red
                        frmXmessage.ShowDialog()

                    Else
                        lblAddiNummer.Text = AddiLog
                        TBaddiNr.Select()
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub frm05User_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 is restarted only when Addi is set, even though Load stops it every time.
        If Addi Then
            frm05AdminMain.Timer2.Start()
        End If
    End Sub

    Private Sub ButUsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUsCancel.Click
        Me.Close()
    End Sub
End Class
