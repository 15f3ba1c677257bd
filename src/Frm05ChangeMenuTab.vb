' Lets the user rename the six tab captions held in the PrintSprache table for the column named by
' PrLayout. On load, the main admin form's Timer2 is stopped and FillButtons puts the current
' captions on the tab buttons. Clicking a tab button opens the GBtab editor with that caption and
' stores its row key in TabNr. ButSave writes the edited text to that row and refreshes the
' buttons. Closing the form restarts Timer2 only when Addi is true.
Imports System.Data.SQLite

Public Class Frm05ChangeMenuTab

    Private Sub Frm05ChangeMenuTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm05AdminMain.Timer2.Stop()

        Me.Text = GetCaption(idLang, "MenuItchange")
        FillButtons()
    End Sub
    Sub FillButtons()
        Tranlation()
        ButTab1.Text = GetCaptionPr(PrLayout, "tab1")
        ButTab2.Text = GetCaptionPr(PrLayout, "tab2")
        ButTab3.Text = GetCaptionPr(PrLayout, "tab3")
        ButTab4.Text = GetCaptionPr(PrLayout, "tab4")
        ButTab5.Text = GetCaptionPr(PrLayout, "tab5")
        ' Tab 6 has two caption keys: "tab6" when ProgArt is "R" or "I", otherwise "tab6b".
        ' ButTab6_Click uses the same test, so the row that is saved is the one whose caption was
        ' shown.
        If ProgArt = "R" Or ProgArt = "I" Then
            ButTab6.Text = GetCaptionPr(PrLayout, "tab6")
        Else
            ButTab6.Text = GetCaptionPr(PrLayout, "tab6b")
        End If
        Button2.Text = GetCaption(idLang, "j002")
        ButSave.Text = GetCaption(idLang, "b002")
        ButCancel.Text = GetCaption(idLang, "b004")
    End Sub
    ''' <summary>
    ''' Resets the editor to its idle state. Button2 is visible only while no tab caption is being
    ''' edited.
    ''' </summary>
    Sub DeleteGBtab()
        GBtab.Visible = False
        TxtTab.Text = ""
        Button2.Visible = True
    End Sub
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        DeleteGBtab()
    End Sub
    Private Sub ButTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab1.Click
        ' Any edit left open is discarded first, so the editor always starts from the clicked
        ' button's current caption.
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab1.Text
        TabNr.Text = "tab1"
        GBtab.Visible = True
        Button2.Visible = False
    End Sub

    Private Sub ButTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab2.Click
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab2.Text
        TabNr.Text = "tab2"
        GBtab.Visible = True
        Button2.Visible = False
    End Sub

    Private Sub ButTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab3.Click
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab3.Text
        TabNr.Text = "tab3"
        GBtab.Visible = True
        Button2.Visible = False
    End Sub

    Private Sub ButTab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab4.Click
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab4.Text
        TabNr.Text = "tab4"
        GBtab.Visible = True
        Button2.Visible = False
    End Sub

    Private Sub ButTab5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab5.Click
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab5.Text
        TabNr.Text = "tab5"
        GBtab.Visible = True
        Button2.Visible = False
    End Sub

    Private Sub ButTab6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTab6.Click
        If GBtab.Visible = True Then DeleteGBtab()
        TxtTab.Text = ButTab6.Text
        If ProgArt = "R" Or ProgArt = "I" Then
            TabNr.Text = "tab6"
        Else
            TabNr.Text = "tab6b"
        End If
        GBtab.Visible = True
        Button2.Visible = False
    End Sub
    Private Sub TxtTab_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTab.LostFocus
        ' Apostrophes typed into the caption are swapped for backticks when the box loses focus.
        ' Clicking ButSave moves focus, so this runs before the text is saved.
        TxtTab.Text = Replace(TxtTab.Text, "'", "`")
    End Sub
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        cmd.Connection = conn3
        ' The column name cannot be a parameter, so PrLayout is joined into the SQL text. The
        ' caption and the row key, for example "tab3", go in as parameters.
        cmd.CommandText = "update PrintSprache set " & PrLayout & " = @TabText where ID=@TabId"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@TabText", TxtTab.Text)
        cmd.Parameters.AddWithValue("@TabId", TabNr.Text)
        Try
            conn3.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            cmd.Parameters.Clear()
            conn3.Close()
            Exit Sub
        End Try
        cmd.Parameters.Clear()
        conn3.Close()
        ' These steps run only after a successful update. FillButtons reads the captions again
        ' after FillPrintLangu, so the buttons show the new text before the editor is hidden.
        FillPrintLangu()
        FillButtons()
        DeleteGBtab()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Frm05AdminMain.ChangeLang()
        Me.Close()
    End Sub
    Private Sub Frm05ChangeMenuTab_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Timer2 was stopped in Load and is resumed here only when Addi is set.
        If Addi Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
