''' <summary>
''' Change calculator for a bill. On load it pauses Timer2 on the table-selection form and shows the
''' price. A keypad then builds the paid amount as text. Each digit press re-parses that text into
''' Rein and calls CheckRest, which turns the change box green and reveals the print button once
''' payment covers Preis. Printing copies the bill number, payment and change into shared variables,
''' calls Printerauswahl, then closes. Closing restarts the timer only when Addi is set.
''' </summary>
Public Class frm04Rechner

    Dim Preis As Double
    Dim Rein As Double

    Private Sub frm04Rechner_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        frm02SelectTable.Timer2.Stop()
        Call ModFunctions.captionX(Me)

        txtRest.Text = ""
        txtRest.BackColor = Color.Red
        txtZahlt.Text = ""

        ' The label text is converted implicitly to Double, so non-numeric label text raises an
        ' exception here.
        Preis = lblPreis1.Text

        txtPrice.Text = Format(Preis, "#,##0.00")

        ' BtKomma_Click appends this caption and searches for DeziTrenn, so the button always
        ' inserts the separator it checks for.
        BtKomma.Text = DeziTrenn

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' ActiveControl is the button just clicked, so its caption is appended; e.g. "12" plus
        ' Button5 gives "125", and with Preis 99.50 CheckRest shows 25.50.
        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click


        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub Button0_Click(sender As System.Object, e As System.EventArgs) Handles Button0.Click

        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text
        Rein = txtZahlt.Text
        Call CheckRest()

    End Sub

    Private Sub BtKomma_Click(sender As System.Object, e As System.EventArgs) Handles BtKomma.Click  ' .0,

        ' Rejects a leading separator and a second one, so the text holds at most one.
        If txtZahlt.Text = "" Then Exit Sub
        If InStr(1, txtZahlt.Text, DeziTrenn) > 0 Then Exit Sub
        ' Rein is not updated here; the next digit press re-parses the whole text.
        txtZahlt.Text = txtZahlt.Text & ActiveControl.Text

    End Sub

    Public Sub CheckRest()

        Dim Rest As Double = Rein - Preis

        ' A negative Rest changes nothing, so the red box and hidden print button remain until
        ' payment reaches the price.
        If Rest >= 0 Then
            txtRest.BackColor = Color.LightGreen
            txtRest.Text = Format(Rest, "#,##0.00")
            ButPrint.Visible = True
        End If

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

        ' Acts as a clear key; Rein keeps its old value until the next digit overwrites it.
        txtZahlt.Text = ""
        txtRest.BackColor = Color.Red
        txtRest.Text = ""
        ButPrint.Visible = False

    End Sub

    Private Sub ButClose_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click

        Me.Close()

    End Sub

    Private Sub frm04Rechner_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Timer2 was stopped at load; it resumes only when Addi is true.
        If Addi Then frm02SelectTable.Timer2.Start()

    End Sub

    Private Sub ButPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButPrint.Click

        Billnummer = txtBillNr.Text
        PrintAfterPayment = True
        PRwas = "PRIafterPay"
        Prtxt = "Invoice Receipt"
        ' These take the displayed text, so cusrest holds the formatted change string.
        cuspay = txtZahlt.Text
        cusrest = txtRest.Text

        ' Printerauswahl runs after the shared values above are set, then the form closes.
        Call Printerauswahl()

        Me.Close()

    End Sub

End Class
