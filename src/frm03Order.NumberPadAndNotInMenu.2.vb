' Digit input for an order screen: digit button clicks and digit keystrokes append to idFood, and
' each append repeats a lookup of that number in the ST table. A hit fills the description, price,
' account and VAT labels, applies a happy-hour price when HappyOH is set, and opens the extras
' grid when the row asks for extras. A number of four or more digits with no match shows a timed
' not-in-menu notice and clears the input. Shared state runs through form-level fields: Nummer
' holds the current digit, KA the key code, and orderChange and clearSelect make Bereinigen wipe
' the old selection before the next digit is added. The rest of the file builds the order grid and
' table, and switches between panels: back to the table selection form, the language dialog, and
' the not-in-menu account panel.
Imports System.Data.SQlite

Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each digit button in this file follows the same steps. It hides the notice, and if
    ''' orderChange is set it wipes the previous selection so the digit starts a new number. On a
    ''' single-line If, every statement after Then belongs to it, so orderChange is reset only when
    ''' it was True.
    ''' </summary>
    Private Sub But4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But4.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 4 : Call ClickZahl()
    End Sub

    Private Sub But5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But5.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 5 : Call ClickZahl()
    End Sub

    Private Sub But6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But6.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 6 : Call ClickZahl()
    End Sub

    Private Sub But7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But7.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 7 : Call ClickZahl()
    End Sub

    Private Sub But8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But8.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 8 : Call ClickZahl()
    End Sub

    Private Sub But9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But9.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 9 : Call ClickZahl()
    End Sub

    Private Sub But0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But0.Click
        lblNichtImMenu.Visible = False
        If orderChange = True Then Call Bereinigen() : orderChange = False
        Nummer = 0 : Call ClickZahl()
    End Sub

    ''' <summary>
    ''' Any button with focus turns a typed digit into a number entry. Only characters with codes 48
    ''' to 57 ('0' to '9') are passed on. Other keys are marked handled so they do nothing. Unlike
    ''' the click handlers, these handlers do not check orderChange, so only clearSelect in
    ''' ClickZahl can reset the number before a typed digit.
    ''' </summary>
    Private Sub But0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But0.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But1.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But2.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But3.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But4.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But5.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But6.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But7.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But8.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub But9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles But9.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the digit-key handlers, this one leaves lblNichtImMenu as it is, so a visible notice
    ''' stays until the timer hides it.
    ''' </summary>
    Private Sub ButAdd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButAdd.KeyPress
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ButClear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButClear.KeyPress
        lblNichtImMenu.Visible = False
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Also leaves the notice visible, the same as ButAdd.
    ''' </summary>
    Private Sub ButDelete_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButDelete.KeyPress
        Dim k As Integer = Asc(e.KeyChar)
        If k >= 48 And k <= 57 Then
            KA = Asc(e.KeyChar) : Call KaUmwandeln()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps the key code in KA to its digit, which equals KA minus 48 (for example 53 gives 5). A
    ''' code outside 48 to 57 leaves Nummer unchanged, but every caller here passes only that range.
    ''' </summary>
    Sub KaUmwandeln()
        If KA = 48 Then
            Nummer = 0
        ElseIf KA = 49 Then
            Nummer = 1
        ElseIf KA = 50 Then
            Nummer = 2
        ElseIf KA = 51 Then
            Nummer = 3
        ElseIf KA = 52 Then
            Nummer = 4
        ElseIf KA = 53 Then
            Nummer = 5
        ElseIf KA = 54 Then
            Nummer = 6
        ElseIf KA = 55 Then
            Nummer = 7
        ElseIf KA = 56 Then
            Nummer = 8
        ElseIf KA = 57 Then
            Nummer = 9
        End If
        Call ClickZahl()
    End Sub

    ''' <summary>
    ''' Adds Nummer as text to the end of idFood: "12" followed by 3 gives "123". The number is
    ''' looked up again after every digit, so the labels follow the input as it grows. clearSelect
    ''' is cleared only after the append, so the digits that follow build on this one.
    ''' </summary>
    Sub ClickZahl()
        If clearSelect = True Then Call Bereinigen()
        If idFood.Text = "" Then
            idFood.Text = Nummer
        Else
            idFood.Text = idFood.Text & Nummer
        End If
        Call SearchFood()
        clearSelect = False
    End Sub
    ''' <summary>
    ''' Looks up the current idFood number in the ST table through a DataView filter and shows the
    ''' first row that matches. Converting to Double drops leading zeros, so "012" filters on id
    ''' '12'. ClickZahl always adds a digit before this is called, so the text is never empty here.
    ''' </summary>
    Sub SearchFood()
        Dim tel As Double
        Dim dv1 As DataView
        ' The extras choice and grid are reset on every lookup, so extras from the previous number
        ' are not kept when the number changes.
        IDrExtr.Text = ""
        Gextras.Visible = False
        tel = idFood.Text
        dv1 = New DataView(ST)
        dv1.RowFilter = "id = '" & tel & "'"
        If dv1.Count > 0 Then
            lblThaiTxt.Text = dv1.Item(0)("thai").ToString
            ThaiOrder = lblThaiTxt.Text
            lblEngTxt.Text = dv1.Item(0)("english").ToString
            EngOrder = lblEngTxt.Text
            lNr.Text = dv1.Item(0)("id").ToString
            lOrder.Text = IIf(idLang = "th", dv1.Item(0)("thai").ToString, dv1.Item(0)("english").ToString)
            Lpricein.Text = dv1.Item(0)("priceinn").ToString
            lblVatNo.Text = dv1.Item(0)("VatNo").ToString
            lblMakeBy.Text = dv1.Item(0)("makeby").ToString
            lblAddDate.Text = dv1.Item(0)("DateStamp").ToString
            LKonto.Text = dv1.Item(0)("Konto").ToString
            Lprice.Text = dv1.Item(0)("priceout").ToString
            ' getPriceHappyH falls back to Lprice.Text and looks up by lNr.Text. Both must be
            ' filled above before this call, or the fallback and the id lookup would use old
            ' values.
            If HappyOH = True Then Lprice.Text = getPriceHappyH()
            Dim iNr As Double = Lprice.Text
            ' The price is formatted with grouping, two decimals and the currency text, for
            ' example 1234.5 gives "1,234.50 " followed by Curr, with separators taken from the
            ' current culture.
            ShowPrice.Text = Format(iNr, "#,##0.00 " & Curr)
            Label1.Visible = True
            ButChangePrice.Visible = True

            ' A row from Tab2 to Tab6 with shoExtr = 1 sets MEx1, and a row from Tab1 sets DEx1.
            ' Ex2 is only ever set to True here. It is cleared in Bereinigen, not here, so it
            ' keeps its value across lookups until the next reset.
            MEx1 = False : DEx1 = False
            If dv1.Item(0)("Tabelle").ToString = "Tab2" And dv1.Item(0)("shoExtr") = 1 Then MEx1 = True
            If dv1.Item(0)("Tabelle").ToString = "Tab3" And dv1.Item(0)("shoExtr") = 1 Then MEx1 = True
            If dv1.Item(0)("Tabelle").ToString = "Tab4" And dv1.Item(0)("shoExtr") = 1 Then MEx1 = True
            If dv1.Item(0)("Tabelle").ToString = "Tab5" And dv1.Item(0)("shoExtr") = 1 Then MEx1 = True
            If dv1.Item(0)("Tabelle").ToString = "Tab6" And dv1.Item(0)("shoExtr") = 1 Then MEx1 = True
            If dv1.Item(0)("Tabelle").ToString = "Tab1" And dv1.Item(0)("shoExtr") = 1 Then DEx1 = True
            If dv1.Item(0)("extras2") = 1 Then Ex2 = True

            If MEx1 = True Or DEx1 = True Or Ex2 = True Then
                Call fillGextras()
            End If
        Else
            lblThaiTxt.Text = ""
            lblEngTxt.Text = ""
            lOrder.Text = ""
            Lpricein.Text = ""
            lblVatNo.Text = ""
            Lprice.Text = ""
            ShowPrice.Text = ""
            lblVatNo.Text = ""
            lblMakeBy.Text = ""
            Label1.Visible = False
            ButChangePrice.Visible = False
        End If
        ' Shorter numbers with no match are kept so more digits can follow. At four or more digits
        ' with no match the notice is shown, TimNotMenue is started to hide it later, and the
        ' input is wiped. For example, if no row has id 1234, typing "1234" clears everything.
        If Len(idFood.Text) >= 4 And lOrder.Text = "" Then
            lblNichtImMenu.Text = getCaption(idLang, "1001")
            lblNichtImMenu.Visible = True : TimNotMenue.Start() : Call Bereinigen()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns the happy-hour price for the item in lNr, or the regular price in Lprice.Text.
    ''' Start, end and the current time are built as yyyyMMddHHmm strings, so comparing the strings
    ''' compares the times in order. Example: schicht at 06:00, HHvon 17:00 and HHbis 02:00. 17:00
    ''' is later than 06:00, so the window starts at 17:00 on ZeitW's day. 02:00 is at or before
    ''' 06:00, so it ends at 02:00 the next day, which lets the window run past midnight.
    ''' </summary>
    Function getPriceHappyH()
        Dim Hour As String
        Dim HHv As String
        Dim HHb As String
        Dim DateNow As Date
        Dim DateOrg As String
        Dim DateVon As String
        Dim DateBis As String
        Dim TimeOrg As Date
        Call getSchichtw()
        HHv = Format(HHvon, "HH:mm")
        HHb = Format(HHbis, "HH:mm")
        Hour = Format(schicht, "HH:mm")
        DateOrg = Format(Now, "yyyyMMddHHmm")
        ' A start time at or before the shift time in schicht is taken to fall on the calendar day
        ' after ZeitW.
        If HHv <= Hour Then
            DateNow = DateAdd("d", 1, ZeitW)
            DateVon = Format(DateNow, "yyyyMMdd") & Format(HHvon, "HHmm")
        Else
            DateVon = Format(ZeitW, "yyyyMMdd") & Format(HHvon, "HHmm")
        End If
        If HHb <= Hour Then
            TimeOrg = DateAdd("d", 1, ZeitW)
            DateBis = Format(TimeOrg, "yyyyMMdd") & Format(HHbis, "HHmm")
        Else
            DateBis = Format(ZeitW, "yyyyMMdd") & Format(HHbis, "HHmm")
        End If
        ' Weekday counts from Sunday = 1, and day1 to day7 switch happy hour on for each weekday.
        ' Every case has the same logic: inside the window and found in HappyHT it uses that
        ' table's price, otherwise the regular price. Every path assigns a value, so the 0 default
        ' is replaced.
        getPriceHappyH = 0
        Select Case Weekday(ZeitW, vbSunday)
            Case 1
                If day1 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 2
                If day2 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 3
                If day3 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 4
                If day4 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 5
                If day5 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 6
                If day6 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
            Case 7
                If day7 = True And DateOrg >= DateVon And DateOrg <= DateBis Then
                    Dim dv2 As DataView
                    dv2 = New DataView(HappyHT)
                    dv2.RowFilter = "id = '" & lNr.Text & "'"
                    If dv2.Count > 0 Then
                        getPriceHappyH = dv2.Item(0)("price")
                    Else
                        getPriceHappyH = Lprice.Text
                    End If
                Else
                    getPriceHappyH = Lprice.Text
                End If
        End Select
    End Function

    ''' <summary>
    ''' Does nothing while GroupBoxMal is shown. The language dialog is modal, so ChangeLanguage
    ''' runs only after the user closes it. After that the wait indicator is shown again if
    ''' WaitStart is set.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If GroupBoxMal.Visible = True Then Exit Sub
        If TabControl1.Visible = True Then
            TabControl1.Visible = False : GroupBox1.Visible = True
        End If
        frm05ChangeLangu.ShowDialog()
        Call ChangeLanguage()
        If WaitStart = True Then
            PictureBox2.Visible = True
            lblWaitStart.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The columns are added only when the grid has none, so calling this again does not add
    ''' duplicate columns.
    ''' </summary>
    Sub makeGextras()

        If Gextras.ColumnCount = 0 Then
            With Gextras.Columns
                .Add("thai", "thai")
                .Add("english", "english")
            End With

        End If
    End Sub

    ''' <summary>
    ''' Builds the order grid columns once. The typing block below refers to columns by position, so
    ''' the order of the Add calls must not change.
    ''' </summary>
    Sub makeGrid()
        If gOrder.ColumnCount = 0 Then
            With gOrder.Columns
                .Add("lfdNR", "lfdNr")
                .Add("Anz", "Anz")
                .Add("SysNr", "SysNr")
                .Add("servicename", "servicename")
                .Add("date", "date")
                .Add("time", "time")
                .Add("tablename", "tablename")
                .Add("tablecolor", "tablecolor")
                .Add("selltxt", "selltxt")
                .Add("selltxt2", "selltxt2")
                .Add("sellNR", "sellNR")
                .Add("makeby", "makeby")
                .Add("sellprice", "sellprice")
                .Add("sellin", "sellin")
                .Add("VAT", "VAT")
                .Add("Konto", "Konto")
                .Add("LadyArt", "LadyArt")
                .Add("LadyNr", "LadyNr")
                .Add("LadyName", "LadyName")
                .Add("SellDatum", "SellDatum")

            End With
            With gOrder
                ' Of all the columns, only Anz (index 1) and sellNR (index 10) stay visible. The
                ' trailing comments name each index.
                .Columns(0).ValueType = GetType(Int32) : .Columns(0).Visible = False 'lfdnr
                .Columns(1).ValueType = GetType(Int32) 'Anz
                .Columns(2).ValueType = GetType(Int32) : .Columns(2).Visible = False 'sysnr
                .Columns(3).ValueType = GetType(String) : .Columns(3).Visible = False 'servicename
                .Columns(4).ValueType = GetType(Int32) : .Columns(4).Visible = False 'date
                .Columns(5).ValueType = GetType(String) : .Columns(5).Visible = False 'time
                .Columns(6).ValueType = GetType(String) : .Columns(6).Visible = False 'tablename
                .Columns(7).ValueType = GetType(String) : .Columns(7).Visible = False 'tablecolor
                .Columns(8).ValueType = GetType(String) : .Columns(8).Visible = False 'selltxt
                .Columns(9).ValueType = GetType(String) : .Columns(9).Visible = False 'selltxt2
                .Columns(10).ValueType = GetType(Double)   'sellNR
                .Columns(11).ValueType = GetType(String) : .Columns(11).Visible = False 'makeby
                .Columns(12).ValueType = GetType(Double) : .Columns(12).Visible = False 'sellprice
                .Columns(13).ValueType = GetType(Double) : .Columns(13).Visible = False 'sellin
                .Columns(14).ValueType = GetType(Double) : .Columns(14).Visible = False 'vat
                .Columns(15).ValueType = GetType(Int32) : .Columns(15).Visible = False 'Konto
                .Columns(16).ValueType = GetType(Int32) : .Columns(16).Visible = False 'ladyArt
                .Columns(17).ValueType = GetType(Int32) : .Columns(17).Visible = False 'ladyNr
                .Columns(18).ValueType = GetType(String) : .Columns(18).Visible = False 'ladyName
                .Columns(19).ValueType = GetType(String) : .Columns(19).Visible = False 'selldatum

            End With
        End If
    End Sub

    Sub CreateTableOrder()
        'The temporary table for storing the records from table S.Orders
        ' The columns are created only on the first call, with the same names and order as the
        ' gOrder grid.
        If OrderT.Columns.Count = 0 Then
            With OrderT.Columns
                .Add("OrIdNr", GetType(Int32))
                .Add("ANZ", GetType(Int32))
                .Add("SysNr", GetType(Int32))
                .Add("servicename", GetType(String))
                .Add("date", GetType(Double))
                .Add("time", GetType(String))
                .Add("tablename", GetType(String))
                .Add("tablecolor", GetType(String))
                .Add("selltxt", GetType(String))
                .Add("selltxt2", GetType(String))
                .Add("sellNR", GetType(Double))
                .Add("makeby", GetType(String))
                .Add("sellprice", GetType(Double))
                .Add("sellin", GetType(Double))
                .Add("VAT", GetType(Double))
                .Add("Konto", GetType(Int32))
                .Add("LadyArt", GetType(Int32))
                .Add("LadyNr", GetType(Int32))
                .Add("LadyName", GetType(String))
                .Add("SellDatum", GetType(String))
            End With
            If OrderT.Rows.Count > 0 Then
                OrderT.Clear()
            End If
        End If
        ' The primary key is set on every call, not only on the first one. Adding a second row
        ' with an OrIdNr that already exists makes the DataTable raise a constraint error.
        Dim keys(0) As DataColumn
        keys(0) = OrderT.Columns("OrIdNr")
        OrderT.PrimaryKey = keys
    End Sub

    ''' <summary>
    ''' Resets the current selection: input, description, price, account, VAT, person labels and the
    ''' extras grid, along with the form-level flags. Each mode switch calls it before starting
    ''' again. lblLadyAnz is set to 0, not emptied, and Datum is set to the literal text "#12:00:00
    ''' AM#".
    ''' </summary>
    Sub Bereinigen()
        lOrder.Text = "" : ThaiOrder = "" : EngOrder = ""
        lNr.Text = "" : Lprice.Text = "" : Lpricein.Text = "" : LKonto.Text = ""
        ShowPrice.Text = "" : LKonto.Text = ""
        idFood.Text = "" : Gextras.Visible = False : IDrExtr.Text = ""
        lblLadyName.Text = "" : lblLadyArt.Text = "" : lblLadyNr.Text = "" : lblLadyAnz.Text = 0
        lblEngTxt.Text = "" : lblEngZub.Text = "" : lblThaiTxt.Text = "" : lblThaiZub.Text = ""
        lblXX.Text = "" : lblMakeBy.Text = "" : lblThaiTxt.Text = "" : lblEngTxt.Text = ""
        lblVatNo.Text = "" : lblAddDate.Text = ""
        Label1.Visible = False
        ButChangePrice.Visible = False
        DelsellNr = 0 : DelLfdNr = 0 : Datum = "#12:00:00 AM#"
        JesNow = False : DEx1 = False : MEx1 = False : Ex2 = False

    End Sub

    ''' <summary>
    ''' Hides the notice once the timer fires. The timer is not stopped here, so later ticks only
    ''' hide the label again.
    ''' </summary>
    Private Sub TimNotMenue_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimNotMenue.Tick
        lblNichtImMenu.Visible = False
    End Sub

    ''' <summary>
    ''' Closes whichever of GroupBoxMal, TabControl1 or GBnotinmenu is open and brings back
    ''' GroupBox1. Hiding TabControl1 also hides GBnotinmenu, so the later check finds it already
    ''' closed. The pending order rows are dropped from both the table and the grid before the
    ''' selection is reset.
    ''' </summary>
    Private Sub ButBack_Click(sender As System.Object, e As System.EventArgs) Handles ButBack.Click
        If GroupBoxMal.Visible = True Then
            GroupBoxMal.Visible = False : GroupBox1.Visible = True
        End If
        If TabControl1.Visible = True Then
            TabControl1.Visible = False : GBnotinmenu.Visible = False : GroupBox1.Visible = True
        End If
        If GBnotinmenu.Visible = True Then
            GBnotinmenu.Visible = False : GroupBox1.Visible = True
        End If
        If OrderT.Rows.Count > 0 Then OrderT.Rows.Clear()
        If gOrder.Rows.Count > 0 Then gOrder.Rows.Clear() : gOrder.Refresh()
        Call Bereinigen()
        ' Runs only after a delete or print: sales are reloaded and the letter selection on
        ' frm02SelectTable is cleared once, then the flag is turned off so the next return skips
        ' this.
        If DelPrint = True Then
            Call fillSales()
            frm02SelectTable.ClearAtoZ()
            DelPrint = False
        End If
        ' The table selection form is refreshed, shown, and then asked to close this form. After
        ' that its grid is filled.
        frm02SelectTable.ChangeLanguage()
        frm02SelectTable.gEX.Rows.Clear()
        frm02SelectTable.setEx()
        frm02SelectTable.ResizeMich()
        frm02SelectTable.Visible = True
        frm02SelectTable.CloseFrmOrder()
        frm02SelectTable.fillGridAtoF()
    End Sub

    ''' <summary>
    ''' Does nothing while GroupBoxMal is shown. The selection is cleared and this button is hidden.
    ''' The panel gets its title from the language captions and the account button texts from the
    ''' PrLayout captions.
    ''' </summary>
    Private Sub btnNotInMenu_Click(sender As Object, e As System.EventArgs) Handles btnNotInMenu.Click
        If GroupBoxMal.Visible = True Then Exit Sub
        GBnotinmenu.BackColor = Color.DarkBlue
        If TabControl1.Visible = True Then
            TabControl1.Visible = False : GroupBox1.Visible = True
        End If
        Call Tranlation()
        Call Bereinigen() : btnNotInMenu.Visible = False
        GPSelNiM.Text = getCaption(idLang, "1001")
        ButAcc00.Text = getCaptionPr(PrLayout, "acc00")
        ButAcc01.Text = getCaptionPr(PrLayout, "acc01")
        ButAcc02.Text = getCaptionPr(PrLayout, "acc02")
        ButAcc03.Text = getCaptionPr(PrLayout, "acc03")
        ButAcc04.Text = getCaptionPr(PrLayout, "acc04")
        ButAcc05.Text = getCaptionPr(PrLayout, "acc05")
        ButAcc06.Text = getCaptionPr(PrLayout, "acc06")
        ButAcc07.Text = getCaptionPr(PrLayout, "acc07")
        ButtoCancel.Text = getCaption(idLang, "b004")
        ' GPSelNiM is moved to GroupBox1's position, so it takes the place of the keypad panel
        ' while the keypad is hidden.
        GPSelNiM.Location = New Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GroupBox1.Visible = False : PictureBox1.Visible = False : lblLangu.Visible = False : GPSelNiM.Visible = True
    End Sub

    ''' <summary>
    ''' Undoes the visibility changes made in btnNotInMenu_Click and shows the keypad panel, the
    ''' button and the language controls again.
    ''' </summary>
    Private Sub ButtoCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtoCancel.Click
        GroupBox1.Visible = True : GPSelNiM.Visible = False : btnNotInMenu.Visible = True : PictureBox1.Visible = True : lblLangu.Visible = True
    End Sub

End Class
