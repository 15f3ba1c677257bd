Imports System.Data.SqlClient
''' <summary>
''' Lets the user choose a working date, which goes into Datum and lbDate. Confirming writes that
''' date as text to EnGOrder and ThaiOrder.
''' </summary>
Public Class Frm03Kalender
    Private Sub Frm03Kalender_Load(ByVal sender As System.Object, ByVal e As _
            System.EventArgs) Handles MyBase.Load

        Me.Text = Titel
        ' Both branches run the same steps, so the starting date does not depend on the back
        ' colour.
        If Me.BackColor = Color.Red Then

            ' Both times are zero-padded 24-hour text, so the string comparison orders them
            ' correctly. For example, with schicht 04:00, 02:30 gives yesterday and 04:01 gives
            ' today.
            ZeitW = Format(schicht, "HH:mm")
            If Format(Now, "HH:mm") <= ZeitW Then
                lbDate.Text = DateAdd("d", -1, Today)
                Datum = DateAdd("d", -1, Today)
            Else
                lbDate.Text = Today
                Datum = Today
            End If
        Else
            ' Same rule as above: at or before the schicht time, the previous day is used.
            ZeitW = Format(schicht, "HH:mm")
            If Format(Now, "HH:mm") <= ZeitW Then
                lbDate.Text = DateAdd("d", -1, Today)
                Datum = DateAdd("d", -1, Today)
            Else
                lbDate.Text = Today
                Datum = Today
            End If
        End If
        ' The label and button texts come from GetCaption, looked up by the current idLang and a
        ' caption key.
        LblText.Text = GetCaption(idLang, "r010")
        ButOK.Text = GetCaption(idLang, "b017")
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The calendar stays hidden until Button3 is pressed.
        MonthCalendar1.Visible = True

    End Sub

    Private Sub MonthCalendar1_DateSelected(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        Dim startdate As Date
        ' .Date drops any time part, so Datum holds midnight of the chosen day.
        startdate = MonthCalendar1.SelectionRange.Start.Date
        ' This converts the date to text and back using the current culture's date format.
        Dim A As Date = startdate.ToString


        MonthCalendar1.Visible = True
        lbDate.Text = A
        Datum = A
        MonthCalendar1.Visible = False
    End Sub

   
    
    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        ' EnGOrder and ThaiOrder are set only when the form is not blue. Blue is the designer
        ' default.
        If Me.BackColor = Color.Blue Then
            Datum = Datum
        Else
            ' The dd.MM.yyyy pattern pads day and month to two digits and the year to four, so the
            ' text is always ten characters.
            EnGOrder = Format(Datum, "dd.MM.yyyy")
            ThaiOrder = Format(Datum, "dd.MM.yyyy")
        End If
        Me.Close()
    End Sub
End Class
