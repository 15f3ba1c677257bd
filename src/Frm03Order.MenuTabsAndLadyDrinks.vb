' Part of the order form: it handles entering a price on the on-screen keypad, the six menu tabs,
' and the buttons that add drink and fine lines. The form's labels (lNr, Lprice, Lpricein, LblXX,
' LblLadyArt, LblLadyAnz and others) hold the pending line, and AddNewOrder is called once they
' are filled. The GBnotinmenu keypad works in two modes chosen by its back colour: with DarkGreen
' it only reprices, otherwise it completes a not-in-menu item. PBchangeScreen toggles between
' GroupBox1 and TabControl1, and a click on a tab row hands its ID to clickZahl through Nummer.
' While GroupBoxMal is visible, the tab toggle and the drink and fine buttons do nothing.
Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the keypad panel. In the DarkGreen (reprice) mode it only swaps the panels back. In
    ''' the other mode it also discards the pending not-in-menu line.
    ''' </summary>
    Private Sub ButtCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtCanc.Click
        ' This branch does not show BtnNotInMenu or PictureBox1 again and keeps every pending
        ' field.
        If GBnotinmenu.BackColor = Color.DarkGreen Then
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True

        Else
            ' normales orderecanc
            LblNrNiM.Text = ""
            LblVatNo.Text = ""
            LblNiMTxt.Text = ""
            LblEngTxt.Text = ""
            LblThaiTxt.Text = ""
            ' ThaiOrder and EnGOrder are form-level strings rather than labels, so they are
            ' cleared here along with the label texts.
            ThaiOrder = ""
            EnGOrder = ""
            LblMakeBy.Text = ""
            LKonto.Text = ""
            lNr.Text = ""
            ' Lpricein goes back to 0, not to an empty string, matching what ButtAdd and the fine
            ' buttons leave in it.
            Lpricein.Text = 0
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            PictureBox1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Every digit key appends its digit to LblPrice as text, so pressing 1, 2 and 5 gives "125".
    ''' Nothing limits the length or the number of leading zeros.
    ''' </summary>
    Private Sub Butt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt1.Click
        LblPrice.Text = LblPrice.Text & 1
    End Sub

    Private Sub Butt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt2.Click
        LblPrice.Text = LblPrice.Text & 2
    End Sub

    Private Sub Butt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt3.Click
        LblPrice.Text = LblPrice.Text & 3
    End Sub

    Private Sub Butt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt4.Click
        LblPrice.Text = LblPrice.Text & 4
    End Sub

    Private Sub Butt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt5.Click
        LblPrice.Text = LblPrice.Text & 5
    End Sub

    Private Sub Butt6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt6.Click
        LblPrice.Text = LblPrice.Text & 6
    End Sub

    Private Sub Butt7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt7.Click
        LblPrice.Text = LblPrice.Text & 7
    End Sub

    Private Sub Butt8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt8.Click
        LblPrice.Text = LblPrice.Text & 8
    End Sub

    Private Sub Butt9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt9.Click
        LblPrice.Text = LblPrice.Text & 9
    End Sub

    Private Sub Butt0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt0.Click
        LblPrice.Text = LblPrice.Text & 0
    End Sub

    ''' <summary>
    ''' Appends DeziTrenn rather than a fixed "." or ",", so the typed text follows the separator
    ''' held in that variable. Nothing stops it from being pressed more than once.
    ''' </summary>
    Private Sub ButtKomma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtKomma.Click
        LblPrice.Text = LblPrice.Text & DeziTrenn
    End Sub

    ''' <summary>
    ''' Clears the whole entry at once; there is no single-character delete.
    ''' </summary>
    Private Sub LblX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblX.Click
        LblPrice.Text = ""
    End Sub

    Private Sub ButtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtAdd.Click
        ' An empty or unreadable entry is refused with the shared message dialog, and nothing else
        ' changes.
        If LblPrice.Text = "" Or Not IsNumeric(LblPrice.Text) Then
            Msg = "?? " & GetCaption(idLang, "price") & " ??"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            Exit Sub
        End If
        If GBnotinmenu.BackColor = Color.DarkGreen Then
            Dim Preis1 As Double = Convert.ToDouble(LblPrice.Text) ' wegen . und ,
            ShowPrice.Text = Format(Preis1, "##,##0.00 " & curr)
            Lprice.Text = Preis1

            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
        Else
            'normale order
            Dim INPreis As Double
            ' Item 10001 treats the typed amount as the incoming price and adds PercenOut percent
            ' on top for the sale price. For example, 200 with PercenOut 15 gives Lpricein 200 and
            ' Lprice 200 + 30 = 230.
            If LblNrNiM.Text = 10001 Then
                INPreis = CDbl(LblPrice.Text) ' wegen . und ,
                Lpricein.Text = INPreis
                Lprice.Text = INPreis + (INPreis * PercenOut / 100)
            Else
                ' Any other not-in-menu item takes the typed text unchanged as its sale price, and
                ' Lpricein keeps its current value.
                Lprice.Text = LblPrice.Text
            End If

            ' AddNewOrder runs while the pending fields are still filled. The reset that follows
            ' clears them for the next entry, but LblPrice keeps the typed digits.
            AddNewOrder()
            LblNrNiM.Text = ""
            LblVatNo.Text = ""
            LblNiMTxt.Text = ""
            LblEngTxt.Text = ""
            LblThaiTxt.Text = ""
            EnGOrder = ""
            ThaiOrder = ""
            LblMakeBy.Text = ""
            LKonto.Text = ""
            lNr.Text = ""
            Lpricein.Text = 0
            GBnotinmenu.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            PictureBox1.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Toggles between the order panel and the menu tabs. It is ignored while GroupBoxMal is open.
    ''' </summary>
    Private Sub PBchangeScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBchangeScreen.Click
        If GroupBoxMal.Visible Then Exit Sub

        If GroupBox1.Visible Then
            GroupBox1.Visible = False
            GPSelNiM.Visible = False
            PictureBox2.Visible = False
            LblWaitStart.Visible = False
            ' Bereinigen runs before the tabs appear, so the pending line is cleared before a tab
            ' row is chosen.
            Bereinigen()
            ' The tab control is placed at EingabeHold's position every time, so it takes the
            ' place of the hidden input area.
            TabControl1.Location = New Point(EingabeHold.Location.X, EingabeHold.Location.Y)
            TabControl1.Visible = True
            ' The tabs are rebuilt from ST on every switch, so changes to ST or idLang show up the
            ' next time the tabs open.
            Call FillTabOrder()

        Else
            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            ' The wait picture and label come back only when WaitStart is set, restoring what the
            ' switch to the tabs hid.
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the six menu grids, each from the ST rows whose Tabelle column names that tab. The
    ''' grids use the same two-column layout and show ID plus the text in the current language.
    ''' </summary>
    Sub FillTabOrder()
        ' ShowFiled is the ST column read for the Text column: "thai" when idLang is "th",
        ' otherwise "english".
        If idLang = "th" Then
            ShowFiled = "thai"
        Else
            ShowFiled = "english"
        End If
        Tranlation()

        With TabControl1
            .TabPages(0).Text = GetCaptionPr(PrLayout, "Tab1")
            .TabPages(1).Text = GetCaptionPr(PrLayout, "Tab2")
            .TabPages(2).Text = GetCaptionPr(PrLayout, "Tab3")
            .TabPages(3).Text = GetCaptionPr(PrLayout, "Tab4")
            .TabPages(4).Text = GetCaptionPr(PrLayout, "Tab5")
            ' Only the sixth tab's caption depends on ProgArt: "R" or "I" take key Tab6, and any
            ' other value takes Tab6b.
            If ProgArt = "R" Or ProgArt = "I" Then
                .TabPages(5).Text = GetCaptionPr(PrLayout, "Tab6")
            Else
                .TabPages(5).Text = GetCaptionPr(PrLayout, "Tab6b")
            End If
        End With

        ' Header and row heights are a fourteenth of the first grid's height, rounded to an
        ' Integer. For example, a height of 420 gives HH = 30, so the header plus 13 rows fill the
        ' grid. All six grids use DGVtab1's size.
        Dim HH As Integer = (DGVtab1.Height / 14)
        Dim BB As Integer = DGVtab1.Width

        ''' start Tab1 '''''''''
        If DGVtab1.Columns.Count > 1 Then DGVtab1.Columns.Clear()
        With DGVtab1.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab1
            .ColumnHeadersHeight = HH
            ' The ID column gets 20 percent of the width and the text column 80 percent. For
            ' example, BB = 500 gives 100 and 400.
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80

        End With
        Dim ROW As DataGridViewRow
        Dim ix1Max As Integer
        Dim ix1 As Integer
        Dim ix2Max As Integer
        Dim ix2 As Integer

        Dim dtv1 As DataView = New DataView(ST)
        ' The rows come in ST's own order, since the view sets no Sort. A tab with no matching
        ' rows stays empty, showing only its headers.
        dtv1.RowFilter = "Tabelle = 'Tab1'"

        If dtv1.Count > 0 Then
            ix1Max = dtv1.Count
            If ix1Max > 0 Then
                With DGVtab1
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv1.Item(ix1)("ID"), dtv1.Item(ix1)(ShowFiled))
                        ' Reading the row back by ix1 relies on the grid being empty before the
                        ' loop, so that the index of each added row equals ix1.
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

        ''''''' start Tab2 ''''''''''''''''
        If DGVtab2.Columns.Count > 1 Then DGVtab2.Columns.Clear()
        With DGVtab2.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab2
            .ColumnHeadersHeight = HH
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80
        End With

        ' Tab2 repeats the Tab1 steps with its own grid and filter value.
        Dim dtv2 As DataView = New DataView(ST)
        dtv2.RowFilter = "Tabelle = 'Tab2'"

        If dtv2.Count > 0 Then
            ix1Max = dtv2.Count
            If ix1Max > 0 Then
                With DGVtab2
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv2.Item(ix1)("ID"), dtv2.Item(ix1)(ShowFiled))
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

        ' '''''''''''''''' Tab 3 '''''''''''
        If DGVtab3.Columns.Count > 1 Then DGVtab3.Columns.Clear()
        With DGVtab3.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab3
            .ColumnHeadersHeight = HH
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80
        End With

        Dim dtv3 As DataView = New DataView(ST)
        dtv3.RowFilter = "Tabelle = 'Tab3'"

        If dtv3.Count > 0 Then
            ix1Max = dtv3.Count
            If ix1Max > 0 Then
                With DGVtab3
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv3.Item(ix1)("ID"), dtv3.Item(ix1)(ShowFiled))
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

        ''''''  start Tab4  ''''''''''''''''''''''''

        If DGVtab4.Columns.Count > 1 Then DGVtab4.Columns.Clear()
        With DGVtab4.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab4
            .ColumnHeadersHeight = HH
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80
        End With

        Dim dtv4 As DataView = New DataView(ST)
        dtv4.RowFilter = "Tabelle = 'Tab4'"

        If dtv4.Count > 0 Then
            ix1Max = dtv4.Count
            If ix1Max > 0 Then
                With DGVtab4
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv4.Item(ix1)("ID"), dtv4.Item(ix1)(ShowFiled))
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

        '''' Tab 5 

        If DGVtab5.Columns.Count > 1 Then DGVtab5.Columns.Clear()
        With DGVtab5.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab5
            .ColumnHeadersHeight = HH
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80
        End With

        Dim dtv5 As DataView = New DataView(ST)
        dtv5.RowFilter = "Tabelle = 'Tab5'"

        If dtv5.Count > 0 Then
            ix1Max = dtv5.Count
            If ix1Max > 0 Then
                With DGVtab5
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv5.Item(ix1)("ID"), dtv5.Item(ix1)(ShowFiled))
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

        '' start Tab 6 ''''''''''''''''

        If DGVtab6.Columns.Count > 1 Then DGVtab6.Columns.Clear()
        With DGVtab6.Columns
            .Add("ID", "ID")
            .Add("Text", "Text")
        End With
        With DGVtab6
            .ColumnHeadersHeight = HH
            .Columns(0).Width = (BB / 100) * 20
            .Columns(1).Width = (BB / 100) * 80
        End With

        Dim dtv6 As DataView = New DataView(ST)
        ' The data filter is always 'Tab6', even when the caption came from Tab6b.
        dtv6.RowFilter = "Tabelle = 'Tab6'"

        If dtv6.Count > 0 Then
            ix1Max = dtv6.Count
            If ix1Max > 0 Then
                With DGVtab6
                    ix1 = 0
                    ix2Max = (ix1Max - 1)
                    For ix2 = 0 To ix2Max
                        .Rows.Add(dtv6.Item(ix1)("ID"), dtv6.Item(ix1)(ShowFiled))
                        ROW = .Rows.Item(ix1)
                        ROW.Height = HH
                        ix1 = ix1 + 1
                    Next
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' A click on a cell's content picks that menu item. Its ID goes into Nummer for clickZahl, and
    ''' then the order panel returns. clearSelect is set even when the grid has no rows.
    ''' </summary>
    Private Sub DGVtab1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab1.CellContentClick
        clearSelect = True
        If DGVtab1.Rows.Count > 0 Then
            ' The ID is taken from CurrentRow's first column, not from the clicked cell's event
            ' arguments.
            Nummer = DGVtab1.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same pick-and-return steps as DGVtab1, for the second tab.
    ''' </summary>
    Private Sub DGVtab2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab2.CellContentClick
        clearSelect = True
        If DGVtab2.Rows.Count > 0 Then
            Nummer = DGVtab2.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    Private Sub DGVtab3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab3.CellContentClick
        clearSelect = True
        If DGVtab3.Rows.Count > 0 Then
            Nummer = DGVtab3.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    Private Sub DGVtab4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab4.CellContentClick
        clearSelect = True
        If DGVtab4.Rows.Count > 0 Then
            Nummer = DGVtab4.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    Private Sub DGVtab5_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab5.CellContentClick
        clearSelect = True
        If DGVtab5.Rows.Count > 0 Then
            Nummer = DGVtab5.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same pick-and-return steps as DGVtab1, for the sixth tab.
    ''' </summary>
    Private Sub DGVtab6_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVtab6.CellContentClick
        clearSelect = True
        If DGVtab6.Rows.Count > 0 Then
            Nummer = DGVtab6.CurrentRow.Cells(0).Value.ToString
            Call clickZahl()

            TabControl1.Visible = False
            GroupBox1.Visible = True
            BtnNotInMenu.Visible = True
            If WaitStart Then
                PictureBox2.Visible = True
                LblWaitStart.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds Lady1 on top of the current line's price and records the result as a new LD or BD line.
    ''' </summary>
    Private Sub ButPerDrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPerDrink.Click
        ' Nothing happens while GroupBoxMal is open, when no line is selected in lOrder, or when
        ' the selected line begins with Fine1, Fine2, "LC ", "LD ", "BD " or "BC ".
        If GroupBoxMal.Visible Then Exit Sub

        ' nicht offen
        If lOrder.Text = "" Or Strings.Left(lOrder.Text, LenFine1) = Fine1 Or _
            Strings.Left(lOrder.Text, LenFine2) = Fine2 Or _
            Strings.Left(lOrder.Text, 3) = "LC " Or Strings.Left(lOrder.Text, 3) = "LD " Or _
            Strings.Left(lOrder.Text, 3) = "BD " Or Strings.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If
        ' nur mal Lady 
        Dim Preis1 As Double
        ' The selected line's price is the base. For example, Lprice 150 with Lady1 100 gives 250.
        Preis1 = Convert.ToDouble(Lprice.Text) + Lady1
        ShowPrice.Text = Format(Preis1, "##,##0.00 " & curr)
        Lprice.Text = Preis1.ToString
        If Ladyboy = "Lady" Then
            LblXX.Text = "LD"
        Else
            LblXX.Text = "BD"
        End If
        ' LblLadyArt is 1 here and in ButLD1, 2 in ButLD2, and 3 and 4 in the two fine buttons.
        LblLadyArt.Text = 1

        Call BarOrder()
        ' No hostess chosen in BarOrder stops the line from being added. ButLD1, ButLD2 and the
        ' fine buttons add without this check.
        If LblLadyName.Text = "" Then Exit Sub

        ' A new line always has a count of 1.
        LblLadyAnz.Text = 1
        AddNewOrder()

    End Sub

    ''' <summary>
    ''' Replaces the price with Lady1 instead of adding to it. It uses the same lOrder guards as
    ''' ButPerDrink.
    ''' </summary>
    Private Sub ButLD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLD1.Click
        If GroupBoxMal.Visible Then Exit Sub

        If lOrder.Text = "" Or Strings.Left(lOrder.Text, LenFine1) = Fine1 Or _
            Strings.Left(lOrder.Text, LenFine2) = Fine2 Or _
            Strings.Left(lOrder.Text, 3) = "LC " Or Strings.Left(lOrder.Text, 3) = "LD " Or _
            Strings.Left(lOrder.Text, 3) = "BD " Or Strings.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If
        ' Refused when the current price is above Lady1. For example, with Lady1 100, a price of
        ' 80 becomes 100, while 120 leaves everything unchanged.
        If Convert.ToDouble(Lprice.Text) > Lady1 Then Exit Sub

        Dim Preis1 As Double
        Preis1 = Lady1
        ShowPrice.Text = Format(Preis1, "##,##0.00 " & curr)
        Lprice.Text = Preis1.ToString
        If Ladyboy = "Lady" Then
            LblXX.Text = "LD"
        Else
            LblXX.Text = "BD"
        End If
        LblLadyArt.Text = 1
        Call BarOrder()
        LblLadyAnz.Text = 1
        AddNewOrder()

    End Sub

    ''' <summary>
    ''' Same as ButLD1 but with Lady2 as the price and ceiling.
    ''' </summary>
    Private Sub ButLD2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLD2.Click
        If GroupBoxMal.Visible Then Exit Sub

        If lOrder.Text = "" Or Strings.Left(lOrder.Text, LenFine1) = Fine1 Or _
            Strings.Left(lOrder.Text, LenFine2) = Fine2 Or _
            Strings.Left(lOrder.Text, 3) = "LC " Or Strings.Left(lOrder.Text, 3) = "LD " Or _
            Strings.Left(lOrder.Text, 3) = "BD " Or Strings.Left(lOrder.Text, 3) = "BC " Then
            Exit Sub
        End If

        If Convert.ToDouble(Lprice.Text) > Lady2 Then Exit Sub
        Dim Preis1 As Double
        Preis1 = Lady2
        ShowPrice.Text = Format(Preis1, "##,##0.00 " & curr)
        Lprice.Text = Preis1.ToString
        If Ladyboy = "Lady" Then
            LblXX.Text = "LD"
        Else
            LblXX.Text = "BD"
        End If
        ' LblLadyArt 2 tells these lines apart from the Lady1 lines, which carry the same LD or BD
        ' tag.
        LblLadyArt.Text = 2
        Call BarOrder()
        LblLadyAnz.Text = 1
        AddNewOrder()

    End Sub

    ''' <summary>
    ''' Adds a BarFine1 line without any check on lOrder. After Bereinigen it fills fixed values,
    ''' shows Frm03Kalender, and then follows the same BarOrder and AddNewOrder steps as the drink
    ''' buttons.
    ''' </summary>
    Private Sub ButFin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFin1.Click
        If GroupBoxMal.Visible Then Exit Sub

        ' Bereinigen runs first, so every value set below replaces whatever was pending.
        Call Bereinigen()

        ' macht frmCalendar
        idFood.Text = 20010
        ' The same fixed ID goes into both idFood and lNr.
        lNr.Text = 20010
        Lprice.Text = BarFine1
        ShowPrice.Text = Format(BarFine1, "##,##0.00 " & curr)
        Lpricein.Text = 0
        LblLadyArt.Text = 3
        LblMakeBy.Text = "B"
        ' LblXX holds Fine1, the same value whose prefix makes the drink buttons refuse a selected
        ' line.
        LblXX.Text = Fine1
        LKonto.Text = "8080"
        LblVatNo.Text = 1

        Frm03Kalender.BackColor = Color.Red
        ' ShowDialog blocks until Frm03Kalender closes, so BarOrder and AddNewOrder run only after
        ' the calendar is dismissed.
        Frm03Kalender.ShowDialog()
        Call BarOrder()
        LblLadyAnz.Text = 1
        AddNewOrder()

    End Sub

    ''' <summary>
    ''' Same steps as ButFin1, using ID 20011, BarFine2, Fine2 and LblLadyArt 4.
    ''' </summary>
    Private Sub ButFin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFin2.Click
        If GroupBoxMal.Visible Then Exit Sub

        Call Bereinigen()

        ' macht frmCalendar
        idFood.Text = 20011
        lNr.Text = 20011
        Lprice.Text = BarFine2
        ShowPrice.Text = Format(BarFine2, "##,##0.00 " & curr)
        Lpricein.Text = 0
        LblLadyArt.Text = 4
        LblMakeBy.Text = "B"
        LblXX.Text = Fine2
        LKonto.Text = "8080"
        LblVatNo.Text = 1

        Frm03Kalender.BackColor = Color.Red
        Frm03Kalender.ShowDialog()
        Call BarOrder()
        LblLadyAnz.Text = 1
        AddNewOrder()

    End Sub
End Class
