''' <summary>
''' Lists the print settings held in the PrinterT table, one grid row per record, and lets the user
''' edit one record at a time and write it back to the PriPort table. Loading stops the admin form's
''' Timer2, builds the headers and rows (SetPrintG1, then PrintG1Fill), and then sizes columns and
''' rows in ResizeMich. Clicking a row copies its cells into hidden editors, shows them and locks
''' the grid; Save or Cancel hides them again and unlocks the grid. After a save, FillPrinter
''' reloads PrinterT and PrintG1Fill rewrites the grid, so the grid shows what was stored rather
''' than what was typed. Closing restarts the timer only when Addi is True.
''' </summary>
Public Class Frm09Port
    Dim Z As Integer 'Zeilenhöhe

    Private Sub Frm09Port_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 on the admin main form is paused while this form is open; FormClosed restarts it
        ' only when Addi is True.
        Frm05AdminMain.Timer2.Stop()
        CaptionX(Me) 'Formularbeschriftung

        ' Hides the editors first, so the form opens with no record in edit mode.
        Call Bereinigen() 'Combobox u. textbox rot ausblenden

        ' Must run before ResizeMich, which gives a height to each row that already exists and
        ' reads the header height set here.
        Call SetPrintG1() 'Gridspalten einstellen u. Value eintragen
        Call ResizeMich()
        'PrintG auf < 0 stellen damit nach setzen des Focus
        '(Zelle 0,0) beim posten des Rechnung nicht wegen Eintritt:Val(PrintG1.CurrentRow.Cells(0).Value.ToString
        'abgestürzt wird
        Try
            ' Any exception here, such as CurrentCell being Nothing, is swallowed so that loading
            ' continues.
            If PrintG1.Rows.Count > 0 Then PrintG1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try

        ' The drawer button appears only when CashDrawer holds anything other than "no".
        If Not CashDrawer = "no" Then
            ButDrawer.Visible = True
        End If
        PrintG1.Focus()
    End Sub
    Sub SetPrintG1() 'Gridspalten einstellen
        With PrintG1
            .Rows.Clear()
            .Refresh()
            ' Leaves one blank row. PrintG1Fill resets RowCount only if PrinterT has rows, so an
            ' empty table leaves this single row with an empty column 1, which CellClick ignores.
            .RowCount = 1
            .Columns(1).HeaderText = GetCaption(idLang, "PrWhat")
            .Columns(2).HeaderText = GetCaption(idLang, "printer")
            .Columns(3).HeaderText = GetCaption(idLang, "PRmm")
            .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).HeaderText = GetCaption(idLang, "Prcutter")
            .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).HeaderText = GetCaption(idLang, "PrLayout")
            .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' This header spans two lines; AutoResizeColumnHeadersHeight below grows the header so
            ' both lines fit.
            .Columns(6).HeaderText = GetCaption(idLang, "PrMenu") & vbNewLine & GetCaption(idLang, "Pr1or2")
            .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AutoResizeColumnHeadersHeight()
            Z = .ColumnHeadersHeight
            PrintG1Fill()    'PrintG1 füllen
        End With
    End Sub
    Sub PrintG1Fill() 'PrintG1 füllen
        Dim SpX As Integer = -1 'PrintG1 Spalte
        Dim Kx As Integer = 0
        Dim PrintWhat As String 'drucken "ja"/"nein"

        With PrintG1
            ' For each record, SpX steps from 0 to 6: PrID, translated Bon, Port, dbpass (under
            ' the mm header), Cutpaper, PriLayout and MenuNo. Column 0 keeps the PrID, which
            ' ResizeMich hides.
            For I As Integer = 0 To PrinterT.Rows.Count - 1
                .RowCount = PrinterT.Rows.Count
                Kx = PrinterT.Rows.Count
                PrinterR = PrinterT.Rows(I)
                ' Bon holds a caption key, which is translated into the current language idLang.
                PrintWhat = GetCaption(idLang, PrinterR.Item("Bon"))
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = PrinterR.Item("PrID")
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = PrintWhat
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = PrinterR.Item("Port")
                SpX = SpX + 1
                ' DBNull values are shown as an empty string. The same applies to PriLayout and
                ' MenuNo below.
                .Rows(I).Cells(SpX).Value = IIf(IsDBNull(PrinterR.Item("dbpass")), "", PrinterR.Item("dbpass"))
                .Rows(I).Cells(SpX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = PrinterR.Item("Cutpaper")
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = IIf(IsDBNull(PrinterR.Item("PriLayout")), "", PrinterR.Item("PriLayout"))
                .Rows(I).Cells(SpX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                SpX = SpX + 1
                .Rows(I).Cells(SpX).Value = IIf(IsDBNull(PrinterR.Item("MenuNo")), "", PrinterR.Item("MenuNo"))
                .Rows(I).Cells(SpX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Resets the column pointer so the next record starts again at column 0.
                SpX = -1
            Next
        End With
    End Sub
    Sub ResizeMich()
        Dim PrX As Integer = PrintG1.Height - PrintG1.ColumnHeadersHeight
        ' The space below the header is split into 11 row heights. For example, a grid 400 high
        ' with a 48 high header gives 352 / 11 = 32, and the 31.6 set below rounds to 32 when
        ' stored as an Integer.
        Dim RowCo As Double = PrX / 11 'Number of Rows
        Dim SpHi As Integer    'Spaltenbreite

        With PrintG1
            ' SpHi is one percent of the grid width, found by integer division. The percentages
            ' 22+22+12+10+12+20 add up to 98; a width of 850 gives SpHi 8 and widths 176, 176, 96,
            ' 80, 96 and 160.
            SpHi = .Width \ 100
            .Columns(0).Visible = False
            .Columns(1).Width = SpHi * 22
            .Columns(2).Width = SpHi * 22
            .Columns(3).Width = SpHi * 12
            .Columns(4).Width = SpHi * 10
            .Columns(5).Width = SpHi * 12
            .Columns(6).Width = SpHi * 20
            Dim CR1 As Integer = .Rows.Count 'actuall row number
            Dim CR2 As Integer = 0
            ' CR2 moves in step with I, so every row gets the same height.
            For I = 0 To CR1 - 1
                With .Rows(CR2)
                    .Height = RowCo - 0.4
                End With
                CR2 = CR2 + 1
            Next
        End With
    End Sub
    Private Sub PrintG1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles PrintG1.CellClick
        Dim Prin As String  'printer name

        ' Rows with an empty description, such as the blank row of an empty table, do not open the
        ' editors.
        If Not PrintG1.CurrentRow.Cells(1).Value.ToString = "" Then 'if column = "" then cell nicht selected
            ' PrID 11 (customer display) offers "no", the installed printers and Com1 to Com3, and
            ' shows only the port editor.
            If PrintG1.CurrentRow.Cells(0).Value = 11 Then '"Customer displ"
                CmbPort.Items.Clear()                       'combobox clear
                Prin = "no"
                CmbPort.Items.Add(Prin)                     'combobox to add "no"
                For Each Prin In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    CmbPort.Items.Add(Prin)                 'combobox to add printers
                Next
                Prin = "Com1"
                CmbPort.Items.Add(Prin)                     'combobox to add "Com1"
                Prin = "Com2"
                CmbPort.Items.Add(Prin)                     'combobox to add "Com2"
                Prin = "Com3"
                CmbPort.Items.Add(Prin)                     'combobox to add "Com3"
                LblWhat.Visible = True
                CmbPort.Visible = True  'show combobox port
                TxtMM.Visible = False
                checkbCutter.Visible = False
                cmbLayout.Visible = False
                cmbMenuLangu.Visible = False
            Else
                ' Every other PrID starts with "SCREEN" and the installed printers. IDs 1, 2, 3,
                ' 4, 6 and 10 also get "not print".
                CmbPort.Items.Clear()                       'combobox clear
                Prin = "SCREEN"
                CmbPort.Items.Add(Prin)                     'combobox to add "SCREEN"
                For Each Prin In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    CmbPort.Items.Add(Prin)                 'combobox to add printers
                Next
                If PrintG1.CurrentRow.Cells(0).Value = 1 Or PrintG1.CurrentRow.Cells(0).Value = 2 Or
                    PrintG1.CurrentRow.Cells(0).Value = 3 Or PrintG1.CurrentRow.Cells(0).Value = 4 Or
                    PrintG1.CurrentRow.Cells(0).Value = 6 Or PrintG1.CurrentRow.Cells(0).Value = 10 Then
                    Prin = "not print"                       'combobox to add "not print"
                    CmbPort.Items.Add(Prin)
                End If
                LblWhat.Visible = True
                CmbPort.Visible = True    'show combobox port
                TxtMM.Visible = True      'show textbox mm
                checkbCutter.Visible = True 'show checkbutton
                cmbLayout.Visible = True      'show Layout
                cmbMenuLangu.Visible = True  'menu language
            End If
            ' LblID keeps the PrID. Save uses it to pick both the record and the form of the
            ' UPDATE.
            LblID.Text = PrintG1.CurrentRow.Cells(0).Value.ToString
            LblWhat.Text = PrintG1.CurrentRow.Cells(1).Value.ToString
            CmbPort.Text = PrintG1.CurrentRow.Cells(2).Value.ToString
            TxtMM.Text = PrintG1.CurrentRow.Cells(3).Value
            checkbCutter.Checked = PrintG1.CurrentRow.Cells(4).Value
            cmbLayout.Text = PrintG1.CurrentRow.Cells(5).Value
            cmbMenuLangu.Text = PrintG1.CurrentRow.Cells(6).Value.ToString 'menu lang
            ' The grid stays disabled so the selection cannot change mid-edit; Save, Cancel and
            ' the VArt "T" branch re-enable it.
            PrintG1.Enabled = False         'PrintG1 click disable
            BtnClose.Visible = False        'Close Button
            LblClick.Visible = False        'liegt unter Button hatte Fokus
            BtnSave.Visible = True          'Save button
            BtCancel.Visible = True         'cancel button
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' When VArt is "T", only "SCREEN" or "not print" may be saved. Any other port shows a red
        ' message and reloads the grid without writing anything.
        If VArt = "T" And Not CmbPort.Text = "SCREEN" And Not CmbPort.Text = "not print" Then
            Msg = GetCaption(idLang, "Tvnotsave")
            MsgOK = GetCaption(idLang, "b017")
            MsgFarbe = Color.Red
            FrmXmessage.ShowDialog()
            Call FillPrinter()               'Printerdatei noch mal neu initialisieren
            Call PrintG1Fill()               'PrintG1 neu füllen
            PrintG1.Enabled = True
            Call Bereinigen()                'TextBox u. combobox ausblenden
            BtnSave.Visible = False
            BtnClose.Visible = True
            BtCancel.Visible = False         'cancel button
            LblClick.Visible = True
            Exit Sub
        End If
        ' Empty fields fall back to port "SCREEN", 76 for mm, layout "English" and menu 1.
        If CmbPort.Text = "" Then CmbPort.Text = "SCREEN"
        If TxtMM.Text = "" Then TxtMM.Text = 76
        If cmbLayout.Text = "" Then cmbLayout.Text = "English"
        If cmbMenuLangu.Text = "" Then cmbMenuLangu.Text = 1

        cmd.Connection = conn3  'Query
        cmd.Parameters.Clear()
        ' For the customer display only Port is written. The other records write all five columns:
        ' Port and PriLayout go in as parameters, while the numbers are built into the text
        ' through Val (0 for non-numeric input). Cutpaper is written as the checkbox's Boolean.
        If Val(LblID.Text) = 11 Then    'for Customer Displayer
            cmd.CommandText = "update PriPort set Port= @Port where " & _
                "((PriPort.PrID)=" & Val(LblID.Text) & ")"   'Query "new data"
            cmd.Parameters.AddWithValue("@Port", CmbPort.Text)
        Else    'data save for other printer
            cmd.CommandText = "update PriPort set Port= @Port, dbpass= " & Val(TxtMM.Text) &
                                ", Cutpaper= " & checkbCutter.Checked &
                                ", PriLayout= @PriLayout, MenuNo= " & Val(cmbMenuLangu.Text) &
                                " where ((PriPort.PrID)=" & Val(LblID.Text) & ")"   'Query "new data"
            cmd.Parameters.AddWithValue("@Port", CmbPort.Text)
            cmd.Parameters.AddWithValue("@PriLayout", cmbLayout.Text)
        End If

        ' Finally closes the connection even if ExecuteNonQuery throws. The exception still leaves
        ' the method, so the reload below is skipped.
        conn3.Open()            'database connect
        Try
            cmd.ExecuteNonQuery()   'data save
        Finally
            conn3.Close()
        End Try
        cmd.Parameters.Clear()
        ' The reload shows the stored values, so the grid matches the database after the edit.
        Call FillPrinter()               'Printerdatei noch mal neu initialisieren
        Call PrintG1Fill()               'PrintG1 neu füllen
        PrintG1.Enabled = True
        Call Bereinigen()                'TextBox u. combobox ausblenden
        BtnSave.Visible = False
        BtnClose.Visible = True
        BtCancel.Visible = False         'cancel button
        LblClick.Visible = True
        ' Drawer button visibility is set again from CashDrawer, showing or hiding it explicitly.
        If Not CashDrawer = "no" Then
            ButDrawer.Visible = True
        Else
            ButDrawer.Visible = False
        End If
    End Sub
    Sub Bereinigen() 'TextBox u. combobox ausblenden
        LblWhat.Visible = False
        CmbPort.Visible = False
        TxtMM.Visible = False
        checkbCutter.Visible = False
        cmbLayout.Visible = False
        cmbMenuLangu.Visible = False
    End Sub
    ''' <summary>
    ''' Discards the edit without touching the database; the grid keeps its old values because the
    ''' editors held only copies.
    ''' </summary>
    Private Sub BtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancel.Click
        Call Bereinigen() 'TextBox u. combobox ausblenden
        BtnSave.Visible = False
        BtCancel.Visible = False
        BtnClose.Visible = True
        LblClick.Visible = True
        PrintG1.Enabled = True
    End Sub
    Private Sub ButDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDrawer.Click
        ' Any error raised here, including inside OpenDrawer, jumps to L0 and is ignored.
        On Error GoTo L0

        ' The drawer is not opened while a record is being edited.
        If CmbPort.Visible = True Then Exit Sub
        OpenDrawer()
L0:
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Call Bereinigen()       'TextBox u. combobox ausblenden
        Me.Close()
    End Sub

    Private Sub Frm09Port_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Timer2 is restarted only when Addi is True, even though Load always stopped it.
        If Addi = True Then
            Frm05AdminMain.Timer2.Start()
        End If
    End Sub

End Class
