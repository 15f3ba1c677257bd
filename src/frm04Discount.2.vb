''' <summary>
''' Offers up to three preset promotion percentages, a custom percentage, no discount, or cancel.
''' The choice is returned through the shared UsePromotion, CancelPro and PromPerc values.
''' frm02SelectTable.Timer2 is stopped on load and restarted on close only when Addi is set.
''' </summary>
Public Class frm04Discount

    Private Sub frm04Discount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frm02SelectTable.Timer2.Stop()

        ' A preset button is made visible only when its percentage is above 1. For example, 10
        ' shows "10 %" and 1 leaves it untouched.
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


        'CAPTION
        If PromPercChange = 1 Then
            ' The "% ?" caption marks that no custom percentage has been chosen yet.
            ' ButFrage_Click reads the caption's last character to tell the two states apart.
            ButFrage.Visible = True
            ButFrage.Text = "% ?"
            lblNewPerzent.Text = 0
        Else
            ButFrage.Visible = False
        End If

        captionX(Me)
        Me.Text = Titel

    End Sub

    'PROMOTION %
    Private Sub ButP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButP.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer

        Me.Close()

    End Sub

    Private Sub ButP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButP1.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer1

        Me.Close()

    End Sub

    Private Sub ButP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButP2.Click
        UsePromotion = True
        CancelPro = False
        PromPerc = PromotionPer2

        Me.Close()

    End Sub

    Private Sub ButWithout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWithout.Click
        UsePromotion = False
        CancelPro = False
        PromPerc = 0

        Me.Close()

    End Sub

    Private Sub ButFrage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFrage.Click

        ' While the caption still ends in "?", the click opens the calculator with lblBez set to
        ' "D". Once it ends in "%", the value in lblNewPerzent is taken as the discount.
        If Strings.Right(ButFrage.Text, 1) = "%" Then
            UsePromotion = True
            CancelPro = False
            PromPerc = lblNewPerzent.Text
            Me.Close()
        Else
            frmXcalculator.lblBez.Text = "D"
            frmXcalculator.ShowDialog()
        End If

    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        ' Only this button sets CancelPro to True. Every other exit clears it.
        CancelPro = True
        UsePromotion = False
        Me.Close()

    End Sub


    Private Sub frm04Discount_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Addi Then frm02SelectTable.Timer2.Start()
    End Sub

End Class
