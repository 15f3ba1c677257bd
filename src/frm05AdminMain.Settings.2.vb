' Loads the shared settings values into the admin form's controls, filters keystrokes in the
' numeric fields, and writes everything back to the zOption table in SQLite. FillSettings copies
' module-level values into the controls, and ButSave_Click reads the controls back and runs a
' single UPDATE. After a successful save it calls fillUserFelder and then FillSettings, so the
' form is repainted from the shared values. Several CheckedChanged handlers zero or hide fields.
' They also fire when FillSettings sets a box programmatically, so FillSettings must assign field
' values after it sets the check state. The change-of-day time goes through Zeit into the shared
' CD before it is saved.
Imports System.Data.SQLite
Partial Public Class frm05AdminMain
    Inherits Form


    ''' <summary>
    ''' Pushes the shared values into the controls. No value is validated here; each is assigned as
    ''' it is, and numbers are implicitly converted to text.
    ''' </summary>
    Sub FillSettings()

        txtName1.Text = Owner1
        txtName2.Text = Owner2
        txtStreet.Text = Street
        ' Joins postcode and town only when plz has more than one character, e.g. plz "12345" with
        ' Ort "Town" gives "12345 - Town", while an empty plz shows just Ort.
        txtOrt.Text = IIf(Len(plz) > 1, plz & " - " & Ort, Ort)
        txtMail.Text = Mail
        txtTaxID.Text = TaxId
        txtTel.Text = Telefon


        ' Only 0, 1 and 2 select a radio button; any other VatInc leaves the radio group as it
        ' was. Setting RadioBohne fires its handler, which zeroes the six VAT boxes, so the VAT
        ' texts are assigned after this block to overwrite those zeros.
        If VatInc = 0 Then
            RadioBincl.Checked = True
        ElseIf VatInc = 1 Then
            RadioBexcl.Checked = True
        ElseIf VatInc = 2 Then
            RadioBohne.Checked = True
        End If
        txtVat1.Text = Vat1
        txtVat2.Text = Vat2
        txtVat3.Text = Vat3
        txtVat4.Text = Vat4
        txtVat5.Text = Vat5
        txtVat6.Text = Vat6

        TxtService.Text = ServCharge
        TxtKurT.Text = LocalTax


        ' These boxes are only ever set to checked here; a stored 0 leaves a box in whatever state
        ' it already had.
        If Bewirtungskst = 1 Then OpBwkst.Checked = True
        If Kundenzaehler = 1 Then opKdZaehler.Checked = True
        If PrDayEinKauf = 1 Then opPrDayEK.Checked = True


        TxtCurr.Text = Curr
        ' Shows only hours and minutes of schicht; seconds are added back as ":ss" by Zeit when
        ' saving.
        MTBchangDay.Text = Format(schicht, "HH:mm")

        If Disco = True Then CheckPayLeo.Checked = True
        If Promotion = True Then CBpromotion.Checked = True
        TxtPromPerc1.Text = PromotionPer
        TxtPromPerc2.Text = PromotionPer1
        TxtPromPerc3.Text = PromotionPer2
        If PromPercChange = 1 Then CBaskProm.Checked = True
        TxtPromOver.Text = OverPromotion

        TxtOutside.Text = FoodOut
        TxtPerrcOutside.Text = PercenOut

        txtRechFoot1.Text = FE1
        txtRechFoot2.Text = FE2
        txtOrderFoot1.Text = FuO1
        txtOrderFoot2.Text = FuO2

        ' The drink and fine groups are used only for ProgKind "L" or "B"; for any other kind both
        ' group boxes are hidden and their fields are left unfilled.
        If ProgKind = "L" Or ProgKind = "B" Then

            ' Setting CBladyPlus fires its CheckedChanged handler, which zeroes TxtD1 and TxtD2
            ' and rewrites lblD1. The label and values are therefore assigned after the check
            ' state so they replace what the handler wrote. In mode 3 only one field is shown, and
            ' TxtD2 is forced to 0.
            If BFKind = 3 Then
                CBladyPlus.Checked = True
                lblD2.Visible = False
                TxtD2.Text = 0
                TxtD2.Visible = False
                lblD1.Text = "Price plus"
                TxtD1.Text = Lady1
            Else
                CBladyPlus.Checked = False
                lblD1.Text = Ladyboy & " Drink"
                TxtD1.Text = Lady1
                TxtD2.Text = Lady2
                lblD2.Text = Ladyboy & " Cocktail"
            End If

            txtFine1.Text = BarFine1
            txtFine2.Text = BarFine2

        Else
            GBladyDrink.Visible = False
            GBfine.Visible = False
        End If
        ' lblCurrr repeats the currency text beside the fields it labels.
        lblCurrr.Text = Curr
    End Sub

    ''' <summary>
    ''' Opens a modal dialog; this form waits until it closes.
    ''' </summary>
    Private Sub ButPrinter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButPrinter.Click
        frm09Port.ShowDialog()
    End Sub

    Private Sub ButLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButLogo.Click
        frm05Logo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Decimal-entry filter, repeated for every amount box. Digits and backspace (8) pass
    ''' unchanged. A comma or period is allowed only while the text holds neither separator. If the
    ''' box is empty or fully selected, the keystroke is swallowed and "0," is written instead, so
    ''' empty plus "." gives "0,". With "12" and nothing selected, the key is not handled and goes
    ''' in as typed, giving "12." or "12,". A second separator and every other key are suppressed.
    ''' </summary>
    Private Sub txtVat1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat1.KeyPress

        With txtVat1
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        ' SelectionLength equal to TextLength also covers the empty box, where
                        ' both are 0; the box is cleared only when something is actually selected.
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same separator and digit rules as txtVat1.
    ''' </summary>
    Private Sub txtVat2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat2.KeyPress
        With txtVat2
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    Private Sub txtVat3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat3.KeyPress
        With txtVat3
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    Private Sub txtVat4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat4.KeyPress
        With txtVat4
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    Private Sub txtVat5_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat5.KeyPress
        With txtVat5
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub


    Private Sub txtVat6_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtVat6.KeyPress

        With txtVat6
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Same decimal filter applied to the service charge box.
    ''' </summary>
    Private Sub TxtService_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtService.KeyPress
        With TxtService
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Same decimal filter applied to TxtKurT.
    ''' </summary>
    Private Sub TxtKurT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtKurT.KeyPress
        With TxtKurT
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rejects a value CDate cannot parse. The message text, button caption and colour are placed
    ''' in shared variables that frmXmessage reads. Afterwards focus and a full selection go back to
    ''' the box so the user retypes the time.
    ''' </summary>
    Private Sub MTBchangDay_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles MTBchangDay.LostFocus
        Try
            Dim DateandTime As DateTime
            DateandTime = CDate(MTBchangDay.Text)
        Catch
            Msg = getCaption(idLang, "Zeitfehler")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Blue
            frmXmessage.ShowDialog()
            MTBchangDay.Focus()
            MTBchangDay.SelectAll()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Whole numbers only for the three promotion percentage boxes: digits and backspace pass, and
    ''' separators are blocked.
    ''' </summary>
    Private Sub TxtPromPerc1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPromPerc1.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '0-9 und backspace
            Case Else : e.Handled = True
        End Select
    End Sub
    Private Sub TxtPromPerc2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPromPerc2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '0-9 und backspace
            Case Else : e.Handled = True
        End Select
    End Sub
    Private Sub TxtPromPerc3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPromPerc3.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '0-9 und backspace
            Case Else : e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Decimal filter for TxtPromOver, with the same rules as txtVat1.
    ''' </summary>
    Private Sub TxtPromOver_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPromOver.KeyPress
        With TxtPromOver
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' TxtPerrcOutside accepts digits and backspace only, so the value stays a whole number.
    ''' </summary>
    Private Sub TxtPerrcOutside_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPerrcOutside.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '0-9 und backspace
            Case Else : e.Handled = True
        End Select
    End Sub


    ''' <summary>
    ''' Decimal filter for the two drink amounts, with the same rules as txtVat1.
    ''' </summary>
    Private Sub TxtD1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtD1.KeyPress
        With TxtD1
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    Private Sub TxtD2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtD2.KeyPress
        With TxtD2
            Select Case Asc(e.KeyChar)
                Case 44, 46 '"," und punkt
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or (.SelectionLength = .TextLength) Then
                            If .SelectionLength > 0 Then .Text = ""
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8 '0-9 und backspace
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets the shared CD to the box's time as "HH:mm:ss", e.g. "7:30" becomes "07:30:00". When
    ''' CDate fails, CD falls back to "06:00:00", so the save never stops on a bad time.
    ''' </summary>
    Sub Zeit()
        Try
            CD = Format(CDate(MTBchangDay.Text), "HH:mm:ss")
        Catch
            CD = "06:00:00"
        End Try
    End Sub
    Private Sub ButSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButSave.Click
        Zeit()
        ' These locals, like Vat1..Vat6 and LocalTax below, shadow the same-named shared values
        ' within this method, so the save does not change the shared copies; FillSettings later
        ' shows whatever the shared values hold.
        Dim VatInc, Bewirtung, KundeZahler, PreisDayKalk, PayLeo, Promotion, PromRechChange, DisCoKind As Integer
        If RadioBincl.Checked = True Then
            VatInc = 0
        ElseIf RadioBexcl.Checked = True Then
            VatInc = 1
        ElseIf RadioBohne.Checked = True Then
            VatInc = 2
        End If
        ' Every decimal text goes through ChangeKomma before it is bound, matching the "0," entry
        ' produced by the key filters.
        Dim Vat1 As String = ChangeKomma(txtVat1.Text)
        Dim Vat2 As String = ChangeKomma(txtVat2.Text)
        Dim Vat3 As String = ChangeKomma(txtVat3.Text)
        Dim Vat4 As String = ChangeKomma(txtVat4.Text)
        Dim Vat5 As String = ChangeKomma(txtVat5.Text)
        Dim Vat6 As String = ChangeKomma(txtVat6.Text)
        Dim Service As String = ChangeKomma(TxtService.Text)
        Dim LocalTax As String = ChangeKomma(TxtKurT.Text)
        ' Checkbox states are stored as 1 or 0 flags.
        Bewirtung = IIf(OpBwkst.Checked = True, 1, 0)
        KundeZahler = IIf(opKdZaehler.Checked = True, 1, 0)
        PreisDayKalk = IIf(opPrDayEK.Checked = True, 1, 0)
        PayLeo = IIf(CheckPayLeo.Checked = True, 1, 0)
        Promotion = IIf(CBpromotion.Checked = True, 1, 0)
        PromRechChange = IIf(CBaskProm.Checked = True, 1, 0)
        Dim PromOver As String = ChangeKomma(TxtPromOver.Text)
        Dim ProzOutside As String = ChangeKomma(TxtPerrcOutside.Text)
        ' Only 3 or 0 is stored; FillSettings tests BFKind = 3 to pick single-field mode.
        DisCoKind = IIf(CBladyPlus.Checked = True, 3, 0)
        Dim D1 As String = ChangeKomma(TxtD1.Text)
        Dim D2 As String = ChangeKomma(TxtD2.Text)
        Dim BF1 As String = ChangeKomma(txtFine1.Text)
        Dim BF2 As String = ChangeKomma(txtFine2.Text)

        ' Gets the command from SQLconn1 while the connection is still closed; it is opened just
        ' before execution.
        sqlite_cmd = SQLconn1.CreateCommand
        ' The integer flags are concatenated into the SQL, and all text values go through
        ' parameters. With no WHERE clause, the UPDATE applies to every row of zOption.
        sqlite_cmd.CommandText = "Update zOption set name1=@name1, name2=@name2, street=@street, plz=@plz, ort=@ort" &
            ", email=@email,vatincl =" & VatInc & ", vat1 = @vat1, vat2 = @vat2, vat3 = @vat3, vat4 = @vat4, vat5 = @vat5, vat6 = @vat6" &
            ",charg= @charg, LocTax= @LocTax, Bwkst= " & Bewirtung & ", KdZ= " & KundeZahler & ",PrDayEK= " & PreisDayKalk & ",Curr= @Curr,changeDay= @changeDay" &
            ", payCash = " & PayLeo & ",PromCard = " & Promotion & ",PromPerc = @PromPerc,PromPerc1 = @PromPerc1,PromPerc2 = @PromPerc2" &
            ",PromChange = " & PromRechChange & ",PromUp = @PromUp,SpName= @SpName,SpPerc = @SpPerc, FoE1 = @FoE1, FoE2 = @FoE2" &
            ", FoT1 = @FoT1, FoT2 = @FoT2,SysNr = " & DisCoKind & ",Lady1= @Lady1,Lady2= @Lady2,Barfin1= @Barfin1,Barfin2= @Barfin2"
        ' The address and contact parameters are bound from the shared variables rather than from
        ' the text boxes.
        sqlite_cmd.Parameters.AddWithValue("@name1", Owner1)
        sqlite_cmd.Parameters.AddWithValue("@name2", Owner2)
        sqlite_cmd.Parameters.AddWithValue("@street", Street)
        sqlite_cmd.Parameters.AddWithValue("@plz", plz)
        sqlite_cmd.Parameters.AddWithValue("@ort", Ort)
        sqlite_cmd.Parameters.AddWithValue("@email", Mail)
        sqlite_cmd.Parameters.AddWithValue("@vat1", Vat1)
        sqlite_cmd.Parameters.AddWithValue("@vat2", Vat2)
        sqlite_cmd.Parameters.AddWithValue("@vat3", Vat3)
        sqlite_cmd.Parameters.AddWithValue("@vat4", Vat4)
        sqlite_cmd.Parameters.AddWithValue("@vat5", Vat5)
        sqlite_cmd.Parameters.AddWithValue("@vat6", Vat6)
        sqlite_cmd.Parameters.AddWithValue("@charg", Service)
        sqlite_cmd.Parameters.AddWithValue("@LocTax", LocalTax)
        sqlite_cmd.Parameters.AddWithValue("@Curr", TxtCurr.Text)
        sqlite_cmd.Parameters.AddWithValue("@changeDay", CD)
        ' The promotion percentages are bound as raw text, with no ChangeKomma, since their key
        ' filter allows digits only.
        sqlite_cmd.Parameters.AddWithValue("@PromPerc", TxtPromPerc1.Text)
        sqlite_cmd.Parameters.AddWithValue("@PromPerc1", TxtPromPerc2.Text)
        sqlite_cmd.Parameters.AddWithValue("@PromPerc2", TxtPromPerc3.Text)
        sqlite_cmd.Parameters.AddWithValue("@PromUp", PromOver)
        sqlite_cmd.Parameters.AddWithValue("@SpName", TxtOutside.Text)
        sqlite_cmd.Parameters.AddWithValue("@SpPerc", ProzOutside)
        sqlite_cmd.Parameters.AddWithValue("@FoE1", txtRechFoot1.Text)
        sqlite_cmd.Parameters.AddWithValue("@FoE2", txtRechFoot2.Text)
        sqlite_cmd.Parameters.AddWithValue("@FoT1", txtOrderFoot1.Text)
        sqlite_cmd.Parameters.AddWithValue("@FoT2", txtOrderFoot2.Text)
        sqlite_cmd.Parameters.AddWithValue("@Lady1", D1)
        sqlite_cmd.Parameters.AddWithValue("@Lady2", D2)
        sqlite_cmd.Parameters.AddWithValue("@Barfin1", BF1)
        sqlite_cmd.Parameters.AddWithValue("@Barfin2", BF2)


        ' CreateTXT and DeleteTXT bracket the time the connection is open; both the failure path
        ' and the success path call Close and DeleteTXT in the same order.
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            SQLconn1.Close()
            DeleteTXT()
            MsgBox(ex.Message)
            Exit Sub

        End Try
        SQLconn1.Close()
        DeleteTXT()

        ' Runs only after a successful update; FillSettings then refills the controls and the
        ' saved-message caption is shown.
        fillUserFelder()
        FillSettings()
        MsgBox(getCaption(idLang, "F4"))


    End Sub

    ''' <summary>
    ''' Choosing "without VAT" zeroes all six rates. Unchecking it leaves the zeros until the user
    ''' types new rates.
    ''' </summary>
    Private Sub RadioBohne_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioBohne.CheckedChanged
        If RadioBohne.Checked = True Then
            txtVat1.Text = 0
            txtVat2.Text = 0
            txtVat3.Text = 0
            txtVat4.Text = 0
            txtVat5.Text = 0
            txtVat6.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Any toggle resets both drink values to 0. Checked hides the second field and marks lblD1
    ''' with " +"; unchecked restores both fields.
    ''' </summary>
    Private Sub CBladyPlus_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBladyPlus.CheckedChanged
        TxtD1.Text = 0
        TxtD2.Text = 0
        If CBladyPlus.Checked = False Then
            lblD1.Text = Ladyboy & " Drink"
            lblD2.Visible = True
            TxtD2.Visible = True
        Else
            lblD1.Text = Ladyboy & " Drink" & " +"
            lblD2.Visible = False
            TxtD2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turning promotion off zeroes the three percentages and the threshold and unchecks CBaskProm.
    ''' Turning it on changes nothing.
    ''' </summary>
    Private Sub CBpromotion_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBpromotion.CheckedChanged
        If CBpromotion.Checked = False Then
            TxtPromPerc1.Text = 0
            TxtPromPerc2.Text = 0
            TxtPromPerc3.Text = 0
            CBaskProm.Checked = False
            TxtPromOver.Text = 0
        End If
    End Sub


    ''' <summary>
    ''' Opens the account dialog modally.
    ''' </summary>
    Private Sub ButAccounts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButAccounts.Click
        fr05ChangeAcc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Double-clicking the fine group opens its own dialog modally.
    ''' </summary>
    Private Sub GBfine_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GBfine.DoubleClick
        frm05Barfine.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replaces every single quote with a backtick when the footer box loses focus; the same is
    ''' done for the other footer and outside-name boxes.
    ''' </summary>
    Private Sub txtRechFoot1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRechFoot1.LostFocus
        txtRechFoot1.Text = Replace(txtRechFoot1.Text, "'", "`")
    End Sub

    Private Sub txtRechFoot2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRechFoot2.LostFocus
        txtRechFoot2.Text = Replace(txtRechFoot2.Text, "'", "`")
    End Sub

    Private Sub txtOrderFoot1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderFoot1.LostFocus
        txtOrderFoot1.Text = Replace(txtOrderFoot1.Text, "'", "`")
    End Sub

    Private Sub txtOrderFoot2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderFoot2.LostFocus
        txtOrderFoot2.Text = Replace(txtOrderFoot2.Text, "'", "`")
    End Sub

    Private Sub TxtOutside_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOutside.LostFocus
        TxtOutside.Text = Replace(TxtOutside.Text, "'", "`")
    End Sub

    ''' <summary>
    ''' Calls Webseite only when the Owner1 prefix test passes; the same test is repeated for the
    ''' address and mail boxes below.
    ''' </summary>
    Private Sub txtName1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName1.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub txtName2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName2.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub txtStreet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStreet.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub txtPLZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub txtOrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrt.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub

    Private Sub txtMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMail.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then
            Webseite()
        End If
    End Sub


End Class
