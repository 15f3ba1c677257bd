''' <summary>
''' Lets the user pick one on-duty entry from LadyT by clicking its name in a grid, and passes the
''' choice back to Frm03Order. On load and on every resize, FillGrid rebuilds the grid from the rows
''' whose OffDut is 0. It shows the Thai or English name depending on idLang. A click looks the
''' shown name up again in LadyT, writes the English name and id to Frm03Order's labels, sets
''' LadyPriVouch when PriVouch is 1, and closes the form. Cancel calls Frm03Order.Bereinigen
''' instead.
''' </summary>
Public Class Frm03LadyBoys

    Private Sub Frm03LadyBoys_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Width > My.Computer.Screen.WorkingArea.Width() Then Me.WindowState = FormWindowState.Maximized
        Me.Text = Titel
        LblText.Text = GetCaption(idLang, "name") & " " & Ladyboy & ":"

        Butcancel.Text = GetCaption(idLang, "b004")
        FillGrid()
    End Sub

    Sub FillGrid()
        Dim c As Integer
        Dim br As Integer
        Dim r As Integer
        Dim dr As DataView
        Dim dw As Integer = DGVlb.Width
        Dim dh As Integer = DGVlb.Height
        Dim cellSize As Integer
        Dim rc3 As Double

        ' The click handler chooses its lookup field by the same idLang rule, so the two must stay
        ' in step.
        If idLang = "th" Then ShowFiled = "namethai" Else ShowFiled = "nameengl"

        dr = New DataView(LadyT)
        dr.RowFilter = "OffDut = 0"

        Dim d As Integer = dr.Count

        Dim NumColumns As Integer
        ' Up to 28 names get 4 grid columns and more get 5. NumColumns is the last column index,
        ' not the count.
        If d <= 28 Then NumColumns = 3 Else NumColumns = 4
        cellSize = CInt((dw - 5) / (NumColumns + 1))
        DGVlb.ColumnCount = NumColumns + 1
        DGVlb.Columns(0).Width = cellSize
        DGVlb.Columns(1).Width = cellSize
        DGVlb.Columns(2).Width = cellSize
        DGVlb.Columns(3).Width = cellSize
        If NumColumns >= 4 Then DGVlb.Columns(4).Width = cellSize

        With DGVlb
            .ClearSelection()

            ' Adding 0.4 before CInt rounds the row count up. For example, 10 names in 4 columns
            ' gives 2.5+0.4=2.9, which becomes 3 rows.
            rc3 = d / (NumColumns + 1) + 0.4

            .RowCount = CInt(rc3)
            Dim rc As Integer = .RowCount
            .ColumnCount = NumColumns + 1

            r = 0
            br = -1

            ' Cells fill left to right, and br wraps back to the next row after column NumColumns.
            For c = 0 To dr.Count - 1
                br += 1
                .Rows.Item(r).Cells(br).Value = dr.Item(c)(ShowFiled).ToString
                If br >= NumColumns Then
                    br = -1
                    r = r + 1
                End If
            Next
        End With

    End Sub

    Private Sub DGVlb_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVlb.CellContentClick
        Dim f As String
        Dim d As Object = DGVlb.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If d.GetType Is GetType(DBNull) Then Exit Sub
        f = CStr(d)

        Dim dr As DataView
        dr = New DataView(LadyT)
        ' Single quotes are doubled for the RowFilter syntax, and only the first matching row is
        ' used below.
        If idLang = "th" Then dr.RowFilter = "namethai = '" & f.Replace("'", "''") & "'" Else dr.RowFilter = "nameengl = '" & f.Replace("'", "''") & "'"

        Frm03Order.LblLadyName.Text = dr.Item(0)("nameengl").ToString
        Frm03Order.LblLadyNr.Text = CStr(dr.Item(0)("id"))
        If dr.Item(0)("PriVouch") = 1 Then LadyPriVouch = True
        Close()

    End Sub

    Private Sub Butcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcancel.Click
        Frm03Order.Bereinigen()
        Close()
    End Sub

    Private Sub Frm03LadyBoys_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' The integer division runs first: a 1000-pixel-wide form gives 10*4.2=42, so the grid is
        ' 958 wide.
        DGVlb.Width = CInt(Me.Width - (Me.Width \ 100 * 4.2))
        DGVlb.Height = Me.Height - (Me.Height \ 100 * 19)
        FillGrid()
    End Sub
End Class
