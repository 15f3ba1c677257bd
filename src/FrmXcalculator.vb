' A numeric keypad form serving three modes, chosen by the text the caller puts in LblBez before
' the form loads: "K" stores the typed number in AnzKunden, "D" writes a discount percentage back
' onto Frm04Discount, and "R" takes a bill number, checks it against the sales table and hands it
' to printing. The digit buttons append to LblZahl, and BtOK or BtBWK reads that text back. In "R"
' mode BtRgNum fills DGVbillNr1 with recent bill numbers, and clicking a row copies one into
' LblZahl. Database access and print requests go through shared module state (SQLconn1,
' sqlite_cmd, sqlR, SQL, Billnummer, PRwas, PrTxt).
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports QuataVel.ModPrint
Imports QuataVel.ModFunctions
Imports QuataVel.ModOpenDB

Public Class FrmXcalculator

    ''' <summary>
    ''' Lays out the buttons for the mode in LblBez. If LblBez holds none of "K", "D" or "R", only
    ''' the captions, title and empty input are set.
    ''' </summary>
    Private Sub FrmXcalculator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If LblBez.Text = "K" Then
            BtKomma.Text = DeziTrenn       ' Komma Button auch für die ,
            LblWhat.Text = GetCaption(idLang, "Kz1")
            BtKomma.Visible = True
            ' Button10 moves left so it sits beside the visible decimal separator button. In "R"
            ' mode that button is hidden and Button10 is placed further right.
            Button10.Location = New Point(44, 331)

            BtOK.Text = GetCaption(idLang, "b017")
            BtOK.BackColor = Color.DarkGreen
            BtOK.ForeColor = Color.White
            BtBWK.Visible = False
            BtRgNum.Visible = False
            BtClose.Location = New Point(14, 407)
            BtOK.Location = New Point(155, 407)
        ElseIf LblBez.Text = "D" Then
            BtKomma.Text = DeziTrenn            ' Komma Button auch für die ,
            LblWhat.Text = GetCaption(idLang, "UI2") + " %"
            BtKomma.Visible = True
            Button10.Location = New Point(44, 331)
            BtOK.Text = GetCaption(idLang, "b017")
            BtOK.BackColor = Color.Lime
            BtOK.ForeColor = Color.Black
            BtBWK.Visible = False
            BtRgNum.Visible = False
            BtClose.Location = New Point(14, 407)
            BtOK.Location = New Point(155, 407)
        ElseIf LblBez.Text = "R" Then
            LblWhat.Text = GetCaption(idLang, "billnr")
            BtRgNum.Visible = True
            BtKomma.Visible = False
            Button10.Location = New Point(93, 331)
            BtOK.Text = GetCaption(idLang, "R4")
            BtOK.BackColor = Color.DarkGreen
            BtOK.ForeColor = Color.White
            ' With Bewirtungskst = 1, BtBWK is shown and Close/OK move up to make room for it
            ' below them.
            If Bewirtungskst = 1 Then         ' mit Berwirtungskosten
                BtBWK.Visible = True
                BtBWK.Text = GetCaption(idLang, "REAbewkst")
                BtClose.Location = New Point(5, 334)
                BtOK.Location = New Point(170, 334)
                BtBWK.Location = New Point(12, 407)
            End If
        End If
        CaptionX(Me)                            ' Form Button Tag übersetzen und verschieden einfärben
        Me.Text = Titel
        ' Input always starts empty, so a value from an earlier use of the form is not carried
        ' over.
        LblZahl.Text = ""
    End Sub
    Private Sub BtClear_Click(sender As Object, e As EventArgs) Handles BtClear.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = ""
    End Sub
    ''' <summary>
    ''' ActiveControl is the button just clicked, so its caption is appended to the input. The bill
    ''' number grid is hidden on every keypress.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text

    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text

    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text

    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = LblZahl.Text + ActiveControl.Text
    End Sub
    ''' <summary>
    ''' The separator is accepted only after at least one digit and only once. For example "12"
    ''' becomes "12," and a second press leaves it unchanged.
    ''' </summary>
    Private Sub BtKomma_Click(sender As Object, e As EventArgs) Handles BtKomma.Click
        If LblZahl.Text = "" Then Exit Sub
        If InStr(1, LblZahl.Text, DeziTrenn) > 0 Then Exit Sub
        LblZahl.Text = LblZahl.Text + ActiveControl.Text

    End Sub
    Private Sub LblZahl_Click(sender As Object, e As EventArgs) Handles LblZahl.Click
        DGVbillNr1.Visible = False
    End Sub
    ''' <summary>
    ''' Acts as a toggle: if the grid is already showing, this press just hides it.
    ''' </summary>
    Private Sub BtRgNum_Click(sender As Object, e As EventArgs) Handles BtRgNum.Click
        Dim zeileB As Integer
        Dim Zeilea As Integer
        If DGVbillNr1.Visible Then
            DGVbillNr1.Visible = False
            Exit Sub
        End If
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT sales.billNr " +
     "FROM sales " +
     "ORDER BY sales.billNr DESC"

        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        ' Because the order is descending, the first row read holds the highest bill number. If
        ' the table is empty, the grid is not shown.
        sqlR.Read()
        If sqlR.HasRows Then
            zeileB = sqlR("billNr")
            sqlR.Close()
            SQLconn1.Close()
        Else
            sqlR.Close()
            SQLconn1.Close()
            ' Leeres Form
            Exit Sub
        End If
        ' Builds a window of the last 51 numbers, since BETWEEN includes both ends. For example, a
        ' highest number of 120 lists 70 through 120. GROUP BY turns repeated billNr values into
        ' one grid row.
        Zeilea = zeileB - 50
        SQL = "SELECT sales.billNr " +
                "FROM sales " +
                "GROUP BY sales.billNr " +
                "HAVING (((sales.billNr) Between " & Zeilea & " And " & zeileB & " )) " +
                "ORDER BY sales.billNr DESC"
        ' The query text goes into the shared SQL variable before FillBillNr is called, and the
        ' rows are then read from BillNrT.
        FillBillNr()
        Dim Zeile As Integer = 0
        DGVbillNr1.ClearSelection()
        With DGVbillNr1
            .ColumnCount = 1
            ' RowCount is set first so every row index written in the loop exists.
            .RowCount = BillNrT.Rows.Count

            For i As Integer = 0 To BillNrT.Rows.Count - 1
                BillNrR = BillNrT.Rows(i)
                .Rows(Zeile).Cells(0).Value = BillNrR.Item("billnr")
                Zeile = Zeile + 1
            Next
            .Columns(0).Width = .Width
        End With
        DGVbillNr1.Location = New System.Drawing.Point(46, 91)
        DGVbillNr1.Visible = True
        DGVbillNr1.Focus()
    End Sub


    ''' <summary>
    ''' Copies the clicked number into the input so OK or BtBWK can use it.
    ''' </summary>
    Private Sub DGVbillNr1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVbillNr1.CellContentClick
        LblZahl.Text = DGVbillNr1.CurrentRow.Cells(0).Value.ToString()
        DGVbillNr1.Visible = False
    End Sub
    Private Sub BtOK_Click(sender As Object, e As EventArgs) Handles BtOK.Click
        DGVbillNr1.Visible = False
        ' Empty input does nothing and the form stays open.
        If LblZahl.Text = "" Then Exit Sub
        If LblBez.Text = "K" Then
            ' CDbl parses using the current culture, which matches the DeziTrenn separator the
            ' comma button inserts.
            AnzKunden = CDbl(LblZahl.Text)

        ElseIf LblBez.Text = "D" Then
            Frm04Discount.ButFrage.Text = LblZahl.Text + " %"
            Frm04Discount.LblNewPerzent.Text = LblZahl.Text
        ElseIf LblBez.Text = "R" Then
            ' In "R" mode the separator button is hidden, so only digits reach CInt.
            Billnummer = CInt(LblZahl.Text)
            sqlite_cmd = SQLconn1.CreateCommand()
            sqlite_cmd.CommandText = "SELECT sales.billNr " +
                        "FROM sales " +
                        "WHERE (((sales.billNr)=" & Billnummer & "))"
            SQLconn1.Open()
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            ' The bill exists if the reader returned a row. If it did not, an error message is
            ' shown, the input is cleared and the form stays open for another try.
            If sqlR.HasRows Then
                sqlR.Close()
                SQLconn1.Close()
                Billnummer = CInt(LblZahl.Text)
                ' PRwas and PrTxt are set in shared state before Printerauswahl is called.
                PRwas = "repPRI"
                PrTxt = "Invoice Receipt"
                Printerauswahl()
            Else ' nicht gefunden
                sqlR.Close()
                SQLconn1.Close()
                Msg = GetCaption(idLang, "MS23")
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = Color.Red
                FrmXmessage.ShowDialog()
                LblZahl.Text = ""
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Does the same existence check as the "R" branch of OK, but requests the "BWK" print instead.
    ''' </summary>
    Private Sub BtBWK_Click(sender As Object, e As EventArgs) Handles BtBWK.Click
        DGVbillNr1.Visible = False
        If LblZahl.Text = "" Then Exit Sub
        Billnummer = CInt(LblZahl.Text)
        sqlite_cmd = SQLconn1.CreateCommand()
        sqlite_cmd.CommandText = "SELECT sales.billNr " +
                     "FROM sales " +
                     "WHERE (((sales.billNr)=" & Billnummer & "))"
        SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        If sqlR.HasRows Then
            sqlR.Close()
            SQLconn1.Close()
            PRwas = "BWK"
            PrTxt = "Entertainment"
            Printerauswahl()
        Else ' nicht gefunden
            sqlR.Close()
            SQLconn1.Close()
            Msg = GetCaption(idLang, "MS23")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            LblZahl.Text = ""
            Exit Sub
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Puts BtClose and BtOK back in their normal places and hides BtBWK, so the next Load starts
    ''' from the layout without it.
    ''' </summary>
    Private Sub BtClose_Click(sender As Object, e As EventArgs) Handles BtClose.Click
        DGVbillNr1.Visible = False
        LblZahl.Text = ""
        If Bewirtungskst = 1 Then         ' mit Berwirtungskosten

            BtClose.Location = New Point(14, 407)
            BtOK.Location = New Point(155, 407)
            BtBWK.Location = New Point(12, 470)
            BtBWK.Visible = False

        End If
        Me.Close()
    End Sub

End Class
