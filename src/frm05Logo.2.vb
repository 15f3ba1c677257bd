' Lets the user pick, display or clear the logo image. A chosen file is copied into
' OrtEigDat\FGSsoftware\POS unless a file of that name is already there. Its path is then kept in
' the global Logo and in zOption.Logo through SQLconn1. Every database write is wrapped as
' CreateTXT, open, execute, close, DeleteTXT. ShowLogo points the picture box at whatever Logo
' holds after each change.
Imports System.Data.SqlClient
Imports System.IO
Public Class frm05Logo
    ''' <summary>
    ''' Holds the bare file name of the last picked file and keeps it across clicks while the form
    ''' is open.
    ''' </summary>
    Dim strLogo As String
    Private Sub frm05Logo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        captionX(Me)
        LblSice.Text = getCaption(idLang, "LgMax") & " Pixel: 825 x 295 - mm: 70 x 25 " & getCaption(idLang, "R36") & ": *.bmp, *.jpg, *.gif, *.tif"
        ' The Delete button is shown only when a logo path is set on load.
        If Logo = Nothing Then
            ButDelete.Visible = False
        Else
            ButDelete.Visible = True
            ShowLogo()
        End If


    End Sub

    Private Sub ButSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSearch.Click
        Dim stream As Stream = Nothing
        ' Saved so the global can be restored if the database update fails.
        Dim oldLogo As String = Logo
        frm01selectDatabase.c1.Title = getCaption(idLang, "b006") & " Logo"
        frm01selectDatabase.c1.InitialDirectory = OrtEigDat & "\FGSsoftware\POS"
        frm01selectDatabase.c1.Filter = "Pictures (*.bmp;*.jpg;*gif;*tif)|*.bmp;*.jpg;*.gif;*.tif"
        frm01selectDatabase.c1.FilterIndex = 2
        frm01selectDatabase.c1.RestoreDirectory = True
        If frm01selectDatabase.c1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            Try
                ' The file is opened only to confirm it is readable; Logo changes only if a stream
                ' was obtained.
                stream = frm01selectDatabase.c1.OpenFile()
                If (stream IsNot Nothing) Then
                    Logo = frm01selectDatabase.c1.FileName
                    strLogo = Path.GetFileName(frm01selectDatabase.c1.FileName)

                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (stream IsNot Nothing) Then
                    stream.Close()
                End If
            End Try

        End If
        ' This also runs after a cancelled dialog when an earlier pick set strLogo, re-saving the
        ' current path.
        If Logo <> Nothing AndAlso strLogo <> Nothing Then
            ' An existing file with the same name is kept rather than overwritten, and Logo then
            ' points at that copy.
            If File.Exists(OrtEigDat & "\FGSsoftware\POS\" & strLogo) Then

            Else
                File.Copy(Logo, OrtEigDat & "\FGSsoftware\POS\" & strLogo)
            End If
            ' For example, picking C:\x\a.jpg sets Logo to OrtEigDat & "\FGSsoftware\POS\a.jpg".
            Logo = OrtEigDat & "\FGSsoftware\POS\" & strLogo


            sqlite_cmd = SQLconn1.CreateCommand
            sqlite_cmd.CommandText = "update zOption set Logo=@Logo"
            sqlite_cmd.Parameters.AddWithValue("@Logo", Logo)
            CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' On failure only the global is reverted; the copied file stays in the folder.
                Logo = oldLogo
            End Try

            SQLconn1.Close()
            DeleteTXT()
            ShowLogo()
        End If
    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        sqlite_cmd = SQLconn1.CreateCommand
        ' With no WHERE clause, every row of zOption is cleared.
        sqlite_cmd.CommandText = "update zOption set Logo= ''"
        CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
            ' Logo is cleared only when the update succeeds, so a failure leaves the image shown.
            Logo = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        SQLconn1.Close()
        DeleteTXT()
        ShowLogo()
    End Sub
    Public Sub ShowLogo()

        ' The picture box loads the image from the path in Logo.
        PbLogo.ImageLocation = Logo

    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub frm05Logo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If

    End Sub
End Class
