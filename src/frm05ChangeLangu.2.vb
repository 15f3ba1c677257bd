''' <summary>
''' Lets the user choose the program's language from a set of buttons, one per language. Every click
''' handler does the same three steps: it writes a short code into the shared field
''' ModFunctions.idLang, calls ModOpenDB.FillLangu, and closes the form. The field is written before
''' the call, so FillLangu runs with the new code already in place. No handler checks whether the
''' code differs from the current one, so picking the active language still reloads.
''' </summary>
Public Class frm05ChangeLangu

    ''' <summary>
    ''' On load, the caption comes from the shared title in ModFunctions, and the form's Name
    ''' property is overwritten with the product name, so code that finds this form by Name must use
    ''' the product name rather than the class name.
    ''' </summary>
    Private Sub _01ChangeLangu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = QuataVel.ModFunctions.Titel
        Me.Name = Application.ProductName
    End Sub

    Private Sub ButtonEng_Click(sender As Object, e As EventArgs) Handles ButtonEng.Click
        ' The code string is stored exactly as written here, and each handler below follows this
        ' same pattern with its own literal.
        QuataVel.ModFunctions.idLang = "en"
        QuataVel.ModOpenDB.FillLangu()
        ' Close runs only after FillLangu returns; if FillLangu throws, idLang already holds the
        ' new code while the form stays open.
        Close()
    End Sub

    Private Sub ButtonDeu_Click(sender As Object, e As EventArgs) Handles ButtonDeu.Click
        QuataVel.ModFunctions.idLang = "de"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonSpain_Click(sender As Object, e As EventArgs) Handles ButtonSpain.Click
        QuataVel.ModFunctions.idLang = "es"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonPort_Click(sender As Object, e As EventArgs) Handles ButtonPort.Click
        QuataVel.ModFunctions.idLang = "pt"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonFrance_Click(sender As Object, e As EventArgs) Handles ButtonFrance.Click
        QuataVel.ModFunctions.idLang = "fr"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonItali_Click(sender As Object, e As EventArgs) Handles ButtonItali.Click
        QuataVel.ModFunctions.idLang = "it"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonNorge_Click(sender As Object, e As EventArgs) Handles ButtonNorge.Click
        QuataVel.ModFunctions.idLang = "nr"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonSweden_Click(sender As Object, e As EventArgs) Handles ButtonSweden.Click
        QuataVel.ModFunctions.idLang = "sv"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonThai_Click(sender As Object, e As EventArgs) Handles ButtonThai.Click
        QuataVel.ModFunctions.idLang = "th"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonTurk_Click(sender As Object, e As EventArgs) Handles ButtonTurk.Click
        QuataVel.ModFunctions.idLang = "tr"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonRussian_Click(sender As Object, e As EventArgs) Handles ButtonRussian.Click
        QuataVel.ModFunctions.idLang = "ru"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonSerb_Click(sender As Object, e As EventArgs) Handles ButtonSerb.Click
        QuataVel.ModFunctions.idLang = "sr"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonHolland_Click(sender As Object, e As EventArgs) Handles ButtonHolland.Click
        QuataVel.ModFunctions.idLang = "nl"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonChina_Click(sender As Object, e As EventArgs) Handles ButtonChina.Click
        QuataVel.ModFunctions.idLang = "cn"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonArabic_Click(sender As Object, e As EventArgs) Handles ButtonArabic.Click
        QuataVel.ModFunctions.idLang = "ar"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonKorea_Click(sender As Object, e As EventArgs) Handles ButtonKorea.Click
        QuataVel.ModFunctions.idLang = "kr"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub

    Private Sub ButtonJapan_Click(sender As Object, e As EventArgs) Handles ButtonJapan.Click
        ' To add a language, copy one of these handlers and give it a new button and code, keeping
        ' the order of assignment, reload and close the same.
        QuataVel.ModFunctions.idLang = "jp"
        QuataVel.ModOpenDB.FillLangu()
        Close()
    End Sub
End Class
