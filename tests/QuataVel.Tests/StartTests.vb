Imports QuataVel

Public Class StartTests

    <Fact>
    Public Sub FirstStartRefusesAnEmptyCurrencyThenMakesTheFirstUserWhomTheLoginScreenLists()
        ' Starts empty, so the Contains check below fails unless a message was really captured.
        Dim Refusal As String = ""
        WhenShown(Of Frm000Welcom)(Sub(f)
                                       f.TxtCurr.Text = ""
                                       f.TxtUserName.Text = "Anna"
                                       f.TxtPW.Text = "1234"
                                       ' Registered before the first click, so the message raised
                                       ' for the empty currency lands in Refusal.
                                       WhenMessage(Sub(m) Refusal = m)
                                       f.ButStart.PerformClick()
                                       f.TxtCurr.Text = "EUR"
                                       ' This second attempt has a currency and is expected to be
                                       ' accepted, which sets Curr to EUR.
                                       f.ButStart.PerformClick()
                                   End Sub)
        StartBehindLicenceCheck()
        Assert.Contains("m008", Refusal)
        Assert.Equal("EUR", Curr)
        Dim Listed As String = ""
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ' Reads row 0, column 0, so Anna must be listed first.
                                            Listed = CStr(f.DGV1.Rows(0).Cells(0).Value)
                                            ' Closing the form lets ShowDialog below return.
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Anna", Listed)
    End Sub
End Class
