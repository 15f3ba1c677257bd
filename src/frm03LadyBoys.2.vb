' Lists the entries of LadyT that are not off duty in a grid of four or five columns, showing the
' Thai or English name depending on idLang. Clicking a name looks up that row and writes its
' English name, id and voucher flag back to frm03Order before closing. Cancel calls
' frm03Order.Bereinigen instead. Each resize recomputes the grid size and rebuilds it through
' FillGrid.
Imports System.Windows.Forms

Public Class frm03LadyBoys

    Private Sub frm03LadyBoys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A form wider than the usable screen area is maximized.
        If Me.Width > My.Computer.Screen.WorkingArea.Width Then
            WindowState = FormWindowState.Maximized
        End If


        'Titel Festlegen
        Me.Text = Titel
        lblText.Text = getCaption(idLang, "name") & " " & Ladyboy & ":"
        butcancel.Text = getCaption(idLang, "b004")

        'Daten ins Grid
        FillGrid()


    End Sub


    Public Sub FillGrid()
        If idLang = "th" Then
            ' The field chosen here is read both when filling cells and when matching a clicked
            ' name.
            ShowFiled = "namethai"
        Else
            ShowFiled = "nameengl"
        End If

        Dim showCol As Integer
        Dim showRow As Integer
        Dim i As Integer

        Dim x As Integer    'Anzahl
        Dim y As Integer    'Spaltenbreite
        Dim w As Integer    'Breite
        Dim h As Integer    'Höhe

        Dim g As Double
        Dim m As Integer

        w = DGVlb.Width
        h = DGVlb.Height


        Dim dataV As New DataView(LadyT)
        dataV.RowFilter = "OffDut = 0"
        x = dataV.Count
        ' Up to 28 names use four columns, more use five; e.g. w = 805 gives four columns of 200.
        If x <= 28 Then
            m = 3   '4zu
            y = (w - 5) / (m + 1)
            DGVlb.ColumnCount = m + 1
            DGVlb.Columns(0).Width = y
            DGVlb.Columns(1).Width = y
            DGVlb.Columns(2).Width = y
            DGVlb.Columns(3).Width = y
        Else
            m = 4 '5zu
            y = (w - 5) / (m + 1)
            DGVlb.ColumnCount = m + 1
            DGVlb.Columns(0).Width = y
            DGVlb.Columns(1).Width = y
            DGVlb.Columns(2).Width = y
            DGVlb.Columns(3).Width = y
            DGVlb.Columns(4).Width = y
        End If
        With DGVlb
            .ClearSelection()
            ' Adding 0.4 before the Integer conversion rounds any partial last row up: 30 names in
            ' 5 columns gives 6.4, so 6 rows, while 31 gives 6.6, so 7 rows.
            g = x / (m + 1) + 0.4
            .RowCount = g
            showRow = .RowCount
            .ColumnCount = m + 1

            showRow = 0
            showCol = -1

            ' Cells fill row by row; showCol returns to -1 after column m so the next name starts
            ' column 0 of the next row.
            For i = 0 To dataV.Count - 1
                showCol = showCol + 1
                .Rows(showRow).Cells(showCol).Value = dataV(i)(ShowFiled).ToString
                If showCol >= m Then
                    showCol = -1
                    showRow = showRow + 1
                End If
            Next
        End With
    End Sub

    Private Sub DGVlb_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVlb.CellContentClick
        'Daten Übernehmen

        Dim xVal As Object = DGVlb.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If xVal.GetType Is GetType(DBNull) Then
            Exit Sub
        Else
            Dim Jtapas As String = CType(xVal, String)


            Dim LadyS As New DataView(LadyT)
            If idLang = "th" Then
                ' Quotes are doubled so names containing an apostrophe still form a valid filter
                ' expression.
                LadyS.RowFilter = "namethai = '" & Jtapas.Replace("'", "''") & "'"
            Else
                LadyS.RowFilter = "nameengl = '" & Jtapas.Replace("'", "''") & "'"
            End If

            ' Only the first matching row is used, and the label always gets the English name.
            frm03Order.lblLadyName.Text = LadyS(0)("nameengl").ToString
            frm03Order.lblLadyNr.Text = LadyS.Item(0).Item("id")
            ' The flag is only ever set to True here, never cleared.
            If LadyS.Item(0).Item("PriVouch") = 1 Then
                LadyPriVouch = True
            End If
            Me.Close()
        End If

    End Sub

    Private Sub butcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcancel.Click
        frm03Order.Bereinigen()
        Me.Close()
    End Sub

    Private Sub frm03LadyBoys_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Integer division happens before the multiply: width 1000 gives 10 × 4.2 = 42, so the
        ' grid is 958 wide.
        DGVlb.Width = Me.Width - (Me.Width \ 100 * 4.2)
        DGVlb.Height = Me.Height - (Me.Height \ 100 * 19)
        FillGrid()
    End Sub

End Class
