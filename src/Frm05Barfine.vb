''' <summary>
''' Edits the three print texts (the frame caption, Fine1 and Fine2) in the PrintSprache table for
''' the language column named by PrLayout. Load stops Frm05AdminMain.Timer2, then fills the labels
''' and text boxes from GetCaptionPr. Leaving a box turns apostrophes into backticks. Save runs one
''' UPDATE per non-empty box and counts how many ran in Aenderung. Only when that count is above
''' zero does it reload the print texts with FillPrintLangu and refresh the admin form. Closing
''' restarts Timer2 only when Addi is True.
''' </summary>
Public Class Frm05Barfine
    Dim Aenderung As Integer = 0
    Private Sub Frm05Barfine_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ButSave.Text = GetCaption(idLang, "b002")
        Call Tranlation()

        Lblframe.Text = GetCaptionPr(PrLayout, "BarFine")
        LblFine1.Text = GetCaptionPr(PrLayout, "Fine1")
        LblFine2.Text = GetCaptionPr(PrLayout, "Fine2")
        ' The count is reset on every load, so only updates made in this session trigger the
        ' refresh after saving.
        Aenderung = 0

        TBframe.Text = GetCaptionPr(PrLayout, "BarFine")
        TBfine1.Text = GetCaptionPr(PrLayout, "Fine1")
        TBfine2.Text = GetCaptionPr(PrLayout, "Fine2")
    End Sub

    Private Sub TBframe_LostFocus(sender As Object, e As System.EventArgs) Handles TBframe.LostFocus
        TBframe.Text = Replace(TBframe.Text, "'", "`")
    End Sub
    Private Sub TBfine1_LostFocus(sender As Object, e As System.EventArgs) Handles TBfine1.LostFocus
        TBfine1.Text = Replace(TBfine1.Text, "'", "`")
    End Sub
    Private Sub TBfine2_LostFocus(sender As Object, e As System.EventArgs) Handles TBfine2.LostFocus
        TBfine2.Text = Replace(TBfine2.Text, "'", "`")
    End Sub
    Private Sub ButSave_Click(sender As Object, e As System.EventArgs) Handles ButSave.Click
        ' The column name comes from PrLayout and is built into the SQL text directly. Only the
        ' values have their quotes doubled.
        Dim PrPrache As String = "PrintSprache." & PrLayout
        conn3.Open()
        Try
        ' An empty box is skipped, so its stored text stays as it was rather than being blanked.
        If TBframe.Text <> "" Then
            cmd.Connection = conn3
            cmd.CommandText = "UPDATE PrintSprache SET  " & PrPrache & " = '" & Replace(TBframe.Text, "'", "''") & "' " &
               "WHERE(((PrintSprache.id) = 'BarFine'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
        End If
        If TBfine1.Text <> "" Then
            cmd.Connection = conn3
            cmd.CommandText = "UPDATE PrintSprache SET  " & PrPrache & " = '" & Replace(TBfine1.Text, "'", "''") & "' " &
               "WHERE(((PrintSprache.id) = 'Fine1'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
            ' The global Fine1 and Fine2 values are updated right away, as well as in the table.
            Fine1 = TBfine1.Text
        End If
        If TBfine2.Text <> "" Then
            cmd.Connection = conn3
            cmd.CommandText = "UPDATE PrintSprache SET  " & PrPrache & " = '" & Replace(TBfine2.Text, "'", "''") & "' " &
               "WHERE(((PrintSprache.id) = 'Fine2'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
            Fine2 = TBfine2.Text
        End If
        Finally
            ' The connection is closed even when an UPDATE throws. The exception still propagates,
            ' so the refresh and Me.Close are skipped.
            conn3.Close()
        End Try
        ' For example, if only TBfine1 has text, Aenderung is 1 and the refresh runs. If all three
        ' boxes are empty, it stays 0 and nothing is reloaded.
        If Aenderung > 0 Then
            Call FillPrintLangu()
            Frm05AdminMain.ChangeLang()
        End If
        Me.Close()
    End Sub
    Private Sub Frm05Barfine_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
