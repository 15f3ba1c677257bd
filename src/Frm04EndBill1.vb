''' <summary>
''' Lists bill numbers with their totals from MoneyInT in a grid, and pauses Frm02SelectTable.Timer2
''' while the form is open. Clicking a row passes that bill number and total to Frm04EndBill2 and
''' shows it modally. This form is hidden meanwhile and closes once that dialog returns.
''' </summary>
Public Class Frm04EndBill1

    Private Sub Frm04EndBill1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Frm02SelectTable.Timer2.Stop()
        Me.Text = Titel
        LblRgNr.Text = GetCaption(idLang, "rgnr")
        LblBetrag.Text = GetCaption(idLang, "rgbetr")
        ButCancel.Text = GetCaption(idLang, "b004")
        FillDGV1()
    End Sub

    Sub FillDGV1()
        DGV1.Rows.Clear()
        DGV1.Refresh()
        Dim AnzRec As Integer
        Dim dv As DataView = New DataView(MoneyInT)
        AnzRec = dv.Count

        Dim s As Double
        With DGV1.Rows
            Dim a As Integer = 0
            ' The counter a advances with i, so it is the same row index in both the view and the
            ' grid.
            For i = 0 To AnzRec - 1
                s = dv.Item(a).Item("SumOfsellprice")
                .Add(dv.Item(a).Item("billNr"), Format(s, "#,##0.00"))
                ' Each row gets a twelfth of the grid height, e.g. 240 / 12 - 0.1 = 19.9, which
                ' rounds to 20 pixels.
                DGV1.Rows.Item(a).Height = DGV1.Height / 12 - 0.1
                a += 1
            Next
        End With
        With DGV1
            ' For a width of 400 the columns get 140 and 252, leaving 2% unused.
            .Columns(0).Width = .Width / 100 * 35
            .Columns(1).Width = .Width / 100 * 63
        End With
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

        Frm04EndBill2.TxtBillNr.Text = DGV1.CurrentRow.Cells(0).Value.ToString
        ' The cell holds the formatted text such as "1,234.50", converted back to Double using the
        ' current culture.
        Dim ss As Double = DGV1.CurrentRow.Cells(1).Value
        Frm04EndBill2.LblGesamt.Text = ss
        Me.Visible = False
        ' Frm04EndBill2 takes on dark blue only when this form is dark blue, and dark green
        ' otherwise.
        If Me.BackColor = Color.DarkBlue Then
            Frm04EndBill2.BackColor = Color.DarkBlue
        Else
            Frm04EndBill2.BackColor = Color.DarkGreen
        End If
        Frm04EndBill2.ShowDialog()
        Me.Close()

    End Sub

    Private Sub Frm04EndBill1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi Then [Frm02SelectTable].Timer2.Start()
    End Sub
End Class
