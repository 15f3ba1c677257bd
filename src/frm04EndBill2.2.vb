''' <summary>
''' Records how a bill was paid. On load, the form pauses the table-selection timer, fills its
''' labels with localized captions, and reads the bill total and bill number from its controls. Each
''' payment button passes a one-letter code to SaveDB and closes the form only when the update
''' succeeded. SaveDB stamps that code and the cashier on the bill's sales rows. Closing the form
''' restarts the timer when Addi is True.
''' </summary>
Public Class frm04EndBill2
    Dim Preis As Double
    Dim Bill As Integer
    Dim Saved As Boolean
    Private Sub frm04EndBill2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frm02SelectTable.Timer2.Stop()
        Me.Text = Titel
        ButCancel.Text = getCaption(idLang, "b004")
        GroupBox1.Text = getCaption(idLang, "r011") & " " & EPerson
        lblbillNr.Text = getCaption(idLang, "billnr")
        lblPreis.Text = getCaption(idLang, "rgbetr")
        ' The string converts implicitly to Double, so text that is not numeric throws here.
        Preis = lblGesamt.Text
        ' Val reads only leading digits: "123abc" gives 123, and non-numeric text gives 0.
        Bill = Val(txtBillNr.Text)
        txtPreis.Text = Format(Preis, "#,##0.00 " & Curr)
    End Sub

    Private Sub ButCash_Click(sender As Object, e As EventArgs) Handles ButCash.Click
        SaveDB("A")
        ' On a failed save the form stays open, so the user can retry or choose another method.
        If Not Saved Then Exit Sub
        ' The modal calculator runs only on a DarkBlue form; afterwards the drawer check and Close
        ' still run.
        If BackColor = Color.DarkBlue Then
            Me.Visible = False
            Me.Close()
            frm04Rechner.txtBillNr.Text = Bill
            frm04Rechner.lblPreis1.Text = Preis
            frm04Rechner.ShowDialog()
        End If
        ' Any CashDrawer value other than "no" opens the drawer.
        If CashDrawer = "no" Then
        Else
            openDrawer()
        End If
        Me.Close()
    End Sub

    Private Sub ButVisa_Click(sender As Object, e As EventArgs) Handles ButVisa.Click
        SaveDB("B")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButMaster_Click(sender As Object, e As EventArgs) Handles ButMaster.Click
        SaveDB("C")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButAmex_Click(sender As Object, e As EventArgs) Handles ButAmex.Click
        SaveDB("D")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButBarter_Click(sender As Object, e As EventArgs) Handles ButBarter.Click
        SaveDB("E")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButCity_Click(sender As Object, e As EventArgs) Handles ButCity.Click
        SaveDB("F")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButCredit_Click(sender As Object, e As EventArgs) Handles ButCredit.Click
        SaveDB("K")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButCheque_Click(sender As Object, e As EventArgs) Handles ButCheque.Click
        SaveDB("S")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub

    Private Sub ButOther_Click(sender As Object, e As EventArgs) Handles ButOther.Click
        SaveDB("O")
        If Not Saved Then Exit Sub
        Me.Close()
    End Sub



    Sub SaveDB(ByVal Art)
        ' CreateCommand gives a fresh command, so parameters from earlier calls don't pile up.
        sqlite_cmd = SQLconn1.CreateCommand
        SQLconn1.Open()
        sqlite_cmd.CommandText = "update sales set paywith=@paywith, Cashier=@cashier where billnr=@billnr"
        sqlite_cmd.Parameters.AddWithValue("@paywith", Art)
        sqlite_cmd.Parameters.AddWithValue("@cashier", EPerson)
        sqlite_cmd.Parameters.AddWithValue("@billnr", Bill)
        ' CreateTXT runs before the update, and DeleteTXT runs after it whether or not the update
        ' succeeded.
        CreateTXT()
        Try
            sqlite_cmd.ExecuteNonQuery()
            Saved = True
        Catch ex As System.Exception
            Saved = False
            MsgBox(ex.Message)
        End Try
        DeleteTXT()
        SQLconn1.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub frm04EndBill2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then frm02SelectTable.Timer2.Start()
    End Sub

End Class
