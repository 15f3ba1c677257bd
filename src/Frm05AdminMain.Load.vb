' Prepares the admin main form when it loads and handles its keyboard, resize and click events.
' Load runs the setup helpers first, then shows or hides the admin buttons by UserStatus and
' starts timers depending on global flags. Resize re-runs GBvisible, and closing the language
' dialog re-runs ChangeLang, so the layout and language stay current.
Imports System.Drawing.Printing
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SQLite
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    Private Sub Frm05AdminMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter becomes Tab only while both GroupBox3 and GroupBox4 are hidden; if either box is
        ' visible, Enter keeps its normal behaviour.
        If Not GroupBox3.Visible And Not GroupBox4.Visible Then
            If e.KeyCode = Keys.Enter Then
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    Private Sub Frm05AdminMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Titel
        LadyBoys()
        ChangeLang()
        GBvisible()
        ' Status 3 or lower hides the five admin controls, and status 4 or higher shows them.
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

        If Addi Then
            Timer2.Start()
        End If

        ' Timer3 starts only when the reader name equals this exact string.
        If NFCname = "ACS ACR122 0" Then
            Timer3.Start()
        End If
        ' An id of four or more characters sets NFCok; a shorter id leaves the flag unchanged.
        If Len(NFCid) > 3 Then
            NFCok = True
        End If
        ' Only VatInc values 0 and 1 show this button; any other value leaves its designer
        ' visibility.
        If VatInc = 0 Or VatInc = 1 Then
            ButMWST17.Visible = True
        End If

    End Sub


    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        System.Diagnostics.Process.Start("Keyboard.exe")
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click

        ' Every language other than "de" opens the English PDF.
        If idLang = "de" Then
            System.Diagnostics.Process.Start("TALDATEC-Rest-Ger.pdf")
        Else
            System.Diagnostics.Process.Start("TALDATEC-Rest-EN.pdf")
        End If

    End Sub

    Private Sub Frm05AdminMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        GBvisible()
    End Sub
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        Frm05ChangeLangu.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the language is reapplied only after the
        ' user's choice.
        ChangeLang()
    End Sub
End Class
