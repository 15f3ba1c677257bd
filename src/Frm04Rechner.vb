''' <summary>
''' A cash-payment keypad form. On load it stops Frm02SelectTable.Timer2, reads the amount due from
''' LblPreis1 into Preis and shows it formatted. Each digit click appends the active control's
''' caption to TxtZahlt, reparses it into Rein and calls CheckRest, which turns TxtRest green, shows
''' the change and reveals ButPrint once Rein reaches Preis. Label1 clears the entry, and ButPrint
''' copies the bill number, amount paid and change into variables outside this form before calling
''' Printerauswahl. Closing the form restarts the timer only when Addi is true.
''' </summary>
Public Class Frm04Rechner
    '******************************************************************************
    'Checks for Calculator
    '******************************************************************************

    Private Preis As Double
    ''' <summary>
    ''' Amount paid, reparsed from TxtZahlt after every digit; the separator button leaves it
    ''' unchanged, so "12," keeps Rein at 12 until the next digit.
    ''' </summary>
    Private Rein As Double


    Private Sub Frm04Rechner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The timer stays stopped while this form is open and is restarted in FormClosed only when
        ' Addi is set.
        Frm02SelectTable.Timer2.Stop()

        'Change Caption for multilanguage
        CaptionX(Me)

        'prepare
        TxtRest.Text = ""
        ' Red marks an amount that does not yet cover the price; CheckRest switches it to green.
        TxtRest.BackColor = Color.Red
        TxtZahlt.Text = ""

        'Format sumTxt
        Preis = CDbl(LblPreis1.Text)
        TxtPrice.Text = Format(Preis, "#,##0.00")

        'update Comma separator
        BtKomma.Text = DeziTrenn

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clicking a button focuses it, so ActiveControl is normally that button: with "12"
        ' entered, pressing 7 gives "127" and Rein becomes 127.
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
        Rein = CDbl(TxtZahlt.Text)
        CheckRest()
    End Sub

    Private Sub BtKomma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtKomma.Click
        If TxtZahlt.Text = "" Then Exit Sub
        ' This allows one separator only, and never as the first character.
        If InStr(1, TxtZahlt.Text, DeziTrenn) > 0 Then Exit Sub
        TxtZahlt.Text = (TxtZahlt.Text) & (Me.ActiveControl.Text)
    End Sub

    Public Sub CheckRest()
        'calculate Rest
        Dim rest As Double = Rein - Preis
        ' Appending characters never lowers the amount, so once the price is covered the field
        ' stays green until Label1 clears it; a price of 20 and 25 paid shows 5.00.
        If rest >= 0 Then
            TxtRest.BackColor = Color.LightGreen
            TxtRest.Text = Format(rest, "#,##0.00")

            ButPrint.Visible = True
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        TxtZahlt.Text = ""
        TxtRest.BackColor = Color.Red
        TxtRest.Text = ""
        ' Rein keeps its old value until the next digit reparses the emptied field.
        ButPrint.Visible = False
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub Frm04Rechner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm02SelectTable.Timer2.Start()
    End Sub

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        'Abklären, ob nun gedruckt wird
        Billnummer = CInt(TxtBillNr.Text)
        PrintAfterPayment = True
        PRwas = "PRIafterPay"
        PrTxt = "Invoice Receipt"
        cuspay = CDbl(TxtZahlt.Text)
        ' TxtRest holds group separators from Format, which CDbl reads back under the same
        ' culture.
        cusrest = CDbl(TxtRest.Text)

        Printerauswahl()

        Me.Close()
    End Sub
End Class
