' Loads the shop settings held in module-level variables into the settings group box, limits what
' can be typed into its numeric fields, and writes the edited values back to the zOption table.
' ButSetting_Click shows the panel and calls FillSettings, and ButSave_Click reads the controls,
' runs a single UPDATE on SQLconn1 and then refills the panel. Some CheckedChanged handlers reset
' dependent text boxes, so FillSettings sets the relevant check box or radio button before it
' writes the values that belong to it. Zeit must run before the UPDATE is built because it
' produces the CD value bound to @changeDay.
Imports QuataVel.ModFunctions
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports LYSEMASTER

Partial Public Class Frm05AdminMain
    Inherits Form

    ''' <summary>
    ''' Hides the thirteen panel group boxes of the admin form so a caller can then show exactly one
    ''' of them. A new panel group box added to the form needs a line here, or it stays visible
    ''' beside the others.
    ''' </summary>
    Sub GBvisible()
        GBoxSettings.Visible = False
        GBoxUser.Visible = False
        GBTable.Visible = False
        GBoxTab1.Visible = False
        GBoxTab2.Visible = False
        GBoxTab3.Visible = False
        GBoxTab4.Visible = False
        GBoxTab5.Visible = False
        GBoxTab6.Visible = False
        GBoxLadyBoy.Visible = False
        GBoxHappy.Visible = False
        GBoxReport.Visible = False
        GBoxBackup.Visible = False
    End Sub

    Private Sub ButSetting_Click(sender As Object, e As EventArgs) Handles ButSetting.Click
        DGVTabNr = 0
        GBvisible()
        ' The settings box is placed at LblPlace's location, which serves as its anchor point.
        GBoxSettings.Location = New Point(LblPlace.Location.X, LblPlace.Location.Y)
        GBoxSettings.Visible = True
        ' BtnAdressdaten is only made visible here when VArt is "D", and nothing in this code
        ' hides it again.
        If VArt = "D" Then BtnAdressdaten.Visible = True

        ChangeLang()
        FillSettings()
    End Sub

    ''' <summary>
    ''' Copies module-level settings values into the controls without reading the database, so it
    ''' shows whatever those variables currently hold. It is called when the panel opens and again
    ''' after a save.
    ''' </summary>
    Public Sub FillSettings()

        TxtName1.Text = Owner1
        TxtName2.Text = Owner2
        TxtStreet.Text = Street
        ' plz is only prefixed when it is longer than one character. For example, plz "12345" and
        ' Ort "Town" give "12345 - Town", while an empty plz gives just "Town".
        TxtOrt.Text = IIf(Len(plz) > 1, plz & " - " & Ort, Ort)
        TxtMail.Text = Mail
        TxtTaxID.Text = TaxId
        TxtTel.Text = Telefon

        ' VatInc 0, 1 and 2 pick RadioBincl, RadioBexcl or RadioBohne, and any other value leaves
        ' the radio buttons as they were. Checking RadioBohne fires RadioBohne_CheckedChanged,
        ' which zeroes the six VAT boxes, so the VAT values are filled after this block.
        If VatInc = 0 Then
            RadioBincl.Checked = True
        ElseIf VatInc = 1 Then
            RadioBexcl.Checked = True
        ElseIf VatInc = 2 Then
            RadioBohne.Checked = True
        End If

        TxtVat1.Text = Vat1
        TxtVat2.Text = Vat2
        TxtVat3.Text = Vat3
        TxtVat4.Text = Vat4
        TxtVat5.Text = Vat5
        TxtVat6.Text = Vat6

        TxtService.Text = ServCharge
        TxtKurT.Text = LocalTax

        ' These flags only ever check their boxes. A value other than 1 (or True) leaves a box in
        ' whatever state it already had, so a box ticked earlier in the session stays ticked after
        ' a refill.
        If Bewirtungskst = 1 Then OpBwkst.Checked = True
        If Kundenzaehler = 1 Then opKdZaehler.Checked = True
        If PrDayEinKauf = 1 Then opPrDayEK.Checked = True
        TxtCurr.Text = Curr
        ' schicht is shown as 24-hour hours and minutes in the masked box, and Zeit later reads it
        ' back and appends seconds.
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

        TxtRechFoot1.Text = FE1
        TxtRechFoot2.Text = FE2
        TxtOrderFoot1.Text = FuO1
        TxtOrderFoot2.Text = FuO2

        ' The drink and bar-fine fields are only used when ProgKind is "L" or "B". Otherwise both
        ' group boxes are hidden, although ButSave_Click still reads their text boxes.
        If ProgKind = "L" Or ProgKind = "B" Then
            ' CBladyPlus is set before the texts because its CheckedChanged handler resets TxtD1
            ' and TxtD2 to 0, so writing Lady1 afterwards keeps the loaded value. With BFKind 3
            ' only one amount is used, so TxtD2 is hidden and forced to 0.
            If BFKind = 3 Then
                CBladyPlus.Checked = True
                LblD2.Visible = False
                TxtD2.Text = 0
                TxtD2.Visible = False
                ' This label differs from the " Drink +" text that CBladyPlus_CheckedChanged sets
                ' when the box is ticked by hand.
                LblD1.Text = "Price plus"
                TxtD1.Text = Lady1

            Else
                CBladyPlus.Checked = False
                LblD1.Text = Ladyboy & " Drink"
                TxtD1.Text = Lady1
                TxtD2.Text = Lady2
                LblD2.Text = Ladyboy & " Cocktail"
            End If
            TxtFine1.Text = BarFine1
            TxtFine2.Text = BarFine2
        Else
            GBladyDrink.Visible = False
            GBfine.Visible = False
        End If
        LblCurrr.Text = Curr
    End Sub

    Private Sub ButPrinter_Click(sender As Object, e As EventArgs) Handles ButPrinter.Click
        Frm09Port.ShowDialog()
    End Sub

    Private Sub ButLogo_Click(sender As Object, e As EventArgs) Handles ButLogo.Click
        Frm05Logo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Decimal-input filter, repeated in the other amount boxes below. Digits and Backspace (8)
    ''' pass, and a comma (44) or period (46) is accepted only while the field has no separator yet.
    ''' Into an empty or fully selected field a separator becomes "0,", so typing "." into an empty
    ''' box yields "0,", while typing "." into "7" inserts the key itself, giving "7.". A second
    ''' separator is swallowed, and any other key is blocked.
    ''' </summary>
    Private Sub TxtVat1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat1.KeyPress
        With TxtVat1
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            ' The typed key is suppressed after appending, so only the comma from
                            ' "0," ends up in the box.
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same filter as TxtVat1_KeyPress, for the second VAT rate.
    ''' </summary>
    Private Sub TxtVat2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat2.KeyPress
        With TxtVat2
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same decimal filter, for the third VAT rate.
    ''' </summary>
    Private Sub TxtVat3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat3.KeyPress
        With TxtVat3
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    Private Sub TxtVat4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat4.KeyPress
        With TxtVat4
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    Private Sub TxtVat5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat5.KeyPress
        With TxtVat5
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same decimal filter, for the sixth VAT rate.
    ''' </summary>
    Private Sub TxtVat6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVat6.KeyPress
        With TxtVat6
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same decimal filter; the service charge is saved to the charg column.
    ''' </summary>
    Private Sub TxtService_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtService.KeyPress

        With TxtService
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same decimal filter; this value is saved to LocTax.
    ''' </summary>
    Private Sub TxtKurT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtKurT.KeyPress
        With TxtKurT
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only validates: CDate tests whether the masked text parses as a time, and the result is
    ''' discarded. On failure it sets the shared Msg, MsgOK and MsgFarbe variables, opens
    ''' FrmXmessage, and then returns focus to the box with its text selected so the user can retype
    ''' it.
    ''' </summary>
    Private Sub MTBchangDay_LostFocus(sender As Object, e As EventArgs) Handles MTBchangDay.LostFocus
        On Error GoTo Err
        Dim approxDurationTime As DateTime
        approxDurationTime = CDate(MTBchangDay.Text)
        Exit Sub
