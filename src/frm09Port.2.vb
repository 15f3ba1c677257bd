' Lets an administrator view and change printer port settings held in PrinterT and the PriPort
' table. The grid PrintG1 shows one row per PrinterT row; clicking a row copies its cells into the
' editor controls and locks the grid. Saving writes those values back with an UPDATE, reloads
' PrinterT through FillPrinter and refills the grid, while cancelling only hides the editor. The
' admin form's Timer2 is stopped while this form is open and restarted on close only when Addi is
' True.
Imports System.Drawing.Printing

Public Class frm09Port
    ''' <summary>
    ''' Takes the column header height once the headers are sized in setPrintG1.
    ''' </summary>
    Dim Z As Integer
    Private Sub frm09Port_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pauses the admin form's timer until FormClosed restarts it.
        frm05AdminMain.Timer2.Stop()
        captionX(Me)
        Bereinigen()
        setPrintG1()
        resizeMich()
        ' Clears the initial selection so no row looks picked; the Try covers a grid with no
        ' current cell.
        Try
            If PrintG1.Rows.Count > 0 Then
                PrintG1.CurrentCell.Selected = False
            End If
        Catch ex As Exception
        End Try

        If CashDrawer <> "no" Then ButDrawer.Visible = True
        PrintG1.Focus()
    End Sub
    Sub setPrintG1()
        With PrintG1
            .Rows.Clear()
            .Refresh()
            ' One blank row remains if PrinterT is empty, because PrintG1Fill then adds no rows.
            .RowCount = 1
            .Columns.Item(1).HeaderText = getCaption(idLang, "PrWhat")
            .Columns.Item(2).HeaderText = getCaption(idLang, "printer")
            .Columns.Item(3).HeaderText = getCaption(idLang, "PRmm")
            .Columns.Item(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(4).HeaderText = getCaption(idLang, "Prcutter")
            .Columns.Item(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(5).HeaderText = getCaption(idLang, "PrLayout")
            .Columns.Item(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns.Item(6).HeaderText = getCaption(idLang, "PrMenu") & vbCrLf & getCaption(idLang, "Pr1or2")
            .Columns.Item(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AutoResizeColumnHeadersHeight()
            Z = .ColumnHeadersHeight
        End With
        PrintG1Fill()
    End Sub

    ''' <summary>
    ''' Copies each PrinterT row into the matching grid row. Cell 0 holds PrID and is hidden by
    ''' resizeMich, but the click and save code still read it. DBNull in dbpass, PriLayout or MenuNo
    ''' becomes an empty string.
    ''' </summary>
    Public Sub PrintG1Fill()
        Dim TX As Integer = -1
        Dim CountRow As Integer = 0
        Dim I As Integer
        Dim TextX As String
        With PrintG1
            For I = 0 To PrinterT.Rows.Count - 1 Step 1
                .RowCount = PrinterT.Rows.Count
                CountRow = PrinterT.Rows.Count
                PrinterR = PrinterT.Rows(I)
                TextX = getCaption(idLang, PrinterR.Item("Bon"))
                '----------------------------------------------------------
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = PrinterR.Item("PrID")
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = TextX
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = PrinterR.Item("Port")
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = IIf(IsDBNull(PrinterR.Item("dbpass")), "", PrinterR.Item("dbpass"))
                .Rows.Item(I).Cells(TX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = PrinterR.Item("Cutpaper")
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = IIf(IsDBNull(PrinterR.Item("PriLayout")), "", PrinterR.Item("PriLayout"))
                .Rows.Item(I).Cells(TX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                TX = TX + 1
                .Rows.Item(I).Cells(TX).Value = IIf(IsDBNull(PrinterR.Item("MenuNo")), "", PrinterR.Item("MenuNo"))
                .Rows.Item(I).Cells(TX).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Resets the cell index so the next row starts again at cell 0.
                TX = -1
            Next I
        End With
    End Sub
    ''' <summary>
    ''' Fits eleven rows exactly into the space below the headers and sets column widths as
    ''' hundredths of the grid width.
    ''' </summary>
    Public Sub resizeMich()
        ' For example, a 600 pixel grid with a 50 pixel header gives 550 / 11 = 50.
        Dim CellHoehe As Double = (PrintG1.Height - PrintG1.ColumnHeadersHeight) / 11
        Dim RowMax, RowNr, Breite As Integer

        With PrintG1
            ' Integer division; a width of 850 gives 8, so columns 1 and 2 get 176 pixels each.
            ' The visible columns use 98 of the 100 parts.
            Breite = .Width \ 100
            .Columns.Item(0).Visible = False
            .Columns.Item(1).Width = Breite * 22
            .Columns.Item(2).Width = Breite * 22
            .Columns.Item(3).Width = Breite * 12
            .Columns.Item(4).Width = Breite * 10
            .Columns.Item(5).Width = Breite * 12
            .Columns.Item(6).Width = Breite * 20
            RowMax = .Rows.Count
            RowNr = 0
            For I As Integer = 0 To RowMax - 1
                With .Rows(RowNr)
                    ' Height is an Integer, so 50 - 0.4 = 49.6 rounds back to 50.
                    .Height = CellHoehe - 0.4
                End With
                RowNr = RowNr + 1
            Next
        End With
    End Sub

    Private Sub PrintG1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PrintG1.CellClick
        ' Rows without a caption cannot be edited.
        If PrintG1.CurrentRow.Cells(1).Value.ToString = "" Then Exit Sub
        Dim TxProdukt As String

        ' Row 11 only lets the port be chosen: "no", the installed printers, or Com1 to Com3. The
        ' width, cutter, layout and menu controls stay hidden.
        If PrintG1.CurrentRow.Cells(0).Value = 11 Then
            CmbPort.Items.Clear()
            TxProdukt = "no"
            CmbPort.Items.Add(TxProdukt)
            For Each TxProdukt In PrinterSettings.InstalledPrinters
                CmbPort.Items.Add(TxProdukt)
            Next
            TxProdukt = "Com1"
            CmbPort.Items.Add(TxProdukt)
            TxProdukt = "Com2"
            CmbPort.Items.Add(TxProdukt)
            TxProdukt = "Com3"
            CmbPort.Items.Add(TxProdukt)
            lblWhat.Visible = True
            CmbPort.Visible = True
            txtMM.Visible = False
            checkbCutter.Visible = False
            cmbLayout.Visible = False
            cmbMenuLangu.Visible = False
        Else
            CmbPort.Items.Clear()
            TxProdukt = "SCREEN"
            CmbPort.Items.Add(TxProdukt)
            For Each TxProdukt In PrinterSettings.InstalledPrinters
                CmbPort.Items.Add(TxProdukt)
            Next
            ' Only rows 1, 2, 3, 4, 6 and 10 also offer the "not print" choice.
            If PrintG1.CurrentRow.Cells(0).Value = 1 _
            Or PrintG1.CurrentRow.Cells(0).Value = 2 _
            Or PrintG1.CurrentRow.Cells(0).Value = 3 _
            Or PrintG1.CurrentRow.Cells(0).Value = 4 _
            Or PrintG1.CurrentRow.Cells(0).Value = 6 _
            Or PrintG1.CurrentRow.Cells(0).Value = 10 Then
                TxProdukt = "not print"
                CmbPort.Items.Add(TxProdukt)
            End If
            lblWhat.Visible = True
            CmbPort.Visible = True
            txtMM.Visible = True
            checkbCutter.Visible = True
            cmbLayout.Visible = True
            cmbMenuLangu.Visible = True
        End If
        lblID.Text = PrintG1.CurrentRow.Cells(0).Value.ToString

        lblWhat.Text = PrintG1.CurrentRow.Cells(1).Value.ToString
        CmbPort.Text = PrintG1.CurrentRow.Cells(2).Value.ToString
        txtMM.Text = PrintG1.CurrentRow.Cells(3).Value
        checkbCutter.Checked = PrintG1.CurrentRow.Cells(4).Value
        cmbLayout.Text = PrintG1.CurrentRow.Cells(5).Value
        cmbMenuLangu.Text = PrintG1.CurrentRow.Cells(6).Value.ToString
        ' Locks the grid while editing, so only Save or Cancel can end the edit.
        PrintG1.Enabled = False
        btnClose.Visible = False
        lblClick.Visible = False
        btnSave.Visible = True
        BtCancel.Visible = True
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When VArt is "T", nothing is written. The message is shown and the grid is reloaded,
        ' which throws away the edits.
        If VArt = "T" Then
            Msg = getCaption(idLang, "Tvnotsave")
            MsgOK = getCaption(idLang, "b017")
            MsgFarbe = Color.Red
            frmXmessage.ShowDialog()
            FillPrinter()
            PrintG1Fill()
            PrintG1.Enabled = True
            Bereinigen()
            btnSave.Visible = False
            btnClose.Visible = True
            BtCancel.Visible = False
            lblClick.Visible = True
            Exit Sub
        End If

        ' Fills empty fields with defaults before saving: SCREEN, 76, English and menu 1.
        If CmbPort.Text = "" Then CmbPort.Text = "SCREEN"
        If txtMM.Text = "" Then txtMM.Text = 76
        If cmbLayout.Text = "" Then cmbLayout.Text = "English"
        If cmbMenuLangu.Text = "" Then cmbMenuLangu.Text = 1
        cmd.Connection = conn3
        ' cmd is shared, so old parameters are removed before new ones are added.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Port", CmbPort.Text)
        ' For row 11, only Port is updated, which matches the controls shown for that row.
        If Val(lblID.Text) = 11 Then
            cmd.CommandText = "update PriPort set Port= @Port " _
                 & "where ((PriPort.PrID)=" & Val(lblID.Text) & ")"
        Else
            cmd.Parameters.AddWithValue("@PriLayout", cmbLayout.Text)
            ' The numbers come from Val, so text that is not numeric is written as 0. The cutter
            ' flag is added as the text True or False.
            cmd.CommandText = "update PriPort set Port= @Port, dbpass= " & Val(txtMM.Text) & ", " _
                 & "Cutpaper= " & checkbCutter.Checked & ", " _
                 & "PriLayout= @PriLayout, " _
                 & "MenuNo= " & Val(cmbMenuLangu.Text) & " " _
                & "where ((PriPort.PrID)=" & Val(lblID.Text) & ")"
        End If
        conn3.Open()
        ' The Finally closes conn3 even when the update throws.
        Try
            cmd.ExecuteNonQuery()
        Finally
            conn3.Close()
        End Try
        cmd.Parameters.Clear()
        ' Reloads PrinterT from the database and then refills the grid, so it shows the stored
        ' values.
        FillPrinter()
        PrintG1Fill()
        PrintG1.Enabled = True
        Bereinigen()
        btnSave.Visible = False
        btnClose.Visible = True
        BtCancel.Visible = False
        lblClick.Visible = True
        If CashDrawer <> "no" Then ButDrawer.Visible = True Else ButDrawer.Visible = False

    End Sub

    ''' <summary>
    ''' Hides every editor control. Buttons and grid state are set by the callers.
    ''' </summary>
    Sub Bereinigen()
        lblWhat.Visible = False
        CmbPort.Visible = False
        txtMM.Visible = False
        checkbCutter.Visible = False
        cmbLayout.Visible = False
        cmbMenuLangu.Visible = False
    End Sub

    Private Sub BtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancel.Click
        Bereinigen()
        btnSave.Visible = False
        BtCancel.Visible = False
        btnClose.Visible = True
        lblClick.Visible = True
        PrintG1.Enabled = True
    End Sub

    Private Sub ButDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDrawer.Click
        On Error GoTo L0
        ' Does nothing while a row is being edited. The On Error line hides any failure from
        ' openDrawer.
        If CmbPort.Visible = True Then Exit Sub
        openDrawer()
L0:
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Bereinigen()
        Me.Close()
    End Sub

    Private Sub frm09Port_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Restarts the admin timer only when Addi is True.
        If Addi = True Then frm05AdminMain.Timer2.Start()
    End Sub
End Class
