' Checks an activation code typed into TBcode and, if it passes, hands it to VerlTextfile and
' refreshes Frm00selectPerson. ButFreischalten_Click strips spaces, then tests in turn the attempt
' counter, the account digits, a checksum match and GetDayCode's result. Each failure shows
' FrmXmessage using Msg, MsgOK and MsgFarbe, which are set just before it. Anz counts failures
' across clicks while the form stays open.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D
Public Class Frm01Verlaengerung
    Dim Anz As Integer
    Dim Lan As Int32
    Dim onlyNewOrder As Int32
    Dim KdNummer As Int32
    Dim EndDay As Integer

    Private Sub Frm01Verlaengerung_Load(ByVal sender As System.Object, ByVal e As _
        System.EventArgs) Handles MyBase.Load
        Me.Text = GetCaption(idLang, "v8")
        CaptionX(Me)
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
        If idLang = "de" Then
            Process.Start("http://www.vendor.example/de/restaurant/kaufen.html")
        Else
            Process.Start("http://www.vendor.example/en/restaurant/kaufen.html")
        End If

    End Sub

    Private Sub ButPay_Click(sender As System.Object, e As System.EventArgs) Handles ButPay.Click
        If idLang = "de" Then
            Process.Start("http://www.vendor.example/de/restaurant/kaufen.html")
        Else
            Process.Start("http://www.vendor.example/en/restaurant/kaufen.html")
        End If
    End Sub

    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        ' Focus returns to the code box after the keyboard program starts.
        Process.Start("Keyboard.exe")
        TBcode.Focus()
    End Sub

  
    Private Sub ButFreischalten_Click(sender As System.Object, e As System.EventArgs) Handles ButFreischalten.Click
        'Check Code
        TBcode.Text = TBcode.Text.Replace(" ", "")
        Dim code As String = TBcode.Text

        ' Anz reaches 5 after five failures, so the sixth click is refused: the counter and box
        ' are cleared and the form closes.
        If Anz > 4 Then
            Msg = GetCaption(idLang, "m015")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.DarkBlue
            FrmXmessage.ShowDialog()
            Anz = 0
            TBcode.Text = ""
            Me.Close()
            Exit Sub
        End If
        'Account
        If Val(Mid(TBcode.Text, 3, 4)) <> AC Then
            Msg = GetCaption(idLang, "v14") & vbCrLf & GetCaption(idLang, "v15") & ": # " & "519"
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.DarkBlue
            FrmXmessage.ShowDialog()
            Anz = Anz + 1
            Exit Sub
        End If
        'Check ist o.k ?
        Dim ln As Integer = Len(TBcode.Text)
        ' Everything from character 13 to the end is the check part, and Val gives 0 if it does
        ' not start with a digit.
        Dim chk As Int32 = Val(Mid(TBcode.Text, 13, ln))

        ' A match with Checksum + Useday closes the form without calling VerlTextfile.
        If chk = Checksum + Useday Then
            Msg = GetCaption(idLang, "v16")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.DarkBlue
            FrmXmessage.ShowDialog()
            Anz = 0
            TBcode.Text = ""
            Me.Close()
            Exit Sub
        End If
        Dim Newday As Integer = GetDayCode(TBcode.Text)
        ' Nothing is 0 for an Integer, so any nonzero GetDayCode result counts as a failed attempt
        ' and is shown.
        If Not Newday = Nothing Then
            Msg = GetCaption(idLang, "v14") & vbCrLf & GetCaption(idLang, "v15") & ": # " & Newday
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.DarkBlue
            FrmXmessage.ShowDialog()
            Anz = Anz + 1
        Else
            VerlTextfile(code, chk)
            Frm00selectPerson.Refresh()

            Me.Close()
        End If
        

    End Sub

    Private Sub ButCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButCancel.Click


        Me.Close()


    End Sub

End Class
