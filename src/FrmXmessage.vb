''' <summary>
''' Modal alert driven by shared QuataVel fields; the caller sets the texts first and reads the
''' answer from JesNow afterwards.
''' </summary>
Public Class FrmXmessage

#Region " Element Variablen "
    ''' <summary>
    ''' Holds the bill summary dialog so LblDown_Click can create it and show it modally.
    ''' </summary>
    Private FrmMoneyIn As Frm04EndBill1

#End Region

#Region " Form Load "
    ''' <summary>
    ''' Copies the shared QuataVel texts into the form, and shows each label or button only when its
    ''' text is non-empty. A caller that fills MsgYes and MsgNo gets a two-button question; filling
    ''' only MsgOK gives a single acknowledge button.
    ''' </summary>
    Private Sub FrmXmessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Text = QuataVel.Titel
        CaptionX(Me)

        LblTop.Text = QuataVel.Msg

        If Msg <> "" Then
            LblTop.Visible = True
        End If

        LblDown.Text = QuataVel.Msg1
        If Msg1 <> "" Then
            LblDown.Visible = True
        End If

        ButYes.Text = QuataVel.MsgYes
        If MsgYes <> "" Then
            ButYes.Visible = True
        End If

        ButNo.Text = QuataVel.MsgNo
        If MsgNo <> "" Then
            ButNo.Visible = True
        End If

        ButOnlyYes.Text = QuataVel.MsgOK
        If MsgOK <> "" Then
            ButOnlyYes.Visible = True
        End If

        BackColor = QuataVel.MsgFarbe

    End Sub

#End Region

#Region " Messages "
    ''' <summary>
    ''' Yes and OK both set JesNow to True, and No sets it to False. Each handler then clears the
    ''' shared texts before closing, so the next alert starts blank.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButYes.Click

        QuataVel.JesNow = True

        Bereinigen()

        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click

        QuataVel.JesNow = False

        Bereinigen()

        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOnlyYes.Click

        QuataVel.JesNow = True

        Bereinigen()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Empties the five message texts in QuataVel and hides every label and button. Titel, MsgFarbe
    ''' and JesNow are left as they are, so the caller can still read the answer after the form
    ''' closes.
    ''' </summary>
    Sub Bereinigen()

        QuataVel.Msg = ""
        QuataVel.Msg1 = ""
        QuataVel.MsgYes = ""
        QuataVel.MsgNo = ""
        QuataVel.MsgOK = ""

        LblTop.Visible = False
        LblDown.Visible = False
        ButYes.Visible = False
        ButNo.Visible = False
        ButOnlyYes.Visible = False


    End Sub

#End Region


    ''' <summary>
    ''' A click on the lower label does two separate checks. Text starting with "www" opens the
    ''' sales page for the current language, and LblGrund "MI" opens the shift bill summary.
    ''' Statements after Close still run inside this handler.
    ''' </summary>
    Private Sub LblDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDown.Click

        If Mid(LblDown.Text, 1, 3) = "www" Then

            Visible = False

            Close()

            If QuataVel.idLang = "de" Then

                System.Diagnostics.Process.Start(QuataVel.SalesPde)

            Else

                System.Diagnostics.Process.Start(QuataVel.SalesPen)

            End If

        End If

        If LblGrund.Text = "MI" Then

            Visible = False

            Close()

            GetSchichtw()

            ' With VatInc 0 or 2, each bill sums its price after the promotion discount plus the
            ' local and service percentages; otherwise VAT is added on top. Example: sellprice
            ' 100, PromPerc 10, local 5 and service 10 give 90+4.5+9=103.5, and VAT 20 makes that
            ' 124.2.
            If QuataVel.VatInc = 0 Or QuataVel.VatInc = 2 Then

                ' Single quotes in Schichtw are doubled so the date stays one SQL literal. Only
                ' rows with an empty del and a bill number above zero are counted.
                QuataVel.SQL = "SELECT sales.billNr, Sum((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100))) AS SumOfsellprice From sales " &
                "WHERE ((sales.saveDate) ='" + Replace(Schichtw, "'", "''") + "') and (sales.del ='')  GROUP BY sales.billNr, sales.PromPerc, sales.paywith Having (((sales.billNr) > 0))"

            Else

                QuataVel.SQL = "SELECT sales.billNr, Sum(((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))+((((sales.sellprice-((sales.sellprice*PromPerc)/100)))+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(local)/100)+(((sales.sellprice-((sales.sellprice*PromPerc)/100)))*(service)/100)))*(VAT/100)) AS SumOfsellprice From sales " &
                "WHERE ((sales.saveDate) ='" + Replace(Schichtw, "'", "''") + "') and (sales.del ='') GROUP BY sales.billNr, sales.PromPerc, sales.paywith, sales.service, sales.local, sales.VAT Having (((sales.billNr) > 0))"

            End If


            FillMoneyIn()

            ' The summary dialog opens only when MoneyInT holds rows after FillMoneyIn; otherwise
            ' nothing is shown.
            If MoneyInT.Rows.Count > 0 Then

                FrmMoneyIn = New Frm04EndBill1

                FrmMoneyIn.BackColor = Color.DarkGreen
                FrmMoneyIn.DGV1.BackgroundColor = Color.Green

                FrmMoneyIn.ShowDialog()

            End If

        End If

    End Sub

End Class
