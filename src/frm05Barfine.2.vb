' Lets the user edit three print captions (the frame text and two fine lines) for the current
' print layout. On load it fills the labels and the text boxes from getCaptionPr. On save it
' writes each non-empty box into the PrintSprache column named by PrLayout. Timer2 on
' frm05AdminMain is paused while the form is open and restarted on close only when Addi is True. A
' counter of executed updates decides whether the print language data and the main form's language
' are reloaded afterwards.
Imports Microsoft.VisualBasic

Public Class frm05Barfine
    ''' <summary>
    ''' Counts the UPDATE statements run during save. It is reset on load, and any value above zero
    ''' triggers the reload.
    ''' </summary>
    Dim Aenderung As Integer = 0
    Private Sub frm05Barfine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        ButSave.Text = getCaption(idLang, "b002")
        Tranlation()
        lblframe.Text = getCaptionPr(PrLayout, "BarFine")
        lblFine1.Text = getCaptionPr(PrLayout, "Fine1")
        lblFine2.Text = getCaptionPr(PrLayout, "Fine2")
        Aenderung = 0
        ' The boxes start with the stored captions, so saving without edits rewrites the same
        ' values.
        TBframe.Text = getCaptionPr(PrLayout, "BarFine")
        TBfine1.Text = getCaptionPr(PrLayout, "Fine1")
        TBfine2.Text = getCaptionPr(PrLayout, "Fine2")
    End Sub

    Private Sub TBframe_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TBframe.LostFocus
        ' Apostrophes are swapped for backticks when the box loses focus; the save step still
        ' doubles any quote that remains.
        TBframe.Text = Replace(TBframe.Text, "'", "`")
    End Sub

    Private Sub TBfine1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TBfine1.LostFocus
        TBfine1.Text = Replace(TBfine1.Text, "'", "`")
    End Sub

    Private Sub TBfine2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TBfine2.LostFocus
        TBfine2.Text = Replace(TBfine2.Text, "'", "`")
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        Dim print As String
        ' Builds the target column from the layout, e.g. PrLayout "L1" gives the column
        ' PrintSprache.L1.
        print = "PrintSprache." & PrLayout
        'änderungen
        conn3.Open()
        Try
        ' An empty box skips its update, leaving that stored caption unchanged.
        If TBframe.Text <> "" Then
            cmd.Connection = conn3
            ' Doubling single quotes keeps the text inside the SQL string literal.
            cmd.CommandText = "UPDATE PrintSprache SET  " & print & " = '" & Replace(TBframe.Text, "'", "''") & "' WHERE(((PrintSprache.id) = 'BarFine'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
        End If


        If TBfine1.Text <> "" Then
            cmd.Connection = conn3
            cmd.CommandText = "UPDATE PrintSprache SET  " & print & " = '" & Replace(TBfine1.Text, "'", "''") & "' WHERE(((PrintSprache.id) = 'Fine1'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
            ' Only the two fine lines update their globals; the frame caption is stored in the
            ' database only.
            Fine1 = TBfine1.Text
        End If


        If TBfine2.Text <> "" Then
            cmd.Connection = conn3
            cmd.CommandText = "UPDATE PrintSprache SET  " & print & " = '" & Replace(TBfine2.Text, "'", "''") & "' WHERE(((PrintSprache.id) = 'Fine2'))"
            cmd.ExecuteNonQuery()
            Aenderung = Aenderung + 1
            Fine2 = TBfine2.Text
        End If
        Finally
            ' conn3 is closed even if an update throws; the exception then propagates, so the
            ' reload and Me.Close are skipped.
            conn3.Close()
        End Try

        'reload Language
        If Aenderung > 0 Then
            ' Reloading happens only when at least one row update ran.
            FillPrintLangu()
            frm05AdminMain.ChangeLang()
        End If

        Me.Close()
    End Sub

    Private Sub frm05Barfine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If

    End Sub
End Class
