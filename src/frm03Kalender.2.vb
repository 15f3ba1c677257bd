''' <summary>
''' Picks the working date that the shared Datum value holds. On load it defaults to yesterday while
''' the current time of day has not passed the shift time in schicht, and to today otherwise. A day
''' chosen in the month calendar replaces that date. OK copies the date into EngOrder and ThaiOrder
''' unless the form's back color is blue.
''' </summary>
Public Class frm03Kalender

    Private Sub frm03Kalender_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Titel
        If Me.BackColor = Color.Red Then
            ZeitW = Format(schicht, "HH:mm")
            ' Zero-padded 24-hour strings compare like times. With schicht at 04:00, at 02:30
            ' "02:30" <= "04:00" holds, so yesterday is used.
            If Format(Now, "HH:mm") <= ZeitW Then
                lbDate.Text = DateAdd("d", -1, Today)
                Datum = DateAdd("d", -1, Today)
            Else
                lbDate.Text = Today
                Datum = Today
            End If
        Else
            ZeitW = Format(schicht, "HH:mm")
            If Format(Now, "HH:mm") <= ZeitW Then
                lbDate.Text = DateAdd("d", -1, Today)
                Datum = DateAdd("d", -1, Today)
            Else
                lbDate.Text = Today
                Datum = Today

            End If
        End If
        lblText.Text = getCaption(idLang, "r010")
        ButOK.Text = getCaption(idLang, "b017")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MonthCalendar1.Visible = True
    End Sub
    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        Dim datelekcio As Date
        datelekcio = MonthCalendar1.SelectionRange.Start.Date.ToString
        ' The calendar is hidden again below, so a single click both sets the date and closes the
        ' picker.
        MonthCalendar1.Visible = True
        lbDate.Text = datelekcio

        Datum = datelekcio
        MonthCalendar1.Visible = False
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        ' With a blue background, Datum stays as selected and the two order strings are left
        ' unchanged.
        If Me.BackColor = Color.Blue Then
            Datum = Datum
        Else
            EngOrder = Format(Datum, "dd.MM.yyyy")
            ThaiOrder = Format(Datum, "dd.MM.yyyy")
        End If
        Me.Close()
    End Sub
End Class
