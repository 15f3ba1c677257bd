' Lets the user enter an unlock code to extend use, and opens a localized purchase page from the
' label or the pay button. The unlock button removes spaces from the code and then applies the
' checks in a fixed order: the failed-attempt limit, digits 3–6 against AC, the tail against
' Checksum plus Useday, and finally GetDayCode. Only a code that passes all of them reaches
' VerlTextfile, and then the person-selection form is refreshed. Every message is passed through
' the shared Msg, MsgOK and MsgFarbe values before frmXmessage is shown.
Imports System.Windows.Forms
Public Class frm01Verlaengerung
    ''' <summary>
    ''' Counts rejected codes. It goes up on each failed check and is reset to 0 on both paths that
    ''' close the form after a message.
    ''' </summary>
    Private Anz As Integer
    Private Lan As Integer
    Private onlyNewOrder As Integer
    Private KdNummer As Integer
    Private EndDay As Integer

    Private Sub frm01Verlaengerung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = getCaption(idLang, "v8")

        captionX(Me)

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If idLang = "de" Then
            Process.Start("http://www.vendor.example/de/restaurant/kaufen.html")
        Else
            Process.Start("http://www.vendor.example/en/restaurant/kaufen.html")
        End If
    End Sub

    Private Sub ButPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPay.Click
        If idLang = "de" Then
            Process.Start("http://www.vendor.example/de/restaurant/kaufen.html")
        Else
            Process.Start("http://www.vendor.example/en/restaurant/kaufen.html")
        End If
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Starts the on-screen keyboard and then moves focus to the code box, so the keys typed
        ' land there.
        Process.Start("Keyboard.exe")
        TBcode.Focus()
    End Sub

    Private Sub ButFreischalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFreischalten.Click
        Dim lenght As Integer
        Dim codeRead As String
        Dim dayCode As Integer
        Dim DayEndCode As Integer
        TBcode.Text = TBcode.Text.Replace(" ", "")
        codeRead = TBcode.Text

        ' The limit is checked before the code is validated. After five rejections Anz is 5, so
        ' the sixth press only shows the message and closes the form.
        If Anz > 4 Then
            Msg = getCaption(idLang, "m015")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Drawing.Color.DarkBlue
            frmXmessage.ShowDialog()
            Anz = 0
            TBcode.Text = ""
            Me.Close()

            Exit Sub
        End If
        ' Mid is 1-based. For a code such as "AB1234…" it takes "1234", and Val gives 1234.
        ' Non-numeric text gives 0.
        If Val(Mid(TBcode.Text, 3, 4)) <> AC Then
            Msg = getCaption(idLang, "v14") & vbCrLf & getCaption(idLang, "v15") & ": # " & "519"
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Drawing.Color.DarkBlue
            frmXmessage.ShowDialog()
            Anz = Anz + 1
            Exit Sub
        End If
        lenght = Len(TBcode.Text)
        ' A length past the end returns everything from character 13 onward. A code shorter than
        ' 13 characters gives an empty string, and Val turns that into 0.
        DayEndCode = Val(Mid(TBcode.Text, 13, lenght))
        ' On this match the form closes after the message and VerlTextfile is never called.
        If DayEndCode = (Checksum + Useday) Then
            Msg = getCaption(idLang, "v16")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Drawing.Color.DarkBlue
            frmXmessage.ShowDialog()
            Anz = 0
            TBcode.Text = ""
            Me.Close()
            Exit Sub
        End If
        dayCode = GetDayCode(TBcode.Text)
        ' Any nonzero result is shown to the user as the error number.
        If dayCode <> 0 Then
            Msg = getCaption(idLang, "v14") & vbCrLf & getCaption(idLang, "v15") & ": # " & dayCode
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Drawing.Color.DarkBlue
            frmXmessage.ShowDialog()
            Anz = Anz + 1
            Exit Sub
        End If
        VerlTextfile(codeRead, DayEndCode)
        frm00selectPerson.Refresh()
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

End Class
