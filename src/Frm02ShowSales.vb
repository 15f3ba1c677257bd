''' <summary>
''' Lists the open sales lines of table TBname, part TBcolor, as loaded into SalesT by FillSales.
''' </summary>
Public Class Frm02ShowSales

    Private Sub Frm02ShowSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = TBname & " " & TBcolor
        CaptionX(Me)
        Dim view As New DataView(SalesT)
        view.RowFilter = "tablename = '" & Replace(TBname, "'", "''") & "' AND tablecolor = '" & Replace(TBcolor, "'", "''") & "'"
        DGV1.DataSource = view.ToTable(False, "time", "servicename", "sellNR", If(idLang = "th", "sellTxt", "sellTxt2"), "sellprice")
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
End Class
