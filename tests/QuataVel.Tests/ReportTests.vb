Imports QuataVel

Public Class ReportTests

    ''' <summary>A beer and a soup are sold and paid on table 1, then the boss opens the report page.</summary>
    Private Sub AfterASaleOnTheReportPage(action As Action(Of Frm05AdminMain))
        StartWithMenu()
        AsCashier(Sub(t)
                      OrderOnTable1(t, Sub(o) Press(o.But1, o.ButAdd, o.But2, o.ButAdd))
                      PayTable1InCash(t)
                      t.ButBack.PerformClick()
                  End Sub)
        AsBoss(Sub(a)
                   a.ButReport.PerformClick()
                   a.DateTimePicker1.Value = ZeitW
                   action(a)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDailyIncomeReportShowsTheBillOfThePeriod()
        Dim Shown As String = ""
        AfterASaleOnTheReportPage(Sub(a)
                                      WhenShown(Of FrmPrint00)(Sub(p)
                                                                   Shown = p.ReportViewer1.Controls(0).Text
                                                                   p.Close()
                                                               End Sub)
                                      a.ButDailyIncome01.PerformClick()
                                  End Sub)
        Assert.Contains("QuataVel.Rep01.rdlc", Shown)
        Assert.Contains(vbTab & "1" & vbTab & "Ben" & vbTab & "8.5" & vbTab & "A", Shown)
    End Sub
End Class
