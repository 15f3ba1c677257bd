''' <summary>
''' Lets the user pick the interface language by pressing one of a set of buttons, one per language.
''' Each click handler writes a short language code into the shared idLang value, calls FillLangu,
''' and then closes the form, so the new choice is applied before the dialog goes away. On load, the
''' form takes its caption from Titel and its Name from the application's product name. Closing the
''' form without pressing a language button leaves idLang unchanged.
''' </summary>
Public Class Frm05ChangeLangu

    ''' <summary>
    ''' Titel is read at load time, so the caption shows whatever value it holds when the form
    ''' opens.
    ''' </summary>
    Private Sub Frm05ChangeLangu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Titel
        Me.Name = Application.ProductName
    End Sub

    ''' <summary>
    ''' Every language handler keeps this order: set idLang first, because FillLangu takes no
    ''' arguments and sees only the shared value; the form closes last.
    ''' </summary>
    Private Sub ButtonEng_Click(sender As Object, e As EventArgs) Handles ButtonEng.Click
        idLang = "en"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonDeu_Click(sender As Object, e As EventArgs) Handles ButtonDeu.Click
        idLang = "de"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonSpain_Click(sender As Object, e As EventArgs) Handles ButtonSpain.Click
        idLang = "es"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonPort_Click(sender As Object, e As EventArgs) Handles ButtonPort.Click
        idLang = "pt"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonFrance_Click(sender As Object, e As EventArgs) Handles ButtonFrance.Click
        idLang = "fr"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonItali_Click(sender As Object, e As EventArgs) Handles ButtonItali.Click
        idLang = "it"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonNorge_Click(sender As Object, e As EventArgs) Handles ButtonNorge.Click
        ' The string assigned here is exactly what FillLangu will see.
        idLang = "nr"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonSweden_Click(sender As Object, e As EventArgs) Handles ButtonSweden.Click
        idLang = "sv"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonThai_Click(sender As Object, e As EventArgs) Handles ButtonThai.Click
        idLang = "th"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonTurk_Click(sender As Object, e As EventArgs) Handles ButtonTurk.Click
        idLang = "tr"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonRussian_Click(sender As Object, e As EventArgs) Handles ButtonRussian.Click
        idLang = "ru"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonSerb_Click(sender As Object, e As EventArgs) Handles ButtonSerb.Click
        idLang = "sr"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonHolland_Click(sender As Object, e As EventArgs) Handles ButtonHolland.Click
        idLang = "nl"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonChina_Click(sender As Object, e As EventArgs) Handles ButtonChina.Click
        idLang = "cn"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonArabic_Click(sender As Object, e As EventArgs) Handles ButtonArabic.Click
        idLang = "ar"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonKorea_Click(sender As Object, e As EventArgs) Handles ButtonKorea.Click
        idLang = "kr"
        FillLangu()
        Me.Close()
    End Sub

    Private Sub ButtonJapan_Click(sender As Object, e As EventArgs) Handles ButtonJapan.Click
        ' To add a language, copy this three-step pattern with its own code and button.
        idLang = "jp"
        FillLangu()
        Me.Close()
    End Sub
End Class
