' Lets the admin pick a logo image, copies it into OrtEigDat\FGSsoftware\POS, stores that path in
' zOption.Logo through SQLite and previews it in PbLogo. Delete blanks the column instead. Both
' writes share the same sequence: CreateTXT, then open SQLConn1, execute, close, DeleteTXT, and
' finally ShowLogo. The global Logo holds the current path and is read by ShowLogo. Timer2 on the
' admin form is stopped while this form is open.
Imports System.Data.SQLite
Public Class Frm05Logo
    Dim strLogo As String
    Private Sub Frm05Logo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        Call CaptionX(Me)
        LblSice.Text = GetCaption(idLang, "LgMax") & " Pixel: 825 x 295 - mm: 70 x 25 " & GetCaption(idLang, "R36") & ": *.bmp, *.jpg, *.gif, *.tif"
        ' In VB, = Nothing on a String is also true for "", so a logo cleared by ButDelete also
        ' hides the delete button.
        If Logo = Nothing Then
            ButDelete.Visible = False
        Else
            ButDelete.Visible = True
            Call ShowLogo()
        End If
    End Sub
    Private Sub ButSearch_Click(sender As Object, e As System.EventArgs) Handles ButSearch.Click
        Dim LdDat As System.IO.Stream = Nothing
        ' This copy lets the global value be restored if the database write fails.
        Dim oldLogo As String = Logo
        Frm01selectDatabase.c1.Title = GetCaption(idLang, "b006") & " Logo"
        Frm01selectDatabase.c1.InitialDirectory = OrtEigDat & "\FGSsoftware\POS"
        Frm01selectDatabase.c1.Filter = "Pictures (*.bmp;*.jpg;*gif;*tif)|*.bmp;*.jpg;*.gif;*.tif"
        Frm01selectDatabase.c1.FilterIndex = 2
        Frm01selectDatabase.c1.RestoreDirectory = True
        If Frm01selectDatabase.c1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The stream is opened only to check that the file can be read. It is closed in
                ' Finally.
                LdDat = Frm01selectDatabase.c1.OpenFile()
                If (LdDat IsNot Nothing) Then
                    Logo = Frm01selectDatabase.c1.FileName
                    strLogo = System.IO.Path.GetFileName(Frm01selectDatabase.c1.FileName)
                End If
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            Finally
                If (LdDat IsNot Nothing) Then
                    LdDat.Close()
                End If
            End Try
        End If
        ' strLogo is a form field, so it still holds the file name from any earlier successful
        ' pick made while this form is open.
        If Logo <> Nothing AndAlso strLogo <> Nothing Then
            ' An existing file with the same name is not overwritten. The stored path then points
            ' to that existing copy.
            If System.IO.File.Exists(OrtEigDat & "\FGSsoftware\POS\" & strLogo) Then
            Else
                System.IO.File.Copy(Logo, OrtEigDat & "\FGSsoftware\POS\" & strLogo)
            End If
            ' For example, picking C:\Pics\shop.jpg stores OrtEigDat\FGSsoftware\POS\shop.jpg.
            Logo = OrtEigDat & "\FGSsoftware\POS\" & strLogo
            sqlite_cmd = SQLconn1.CreateCommand
            ' The statement has no WHERE clause, so every zOption row gets the path.
            sqlite_cmd.CommandText = "update zOption set Logo=@Logo"
            sqlite_cmd.Parameters.AddWithValue("@Logo", Logo)
            Call CreateTXT()
            SQLconn1.Open()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show("Cannot save the logo. Original error: " & ex.Message)
                ' Only the global is reverted. The copied file stays in the POS folder.
                Logo = oldLogo
            End Try
            SQLconn1.Close()
            Call DeleteTXT()
            Call ShowLogo()
        End If
    End Sub
    Private Sub ButDelete_Click(sender As Object, e As System.EventArgs) Handles ButDelete.Click
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "update zOption set Logo= ''"
        Call CreateTXT()
        SQLconn1.Open()
        Try
            sqlite_cmd.ExecuteNonQuery()
            ' Logo is cleared only after the update succeeds, so a failed delete leaves the
            ' preview unchanged.
            Logo = ""
        Catch ex As Exception
            MessageBox.Show("Cannot delete the logo. Original error: " & ex.Message)
        End Try
        SQLconn1.Close()
        Call DeleteTXT()
        Call ShowLogo()
    End Sub
    Sub ShowLogo()
        ' The picture box loads the image from this path. An empty path shows no image.
        PbLogo.ImageLocation = Logo
    End Sub
    Private Sub ButClose_Click(sender As Object, e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
    Private Sub Frm05Logo_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 is restarted only when Addi is True, matching the Stop in Load.
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
