Imports QuataVel

Public Class LoginTests

    ''' <summary>Picks the first name of the PIN grid and types pin into Frm00Login.</summary>
    Private Function LoginWithPin(pin As String, Optional message As Action(Of String) = Nothing) As String
        Dim Opened As String = ""
        WhenShown(Of Frm00Login)(Sub(f)
                                     f.TxtPW.Text = pin
                                     If message IsNot Nothing Then WhenMessage(message)
                                     WhenShown(Of Frm05AdminMain)(Sub(a)
                                                                      Opened = a.Name
                                                                      a.ButLogOff.PerformClick()
                                                                  End Sub)
                                     WhenShown(Of Frm02SelectTable)(Sub(t)
                                                                        Opened = t.Name
                                                                        t.ButBack.PerformClick()
                                                                    End Sub)
                                     f.ButOK.PerformClick()
                                     If f.Visible Then
                                         Opened = "refused"
                                         f.Close()
                                     End If
                                 End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ClickCell(f.DGV1, 0, 0)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Return Opened
    End Function

    <Fact>
    Public Sub TheRightPinOpensTheAdminScreenForTheBoss()
        StartWithBoss()
        Assert.Equal("Frm05AdminMain", LoginWithPin("1234"))
    End Sub

    <Fact>
    Public Sub TheRightPinOpensTheTablesForACashier()
        StartWithBoss()
        AddUser("Ben", "77", 1, 0)
        Screens.Frm00selectPerson.FillGrid()
        Dim Opened As String = ""
        WhenShown(Of Frm00Login)(Sub(f)
                                     Opened = f.LblLogger.Text
                                     f.TxtPW.Text = "77"
                                     WhenShown(Of Frm02SelectTable)(Sub(t)
                                                                        Opened &= " " & t.LPerson.Text
                                                                        t.ButBack.PerformClick()
                                                                    End Sub)
                                     f.ButOK.PerformClick()
                                 End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            ClickCell(f.DGV1, 0, 1)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Ben Ben", Opened)
    End Sub

    <Fact>
    Public Sub AWrongPinIsRefused()
        StartWithBoss()
        Dim Said As String = ""
        Assert.Equal("refused", LoginWithPin("9999", Sub(m) Said = m))
        Assert.Contains("will03", Said)
    End Sub

    <Fact>
    Public Sub AWaiterWithoutPinGoesStraightToTheTables()
        StartWithBoss()
        AddUser("Carl", "", 0, 0)
        Dim Opened As String = ""
        WhenShown(Of Frm02SelectTable)(Sub(t)
                                           Opened = t.LPerson.Text
                                           t.ButBack.PerformClick()
                                       End Sub)
        WhenShown(Of Frm00selectPerson)(Sub(f)
                                            f.FillGrid2()
                                            ClickCell(f.DGV2, 0, 0)
                                            f.Close()
                                        End Sub)
        Screens.Frm00selectPerson.ShowDialog()
        Rethrow()
        Assert.Equal("Carl", Opened)
    End Sub
End Class
