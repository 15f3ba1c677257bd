''' <summary>
''' Edits the owner's address details and writes them to two SQLite databases and to matching text
''' boxes on Frm05AdminMain. On load, the form takes its captions from GetCaption/GetCaptionPr and
''' fills its text boxes from variables declared outside this class. On save, the fields are written
''' to table Besitzer through SQLconn5 and then to table zOption through SQLconn1. The main form is
''' updated only after both writes succeed. CreateTXT is called between the two writes, and
''' DeleteTXT follows the second write on both its success and failure paths.
''' </summary>
Public Class Frm05AdressChange
#Region "Load Form"

    Private Sub Frm05AdressChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = GetCaption(idLang, "32")
        ' Limits this form's width to the main form's width, so it is never wider than
        ' Frm05AdminMain.
        If Frm05AdminMain.Width > Width Then
        Else
            Width = Frm05AdminMain.Width
        End If
        Lblname1.Text = GetCaption(idLang, "L3")
        Lblname2.Text = GetCaption(idLang, "L4")
        Lblstreet.Text = GetCaption(idLang, "L5")
        LblPLZ.Text = GetCaption(idLang, "L6")
        LblOrt.Text = GetCaption(idLang, "L7")
        LblMail.Text = GetCaption(idLang, "l116")
        LblTaxID.Text = GetCaptionPr(PrLayout, "Bill_TaxID")
        LblRegTel.Text = GetCaption(idLang, "l017")

        BtnCancel.Text = GetCaption(idLang, "b004")
        BtnSave.Text = GetCaption(idLang, "b002")

        TxtName1.Text = Owner1
        TxtName2.Text = Owner2
        TxtStreet.Text = Street
        TxtPLZ.Text = plz
        TxtOrt.Text = Ort
        TxtMail.Text = Mail
        TxtTaxID.Text = TaxId
        TxtTel.Text = Telefon
    End Sub

#End Region
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Stops at the first empty field. Most empty fields get focus, but an empty PLZ or TaxID
        ' is set to 0 and nothing is saved, so the user must click Save again. TxtTel is not
        ' checked, so the phone number may be blank.
        If TxtName1.Text = "" Then
            TxtName1.Focus()
        ElseIf TxtName2.Text = "" Then
            TxtName2.Focus()
        ElseIf TxtStreet.Text = "" Then
            TxtStreet.Focus()
        ElseIf TxtPLZ.Text = "" Then
            TxtPLZ.Text = 0
        ElseIf TxtOrt.Text = "" Then
            TxtOrt.Focus()
        ElseIf TxtMail.Text = "" Then
            TxtMail.Focus()
        ElseIf TxtTaxID.Text = "" Then
            TxtTaxID.Text = 0
        Else


            ' The shared variables take the new values before either database write, so they keep
            ' those values even if a write fails.
            Owner1 = TxtName1.Text
            Owner2 = TxtName2.Text
            Street = TxtStreet.Text
            plz = TxtPLZ.Text
            Ort = TxtOrt.Text
            Mail = TxtMail.Text
            TaxId = TxtTaxID.Text
            Telefon = TxtTel.Text

            sqlite_cmd = SQLconn5.CreateCommand()
            ' Besitzer gets neither name1 nor TaxID, and only the row with id 1 changes. If this
            ' write fails, the zOption write is never attempted.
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
            CreateTXT()
            '************************************************
            sqlite_cmd = SQLconn1.CreateCommand()
            ' Unlike Besitzer, zOption also receives name1 and TaxID but not the phone number.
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
            '************************************************
            Frm05AdminMain.TxtName1.Text = Owner1
            Frm05AdminMain.TxtName2.Text = Owner2
            Frm05AdminMain.TxtStreet.Text = Street
            ' A PLZ longer than one character is joined to the town. For example, "12345" and
            ' "Town" give "12345 - Town", while a PLZ of "0" gives just "Town".
            Frm05AdminMain.TxtOrt.Text = IIf(Len(plz) > 1, plz + " - " + Ort, Ort)
            Frm05AdminMain.TxtMail.Text = Mail
            Frm05AdminMain.TxtTaxID.Text = TaxId
            Frm05AdminMain.TxtTel.Text = Telefon
            Me.Close()
        End If
    End Sub
End Class
