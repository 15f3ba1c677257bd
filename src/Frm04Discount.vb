''' <summary>
''' Lets the user choose a discount percentage for the current bill and returns the choice through
''' the shared variables UsePromotion, CancelPro and PromPerc, which hold the result after the form
''' closes. On load it pauses Frm02SelectTable.Timer2 and shows one button for each configured
''' promotion percentage, plus an optional button for a custom percentage. Each choice button sets
''' all three shared values before closing, except the close button, which leaves PromPerc
''' untouched. Closing restarts the timer only when Addi is set.
''' </summary>
Public Class Frm04Discount

    Private Sub Frm04Discount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Frm02SelectTable.Timer2.Stop()

        ' A button is shown only for a percentage above 1, so a configured value of 0 or 1 leaves
        ' it hidden.
        If PromotionPer > 1 Then
            ButP.Visible = True
            ButP.Text = PromotionPer & " %"
        End If
        If PromotionPer1 > 1 Then
            ButP1.Visible = True
            ButP1.Text = PromotionPer1 & " %"
        End If
        If PromotionPer2 > 1 Then
            ButP2.Visible = True
            ButP2.Text = PromotionPer2 & " %"
        End If
        ' The custom button starts as "% ?", with the label set to 0.
        If PromPercChange = 1 Then
            ButFrage.Visible = True
            ButFrage.Text = "% ?"
            LblNewPerzent.Text = 0
        Else
            ButFrage.Visible = False
        End If
        ModFunctions.CaptionX(Me)
        Me.Text = Titel
    End Sub

    Private Sub ButP_Click(sender As Object, e As EventArgs) Handles ButP.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer
        Me.Close()
    End Sub

    Private Sub ButP1_Click(sender As Object, e As EventArgs) Handles ButP1.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer1
        Me.Close()
    End Sub

    Private Sub ButP2_Click(sender As Object, e As EventArgs) Handles ButP2.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer2
        Me.Close()
    End Sub

    ''' <summary>
    ''' This choice records zero percent without marking a cancel, unlike ButClose, which sets
    ''' CancelPro.
    ''' </summary>
    Private Sub ButWithout_Click(sender As Object, e As EventArgs) Handles ButWithout.Click
        UsePromotion = False
        CancelPro = False
        PromPerc = 0
        Me.Close()
    End Sub

    Private Sub ButFrage_Click(sender As Object, e As EventArgs) Handles ButFrage.Click
        ' While the text is still "% ?", its last character is "?", so the click opens the
        ' calculator with LblBez set to "D". Once the text ends in "%", the label's value becomes
        ' the discount.
        If Strings.Right(ButFrage.Text, 1) = "%" Then
            UsePromotion = True
            CancelPro = False
            ' CDbl throws if the label text is not numeric.
            PromPerc = CDbl(LblNewPerzent.Text)
            Me.Close()
        Else
            FrmXcalculator.LblBez.Text = "D"
            FrmXcalculator.ShowDialog()
        End If
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        CancelPro = True
        UsePromotion = False
        Me.Close()
    End Sub

    Private Sub Frm04Discount_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi Then [Frm02SelectTable].Timer2.Start()
    End Sub
End Class
