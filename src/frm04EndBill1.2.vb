''' <summary>
''' Lists the bills in MoneyInT with their formatted totals. Clicking a row passes its bill number
''' and total to frm04EndBill2, shows that form modally with a matching background colour, and then
''' closes. Timer2 is paused while this form is open and restarted on close only when Addi is set.
''' </summary>
Public Class frm04EndBill1

    Private Sub frm04EndBill1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm02SelectTable.Timer2.Stop()

        Me.Text = Titel
        lblRgNr.Text = getCaption(idLang, "rgnr")
        lblBetrag.Text = getCaption(idLang, "rgbetr")
        ButCancel.Text = getCaption(idLang, "b004")

        FillDGV1()

    End Sub

    Public Sub FillDGV1()
        ' Clearing first keeps repeated calls from duplicating rows.
        DGV1.Rows.Clear()
        DGV1.Refresh()

        Dim i As Int32
        Dim iC As Int32
        Dim dvSumInt As DataView


        Dim SumInt As Double
        dvSumInt = New DataView(MoneyInT)
        iC = dvSumInt.Count

        With DGV1.Rows
            i = 0
            For n As Int32 = 0 To iC - 1
                SumInt = dvSumInt.Item(i).Item("SumOfsellprice")
                ' The total is formatted with group separators and two decimals, so 1234.5 becomes
                ' "1,234.50".
                .Add(dvSumInt.Item(i).Item("billNr"), Format(SumInt, "#,##0.00"))
                ' Each row is one twelfth of the grid height, so about twelve rows fit.
                DGV1.Rows(i).Height = DGV1.Height / 12 - 0.1
                i += 1
            Next
        End With

        'SPALTEN BREITE
        With DGV1
            ' The columns take 35% and 63% of the grid width. A 400-pixel grid gives 140 and 252.
            .Columns(0).Width = .Width / 100 * 35
            .Columns(1).Width = .Width / 100 * 63
        End With

    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        frm04EndBill2.txtBillNr.Text = DGV1.CurrentRow.Cells(0).Value.ToString

        ' The formatted text is converted back to a Double before being passed on.
        Dim B As Double = DGV1.CurrentRow.Cells(1).Value
        frm04EndBill2.lblGesamt.Text = B
        Me.Visible = False
        ' Any colour other than DarkBlue gives frm04EndBill2 a DarkGreen background.
        If Me.BackColor = Color.DarkBlue Then
            frm04EndBill2.BackColor = Color.DarkBlue
        Else
            frm04EndBill2.BackColor = Color.DarkGreen
        End If

        frm04EndBill2.ShowDialog()
        Me.Close()

    End Sub

    Private Sub frm04EndBill1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi Then frm02SelectTable.Timer2.Start()
    End Sub

End Class
