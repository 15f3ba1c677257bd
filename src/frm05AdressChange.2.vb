''' <summary>
''' Lets the user edit the owner's names, address, email, tax ID and phone, kept in shared
''' variables. Load fills the captions and text boxes from those variables. Save checks the required
''' fields, copies the boxes back into the variables and updates two databases, with CreateTXT and
''' DeleteTXT called around the second update. It then copies the values into frm05AdminMain's text
''' boxes.
''' </summary>
Public Class frm05AdressChange
    Private Sub frm05AdressChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = getCaption(idLang, "32")
        ' The form is set to the admin form's width unless the admin form is wider, so a 900-wide
        ' form beside an 800-wide admin form becomes 800.
        If Not (frm05AdminMain.Width > Me.Width) Then Me.Width = frm05AdminMain.Width
        lblname1.Text = getCaption(idLang, "L3")
        lblname2.Text = getCaption(idLang, "L4")
        lblstreet.Text = getCaption(idLang, "L5")
        lblPLZ.Text = getCaption(idLang, "L6")
        LblOrt.Text = getCaption(idLang, "L7")
        LblMail.Text = getCaption(idLang, "l116")
        LblTaxID.Text = getCaptionPr(PrLayout, "Bill_TaxID")
        lblRegTel.Text = getCaption(idLang, "l017")
        btnCancel.Text = getCaption(idLang, "b004")
        btnSave.Text = getCaption(idLang, "b002")
        txtName1.Text = Owner1
        txtName2.Text = Owner2
        txtStreet.Text = Street
        txtPLZ.Text = plz
        txtOrt.Text = Ort
        txtMail.Text = Mail
        txtTaxID.Text = TaxId
        txtTel.Text = Telefon
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only the first empty field in this order is handled per click, and saving happens only
        ' when none is empty; the phone field is never checked.
        If txtName1.Text = "" Then
            txtName1.Focus()
        ElseIf txtName2.Text = "" Then
            txtName2.Focus()
        ElseIf txtStreet.Text = "" Then
            txtStreet.Focus()
        ElseIf txtPLZ.Text = "" Then
            ' An empty postal code is filled with 0 instead of being focused, so a second click on
            ' Save is needed to save.
            txtPLZ.Text = 0
        ElseIf txtOrt.Text = "" Then
            txtOrt.Focus()
        ElseIf txtMail.Text = "" Then
            txtMail.Focus()
        ElseIf txtTaxID.Text = "" Then
            ' An empty tax ID is filled with 0 in the same way, and Save must be clicked again.
            txtTaxID.Text = 0
        Else
            Owner1 = txtName1.Text
            Owner2 = txtName2.Text
            Street = txtStreet.Text
            plz = txtPLZ.Text
            Ort = txtOrt.Text
            Mail = txtMail.Text
            TaxId = txtTaxID.Text
            Telefon = txtTel.Text

            ' The Besitzer update leaves out name1 and the tax ID, and the password must be set
            ' before the connection opens.
            sqlite_cmd = SQLconn5.CreateCommand()
            sqlite_cmd.CommandText = "Update Besitzer set name2=@name2, street=@street,  plz=@plz, ort=@ort, email=@email, Telefon=@telefon where id=1"
            sqlite_cmd.Parameters.AddWithValue("@name2", Owner2)
            sqlite_cmd.Parameters.AddWithValue("@street", Street)
            sqlite_cmd.Parameters.AddWithValue("@plz", plz)
            sqlite_cmd.Parameters.AddWithValue("@ort", Ort)
            sqlite_cmd.Parameters.AddWithValue("@email", Mail)
            sqlite_cmd.Parameters.AddWithValue("@telefon", Telefon)
            Try
                SQLconn5.SetPassword(DbPw)
                SQLconn5.Open()
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn5.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            SQLconn5.Close()

            ' CreateTXT runs only after the first update succeeds; DeleteTXT follows the second
            ' update whether it succeeds or fails.
            CreateTXT()

            sqlite_cmd = SQLconn1.CreateCommand()
            ' The zOption row stores name1 and the tax ID but not the phone.
            sqlite_cmd.CommandText = "Update zOption set name1=@name1, name2=@name2, street=@street, plz=@plz, ort=@ort, email=@email, TaxID=@taxid  where ID = 1"
            sqlite_cmd.Parameters.AddWithValue("@name1", Owner1)
            sqlite_cmd.Parameters.AddWithValue("@name2", Owner2)
            sqlite_cmd.Parameters.AddWithValue("@street", Street)
            sqlite_cmd.Parameters.AddWithValue("@plz", plz)
            sqlite_cmd.Parameters.AddWithValue("@ort", Ort)
            sqlite_cmd.Parameters.AddWithValue("@email", Mail)
            sqlite_cmd.Parameters.AddWithValue("@taxid", TaxId)
            Try
                SQLconn1.Open()
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                SQLconn1.Close()
                DeleteTXT()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            SQLconn1.Close()

            DeleteTXT()

            frm05AdminMain.txtName1.Text = Owner1
            frm05AdminMain.txtName2.Text = Owner2
            frm05AdminMain.txtStreet.Text = Street
            ' The postal code is shown only when it is longer than one character, so "8001" and
            ' "Town" give "8001 - Town", while a filled-in "0" shows just the town.
            frm05AdminMain.txtOrt.Text = IIf(Len(plz) > 1, "" & plz & " - " & Ort, Ort)
            frm05AdminMain.txtMail.Text = Mail
            frm05AdminMain.txtTaxID.Text = TaxId
            frm05AdminMain.txtTel.Text = Telefon

            Me.Close()
        End If
    End Sub
End Class
