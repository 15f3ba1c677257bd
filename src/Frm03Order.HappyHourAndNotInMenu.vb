' Prices the item on the order form and builds the in-memory order store, and also drives the "not
' in menu" flow for items that have no menu entry. GetPriceHappyH reads the item number in lNr and
' the normal price in Lprice, and returns a HappyHT price only when the current moment falls
' inside the configured window on an enabled weekday. MakeGrid and CreateTableOrder define
' matching column sets for the GOrder grid and the OrderT table. The ButAcc handlers fill lNr,
' Lprice, LKonto, LblMakeBy and the text labels with fixed values for the chosen account.
' Bereinigen and ButBack_Click clear that shared state before the form is left or reused.
Imports System.Data.SQLite

Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

#Region "Calculation of HappyHour"
    ''' <summary>
    ''' Returns the happy-hour price for the item in lNr when it applies, otherwise the normal price
    ''' text from Lprice; the result is untyped (Object), so callers receive either the table value
    ''' or a string.
    ''' </summary>
    Public Function GetPriceHappyH()

        ' Must run before the formatting below, because schicht is read straight after it.
        GetSchichtw()   'get variable schicht

        ' Times are turned into zero-padded 24-hour "HH:mm" strings, so a plain string comparison
        ' orders them the same way as the clock times.
        Dim HH As String = Format(HHvon, "HH:mm")
        Dim BH As String = Format(HHbis, "HH:mm")
        Dim firstH As String = Format(schicht, "HH:mm")
        Dim NowZ As String = Format(Now, "yyyyMMddHHmm")
        Dim Zeit1 As Date
        Dim Zeit2 As Date
        Dim Zeit1x As String
        Dim Zeit2y As String
        Dim GetPrice

        ' A window start at or before the shift start (firstH) belongs to the following calendar
        ' day; equality counts as next day. Example: schicht 18:00 and HHvon 01:00 gives "01:00"
        ' <= "18:00", so Zeit1x becomes ZeitW plus one day with "0100" appended.
        If HH <= firstH Then
            Zeit1 = DateAdd("d", 1, ZeitW)
            Zeit1x = Format(Zeit1, "yyyyMMdd") & Format(HHvon, "HHmm")
        Else
            Zeit1x = Format(ZeitW, "yyyyMMdd") & Format(HHvon, "HHmm")
        End If
        ' The window end is placed the same way, independently of the start. With schicht 18:00,
        ' HHvon 20:00 and HHbis 02:00, the start stays on ZeitW's date and the end moves to the
        ' next day, so the window spans midnight.
        If BH <= firstH Then
            Zeit2 = DateAdd("d", 1, ZeitW)
            Zeit2y = Format(Zeit2, "yyyyMMdd") & Format(HHbis, "HHmm")
        Else
            Zeit2y = Format(ZeitW, "yyyyMMdd") & Format(HHbis, "HHmm")
        End If

        ' Weekday always yields 1 to 7, so one of the cases below always overwrites this value.
        GetPrice = 0

        ' The weekday comes from ZeitW, not from Now. With Sunday as the first day, case 1 is
        ' Sunday and case 7 is Saturday, each paired with its own dayN flag.
        Select Case Weekday(ZeitW, FirstDayOfWeek.Sunday)
            Case 1
                ' NowZ, Zeit1x and Zeit2y are all 12-digit yyyyMMddHHmm strings, so the >= and <=
                ' string tests compare them chronologically and include both ends of the window.
                If day1 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    ' The item number is matched against the id column as text, and only the first
                    ' matching row's price is used if several exist.
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        ' An item missing from HappyHT keeps its normal price even inside the
                        ' window.
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 2
                If day2 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 3
                If day3 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 4
                If day4 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 5
                If day5 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 6
                If day6 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
            Case 7
                If day7 = True And NowZ >= Zeit1x And NowZ <= Zeit2y Then
                    Dim dvHap As New DataView(HappyHT)
                    dvHap.RowFilter = "id = '" & lNr.Text & "'"
                    If dvHap.Count > 0 Then
                        GetPrice = dvHap(0)("price")
                    Else
                        GetPrice = Lprice.Text
                    End If
                Else
                    GetPrice = Lprice.Text
                End If
        End Select


        Return GetPrice
    End Function
#End Region

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        ' Does nothing while GroupBoxMal is open.
        If GroupBoxMal.Visible = True Then Exit Sub
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If
        ' ShowDialog blocks, so ChangeLanguage only runs after the language form is closed and
        ' applies whatever was chosen there.
        Frm05ChangeLangu.ShowDialog()
        ChangeLanguage()
        ' Re-shows the wait indicator after the language change when WaitStart is set.
        If WaitStart = True Then
            PictureBox2.Visible = True
            LblWaitStart.Visible = True
        End If
    End Sub

    Public Sub MakeGextras()
        'create grid for farang extras
        If Gextras.ColumnCount = 0 Then
            With Gextras.Columns
                .Add("thai", "thai")
                .Add("english", "english")
            End With

        End If

    End Sub

    Public Sub MakeGrid()
        'create grid
        If GOrder.ColumnCount = 0 Then
            With GOrder.Columns
                .Add("lfdNR", "lfdNr")
                .Add("Anz", "Anz")
                .Add("SysNr", "SysNr")
                .Add("servicename", "servicename")
                .Add("date", "date")
                .Add("time", "time")
                .Add("tablename", "tablename")
                .Add("tablecolor", "tablecolor")
                .Add("sellTxt", "sellTxt")
                .Add("sellTxt2", "sellTxt2")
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
            With GOrder
                ' Only Anz (1) and sellNR (10) are left visible. Every other column is hidden but
                ' still carries the data of each order line.
                .Columns(0).ValueType = GetType(Integer)        ' " lfdNr")
                .Columns(0).Visible = False
                .Columns(1).ValueType = GetType(Integer)        ' " Anz")
                .Columns(2).ValueType = GetType(Integer)        ' " SysNr")
                .Columns(2).Visible = False
                .Columns(3).ValueType = GetType(String)         ' " servicename")
                .Columns(3).Visible = False
                .Columns(4).ValueType = GetType(Integer)        ' " date")
                .Columns(4).Visible = False
                .Columns(5).ValueType = GetType(String)         ' " time")
                .Columns(5).Visible = False
                .Columns(6).ValueType = GetType(String)         ' " tablename")
                .Columns(6).Visible = False
                .Columns(7).ValueType = GetType(String)         ' " tablecolor")
                .Columns(7).Visible = False
                .Columns(8).ValueType = GetType(String)         ' " sellTxt")
                .Columns(8).Visible = False
                .Columns(9).ValueType = GetType(String)         ' " sellTxt2")
                .Columns(9).Visible = False
                .Columns(10).ValueType = GetType(Double)        ' " sellNr")
                .Columns(11).ValueType = GetType(String)        ' " makeby")
                .Columns(11).Visible = False
                .Columns(12).ValueType = GetType(Double)        ' " sellprice")
                .Columns(12).Visible = False
                .Columns(13).ValueType = GetType(Double)        ' " sellin")
                .Columns(13).Visible = False
                .Columns(14).ValueType = GetType(Double)        ' " VAT")
                .Columns(14).Visible = False
                .Columns(15).ValueType = GetType(Integer)       ' " Konto")
                .Columns(15).Visible = False
                .Columns(16).ValueType = GetType(Integer)       ' " ladyart")
                .Columns(16).Visible = False
                .Columns(17).ValueType = GetType(Integer)       ' " ladynr")
                .Columns(17).Visible = False
                .Columns(18).ValueType = GetType(String)        ' " ladyname")
                .Columns(18).Visible = False
                .Columns(19).ValueType = GetType(String)        ' " selldatum")
                .Columns(19).Visible = False

            End With

        End If
    End Sub

    Public Sub CreateTableOrder()
        'create table for orders - datatable in RAM
        Dim pk(1) As DataColumn

        ' Columns are created only on the first call, so later calls keep any rows already in
        ' OrderT.
        If OrderT.Columns.Count = 0 Then
            With OrderT.Columns
                .Add("OrIdNr", GetType(Integer))
                .Add("ANZ", GetType(Integer))
                .Add("SysNr", GetType(Integer))
                .Add("servicename", GetType(String))
                .Add("date", GetType(Double))
                .Add("time", GetType(String))
                .Add("tablename", GetType(String))
                .Add("tablecolor", GetType(String))
                .Add("sellTxt", GetType(String))
                .Add("sellTxt2", GetType(String))
                .Add("sellNR", GetType(Double))
                .Add("makeby", GetType(String))
                .Add("sellprice", GetType(Double))
                .Add("sellin", GetType(Double))
                .Add("VAT", GetType(Double))
                .Add("Konto", GetType(Integer))
                .Add("LadyArt", GetType(Integer))
                .Add("LadyNr", GetType(Integer))
                .Add("LadyName", GetType(String))
                .Add("SellDatum", GetType(String))
            End With
            If OrderT.Rows.Count > 0 Then
                OrderT.Clear()
            End If
        End If
        ' The primary key is reassigned on every call, outside the guard. Because OrIdNr is the
        ' key, adding a second row with an existing OrIdNr raises a constraint error.
        pk(0) = OrderT.Columns("OrIdNr")
        OrderT.PrimaryKey = pk
    End Sub
    ''' <summary>
    ''' Empties the per-item selection labels, the order texts and the extra/delete flags. This is
    ''' done so the next item or the next table starts without values left from the previous one.
    ''' </summary>
    Public Sub Bereinigen()
        lOrder.Text = ""
        ThaiOrder = ""
        EnGOrder = ""
        lNr.Text = ""
        Lprice.Text = ""
        Lpricein.Text = ""
        LKonto.Text = ""
        ShowPrice.Text = ""
        LKonto.Text = ""
        idFood.Text = ""
        Gextras.Visible = False
        IDrExtr.Text = ""
        LblLadyName.Text = ""
        LblLadyArt.Text = ""
        LblLadyNr.Text = ""
        ' Assigning 0 stores the text "0", not an empty string like the other labels.
        LblLadyAnz.Text = 0
        LblEngTxt.Text = ""
        LblEngZub.Text = ""
        LblThaiTxt.Text = ""
        LblThaiZub.Text = ""
        LblXX.Text = ""
        LblMakeBy.Text = ""
        LblThaiTxt.Text = ""
        LblEngTxt.Text = ""
        LblVatNo.Text = ""
        LblAddDate.Text = ""
        Label1.Visible = False
        ButChangePrice.Visible = False

        DelsellNr = 0.0
        DelLfdNr = 0
        Datum = "#12:00:00 AM#"
        JesNow = False

        DEx1 = False
        MEx1 = False
        Ex2 = False

    End Sub
    Private Sub TimNotMenue_Tick(sender As System.Object, e As System.EventArgs) Handles TimNotMenue.Tick
        ' Only hides the label; the timer itself is not stopped here, so this runs on every tick.
        LblNichtImMenu.Visible = False
    End Sub
    Private Sub ButBack_Click(sender As System.Object, e As System.EventArgs) Handles ButBack.Click
        'return orderlist for Tableorder or tablemanagement
        If GroupBoxMal.Visible = True Then
            GroupBoxMal.Visible = False
            GroupBox1.Visible = True
        End If
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
        End If
        If GBnotinmenu.Visible = True Then
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
        End If

        ' Leaving the form discards every order line in both the table and the grid.
        If OrderT.Rows.Count > 0 Then
            OrderT.Rows.Clear()
        End If
        If GOrder.Rows.Count > 0 Then
            GOrder.Rows.Clear()
            GOrder.Refresh()
        End If

        Bereinigen()

        ' Sales are refilled only after a delete or print set DelPrint. Resetting the flag makes
        ' this happen once per such event.
        If DelPrint = True Then
            FillSales()
            Frm02SelectTable.ClearAtoZ()
            DelPrint = False
        End If

        Frm02SelectTable.ChangeLanguage()
        ' gEX is emptied before SetEx so its contents are rebuilt rather than appended to.
        Frm02SelectTable.gEX.Rows.Clear()

        Frm02SelectTable.SetEx()

        Frm02SelectTable.ResizeMich()
        ' The table-selection form is made visible before CloseFrmOrder and FillGridAtoF run on
        ' it.
        Frm02SelectTable.Visible = True
        Frm02SelectTable.CloseFrmOrder()
        Frm02SelectTable.FillGridAtoF()

    End Sub
    Private Sub BtnNotInMenu_Click(sender As System.Object, e As System.EventArgs) Handles BtnNotInMenu.Click
        'Not in Menu
        If GroupBoxMal.Visible = True Then Exit Sub
        GBnotinmenu.BackColor = Color.DarkBlue
        If TabControl1.Visible = True Then
            TabControl1.Visible = False
            GroupBox1.Visible = True
        End If
        Tranlation()
        ' Clears the current selection before the account choice, so no earlier item values carry
        ' over into a not-in-menu entry.
        Bereinigen()
        ' The button stays hidden until ButtoCancel_Click shows it again.
        BtnNotInMenu.Visible = False
        GPSelNiM.Text = GetCaption(idLang, "1001") 'Select from these options

        ' Each account button caption comes from the PrLayout captions, and the same captions name
        ' the item text in the ButAcc handlers.
        ButAcc00.Text = GetCaptionPr(PrLayout, "acc00") 'acc00
        ButAcc01.Text = GetCaptionPr(PrLayout, "acc01") 'acc01
        ButAcc02.Text = GetCaptionPr(PrLayout, "acc02") 'acc02
        ButAcc03.Text = GetCaptionPr(PrLayout, "acc03") 'acc03
        ButAcc04.Text = GetCaptionPr(PrLayout, "acc04") 'acc04
        ButAcc05.Text = GetCaptionPr(PrLayout, "acc05") 'acc05
        ButAcc06.Text = GetCaptionPr(PrLayout, "acc06") 'acc06
        ButAcc07.Text = GetCaptionPr(PrLayout, "acc07") 'acc07
        ButtoCancel.Text = GetCaption(idLang, "b004")
        ' The choice panel is placed at GroupBox1's position so it takes that panel's place on
        ' screen.
        GPSelNiM.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GroupBox1.Visible = False
        PictureBox1.Visible = False
        LblLangu.Visible = False
        GPSelNiM.Visible = True

    End Sub

    ''' <summary>
    ''' Reverses the visibility changes made by BtnNotInMenu_Click. Values cleared there stay
    ''' cleared.
    ''' </summary>
    Private Sub ButtoCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtoCancel.Click
        GroupBox1.Visible = True
        GPSelNiM.Visible = False
        BtnNotInMenu.Visible = True
        PictureBox1.Visible = True
        LblLangu.Visible = True
    End Sub

    ''' <summary>
    ''' Each ButAcc handler prepares GBnotinmenu for one account. It sets a fixed item number in
    ''' lNr, a fixed account code in LKonto, a maker letter and an item text ending in " NiM". The
    ''' price is then entered on the panel.
    ''' </summary>
    Private Sub ButAcc00_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc00.Click
        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ' The comma button shows the configured decimal separator so the typed price matches the
        ' local number format.
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        ' Both price fields are emptied so a price from an earlier entry cannot be reused.
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Numeric literals are converted to text here. lNr is the same field GetPriceHappyH
        ' filters HappyHT by, so a HappyHT row with this id would override the typed price.
        LblNrNiM.Text = 10001
        lNr.Text = 10001
        LblVatNo.Text = 1
        ' Unlike the other buttons, this text is built from FoodOut rather than from the acc00
        ' caption.
        LblNiMTxt.Text = FoodOut & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ' The English and Thai texts are identical for not-in-menu items, and both come from
        ' LblNiMTxt.
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        ' This handler uses "K", while ButAcc01 is also "K" and ButAcc02 to ButAcc07 use "B".
        LblMakeBy.Text = "K"
        ' Lpricein is not set here, so it keeps the empty value Bereinigen gave it, while the
        ' other buttons set it to 0.
        LKonto.Text = 8070
        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub


    Private Sub ButAcc01_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc01.Click
        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Items from ButAcc01 onward are numbered 20001 to 20007, one per button, while ButAcc00
        ' uses 10001.
        LblNrNiM.Text = 20001
        lNr.Text = 20001
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc01") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "K"
        ' Account 8000 applies to this button. The other buttons use 8005, 8015, 8020, 8025, 8030
        ' and 8070, and 8070 is shared with ButAcc00.
        LKonto.Text = 8000
        ' The purchase price is fixed at 0 for this item.
        Lpricein.Text = 0
        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc02_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc02.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Same setup as ButAcc01 with number 20002 and the acc02 caption.
        LblNrNiM.Text = 20002
        lNr.Text = 20002
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc02") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        ' "B" applies to this and all later account buttons.
        LblMakeBy.Text = "B"
        LKonto.Text = 8005
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc03_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc03.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Same setup with number 20003 and account 8015.
        LblNrNiM.Text = 20003
        lNr.Text = 20003
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc03") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "B"
        LKonto.Text = 8015
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc04_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc04.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Same setup with number 20004 and account 8020.
        LblNrNiM.Text = 20004
        lNr.Text = 20004
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc04") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "B"
        LKonto.Text = 8020
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc05_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc05.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Same setup with number 20005 and account 8025.
        LblNrNiM.Text = 20005
        lNr.Text = 20005
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc05") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "B"
        LKonto.Text = 8025
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc06_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc06.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr
        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"
        ' Same setup with number 20006 and account 8030.
        LblNrNiM.Text = 20006
        lNr.Text = 20006
        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc06") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "B"
        LKonto.Text = 8030
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        GBnotinmenu.Visible = True

    End Sub

    Private Sub ButAcc07_Click(sender As System.Object, e As System.EventArgs) Handles ButAcc07.Click

        GBnotinmenu.Text = GetCaption(idLang, "1001")
        ButtKomma.Text = DeziTrenn
        ButtAdd.Text = GetCaption(idLang, "1add")
        ButtCanc.Text = GetCaption(idLang, "b004")
        LblCurr.Text = Curr

        LblPrice.Text = ""
        Lprice.Text = ""
        TxtPrice.Text = GetCaption(idLang, "price") & ":"

        ' Number 20007 is the last of the 2000x range.
        LblNrNiM.Text = 20007
        lNr.Text = 20007

        LblVatNo.Text = 1
        LblNiMTxt.Text = GetCaptionPr(PrLayout, "acc07") & " NiM"
        LblEngTxt.Text = LblNiMTxt.Text
        LblThaiTxt.Text = LblNiMTxt.Text
        ThaiOrder = LblThaiTxt.Text
        EnGOrder = LblEngTxt.Text
        LblMakeBy.Text = "B"
        ' Account 8070 is the same code ButAcc00 assigns.
        LKonto.Text = 8070
        Lpricein.Text = 0

        GBnotinmenu.Location = New System.Drawing.Point(GroupBox1.Location.X, GroupBox1.Location.Y)
        GPSelNiM.Visible = False
        GBnotinmenu.BackColor = Color.DarkBlue
        ' The entry panel replaces the choice panel at GroupBox1's position, and GroupBox1 stays
        ' hidden until ButBack_Click or the entry panel closes it.
        GBnotinmenu.Visible = True

    End Sub

End Class
