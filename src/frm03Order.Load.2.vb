' Prepares and refreshes the order screen for the selected table. On load it stops the
' table-selection form's timer, localises captions, shows the bar buttons only when ProgArt is
' "B", and builds the grids. fillGridOrderLeo rebuilds gOrder from OrderT first, then adds either
' SalesT or SalesAnzT rows for the table named by TBname and TBcolor, and ends by calling
' ResizeMich. ResizeMich picks the text column by idLang and sizes columns and rows from the
' grid's current dimensions, so it must run again whenever the grid is refilled or the language
' changes.
Partial Public Class frm03Order
    Inherits System.Windows.Forms.Form

    Private Sub frm03Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The timer on the table-selection form is stopped while this form loads, and nothing in
        ' this class restarts it.
        frm02SelectTable.Timer2.Stop()
        captionX(Me)
        ButAdd.Text = getCaption(idLang, "1add")
        ButClear.Text = getCaption(idLang, "1clear")
        ' The confirm and cancel buttons copy the add and clear captions, so these two lines must
        ' follow the two above.
        ButXok.Text = ButAdd.Text
        ButXcancel.Text = ButClear.Text
        Label1.Text = getCaption(idLang, "changeprice")
        idFood.Text = ""
        lOrder.Text = ""
        ' Any idLang other than "th" falls back to EPerson.
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If
        lblTablename.Text = TBname & " " & TBcolor

        ' Bar controls stay hidden unless ProgArt is "B". Inside that branch, BFKind 3 shows a
        ' single per-drink button with a "+" prefix, and any other kind shows up to two drink
        ' buttons.
        If ProgArt = "B" Then
            GbBar.Visible = True
            Tranlation()
            If BFKind = 3 Then
                butPerDrink.Visible = True
                butPerDrink.Text = Ladyboy & " - Drink" & vbCrLf & "+ " & Format(Lady1, "#,##0.00 ") & Curr
            Else

                ' Each price button appears only for a positive amount, so zero or a negative
                ' value leaves it hidden. The format turns 1234.5 into "1,234.50 " before the
                ' currency text.
                If Lady1 > 0 Then
                    butLD1.Visible = True
                    butLD1.Text = Ladyboy & " - Drink" & vbCrLf & Format(Lady1, "#,##0.00 ") & Curr
                End If
                If Lady2 > 0 Then
                    butLD2.Visible = True
                    butLD2.Text = Ladyboy & " - Cocktail" & vbCrLf & Format(Lady2, "#,##0.00 ") & Curr
                End If

            End If
            If BarFine1 > 0 Then
                ButFin1.Visible = True
                ButFin1.Text = getCaptionPr(PrLayout, "Fine1") & vbCrLf & Format(BarFine1, "#,##0.00 ") & Curr
            End If
            If BarFine2 > 0 Then
                ButFin2.Visible = True
                ButFin2.Text = getCaptionPr(PrLayout, "Fine2") & vbCrLf & Format(BarFine2, "#,##0.00 ") & Curr
            End If
        End If
        ' The grids are created before they are filled, and fillGridOrderLeo runs before
        ' CreateTableOrder and Bereinigen, so it reads OrderT, SalesT and SalesAnzT as they stand
        ' at this point.
        makeGrid()
        makeGextras()
        Me.fillGridOrderLeo()
        CreateTableOrder()
        Bereinigen()

        If WaitStart Then
            PictureBox2.Visible = True
            lblWaitStart.Visible = True
        End If
        ' Both flags are reset to false on every load, after the fills above.
        orderChange = False
        clearSelect = False
        GroupBox1.Focus()

    End Sub
    ''' <summary>
    ''' Sizing happens here because ResizeMich derives every width and height from the grids'
    ''' displayed Width and Height.
    ''' </summary>
    Private Sub frm03Order_Shown(sender As Object, e As System.EventArgs)
        ResizeMich()

    End Sub
    ''' <summary>
    ''' Leaves gOrder alone when it has no rows. Widths are percentages of the grid width: at 400
    ''' pixels, column 1 gets 52, the text column 264 (262 with 15 or more rows) and column 10 gets
    ''' 84. Each row is Height/15 tall, so a 450-pixel grid gets 30-pixel rows.
    ''' </summary>
    Public Sub ResizeMich()
        Dim n As Integer = 0
        Dim k As Integer = 0
        If gOrder.Rows.Count > 0 Then
            ' Thai shows column 8 (selltxt) and hides column 9 (selltxt2), and the Else branch
            ' does the reverse for every other language.
            If idLang = "th" Then
                With gOrder
                    .Columns(1).Visible = True
                    .Columns(8).Visible = True
                    .Columns(9).Visible = False
                    .Columns(10).Visible = True
                    If .Rows.Count > 14 Then
                        .Columns(1).Width = Math.Round(.Width / 100 * 13, 0)
                        .Columns(8).Width = Math.Round(.Width / 100 * 65.5, 0)
                        .Columns(10).Width = Math.Round(.Width / 100 * 21, 0)
                        .Columns(10).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    Else
                        .Columns(1).Width = Math.Round(.Width / 100 * 13, 0)
                        .Columns(8).Width = Math.Round(.Width / 100 * 66, 0)
                        .Columns(10).Width = Math.Round(.Width / 100 * 21, 0)
                        .Columns(10).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    End If
                    n = .Rows.Count
                    k = 0
                    For i As Integer = 0 To n - 1
                        With .Rows(k)
                            .Height = Math.Round(gOrder.Height / 15, 0)
                        End With
                        k += 1
                    Next
                End With
            Else
                With gOrder
                    .Columns(1).Visible = True
                    .Columns(8).Visible = False
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    If .Rows.Count > 14 Then
                        .Columns(1).Width = Math.Round(.Width / 100 * 13, 0)
                        .Columns(9).Width = Math.Round(.Width / 100 * 65.5, 0)
                        .Columns(10).Width = Math.Round(.Width / 100 * 21, 0)
                        .Columns(10).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    Else
                        .Columns(1).Width = Math.Round(.Width / 100 * 13, 0)
                        .Columns(9).Width = Math.Round(.Width / 100 * 66, 0)
                        .Columns(10).Width = Math.Round(.Width / 100 * 21, 0)
                        .Columns(10).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    End If
                    n = .Rows.Count
                    k = 0
                    For i As Integer = 0 To n - 1
                        With .Rows(k)
                            .Height = Math.Round(gOrder.Height / 15, 0)

                        End With
                        k += 1
                    Next
                End With

            End If

            ' Past 15 rows the rows no longer fit at Height/15 each, and column 10 loses 20 more
            ' pixels, so 84 becomes 64.
            If gOrder.Rows.Count > 15 Then
                With gOrder
                    .Columns(10).Width = .Columns(10).Width - 20
                End With
            End If
        End If

        ' Gextras is resized only while it is visible. Both of its columns take the full grid
        ' width, and its rows use the same Height/15 rule.
        If Gextras.Visible = True Then
            With Gextras
                .Columns(0).Width = .Width
                .Columns(1).Width = .Width
                n = .Rows.Count
                k = 0
                For i As Integer = 0 To n - 1
                    With .Rows(k)
                        .Height = Math.Round(Gextras.Height / 15, 0)
                    End With
                    k += 1
                Next
            End With
        End If


    End Sub
    ''' <summary>
    ''' Call this after idLang changes. It re-applies the caption work from Load but leaves the bar
    ''' buttons and the table label untouched. The refill rebuilds the rows, and ResizeMich swaps
    ''' column 8 and column 9 for the new language.
    ''' </summary>
    Public Sub ChangeLanguage()
        If idLang = "th" Then
            LPerson.Text = TPerson
        Else
            LPerson.Text = EPerson
        End If


        captionX(Me)

        ButAdd.Text = getCaption(idLang, "1add")
        ButClear.Text = getCaption(idLang, "1clear")
        ButXok.Text = ButAdd.Text
        ButXcancel.Text = ButClear.Text

        Label1.Text = getCaption(idLang, "changeprice")

        Me.fillGridOrderLeo()
        ResizeMich()

    End Sub
    ''' <summary>
    ''' Rebuilds gOrder from scratch, so existing rows and any selection are lost. k is shared
    ''' across all sections as the index of the next row to style. With 3 OrderT rows and 2
    ''' SalesAnzT rows, rows 0 to 2 get FreieCell and rows 3 and 4 get BesetztCell.
    ''' </summary>
    Public Sub fillGridOrderLeo()
        Dim anz As Integer = 0
        Dim i1 As Integer = 0
        Dim k As Integer = 0
        Dim i As Integer
        Dim TmpView As Data.DataView
        gOrder.Rows.Clear()
        gOrder.Refresh()
        TmpView = New DataView(OrderT)

        anz = TmpView.Count
        If anz > 0 Then
            ' The descending sort on OrIdNr lists the highest order numbers first. The date fills
            ' both columns 4 and 5, and column 11 is left empty.
            TmpView.Sort = "OrIdNr  DESC"

            With gOrder.Rows
                k = 0
                For i = 0 To anz - 1

                    gOrder.Rows.Add(TmpView.Item(k).Item("OrIdNr"), TmpView.Item(k).Item("ANZ"), TmpView.Item(k).Item("SysNr"), TmpView.Item(k).Item("servicename").ToString, TmpView.Item(k).Item("date").ToString, TmpView.Item(k).Item("date").ToString, TmpView.Item(k).Item("tablename").ToString, TmpView.Item(k).Item("tablecolor").ToString, TmpView.Item(k).Item("selltxt").ToString, TmpView.Item(k).Item("selltxt2").ToString, TmpView.Item(k).Item("sellNr"), "", TmpView.Item(k).Item("sellprice"))
                    k += 1
                Next
            End With
            With gOrder
                k = 0
                For i = 0 To anz - 1
                    .Rows(k).Cells(1).Style = FreieCell.Style
                    .Rows(k).Cells(8).Style = FreieCell.Style
                    .Rows(k).Cells(9).Style = FreieCell.Style
                    .Rows(k).Cells(10).Style = FreieCell.Style

                    k += 1
                Next
            End With
        End If


        'Zubestellende Produkte aus SalesT Order 100001
        TmpView = New DataView(SalesT)
        ' A row with sellNr 100001 for this table decides the source. If one exists, every SalesT
        ' row of the table is listed with quantity 1; if not, the SalesAnzT rows are used instead.
        TmpView.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "' and sellNr = " & 100001
        If TmpView.Count > 0 Then
            TmpView.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "'"
            anz = TmpView.Count
            If anz > 0 Then
                With gOrder.Rows
                    i1 = 0
                    For i = 0 To anz - 1
                        ' These rows carry 0 for the order and system numbers, unlike the OrderT
                        ' rows above.
                        gOrder.Rows.Add(0, 1, 0, "", "", "", TBname, TBcolor, TmpView.Item(i1).Item("selltxt").ToString, TmpView.Item(i1).Item("selltxt2").ToString, TmpView.Item(i1).Item("sellNr").ToString, "", TmpView.Item(i1).Item("sellprice").ToString)

                        i1 += 1

                    Next
                End With
                With gOrder
                    For i = 0 To anz - 1
                        ' k continues from the OrderT row count, so only the rows appended here
                        ' get BesetztCell.
                        .Rows(k).Cells(1).Style = BesetztCell.Style
                        .Rows(k).Cells(8).Style = BesetztCell.Style
                        .Rows(k).Cells(9).Style = BesetztCell.Style
                        .Rows(k).Cells(10).Style = BesetztCell.Style

                        k += 1
                    Next
                End With


            End If
            ' Sizing runs after all rows are added because row heights are set only for rows that
            ' exist at that moment.
            ResizeMich()
            ' Any exception from deselecting, such as when there is no current cell, is discarded
            ' so the method still reaches the focus call.
            Try
                If (gOrder.Rows.Count > 0) Then
                    gOrder.CurrentCell.Selected = False
                End If
            Catch ex As Exception
            End Try
        Else


            'SalesAnzT
            TmpView = New DataView(SalesAnzT)
            TmpView.RowFilter = "tablename = '" & TBname & "' and tablecolor = '" & TBcolor & "'"

            anz = TmpView.Count
            If anz > 0 Then
                With gOrder.Rows
                    i1 = 0
                    For i = 0 To anz - 1
                        ' AnzS fills the quantity column and Summevonsellprice fills column 12.
                        gOrder.Rows.Add(0, TmpView.Item(i1).Item("AnzS").ToString(), 0, "", "", "", TBname, TBcolor, TmpView.Item(i1).Item("selltxt").ToString, TmpView.Item(i1).Item("selltxt2").ToString, TmpView.Item(i1).Item("sellNr").ToString, "", TmpView.Item(i1).Item("Summevonsellprice").ToString)

                        i1 += 1

                    Next
                End With
                With gOrder
                    For i = 0 To anz - 1
                        .Rows(k).Cells(1).Style = BesetztCell.Style
                        .Rows(k).Cells(8).Style = BesetztCell.Style
                        .Rows(k).Cells(9).Style = BesetztCell.Style
                        .Rows(k).Cells(10).Style = BesetztCell.Style

                        k += 1
                    Next
                End With


            End If
            ResizeMich()
            Try
                If (gOrder.Rows.Count > 0) Then
                    gOrder.CurrentCell.Selected = False
                End If
            Catch ex As Exception
            End Try

        End If
        ' Focus ends on GroupBox1 in both branches.
        GroupBox1.Focus()

    End Sub


End Class
