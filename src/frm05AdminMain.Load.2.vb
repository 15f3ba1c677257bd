' Runs the admin main form's start-up and its key, resize and click handlers. Loading sets the
' title, calls LadyBoys, ChangeLang and GBvisible in that order, then gates the admin controls on
' UserStatus and starts Timer2 when Addi is True. Resizing reruns GBvisible, and closing the
' language dialog reruns ChangeLang.
Partial Public Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    Private Sub frm05AdminMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab only while both group boxes are hidden; otherwise the key is
        ' left as is.
        If GroupBox3.Visible = False And GroupBox4.Visible = False Then
            If e.KeyCode = Keys.Enter Then
                System.Windows.Forms.SendKeys.Send("{TAB}")

            End If
        End If
    End Sub

    Private Sub frm05AdminMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Titel

        LadyBoys()

        ChangeLang()

        GBvisible()

        ' Status 3 hides all five controls, while status 4 or higher shows them.
        If UserStatus < 4 Then
            ButSetting.Visible = False
            ButtUser.Visible = False
            ButReport.Visible = False
            ButEnde.Visible = False
            LblMenuChange.Visible = False
        Else
            ButSetting.Visible = True
            ButtUser.Visible = True
            ButReport.Visible = True
            ButEnde.Visible = True
            LblMenuChange.Visible = True
        End If

        If Addi = True Then
            Timer2.Start()
        End If
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

        ' Relative name, so it is resolved against the current working directory.
        System.Diagnostics.Process.Start("Keyboard.exe")

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Any idLang other than "de" opens the English PDF.
        If idLang = "de" Then
            System.Diagnostics.Process.Start("TALDATEC-Rest-Ger.pdf")
        Else
            System.Diagnostics.Process.Start("TALDATEC-Rest-EN.pdf")
        End If
    End Sub

    Private Sub frm05AdminMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        GBvisible()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        frm05ChangeLangu.ShowDialog()
        ChangeLang()

    End Sub
End Class