Err:
        Msg = GetCaption(idLang, "Zeitfehler")
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Blue
        FrmXmessage.ShowDialog()
        MTBchangDay.Focus()
        MTBchangDay.SelectAll()
    End Sub

    ''' <summary>
    ''' Whole numbers only: digits and Backspace pass and separators are blocked. The three
    ''' promotion percentages are written into the SQL text as typed, without going through
    ''' ChangeKomma.
    ''' </summary>
    Private Sub TxtPromPerc1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPromPerc1.KeyPress
        Select Case CInt(Asc(e.KeyChar))
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same digit-only filter as TxtPromPerc1.
    ''' </summary>
    Private Sub TxtPromPerc2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPromPerc2.KeyPress
        Select Case CInt(Asc(e.KeyChar))
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same digit-only filter as TxtPromPerc1.
    ''' </summary>
    Private Sub TxtPromPerc3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPromPerc3.KeyPress
        Select Case CInt(Asc(e.KeyChar))
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same decimal filter; the value is saved as PromUp after ChangeKomma.
    ''' </summary>
    Private Sub TxtPromOver_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPromOver.KeyPress
        With TxtPromOver
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Digit-only filter, yet this field still passes through ChangeKomma on save and is stored as
    ''' SpPerc.
    ''' </summary>
    Private Sub TxtPerrcOutside_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPerrcOutside.KeyPress
        Select Case CInt(Asc(e.KeyChar))
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same decimal filter, for the first drink amount.
    ''' </summary>
    Private Sub TxtD1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtD1.KeyPress
        With TxtD1
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same decimal filter, for the second drink amount, which is hidden in the single-amount mode.
    ''' </summary>
    Private Sub TxtD2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtD2.KeyPress
        With TxtD2
            Select Case CInt(Asc(e.KeyChar))
                Case 44, 46
                    If InStr(.Text, ",") < 1 And InStr(.Text, ".") < 1 Then
                        If .TextLength = 0 Or .SelectionLength = .TextLength Then
                            If .SelectionLength > 0 Then
                                .Text = ""
                            End If
                            .AppendText("0,")
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                Case 48 To 57, 8
                Case Else
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Converts the masked change-of-day text into the "HH:mm:ss" string CD used by ButSave_Click,
    ''' so "22:30" becomes "22:30:00". If the text does not parse, CD is set to "06:00:00" instead
    ''' of raising an error, so CD holds a time on both paths.
    ''' </summary>
    Sub Zeit()
        On Error GoTo Err

        CD = Format(CDate(MTBchangDay.Text), "HH:mm:ss")
        Exit Sub
Err:    CD = "06:00:00"
    End Sub

    ''' <summary>
    ''' Saves the settings panel to zOption in one UPDATE. Zeit sets CD first, and then each control
    ''' is turned into a column value. Decimal text goes through ChangeKomma and, like the integer
    ''' flags, is concatenated into the SQL text, while names and free text are bound as parameters.
    ''' </summary>
    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles ButSave.Click
        Dim VNr As Integer
        Zeit()

        ' If none of the three radio buttons is checked, VNr keeps its Integer default of 0, the
        ' same code RadioBincl produces.
        If RadioBincl.Checked = True Then
            VNr = 0
        ElseIf RadioBexcl.Checked = True Then
            VNr = 1
        ElseIf RadioBohne.Checked = True Then
            VNr = 2
        End If

        Dim BewKst, KdZ, PrdayEK, payLeo, promCard, ChangePerc, sysNr As Integer
        Dim tmpVat1, tmpVat2, tmpVat3, tmpVat4, tmpVat5, tmpVat6 As String
        Dim tmpcharg, tmpLocTax, tmpPrUp, tmpPrOut, tmpD1, tmpD2, tmpFine1 As String, tmpFine2 As String

        tmpVat1 = ChangeKomma(TxtVat1.Text)
        tmpVat2 = ChangeKomma(TxtVat2.Text)
        tmpVat3 = ChangeKomma(TxtVat3.Text)
        tmpVat4 = ChangeKomma(TxtVat4.Text)
        tmpVat5 = ChangeKomma(TxtVat5.Text)
        tmpVat6 = ChangeKomma(TxtVat6.Text)
        tmpcharg = ChangeKomma(TxtService.Text)
        tmpLocTax = ChangeKomma(TxtKurT.Text)

        ' Check boxes become 1/0 column flags, the form in which FillSettings reads most of them
        ' back.
        BewKst = IIf(OpBwkst.Checked = True, 1, 0)
        KdZ = IIf(opKdZaehler.Checked = True, 1, 0)
        PrdayEK = IIf(opPrDayEK.Checked = True, 1, 0)
        payLeo = IIf(CheckPayLeo.Checked = True, 1, 0)
        promCard = IIf(CBpromotion.Checked = True, 1, 0)
        ChangePerc = IIf(CBaskProm.Checked = True, 1, 0)
        tmpPrUp = ChangeKomma(TxtPromOver.Text)
        tmpPrOut = ChangeKomma(TxtPerrcOutside.Text)
        ' 3 is the BFKind value that FillSettings treats as the single-amount mode of CBladyPlus,
        ' and anything else is stored as 0.
        sysNr = IIf(CBladyPlus.Checked = True, 3, 0)
        tmpD1 = ChangeKomma(TxtD1.Text)
        tmpD2 = ChangeKomma(TxtD2.Text)
        tmpFine1 = ChangeKomma(TxtFine1.Text)
        tmpFine2 = ChangeKomma(TxtFine2.Text)

        ' The UPDATE has no WHERE clause, so every row of zOption receives these values.
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "Update zOption set name1=@name1, name2=@name2, street=@street" &
                                 ", plz=@plz, ort=@ort, email=@email" &
                                 ",vatincl =" & VNr & ", vat1 = " & tmpVat1 & ", vat2 = " & tmpVat2 & ", vat3 = " & tmpVat3 &
                                 ", vat4 = " & tmpVat4 & ", vat5 = " & tmpVat5 & ", vat6 = " & tmpVat6 & ",charg= " & tmpcharg & ", LocTax= " & tmpLocTax &
                                 ", Bwkst= " & BewKst & ", KdZ= " & KdZ & ",PrDayEK= " & PrdayEK & ",Curr= @curr,changeDay= " &
                                 "@changeDay, payCash = " & payLeo & ",PromCard = " & promCard & ",PromPerc = " & TxtPromPerc1.Text &
                                 ",PromPerc1 = " & TxtPromPerc2.Text & ",PromPerc2 = " & TxtPromPerc3.Text & ",PromChange = " & ChangePerc &
                                 ",PromUp = " & tmpPrUp & ",SpName= @spName,SpPerc = " & tmpPrOut &
                                 ", FoE1 = @foE1, FoE2 = @foE2, FoT1 = @foT1, FoT2 = @foT2,SysNr = " & sysNr &
                                 ",Lady1= @lady1,Lady2= @lady2,Barfin1= @barfin1,Barfin2= @barfin2"
        ' The name and address parameters are written back unchanged from the module variables
        ' Owner1, Owner2, Street, plz, Ort and Mail rather than from the text boxes. If(..., "")
        ' replaces Nothing with an empty string.
        sqlite_cmd.Parameters.AddWithValue("@name1", If(Owner1, ""))
        sqlite_cmd.Parameters.AddWithValue("@name2", If(Owner2, ""))
        sqlite_cmd.Parameters.AddWithValue("@street", If(Street, ""))
        sqlite_cmd.Parameters.AddWithValue("@plz", If(plz, ""))
        sqlite_cmd.Parameters.AddWithValue("@ort", If(Ort, ""))
        sqlite_cmd.Parameters.AddWithValue("@email", If(Mail, ""))
        sqlite_cmd.Parameters.AddWithValue("@curr", TxtCurr.Text)
        sqlite_cmd.Parameters.AddWithValue("@changeDay", If(CD, ""))
        sqlite_cmd.Parameters.AddWithValue("@spName", TxtOutside.Text)
        sqlite_cmd.Parameters.AddWithValue("@foE1", TxtRechFoot1.Text)
        sqlite_cmd.Parameters.AddWithValue("@foE2", TxtRechFoot2.Text)
        sqlite_cmd.Parameters.AddWithValue("@foT1", TxtOrderFoot1.Text)
        sqlite_cmd.Parameters.AddWithValue("@foT2", TxtOrderFoot2.Text)
        sqlite_cmd.Parameters.AddWithValue("@lady1", If(tmpD1, ""))
        sqlite_cmd.Parameters.AddWithValue("@lady2", If(tmpD2, ""))
        sqlite_cmd.Parameters.AddWithValue("@barfin1", If(tmpFine1, ""))
        sqlite_cmd.Parameters.AddWithValue("@barfin2", If(tmpFine2, ""))
        ' CreateTXT is called before the connection opens and DeleteTXT after it closes, on both
        ' the success and the error path, so the two calls stay paired.
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the connection is closed and the exception text is shown. The panel is
            ' not refilled, so the controls keep the user's input.
            SQLconn1.Close()
            DeleteTXT()
            MsgBox(ex.Message)
            Exit Sub
        End Try
        SQLconn1.Close()
        DeleteTXT()
        ' After a successful write, the user fields and then the settings panel are refilled
        ' before the localized "F4" confirmation appears.
        FillUserFelder()
        FillSettings()
        MsgBox(GetCaption(idLang, "F4"))
    End Sub

    ''' <summary>
    ''' Choosing RadioBohne zeroes all six VAT rates, while the other two radio buttons leave the
    ''' rates untouched.
    ''' </summary>
    Private Sub RadioBohne_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBohne.CheckedChanged
        If RadioBohne.Checked = True Then
            TxtVat1.Text = 0
            TxtVat2.Text = 0
            TxtVat3.Text = 0
            TxtVat4.Text = 0
            TxtVat5.Text = 0
            TxtVat6.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Ticking or unticking zeroes both drink amounts and switches between one amount (TxtD2
    ''' hidden) and two. It also fires when FillSettings changes Checked, which is why FillSettings
    ''' writes the amounts afterwards.
    ''' </summary>
    Private Sub CBladyPlus_CheckedChanged(sender As Object, e As EventArgs) Handles CBladyPlus.CheckedChanged
        TxtD1.Text = 0
        TxtD2.Text = 0
        If CBladyPlus.Checked = False Then
            LblD1.Text = Ladyboy & " Drink"
            LblD2.Visible = True
            TxtD2.Visible = True
        Else
            LblD1.Text = Ladyboy & " Drink +"
            LblD2.Visible = False
            TxtD2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Unticking the promotion box resets its three percentages, CBaskProm and TxtPromOver to 0;
    ''' ticking it changes nothing.
    ''' </summary>
    Private Sub CBpromotion_CheckedChanged(sender As Object, e As EventArgs) Handles CBpromotion.CheckedChanged
        If CBpromotion.Checked = False Then
            TxtPromPerc1.Text = 0
            TxtPromPerc2.Text = 0
            TxtPromPerc3.Text = 0
            CBaskProm.Checked = False
            TxtPromOver.Text = 0
        End If
    End Sub

    Private Sub ButAccounts_Click(sender As Object, e As EventArgs) Handles ButAccounts.Click
        Fr05ChangeAcc.ShowDialog()
    End Sub


    Private Sub GBfine_DoubleClick(sender As Object, e As EventArgs) Handles GBfine.DoubleClick
        Frm05Barfine.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replaces apostrophes with backticks when the field loses focus, so the saved footer text
    ''' holds no apostrophes. The same rule applies to the other footer boxes and TxtOutside below.
    ''' </summary>
    Private Sub TxtRechFoot1_LostFocus(sender As Object, e As EventArgs) Handles TxtRechFoot1.LostFocus
        TxtRechFoot1.Text = Replace(TxtRechFoot1.Text, "'", "`")
    End Sub

    Private Sub TxtRechFoot2_LostFocus(sender As Object, e As EventArgs) Handles TxtRechFoot2.LostFocus
        TxtRechFoot2.Text = Replace(TxtRechFoot2.Text, "'", "`")
    End Sub

    Private Sub TxtOrderFoot1_LostFocus(sender As Object, e As EventArgs) Handles TxtOrderFoot1.LostFocus
        TxtOrderFoot1.Text = Replace(TxtOrderFoot1.Text, "'", "`")
    End Sub

    Private Sub TxtOrderFoot2_LostFocus(sender As Object, e As EventArgs) Handles TxtOrderFoot2.LostFocus
        TxtOrderFoot2.Text = Replace(TxtOrderFoot2.Text, "'", "`")
    End Sub

    Private Sub TxtOutside_LostFocus(sender As Object, e As EventArgs) Handles TxtOutside.LostFocus
        TxtOutside.Text = Replace(TxtOutside.Text, "'", "`")
    End Sub


    ''' <summary>
    ''' When Owner1 begins with one of the two literal prefixes tested here, clicking this field
    ''' calls Webseite. Otherwise the click does nothing extra, and TxtName2 and TxtStreet repeat
    ''' the same test.
    ''' </summary>
    Private Sub TxtName1_Click(sender As Object, e As EventArgs) Handles TxtName1.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then Webseite()
    End Sub

    Private Sub TxtName2_Click(sender As Object, e As EventArgs) Handles TxtName2.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then Webseite()
    End Sub

    Private Sub TxtStreet_Click(sender As Object, e As EventArgs) Handles TxtStreet.Click
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then Webseite()
    End Sub

    Private Sub TxtPLZ_Click(sender As Object, e As EventArgs)
        If Mid(Owner1, 1, 3) = "TALDATEC" Or Mid(Owner1, 1, 4) = "Test" Then Webseite()
    End Sub


End Class
