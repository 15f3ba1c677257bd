' Shows a start screen listing staff names from two tables in two grids, and starts a login for
' the person chosen by a click on a name, by a token read from a serial device, or by an NFC
' reader id. FillGrid and FillGrid2 lay the names out in rows of four or five cells and store the
' row and column counts that ResizeMich uses to size and place both grids, so the grids must be
' filled before resizing. Timer2 polls the serial device each second, and its replies come back
' through OnPortData into AddiLogin, while Timer1 redraws an analog clock and Timer3 polls the NFC
' reader. Each login path maps the person's Boss, admin, Cashier and bill flags to UserStatus 4
' down to 0, then opens either a password dialog or the table selection form. Closing stops the
' timers and the port before the process ends.
Imports LarcomAndYoung
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Management

Public Class Frm00selectPerson
    ''' <summary>
    ''' Transmit mode passed to vcp.RequestData on every Timer2 tick; the constructor sets it to
    ''' Standard.
    ''' </summary>
    Private gReadingMode As VirtualComPort.TransmitMode
    Private gLastReadingMode As VirtualComPort.TransmitMode
    Private gPolling As Boolean
    Private vcp As VirtualComPort

    Dim PersSpalAnz As Integer   'Spalten pro Zeile alle Personen
    Dim Pers2SpalAnz As Integer  'Spalten pro Zeile BOSS Person
    Dim AnzahlRec As Integer  'Rows Total alle Personen
    ''' <summary>
    ''' Reihen1 and Reihen2 are written by FillGrid and FillGrid2 and read by ResizeMich to derive
    ''' the row height and where DGV2 starts.
    ''' </summary>
    Dim Reihen1 As Integer  'Rows pro Seite alle Personen
    Dim Reihen2 As Integer  'Rows pro Seite Boos 
    Dim Kopf As Integer  'Kopfzeile in Grid true/false

    Private _retrieveSuperiorsLastNameCell As DataGridViewCell
    ''' <summary>
    ''' Display name last chosen by click or device; GetPerson and GetPersonU only look a person up
    ''' while it is non-empty.
    ''' </summary>
    Dim LPerson As String
    Private Property SqLiteConnection2 As SQLite.SQLiteConnection

    Public Sub New()
        InitializeComponent()
        ' Debug output goes to a freshly created Debug.Txt in the working directory, replacing any
        ' earlier file, and also to the console.
        Debug.Listeners.Clear()
        Dim DebugWriter As New TextWriterTraceListener(File.CreateText("Debug.Txt"))
        Debug.Listeners.Add(DebugWriter)
        Debug.Listeners.Add(New TextWriterTraceListener(Console.Out))
        Debug.WriteLine("-------------------------------------")
        vcp = New VirtualComPort()
        AddHandler vcp.PortReadEvent, AddressOf OnPortData
        AddHandler vcp.PortDisconnectedEvent, AddressOf OnPortDisconnected
        gPolling = False
        gReadingMode = VirtualComPort.TransmitMode.Standard
        Timer2.Interval = 1000
        ' MainForm_FormClosing has no Handles clause, so it is hooked here; CmdEnde_Click also
        ' calls it directly.
        AddHandler FormClosing, AddressOf MainForm_FormClosing
        ' Runs before Load, so the serial device is opened and polling has started before the form
        ' is shown.
        ScanPorts()
    End Sub

