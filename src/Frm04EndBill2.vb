Public Class Frm04EndBill2
    ''' <summary>
    ''' Bill total, converted at load from the LblGesamt text; it is handed to Frm04Rechner on the
    ''' cash path.
    ''' </summary>
    Private Preis As Double
    ''' <summary>
    ''' Bill number used as the key in SaveDB's update. Val reads only leading digits, so "123abc"
    ''' gives 123 and an empty box gives 0.
    ''' </summary>
    Private Bill As Integer
    Private SaveFailed As Boolean
    ''' <summary>
    ''' Frm02SelectTable.Timer2 stays stopped while this form is open and is restarted in FormClosed
    ''' only when Addi is True.
    ''' </summary>
    Private Sub Frm04EndBill2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm02SelectTable.Timer2.Stop()
        Me.Text = Titel
        ButCancel.Text = GetCaption(idLang, "b004")
        GroupBox1.Text = GetCaption(idLang, "r011") & " " & EPerson
        LblbillNr.Text = GetCaption(idLang, "billnr")
        LblPreis.Text = GetCaption(idLang, "rgbetr")
        ' This is an implicit String to Double conversion, so a label text that is not a number
        ' throws here.
        Preis = LblGesamt.Text
        Bill = Val(TxtBillNr.Text)
        TxtPreis.Text = Format((Preis), "#,##0.00 " & Curr)
    End Sub

    Private Sub ButCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCash.Click
        SaveDB("A")
        If SaveFailed Then Exit Sub
        ' A DarkBlue form hands the cash payment to Frm04Rechner, shown modally with the bill
        ' number and total. After that dialog returns, the drawer check below still runs.
        If Me.BackColor = Color.DarkBlue Then
            Me.Visible = False
            Me.Close()
            Frm04Rechner.TxtBillNr.Text = Bill
            Frm04Rechner.LblPreis1.Text = Preis
            Frm04Rechner.ShowDialog()
        End If
        ' The drawer opens for any CashDrawer value except "no".
        If CashDrawer = "no" Then
        Else
            OpenDrawer()
        End If
        Me.Close()
    End Sub
    Private Sub ButVisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButVisa.Click
        ' Each non-cash button stores its one-letter pay code and closes only on success, so a
        ' failed save leaves the form open for another try.
        SaveDB("B")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButMaster.Click
        SaveDB("C")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButAmex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAmex.Click
        SaveDB("D")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButBarter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBarter.Click
        SaveDB("E")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCity.Click
        SaveDB("F")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCredit.Click
        SaveDB("K")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButCheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCheque.Click
        SaveDB("S")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Private Sub ButOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOther.Click
        SaveDB("O")
        If SaveFailed Then Exit Sub
        Me.Close()
    End Sub
    Sub SaveDB(ByVal Art)
        ' CreateCommand gives a fresh command on each call, so parameters from an earlier save
        ' never build up.
        sqlite_cmd = SQLconn1.CreateCommand
        SQLconn1.Open()
        ' This updates every sales row carrying this bill number.
        sqlite_cmd.CommandText = "update sales set paywith=@paywith, Cashier=@cashier where billnr=@billnr"
        sqlite_cmd.Parameters.AddWithValue("@paywith", CStr(Art))
        sqlite_cmd.Parameters.AddWithValue("@cashier", CStr(EPerson))
        sqlite_cmd.Parameters.AddWithValue("@billnr", Bill)
        CreateTXT()
        ' SaveFailed is reset before the execute so that an earlier failure does not block a
        ' retry.
        SaveFailed = False
        Try
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            SaveFailed = True
            MsgBox(ex.Message)
        End Try
        ' DeleteTXT runs whether or not the update succeeded, pairing with CreateTXT above.
        DeleteTXT()
        SQLconn1.Close()
    End Sub
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub
    Private Sub Frm04EndBill2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi = True Then
            Frm02SelectTable.Timer2.Start()
        End If
    End Sub
End Class
