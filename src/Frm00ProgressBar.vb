''' <summary>
''' Small progress window. Work is the start-up load: it fills the shared tables the screens read,
''' and on a first start with no user it opens Frm000Welcom to set the currency and the first user.
''' </summary>
Public Class Frm00ProgressBar

    Public Sub Work()
        Me.Text = Titel
        Label1.Text = aktVersion
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 12
        ProgressBar1.Value = 0
        ' SQLconn1 stays open over all the Fill subs (ModOpenDB header), and Frm000Welcom writes
        ' through it too.
        CloseConn1 = True
        SQLconn1.Open()
        FillUsers() : NextStep()
        If UallT.Rows.Count = 0 Then Frm000Welcom.ShowDialog()
        FillArtikel() : NextStep()
        FillExtras() : NextStep()
        FillExtras2() : NextStep()
        FillDrinkEx() : NextStep()
        FillTable() : NextStep()
        FillHappyH() : NextStep()
        FillLadyBoys() : NextStep()
        FillAcc() : NextStep()
        FillSales() : NextStep()
        SQLconn1.Close()
        CloseConn1 = False
        FillPrinter() : NextStep()
        FillPrintLangu() : NextStep()
    End Sub

    Private Sub NextStep()
        ProgressBar1.Value += 1
        ProgressBar1.Refresh()
    End Sub
End Class