#Region " Form Event "

    Private Sub Frm00selectPerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PrConnect is called only when NFCname has never been set; Timer3 starts only when that
        ' exact reader name is reported.
        If IsNothing(NFCname) Then PrConnect()
        If NFCname = "ACS ACR122 0" Then
            PBacr.Visible = True
            Timer3.Start()
        End If

        CaptionX(Me)
        LblDatum.Text = Format(Now, "Long Date")

        ' Both grids must be filled before ResizeMich, which reads the row and column counts they
        ' store.
        FillGrid()       'DGV1
        FillGrid2()       'DGV2

        LblVersion.Text = aktVersion
        ' The label shows RestDay and the date RestDay days from now in dd.MM.yyyy form.
        LblLimit.Text = GetCaption(idLang, "v1") & " " & GetCaption(idLang, "v2") & " " & RestDay & " " & GetCaption(idLang, "v3") & " = " & Format(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        ' The label appears on its own from 45 days left downward; otherwise only a Ctrl-click on
        ' the version label shows it.
        If RestDay < 46 Then LblLimit.Visible = True

        ResizeMich()
        Timer1.Enabled = True
        Timer1.Interval = 1000
    End Sub 'Frm00selectPerson_Load

    Private Sub LblVersion_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblVersion.MouseClick
        If VArt = "D" Then Exit Sub
        ' Ctrl+click toggles the limit label; this is ignored when VArt is "D", as in
        ' LblLimit_Click.
        If My.Computer.Keyboard.CtrlKeyDown Then
            If LblLimit.Visible = False Then
                LblLimit.Visible = True
            Else
                LblLimit.Visible = False
            End If
        End If
    End Sub

    Private Sub LblLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLimit.Click
        If VArt = "D" Then Exit Sub
        ' When VArt is "T", the shell opens SalesPde or SalesPen according to the language. Any
        ' other value except "D" opens the extension dialog.
        If VArt = "T" Then
            If idLang = "de" Then
                System.Diagnostics.Process.Start(SalesPde)
            Else
                System.Diagnostics.Process.Start(SalesPen)
            End If
        Else
            Frm01Verlaengerung.ShowDialog()
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click  'Uhr
        Frm01SelPersonTime.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes each UT row's name, in the current language column, left to right and then down, into
    ''' PersSpalAnz + 1 columns: four columns for up to 28 people, five above that.
    ''' </summary>
    Public Sub FillGrid()
        Dim RowNum As Integer
        Dim ColNum As Integer
        Dim i As Integer
        DGV1.Rows.Clear()
        DGV1.Refresh()
        ' ShowFiled is shared with GetPerson, which filters on the same column, so the shown text
        ' matches what the lookup searches.
        If idLang = "th" Then  ' idlang
            ShowFiled = "namethai"
        Else
            ShowFiled = "nameengl"
        End If
        AnzahlRec = UT.Rows.Count
        If AnzahlRec <= 28 Then
            PersSpalAnz = 3
        Else
            PersSpalAnz = 4
        End If

        '*************************************************************
        With DGV1

            .ClearSelection()

            ' Adding 0.4 before the implicit rounding to Integer acts as a ceiling for these
            ' column counts. For example, 10 names in 4 columns give 2.5 + 0.4 = 2.9, so 3 rows,
            ' and 8 names give 2.4, so 2 rows. Zero names give 0 rows.
            Dim dblRows = AnzahlRec / (PersSpalAnz + 1) + 0.4
            .RowCount = dblRows
            Reihen1 = .RowCount
            .ColumnCount = PersSpalAnz + 1

            i = 0
            ColNum = -1
            ' ColNum runs from 0 to PersSpalAnz and resets to -1 after the last column, so the
            ' next increment starts the next row at 0. Unfilled trailing cells stay Nothing.
            For RowNum = 0 To UT.Rows.Count - 1
                UR = UT.Rows(RowNum)
                ColNum = ColNum + 1

                .Rows(i).Cells(ColNum).Value = UR(ShowFiled)

                If ColNum >= PersSpalAnz Then
                    ColNum = -1
                    i = i + 1
                End If
            Next

        End With
    End Sub 'FillGrid

    ''' <summary>
    ''' Same layout as FillGrid, using U2T and DGV2.
    ''' </summary>
    Public Sub FillGrid2()
        Dim RowNum As Integer
        Dim ColNum As Integer
        Dim i As Integer
        DGV2.Rows.Clear()
        DGV2.Refresh()
        If idLang = "th" Then  ' idlang
            ShowFiled = "namethai"
        Else
            ShowFiled = "nameengl"
        End If
        Dim AnzahlRec2 As Integer = U2T.Rows.Count
        ' An empty U2T hides DGV2, and Reihen2 then becomes 0, so ResizeMich reserves no rows for
        ' it.
        If AnzahlRec2 > 0 Then
            DGV2.Visible = True
        Else
            DGV2.Visible = False
        End If
        If AnzahlRec2 <= 28 Then
            Pers2SpalAnz = 3
        Else
            Pers2SpalAnz = 4
        End If

        '*************************************************************
        With DGV2

            .ClearSelection()
            Dim dblRows = AnzahlRec2 / (Pers2SpalAnz + 1) + 0.4
            .RowCount = dblRows
            Reihen2 = .RowCount
            '------------------------------------
            .ColumnCount = Pers2SpalAnz + 1
            i = 0
            ColNum = -1
            For RowNum = 0 To U2T.Rows.Count - 1
                U2R = U2T.Rows(RowNum)
                ColNum = ColNum + 1

                .Rows(i).Cells(ColNum).Value = U2R(ShowFiled)

                If ColNum >= Pers2SpalAnz Then
                    ColNum = -1
                    i = i + 1
                End If
            Next

        End With
    End Sub 'FillGrid2

    Public Sub ResizeMich()
        Dim TW, GrR1, GrR2, EG, maxH, difH, r200, SpaB, OffsBottom, GmitBar, RowSpal As Integer
        Dim Rest As Integer   'ein Rest der durch 3 teilbar sein muss
        GmitBar = Me.Size.Width - 30
        maxH = Me.Size.Height

        ' Both grids start 5 pixels below the clock picture.
        OffsBottom = PictureBox1.Top + PictureBox1.Height + 5

        difH = maxH - OffsBottom
        maxH = maxH - OffsBottom

        ' Both branches give the free height divided by max(10, total rows), so a short list never
        ' gets rows taller than a tenth of the space. For example, height 704 with OffsBottom 104
        ' leaves 600, and 5 rows give 60-pixel rows.
        If Reihen1 + Reihen2 < 8 Then
            maxH = (maxH / 10)
        Else
            maxH = (maxH / Math.Max(10, Reihen1 + Reihen2))
        End If

        r200 = (maxH / 2)
        DGV1.RowTemplate.Height = maxH
        DGV2.RowTemplate.Height = maxH
        '-------------------------------------------------------
        GrR1 = (Reihen1 * maxH) + 5
        GrR2 = (Reihen2 * maxH) + 5
        ' This places DGV2 at the bottom of a band of at least ten rows starting at OffsBottom. For
        ' example, 60-pixel rows, two rows and OffsBottom 104 give 8 * 60 + 104 = 584.
        EG = ((Math.Max(10, Reihen1 + Reihen2) - Reihen2) * maxH) + OffsBottom
        DGV1.SetBounds(12, OffsBottom, GmitBar, GrR1)  ' Pos5=y
        DGV2.SetBounds(12, EG, GmitBar, GrR2)  ' Pos5=y

        ' PersSpalAnz stays 0 until FillGrid runs, so no branch applies and a Resize before Load
        ' touches no columns. For example, width 1030 gives GmitBar 1000 and (1000 - 5) / 4 =
        ' 248.75, rounded to 249 per column.
        If PersSpalAnz = 3 Then
            SpaB = (GmitBar - 5) / (PersSpalAnz + 1)
            DGV1.Columns(0).Width = SpaB
            DGV1.Columns(1).Width = SpaB
            DGV1.Columns(2).Width = SpaB
            DGV1.Columns(3).Width = SpaB
        End If

        If PersSpalAnz = 4 Then
            SpaB = (GmitBar - 5) / (PersSpalAnz + 1)
            DGV1.Columns(0).Width = SpaB
            DGV1.Columns(1).Width = SpaB
            DGV1.Columns(2).Width = SpaB
            DGV1.Columns(3).Width = SpaB
            DGV1.Columns(4).Width = SpaB
        End If

        ' An empty U2T still gets four columns from FillGrid2, so this branch applies even while
        ' DGV2 is hidden.
        If Pers2SpalAnz = 3 Then
            SpaB = (GmitBar - 5) / (Pers2SpalAnz + 1)
            DGV2.Columns(0).Width = SpaB
            DGV2.Columns(1).Width = SpaB
            DGV2.Columns(2).Width = SpaB
            DGV2.Columns(3).Width = SpaB
        End If

        If Pers2SpalAnz = 4 Then
            SpaB = (GmitBar - 5) / (Pers2SpalAnz + 1)
            DGV2.Columns(0).Width = SpaB
            DGV2.Columns(1).Width = SpaB
            DGV2.Columns(2).Width = SpaB
            DGV2.Columns(3).Width = SpaB
            DGV2.Columns(4).Width = SpaB
        End If

        DGV1.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 15, FontStyle.Bold)
        DGV2.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 15, FontStyle.Bold)

    End Sub 'ResizeMich
#End Region 'Form

#Region "...in other ControlWindows..."
    ''' <summary>
    ''' Unfilled cells hold Nothing, which compares equal to "" under late binding, so clicks on
    ''' them do nothing. For a name, EPerson gets GetPerson's result and AddiLog is cleared so no
    ''' earlier device token remains before Frm00Login opens.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick

        Dim ConvertInt As Object

        ConvertInt = DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If ConvertInt = "" Then Exit Sub
        LPerson = ConvertInt
        If LPerson <> "" Then
            EPerson = GetPerson(CStr(ConvertInt))
            AddiLog = ""
            Frm00Login.LblLogger.Text = LPerson

            Frm00Login.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' A U2T person goes straight to table selection without the password dialog, with the
    ''' UserStatus of 0 that GetPersonU sets.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        Dim ConvertInt As Object

        ConvertInt = DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If ConvertInt = "" Then Exit Sub
        LPerson = ConvertInt
        If LPerson <> "" Then
            EPerson = GetPersonU(CStr(ConvertInt))
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        AddiLog = ""
        Frm02SelectTable.ShowDialog()

    End Sub

    ''' <summary>
    ''' Finds the clicked name in U2T by the current language column. Single quotes are doubled so a
    ''' name with an apostrophe is still a valid RowFilter literal. It returns the English name from
    ''' the first match, stores the Thai name in TPerson, and returns "" when LPerson is empty.
    ''' </summary>
    Public Function GetPersonU(ByVal ID)
        Dim dv3 As DataView = New DataView(U2T)
        If idLang = "th" Then
            dv3.RowFilter = "namethai = '" & Replace(CStr(ID), "'", "''") & "'"
        Else
            dv3.RowFilter = "nameengl = '" & Replace(CStr(ID), "'", "''") & "'"
        End If

        If LPerson <> "" Then
            GetPersonU = dv3.Item(0).Item("nameengl").ToString
            TPerson = dv3.Item(0).Item("namethai").ToString

            UserStatus = 0

        Else
            GetPersonU = ""
        End If

    End Function


    ''' <summary>
    ''' Also loads Passwort and sets UserStatus from the first match's flags by priority: Boss 4,
    ''' admin 3, Cashier = 1 gives 2, bill 1, otherwise 0, so a person flagged both admin and bill
    ''' gets 3. It returns "." with an empty Passwort when LPerson is empty.
    ''' </summary>
    Public Function GetPerson(ByVal ID)
        Dim ConvertInt, Admin, Bill As Boolean
        Dim Cashi As Integer
        Dim dv3 As DataView = New DataView(UT)
        If idLang = "th" Then
            dv3.RowFilter = "namethai = '" & Replace(CStr(ID), "'", "''") & "'"
        Else
            dv3.RowFilter = "nameengl = '" & Replace(CStr(ID), "'", "''") & "'"
        End If

        If LPerson <> "" Then
            GetPerson = dv3.Item(0).Item("nameengl").ToString

            TPerson = dv3.Item(0).Item("namethai").ToString
            Passwort = dv3.Item(0).Item("passwort").ToString
            ' Despite its name, ConvertInt holds the Boss flag here.
            ConvertInt = CBool(dv3.Item(0).Item("Boss"))
            Admin = CBool(dv3.Item(0).Item("admin"))
            Cashi = CInt(dv3.Item(0).Item("Cashier"))
            Bill = CBool(dv3.Item(0).Item("bill"))

            If ConvertInt Then
                UserStatus = 4
            ElseIf Admin Then
                UserStatus = 3
            ElseIf Cashi = 1 Then
                UserStatus = 2
            ElseIf Bill Then
                UserStatus = 1
            Else
                UserStatus = 0
            End If

        Else
            GetPerson = "."
            Passwort = ""
        End If

    End Function


    Private Sub Frm00selectPerson_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ResizeMich()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Frm05ChangeLangu.ShowDialog()
        ChangeLang()
    End Sub

    ''' <summary>
    ''' Re-runs each language-dependent step after the language dialog: the limit text, both grids
    ''' (ShowFiled switches column), the captions, and then the layout, because refilling rebuilt
    ''' the grids.
    ''' </summary>
    Public Sub ChangeLang()
        LblLimit.Text = GetCaption(idLang, "v1") & " " & GetCaption(idLang, "v2") & " " & RestDay & " " & GetCaption(idLang, "v3") & " = " & Format(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        FillGrid()       'DGV1
        FillGrid2()       'DGV2
        CaptionX(Me)
        ResizeMich()
    End Sub

    Private Sub BtnHelp_Click(sender As System.Object, e As System.EventArgs) Handles BtnHelp.Click
        If idLang = "de" Then
            System.Diagnostics.Process.Start("TALDATEC-Rest-Ger.pdf")
        Else
            System.Diagnostics.Process.Start("TALDATEC-Rest-EN.pdf")
        End If
    End Sub
    Private Sub CmdEnde_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnde.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Writes the current idLang into every row of tlang, since the update has no WHERE clause.
        ' The connection is closed whether or not the save succeeded.
        sqlite_cmd = SQLconn6.CreateCommand   'Datenbank   tlang 
        sqlite_cmd.CommandText = "update tlang set lang= @lang"
        sqlite_cmd.Parameters.AddWithValue("@lang", idLang)
        Try
            SQLconn6.SetPassword(DbPwL)
            SQLconn6.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Fehler beim Speichern der NET Language")
        End Try
        SQLconn6.Close()

        ' The End below stops the process at once, so FormClosing handlers do not run on this
        ' path; MainForm_FormClosing is called first to stop the timers and close the port.
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MainForm_FormClosing(Me, New FormClosingEventArgs(CloseReason.UserClosing, False))
        End
    End Sub
#End Region '...in other Windows..

    ''' <summary>
    ''' Each second this writes the current date and time into the form caption and redraws a
    ''' 310x310 analog clock bitmap.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim I, x, y As Integer
        Dim Zahl As Integer
        Me.Text = Date.Now
        Dim bm As System.Drawing.Bitmap = New System.Drawing.Bitmap(310, 310)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bm)
        Dim f As System.Drawing.Font = New System.Drawing.Font("Comic Sans MS", 20, System.Drawing.FontStyle.Bold)
        Dim myPen1 As Pen = New Pen(Drawing.Color.Red, 10)
        Dim myPen2 As Pen = New Pen(Drawing.Color.Red, 3)

        Dim Stunden = Date.Now.Hour
        Dim Minuten = Date.Now.Minute
        Dim Sekunden = Date.Now.Second

        'Hintergrunddekoration
        myPen1.EndCap = Drawing2D.LineCap.Triangle
        myPen1.StartCap = Drawing2D.LineCap.RoundAnchor

        'dafür sorgen, dass die Zeichnung gut aussieht
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit

        'Stunden größer als 12 machen immer abziehen von 12
        If Stunden > 12 Then
            Stunden -= 12
        End If

        'Uhr
        g.FillEllipse(Brushes.Silver, 1, 1, 308, 308)
        g.FillEllipse(Brushes.Black, 15, 15, 280, 280)

        'Die Stundenzahlen zeichnen
        Zahl = 12
        ' Twelve positions from 90 to 420 degrees. Because sine is subtracted from y, the angle
        ' grows counterclockwise from the top, so the numbers count down 12, 11 ... 1.
        For I = 90 To 420 Step 30
            x = 132 + Math.Cos(I * (Math.PI) / 180) * 120
            y = 136 - Math.Sin(I * (Math.PI) / 180) * 120
            'Die 12 um 7 Pixel nach links versetzen
            If Zahl = 12 Then
                x -= 7
            End If
            g.DrawString(Str(Zahl), f, Brushes.White, x, y)
            Zahl -= 1
        Next
        f.Dispose()

        'Die Kleinen Punktedraußen rumzeichnen
        For I = 90 To 450 Step 6
            x = 154 + Math.Cos(I * (Math.PI) / 180) * 135
            y = 154 - Math.Sin(I * (Math.PI) / 180) * 135
            g.FillEllipse(Brushes.White, x, y, 3, 3)
        Next

        'Den Stundenzeiger
        g.TranslateTransform(-155, -155)
        ' The hour hand moves 30 degrees per hour plus half a degree per minute by integer
        ' division. For example, 3:40 gives 90 + 20 = 110 degrees clockwise from 12.
        g.RotateTransform(-90 + Stunden * 30 + (Minuten \ 2), Drawing2D.MatrixOrder.Append)
        g.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        g.DrawLine(myPen1, 155, 155, 245, 155)
        'Drawing reset
        g.ResetTransform()

        'Den Minutenzeiger
        g.TranslateTransform(-155, -155)
        ' The minute hand moves 6 degrees per minute plus 1 degree per 10 seconds; 5:30 gives 30 +
        ' 3 = 33 degrees.
        g.RotateTransform(-90 + Minuten * 6 + (Sekunden \ 10), Drawing2D.MatrixOrder.Append)
        g.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        myPen1.Width = 8
        g.DrawLine(myPen1, 155, 155, 280, 155)
        myPen1.Dispose()
        'Drawing reset
        g.ResetTransform()

        'Den Sekundenzeiger
        g.TranslateTransform(-155, -155)
        g.RotateTransform(-90 + Sekunden * 6, Drawing2D.MatrixOrder.Append)
        g.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        g.DrawLine(myPen2, 155, 155, 280, 155)
        myPen2.Dispose()
        g.FillEllipse(Brushes.Blue, 147, 147, 16, 16)
        g.Dispose()

        ' Both pictures receive the same bitmap, so the previous one is disposed only after both
        ' have been switched.
        Dim oldImage As System.Drawing.Image = PictureBox1.Image
        PictureBox1.Image = bm
        Frm01SelPersonTime.PictureBox2.Image = bm
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Reconnects when NFCid is "nA" or unset, reads through RunData, and tries an NFC login once
    ''' the id is longer than three characters.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        If NFCid = "nA" Or IsNothing(NFCid) Then PrConnect()
        RunData()
        If Len(NFCid) > 3 Then NFClogin()
    End Sub

    ''' <summary>
    ''' Asks vcp for the connected ports and drops the last character of the returned string to get
    ''' the port name; nothing is opened when the string is empty. Polling stops and any open port
    ''' is closed before opening. On success this shows PBaddi, sets Addi and starts Timer2.
    ''' </summary>
    Private Sub ScanPorts()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Debug.WriteLine("Scan Ports: " & VirtualComPort.Addimat_UsbDeviceName)
        Dim Laenge As Integer
        Dim Ports As String = vcp.GetConnectedWaiterLockPorts()
        Debug.WriteLine("Scan Ports: " & Ports)
        If Ports = "" Then Exit Sub
        Laenge = Len(Ports)
        Dim Port As String = Mid(Ports, 1, Laenge - 1)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Timer2.Stop()
        vcp.CloseComPort()
        Dim Reason As String = ""
        If Not vcp.OpenComPort(Port, Reason) Then
            MessageBox.Show(Port & " cannot be opened. Reason: " & Reason, "Error", MessageBoxButtons.OK)
        Else
            Application.DoEvents()
            PBaddi.Visible = True
            Addi = True
            Application.DoEvents()
            Timer2.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stops polling of both the serial device and the NFC reader, hides both icons and clears the
    ''' device globals.
    ''' </summary>
    Private Sub OnPortDisconnected(ByVal port As String)
        Timer2.Stop()
        vcp.CloseComPort()
        Timer3.Stop()
        PBaddi.Visible = False
        PBacr.Visible = False
        Addi = False
        AddiLog = ""
        NFCname = ""
        NFCid = ""
    End Sub

    Private Sub OnPortReconnecting(ByVal port As String)
        Application.DoEvents()
        PBaddi.Visible = True
        Addi = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Unlike OnPortReconnecting, this also restarts polling.
    ''' </summary>
    Private Sub OnPortReconnected(ByVal port As String)
        Application.DoEvents()
        PBaddi.Visible = True
        Addi = True
        Application.DoEvents()
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' Replies requested by Timer2 arrive here. CR and LF become spaces and the result is trimmed
    ''' so it matches the Addimat column exactly; for example, "1234" followed by CR LF becomes
    ''' "1234".
    ''' </summary>
    Private Sub OnPortData(ByVal mode As VirtualComPort.TransmitMode, ByVal data As String)
        data = data.Replace(ControlChars.Cr, " "c)
        data = data.Replace(ControlChars.Lf, " "c)
        data = data.Trim()
        AddiLog = data
        AddiLogin()
    End Sub

    ''' <summary>
    ''' Runs every 1000 ms, as set in the constructor. Errors are only logged, so polling goes on at
    ''' the next tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            vcp.RequestData(gReadingMode)
        Catch ex As Exception
            Debug.WriteLine("MainForm: Timer1_tick Exception: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while this form is visible, so tokens that arrive after it has hidden itself are
    ''' ignored. It looks AddiLog up in the Addimat column of UallT, and an unknown token does
    ''' nothing. Status 3 or 4 asks for a password in Frm00LoginAddimat; lower statuses hide this
    ''' form and open table selection directly.
    ''' </summary>
    Public Sub AddiLogin()
        If Me.Visible Then
            Dim Cashi As Integer
            Dim Bill, Admin, Boss As Boolean
            Dim dv3 As DataView = New DataView(UallT) With {.RowFilter = "Addimat = '" & Replace(AddiLog, "'", "''") & "'"}
            If dv3.Count > 0 Then
                LPerson = CStr(dv3.Item(0).Item("nameengl"))
                EPerson = LPerson
                Boss = CBool(dv3.Item(0).Item("Boss"))
                Admin = CBool(dv3.Item(0).Item("admin"))
                Cashi = CInt(dv3.Item(0).Item("Cashier"))
                Bill = CBool(dv3.Item(0).Item("bill"))
                If Boss Then
                    UserStatus = 4
                ElseIf Admin Then
                    UserStatus = 3
                ElseIf Cashi = 1 Then
                    UserStatus = 2
                ElseIf Bill Then
                    UserStatus = 1
                Else
                    UserStatus = 0
                End If
                If UserStatus >= 3 Then
                    Frm00LoginAddimat.ShowDialog()
                Else
                    Me.Visible = False
                    Frm02SelectTable.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as AddiLogin but matches NFCid against the Addimat column. Timer3 keeps ticking while a
    ''' modal dialog is open, so the password dialog is not reopened while it is already visible.
    ''' </summary>
    Public Sub NFClogin()
        If Me.Visible Then
            Dim Cashi As Integer
            Dim Bill, Admin, Boss As Boolean
            Dim dv3 As DataView = New DataView(UallT) With {.RowFilter = "Addimat = '" & Replace(NFCid, "'", "''") & "'"}
            If dv3.Count > 0 Then
                LPerson = CStr(dv3.Item(0).Item("nameengl"))
                EPerson = LPerson
                Boss = CBool(dv3.Item(0).Item("Boss"))
                Admin = CBool(dv3.Item(0).Item("admin"))
                Cashi = CInt(dv3.Item(0).Item("Cashier"))
                Bill = CBool(dv3.Item(0).Item("bill"))
                If Boss Then
                    UserStatus = 4
                ElseIf Admin Then
                    UserStatus = 3
                ElseIf Cashi = 1 Then
                    UserStatus = 2
                ElseIf Bill Then
                    UserStatus = 1
                Else
                    UserStatus = 0
                End If
                If UserStatus >= 3 Then
                    If Not Frm00LoginAddimat.Visible Then Frm00LoginAddimat.ShowDialog()
                Else
                    Me.Visible = False
                    Frm02SelectTable.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the clock and polling timers and lets pending events run for half a second before and
    ''' after closing the port. It then flushes and closes the Debug listeners so Debug.Txt is
    ''' written out. Errors are only logged.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Timer1.Stop()
            Timer2.Stop()
            Application.DoEvents()
            Thread.Sleep(500)
            vcp.CloseComPort()
            Application.DoEvents()
            Thread.Sleep(500)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Debug.Flush()
            Debug.Close()
        Catch ex As Exception
            Debug.WriteLine("MainForm FormClosing Exception: " & ex.Message)
        End Try
    End Sub
End Class
