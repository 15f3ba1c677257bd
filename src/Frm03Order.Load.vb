' Loads and lays out the order screen for the table named by TBname and TBcolor. On load it sets
' language-dependent captions, shows bar-only buttons when ProgArt is "B", builds the grids and
' fills GOrder through FillGridOrderLeo. That fill lists pending OrderT rows first, then the
' table's sales from SalesT or SalesAnzT in a second cell style. ResizeMich sizes columns and rows
' from the grid's current size, so it runs on Shown, after each fill and after ChangeLanguage.
' ChangeLanguage repeats the caption steps of Load and refills the grid.
Partial Public Class Frm03Order
    Inherits System.Windows.Forms.Form

    Private Sub Frm03Order_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Frm02SelectTable.Timer2.Stop()

        CaptionX(Me)

        ButAdd.Text = GetCaption(idLang, "1add")
        ButClear.Text = GetCaption(idLang, "1clear")
        ' The confirm/cancel pair reuses the add and clear captions instead of looking up keys of
        ' its own.
        ButXok.Text = ButAdd.Text
        ButXcancel.Text = ButClear.Text
        Label1.Text = GetCaption(idLang, "changeprice")

        idFood.Text = ""
        lOrder.Text = ""

        ' Any language code other than "th" falls back to the EPerson text; ChangeLanguage makes
        ' the same choice.
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If

        LblTablename.Text = TBname & " " & TBcolor

        If ProgArt = "B" Then
            GbBar.Visible = True
            Tranlation()

            ' BFKind 3 replaces the two drink buttons with one per-drink button that shows only
            ' Lady1, prefixed with "+ ". Other kinds show each drink button only when its price is
            ' above zero. With Lady1 = 1250 the second line reads "1,250.00 " followed by Curr,
            ' because the trailing space in the format separates amount and currency.
            If BFKind = 3 Then
                ButPerDrink.Visible = True
                ButPerDrink.Text = Ladyboy & " - Drink" & vbNewLine & "+ " + Format(Lady1, "#,##0.00 ") & Curr
            Else
                If Lady1 > 0 Then
                    ButLD1.Visible = True
                    ButLD1.Text = Ladyboy & " - Drink" & vbNewLine & Format(Lady1, "#,##0.00 ") & Curr
                End If

                If Lady2 > 0 Then
                    ButLD2.Visible = True
                    ButLD2.Text = Ladyboy & " - Cocktail" & vbNewLine & Format(Lady2, "#,##0.00 ") & Curr
                End If
            End If

            ' Each fine button appears only when its amount is positive, whatever BFKind is.
            If BarFine1 > 0 Then
                ButFin1.Visible = True
                ButFin1.Text = GetCaptionPr(PrLayout, "Fine1") & vbNewLine & Format(BarFine1, "#,##0.00 ") & Curr
            End If
            If BarFine2 > 0 Then
                ButFin2.Visible = True
                ButFin2.Text = GetCaptionPr(PrLayout, "Fine2") & vbNewLine & Format(BarFine2, "#,##0.00 ") & Curr
            End If
        End If

        ' The grid columns must exist before FillGridOrderLeo, which adds rows value by value in
        ' column order and styles columns 1, 8, 9 and 10.
        MakeGrid()
        MakeGextras()

        FillGridOrderLeo()
        CreateTableOrder()
        Bereinigen()

        If WaitStart Then
            PictureBox2.Visible = True
            LblWaitStart.Visible = True
        End If

        orderChange = False
        clearSelect = False
        GroupBox1.Focus()

    End Sub
    ''' <summary>
    ''' Sizing here uses the form's final on-screen size. The call inside FillGridOrderLeo during
    ''' Load runs before the form is shown.
    ''' </summary>
    Private Sub Frm03Order_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ResizeMich()

    End Sub

    ''' <summary>
    ''' Sizes GOrder's visible columns as percentages of the grid width and sets each row to one
    ''' fifteenth of the grid height, so about fifteen rows fit. Thai shows column 8 (sellTxt) and
    ''' hides column 9 (sellTxt2); other languages do the reverse. Column 1 gets 13%, the text
    ''' column 66% (65.5% above 14 rows) and column 10 21%. For a 400-pixel grid that is 52, 264 and
    ''' 84 pixels. Nothing in GOrder is sized when it has no rows.
    ''' </summary>
    Sub ResizeMich()
        Dim Cell As Integer
        Dim v As Integer
        Dim Anz As Integer

        If GOrder.Rows.Count > 0 Then
            If idLang = "th" Then
                With GOrder
                    .Columns(1).Visible = True
                    .Columns(8).Visible = True
                    .Columns(9).Visible = False
                    .Columns(10).Visible = True
                    If .Rows.Count > 14 Then
                        .Columns(1).Width = .Width / 100 * 13
                        .Columns(8).Width = .Width / 100 * 65.5
                        .Columns(10).Width = .Width / 100 * 21
                        .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Else
                        .Columns(1).Width = .Width / 100 * 13
                        .Columns(8).Width = .Width / 100 * 66
                        .Columns(10).Width = .Width / 100 * 21
                        .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    Anz = .Rows.Count
                    Cell = 0
                    For v = 0 To Anz - 1
                        With .Rows(Cell)
                            .Height = CInt(GOrder.Height / 15)
                        End With
                        Cell += 1
                    Next
                End With
            Else
                With GOrder
                    .Columns(1).Visible = True
                    .Columns(8).Visible = False
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    If .Rows.Count > 14 Then
                        .Columns(1).Width = .Width / 100 * 13
                        .Columns(9).Width = .Width / 100 * 65.5
                        .Columns(10).Width = .Width / 100 * 21
                        .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Else
                        .Columns(1).Width = .Width / 100 * 13
                        .Columns(9).Width = .Width / 100 * 66
                        .Columns(10).Width = .Width / 100 * 21
                        .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    Anz = .Rows.Count
                    Cell = 0
                    For v = 0 To Anz - 1
                        With .Rows(Cell)
                            .Height = CInt(GOrder.Height / 15)
                        End With
                        Cell += 1
                    Next
                End With
            End If
            ' Beyond fifteen rows the rows no longer fit the grid height, and column 10 gives up
            ' 20 pixels. With 16 rows on a 400-pixel grid, the text column is 262 and column 10
            ' drops to 64.
            If GOrder.Rows.Count > 15 Then
                GOrder.Columns(10).Width = GOrder.Columns(10).Width - 20
            End If
        End If

        ' Both Gextras columns take the full grid width, and its rows use the same one-fifteenth
        ' height as GOrder. This step is skipped while Gextras is hidden.
        If Gextras.Visible Then
            'Gextras
            With Gextras
                .Columns(0).Width = .Width
                .Columns(1).Width = .Width
                Anz = .Rows.Count
                Cell = 0
                For v = 0 To Anz - 1
                    With .Rows(Cell)
                        .Height = CInt(Gextras.Height / 15)
                    End With
                    Cell += 1
                Next
            End With
        End If
    End Sub
    ''' <summary>
    ''' Reapplies the language-dependent texts set in Load, then refills and resizes GOrder so
    ''' columns 8 and 9 swap visibility for the new idLang.
    ''' </summary>
    Sub ChangeLanguage()
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If

        CaptionX(Me)

        ButAdd.Text = GetCaption(idLang, "1add")
        ButClear.Text = GetCaption(idLang, "1clear")
        ButXok.Text = ButAdd.Text
        ButXcancel.Text = ButClear.Text
        Label1.Text = GetCaption(idLang, "changeprice")

        FillGridOrderLeo()
        ResizeMich()
    End Sub
    ''' <summary>
    ''' Rebuilds GOrder from scratch: pending OrderT rows first, styled with FreieCell, then the
    ''' table's sales rows, styled with BesetztCell. Each row fills cells 0 to 12 in this order:
    ''' OrIdNr, quantity, SysNr, servicename, date twice, tablename, tablecolor, sellTxt, sellTxt2,
    ''' sellNr, an empty cell and the price.
    ''' </summary>
    Sub FillGridOrderLeo()
        Dim y As Integer
        Dim Anz, v, z2, Ganz As Integer
        Dim Tab4 As DataView
        Dim TabAnz As DataView

        y = 0
        z2 = 0

        GOrder.Rows.Clear()
        GOrder.Refresh()

        Dim Tab5 As New DataView(OrderT)
        Ganz = Tab5.Count
        If Ganz > 0 Then
            Tab5.Sort = "OrIdNr  DESC" ' sortieren bei Sort der letzte nach oben
            With GOrder.Rows
                z2 = 0
                For v = 0 To Ganz - 1
                    GOrder.Rows.Add(Tab5(z2)("OrIdNr"), Tab5(z2)("ANZ"), _
                                      Tab5(z2)("SysNr"), Tab5(z2)("servicename").ToString, _
                                      Tab5(z2)("date").ToString, Tab5(z2)("date").ToString, _
                                      Tab5(z2)("tablename").ToString, Tab5(z2)("tablecolor").ToString, _
                                      Tab5(z2)("sellTxt").ToString, Tab5(z2)("sellTxt2").ToString, _
                                       Tab5(z2)("sellNr"), "", _
                                      Tab5(z2)("sellprice"))
                    z2 += 1
                Next
            End With
            ' z2 ends equal to Ganz and is not reset, so the sales-row styling below starts at the
            ' first row after the order rows. With 3 order rows and 2 sales rows, rows 0-2 get
            ' FreieCell and rows 3-4 get BesetztCell. With no order rows, z2 stays 0.
            With Me.GOrder
                z2 = 0
                For v = 0 To Ganz - 1
                    .Rows(z2).Cells(1).Style = FreieCell.Style
                    .Rows(z2).Cells(8).Style = FreieCell.Style
                    .Rows(z2).Cells(9).Style = FreieCell.Style
                    .Rows(z2).Cells(10).Style = FreieCell.Style
                    z2 += 1
                Next
            End With
        End If

        Dim Tab6 As New DataView(SalesT)
        ' If any sales row of this table has sellNr 100001, every sales row of the table is listed
        ' one by one with quantity 1. Otherwise SalesAnzT supplies the rows instead.
        Tab6.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr = 100001"
        Tab4 = Tab6
        If Tab4.Count > 0 Then
            ' Tab4 is the same view object as Tab6, so replacing RowFilter widens it to all of the
            ' table's sales rows, not only the 100001 ones.
            Tab4.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "'"
            Anz = Tab4.Count
            If Anz > 0 Then
                With GOrder.Rows
                    y = 0
                    For v = 0 To Anz - 1
                        GOrder.Rows.Add(0, 1, 0, "", "", "", TBname, _
                                TBcolor, Tab4(y)("sellTxt").ToString, Tab4(y)("sellTxt2").ToString, Tab4(y)("sellNr").ToString, "", Tab4(y)("sellprice").ToString)
                        y += 1
                    Next
                End With
                With Me.GOrder
                    For v = 0 To Anz - 1
                        .Rows(z2).Cells(1).Style = BesetztCell.Style
                        .Rows(z2).Cells(8).Style = BesetztCell.Style
                        .Rows(z2).Cells(9).Style = BesetztCell.Style
                        .Rows(z2).Cells(10).Style = BesetztCell.Style
                        z2 += 1
                    Next
                End With
            End If
            ResizeMich()
            ' CurrentCell may be Nothing; any exception from the deselect is discarded so the fill
            ' still completes.
            Try
                If Me.GOrder.Rows.Count > 0 Then
                    Me.GOrder.CurrentCell.Selected = False
                End If
            Catch ex As Exception
            End Try
        Else
            ' Each SalesAnzT row of this table gives its AnzS as the quantity and
            ' Summevonsellprice as the amount, with OrIdNr and SysNr set to 0.
            Dim Tab7 As New DataView(SalesAnzT)
            Tab7.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "'"
            TabAnz = Tab7
            Anz = TabAnz.Count
            If Anz > 0 Then
                With GOrder.Rows
                    y = 0
                    For v = 0 To Anz - 1
                        GOrder.Rows.Add(0, TabAnz(y)("AnzS").ToString, 0, "", "", "", TBname, _
                                TBcolor, TabAnz(y)("sellTxt").ToString, TabAnz(y)("sellTxt2").ToString, TabAnz(y)("sellNr").ToString, "", TabAnz(y)("Summevonsellprice").ToString)
                        y += 1
                    Next
                End With
                With Me.GOrder
                    For v = 0 To Anz - 1
                        .Rows(z2).Cells(1).Style = BesetztCell.Style
                        .Rows(z2).Cells(8).Style = BesetztCell.Style
                        .Rows(z2).Cells(9).Style = BesetztCell.Style
                        .Rows(z2).Cells(10).Style = BesetztCell.Style
                        z2 += 1
                    Next
                End With
            End If
            ResizeMich()
            ' Same deselect as the other branch: GOrder ends with no highlighted cell, and a
            ' missing CurrentCell is ignored.
            Try
                If Me.GOrder.Rows.Count > 0 Then
                    Me.GOrder.CurrentCell.Selected = False
                End If
            Catch ex As Exception
            End Try
        End If
        GroupBox1.Focus()

    End Sub

End Class
