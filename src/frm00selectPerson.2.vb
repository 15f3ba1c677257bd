' Shows the users of two tables as clickable name grids and sends a click, or a code read from a
' serial reader, to a login or table-selection dialog, while drawing an analog clock every second.
' Load and ChangeLang fill both grids before ResizeMich runs, because sizing reads the row and
' column counts that fillGrid and fillGrid2 store in fields. The constructor opens the reader port
' through ScanPorts, and Timer2 then calls RequestData every 300 ms. Text arriving through
' OnPortData is cleaned and matched against UallT in AddiLogin. Closing stops both timers and
' closes the port; cmdEnde first saves the current language to the tlang table.
Imports System.IO
Imports System.Threading

Public Class frm00selectPerson

    ' Determine read value mode
    Private gReadingMode As VirtualComPort.TransmitMode
    Private gLastReadingMode As VirtualComPort.TransmitMode
    Private gPolling As Boolean

    ' VirtualComPort class variables
    Private vcp As VirtualComPort

#Region " Private properties "

    Private Property SqLiteConnection2 As SQLite.SQLiteConnection

#End Region
    ''' <summary>
    ''' Index of the last name column in DGV1, so the grid has PersSpalAnz + 1 columns (4 or 5).
    ''' ResizeMich uses it to pick how many column widths to set.
    ''' </summary>
    Private PersSpalAnz As Integer
    Private Pers2SpalAnz As Integer
    Private AnzahlRec As Integer
    ''' <summary>
    ''' Row counts that fillGrid and fillGrid2 produce. ResizeMich multiplies them by the row height
    ''' to size and place the two grids.
    ''' </summary>
    Private Reihen1 As Integer
    Private Reihen2 As Integer
    Private Kopf As Integer
    Dim _retrieveSuperiorsLastNameCell As DataGridViewCell
    ''' <summary>
    ''' Name taken from the last clicked cell or matched reader code. getPerson and getPersonU test
    ''' it to decide whether to read the filtered row.
    ''' </summary>
    Dim LPerson As String
    ''' <summary>
    ''' Sets captions, fills both grids and then sizes them, so ResizeMich sees current row counts.
    ''' The licence label is shown here only when RestDay is below 46.
    ''' </summary>
    Private Sub frm00selectPerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        captionX(Me)
        lblDatum.Text = Format(Now, "Long Date")


        fillGrid()
        fillGrid2()
        lblVersion.Text = aktVersion
        ' The end date is now plus RestDay days; for example, with RestDay 30 it shows the date 30
        ' days from today as dd.MM.yyyy.
        lblLimit.Text = getCaption(idLang, "v1") & " " & getCaption(idLang, "v2") & " " & RestDay & " " & getCaption(idLang, "v3") & " = " & Format$(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        If RestDay < 46 Then
            lblLimit.Visible = True
        End If
        ResizeMich()
        Timer1.Enabled = True
        Timer1.Interval = 1000

    End Sub

    ''' <summary>
    ''' Ctrl+click on the version label toggles the licence label, except when VArt is "D".
    ''' </summary>
    Private Sub lblVersion_MouseClick(sender As Object, e As MouseEventArgs) Handles lblVersion.MouseClick
        If VArt = "D" Then Exit Sub
        If My.Computer.Keyboard.CtrlKeyDown Then
            If lblLimit.Visible = False Then

                lblLimit.Visible = True
            Else
                lblLimit.Visible = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' When VArt is "T", opens the sales target for German or for any other language; otherwise
    ''' opens the extension dialog.
    ''' </summary>
    Private Sub lblLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLimit.Click
        If VArt = "D" Then Exit Sub
        If VArt = "T" Then
            If idLang = "de" Then
                System.Diagnostics.Process.Start(SalesPde)
            Else
                System.Diagnostics.Process.Start(SalesPen)
            End If
        Else
            frm01Verlaengerung.ShowDialog()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        frm01SelPersonTime.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lays the UT user names into DGV1 row by row. The column shown depends on idLang, so a
    ''' language change needs a refill.
    ''' </summary>
    Public Sub fillGrid()
        DGV1.Rows.Clear()
        DGV1.Refresh()
        If idLang = "th" Then
            ShowFiled = "namethai"
        Else
            ShowFiled = "nameengl"
        End If

        AnzahlRec = UT.Rows.Count
        ' Up to 28 users use 4 columns; more use 5.
        If AnzahlRec <= 28 Then
            PersSpalAnz = 3
        Else
            PersSpalAnz = 4
        End If

        Dim cnt As Integer
        Dim Zeilen As Double

        With DGV1

            .ClearSelection()
            ' Adding 0.4 before CInt rounds up whenever there is a remainder. For example, 9 users
            ' in 4 columns gives 2.25 + 0.4 = 2.65, so 3 rows; 28 users gives 7.4, so 7 rows; 29
            ' users in 5 columns gives 6.2, so 6 rows.
            Zeilen = AnzahlRec / (PersSpalAnz + 1) + 0.4
            .RowCount = CInt(Zeilen)
            Reihen1 = .RowCount
            .ColumnCount = PersSpalAnz + 1

            Dim ZC As Integer = 0 ' Zeilen Counter
            Dim SC As Integer = -1 ' Spalten Counter

            ' SC is incremented before each write and wraps to -1 after the last column, which
            ' moves ZC to the next row. With 4 columns, user index 4 lands in row 1, column 0.
            ' Cells after the last user stay empty.
            For cnt = 0 To UT.Rows.Count - 1

                UR = UT.Rows(cnt)
                SC = SC + 1
                .Rows(ZC).Cells(SC).Value = UR(ShowFiled)

                If SC >= PersSpalAnz Then
                    SC = -1
                    ZC = ZC + 1
                End If

            Next

        End With
    End Sub
    ''' <summary>
    ''' Same layout as fillGrid for the U2T users in DGV2. The grid is hidden when there are none,
    ''' and 0 users gives 0 rows.
    ''' </summary>
    Public Sub fillGrid2()
        DGV2.Rows.Clear()
        DGV2.Refresh()
        If idLang = "th" Then
            ShowFiled = "namethai"
        Else
            ShowFiled = "nameengl"
        End If
        Dim ZahlUser2 As Integer = U2T.Rows.Count
        If ZahlUser2 > 0 Then
            DGV2.Visible = True
        Else
            DGV2.Visible = False
        End If
        If ZahlUser2 <= 28 Then
            Pers2SpalAnz = 3
        Else
            Pers2SpalAnz = 4
        End If

        Dim Zeilen As Double

        With DGV2

            .ClearSelection()
            Zeilen = ZahlUser2 / (Pers2SpalAnz + 1) + 0.4
            .RowCount = CInt(Zeilen)
            Reihen2 = .RowCount
            .ColumnCount = Pers2SpalAnz + 1

            Dim ZC As Integer = 0 ' Zeilen Counter
            Dim SC As Integer = -1 ' Spalten Counter

            For cnt As Integer = 0 To U2T.Rows.Count - 1

                U2R = U2T.Rows(cnt)
                SC = SC + 1
                .Rows(ZC).Cells(SC).Value = U2R(ShowFiled)

                If SC >= Pers2SpalAnz Then
                    SC = -1
                    ZC = ZC + 1
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Splits the height below PictureBox1 into ten row slots. DGV1 starts under the picture and
    ''' DGV2 is placed lower. Column widths divide the available width evenly.
    ''' </summary>
    Sub ResizeMich()
        Dim newWidth As Integer = Me.Size.Width - 30
        Dim newHeight As Integer = Me.Size.Height

        Dim Size As Integer
        Dim SpalGr As Integer
        Dim SpalGr2 As Integer

        Dim DGV1Top As Integer = PictureBox1.Top + PictureBox1.Height + 5
        Dim DGV2Top As Integer
        Dim DGV1Height As Integer
        Dim DGV2Height As Integer

        DGV2Top = newHeight - DGV1Top


        newHeight = newHeight - DGV1Top
        If Reihen1 + Reihen2 < 8 Then
            ' Row height is a tenth of the remaining height; for example, 770 - 100 = 670 gives
            ' 67.
            newHeight = CInt(newHeight / 10)
        Else
            newHeight = CInt(newHeight / 10)
        End If

        Size = CInt(newHeight / 2)

        DGV1.RowTemplate.Height = newHeight
        DGV2.RowTemplate.Height = newHeight


        ' Each grid is exactly as tall as its rows plus 5 pixels, so no empty area shows below the
        ' last row.
        DGV1Height = (Reihen1 * newHeight) + 5
        DGV2Height = (Reihen2 * newHeight) + 5
        ' This keeps DGV2 at the bottom of a band ten rows high that starts at DGV1Top, or just
        ' below DGV1 if that is lower. For
        ' example, with a row height of 67, DGV1Top of 102 and 2 rows in DGV2, DGV2Top is 8 * 67 +
        ' 102 = 638.
        DGV2Top = Math.Max(((10 - Reihen2) * newHeight) + DGV1Top, DGV1Top + DGV1Height)

        DGV1.SetBounds(12, DGV1Top, newWidth, DGV1Height)
        DGV2.SetBounds(12, DGV2Top, newWidth, DGV2Height)

        If PersSpalAnz = 3 Then
            ' Width per column is the usable width divided by the column count; for example, a
            ' form 1030 wide gives newWidth 1000 and (995) / 4 = 248.75, rounded to 249.
            SpalGr = CInt(((newWidth - 5) / (PersSpalAnz + 1)))
            DGV1.Columns(0).Width = SpalGr
            DGV1.Columns(1).Width = SpalGr
            DGV1.Columns(2).Width = SpalGr
            DGV1.Columns(3).Width = SpalGr
        End If

        If PersSpalAnz = 4 Then
            SpalGr = CInt(((newWidth - 5) / (PersSpalAnz + 1)))
            DGV1.Columns(0).Width = SpalGr
            DGV1.Columns(1).Width = SpalGr
            DGV1.Columns(2).Width = SpalGr
            DGV1.Columns(3).Width = SpalGr
            DGV1.Columns(4).Width = SpalGr
        End If
        If Pers2SpalAnz = 3 Then
            SpalGr2 = CInt(((newWidth - 5) / (Pers2SpalAnz + 1)))
            DGV2.Columns(0).Width = SpalGr2
            DGV2.Columns(1).Width = SpalGr2
            DGV2.Columns(2).Width = SpalGr2
            DGV2.Columns(3).Width = SpalGr2

        End If
        If Pers2SpalAnz = 4 Then
            SpalGr2 = CInt(((newWidth - 5) / (Pers2SpalAnz + 1)))
            DGV2.Columns(0).Width = SpalGr2
            DGV2.Columns(1).Width = SpalGr2
            DGV2.Columns(2).Width = SpalGr2
            DGV2.Columns(3).Width = SpalGr2
            DGV2.Columns(4).Width = SpalGr2
        End If

        ' The cell font is set again on every resize.
        DGV1.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 15, FontStyle.Bold)
        DGV2.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 15, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Cells past the last user hold Nothing, which VB compares equal to "", so clicks on them are
    ''' ignored. getPerson loads password and status before the login dialog opens, and AddiLog is
    ''' cleared.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Dim value As Object = DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If value = "" Then
            Exit Sub
        End If

        LPerson = value
        If LPerson <> "" Then
            EPerson = getPerson(CStr(value))
            AddiLog = ""

            frm00Login.lblLogger.Text = LPerson
            frm00Login.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Users from DGV2 get only status 0 from getPersonU and go straight to table selection, with
    ''' no login dialog.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        Dim value As Object = DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If value = "" Then
            Exit Sub
        End If

        LPerson = value
        If LPerson <> "" Then
            EPerson = getPersonU(CStr(value))
        End If
        Cursor.Current = Cursors.WaitCursor
        AddiLog = ""

        frm02SelectTable.ShowDialog()
    End Sub

    ''' <summary>
    ''' Filters U2T on the column matching idLang. Single quotes are doubled so a name containing '
    ''' stays a valid filter literal. It returns the English name and sets TPerson and UserStatus 0.
    ''' </summary>
    Function getPersonU(ByVal ID As Object)
        Dim dataView As DataView
        Dim RePerson As Object

        dataView = New DataView(U2T)

        If idLang = "th" Then
            dataView.RowFilter = "namethai = '" & Replace(CStr(ID), "'", "''") & "'"
        Else
            dataView.RowFilter = "nameengl = '" & Replace(CStr(ID), "'", "''") & "'"
        End If

        If LPerson <> "" Then
            RePerson = dataView(0).Item("nameengl").ToString
            TPerson = dataView(0).Item("namethai").ToString

            UserStatus = 0
        Else
            RePerson = ""
        End If
        Return RePerson
    End Function
    ''' <summary>
    ''' Same lookup on UT, also loading the password and ranking the user. The first true flag wins:
    ''' Boss 4, admin 3, Cashier = 1 gives 2, bill 1, otherwise 0. A row with admin and bill both
    ''' set gets 3.
    ''' </summary>
    Function getPerson(ByVal ID As Object)
        Dim dataView As DataView
        Dim RePerson As Object

        Dim iCashier As Integer
        Dim bBill As Boolean
        Dim bAdmin As Boolean
        Dim bBoss As Boolean

        dataView = New DataView(UT)

        If idLang = "th" Then
            dataView.RowFilter = "namethai = '" & Replace(CStr(ID), "'", "''") & "'"
        Else
            dataView.RowFilter = "nameengl = '" & Replace(CStr(ID), "'", "''") & "'"
        End If

        If LPerson <> "" Then
            RePerson = dataView(0).Item("nameengl").ToString
            TPerson = dataView(0).Item("namethai").ToString
            Passwort = dataView(0).Item("passwort").ToString
            bBoss = CType(dataView(0).Item("Boss"), Boolean)
            bAdmin = CType(dataView(0).Item("admin"), Boolean)
            iCashier = CType(dataView(0).Item("Cashier"), Integer)
            bBill = CType(dataView(0).Item("bill"), Boolean)

            If bBoss = True Then
                UserStatus = 4
            ElseIf bAdmin = True Then
                UserStatus = 3
            ElseIf iCashier = 1 Then
                UserStatus = 2
            ElseIf bBill = True Then
                UserStatus = 1
            Else
                UserStatus = 0
            End If
        Else
            ' With no name selected, returns "." and clears the password.
            RePerson = "."
            Passwort = ""
        End If

        Return RePerson
    End Function
    Private Sub frm00selectPerson_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ResizeMich()
    End Sub

    ''' <summary>
    ''' After the language dialog closes, ChangeLang rebuilds everything that depends on idLang.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

        frm05ChangeLangu.ShowDialog()
        ChangeLang()

    End Sub

    ''' <summary>
    ''' Refills both grids because the shown name column follows idLang, then re-captions and
    ''' resizes with the new counts.
    ''' </summary>
    Public Sub ChangeLang()


        lblLimit.Text = getCaption(idLang, "v1") & " " & getCaption(idLang, "v2") & " " & RestDay & " " & getCaption(idLang, "v3") & " = " & Format$(DateAdd("d", RestDay, Now), "dd.MM.yyyy")
        fillGrid()
        fillGrid2()
        captionX(Me)
        ResizeMich()
    End Sub

    ''' <summary>
    ''' Opens a help PDF by relative path, so the file must sit in the working directory.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        If idLang = "de" Then
            System.Diagnostics.Process.Start("TALDATEC-Rest-Ger.pdf")
        Else
            System.Diagnostics.Process.Start("TALDATEC-Rest-EN.pdf")
        End If
    End Sub

    ''' <summary>
    ''' Writes idLang into every row of tlang. A save failure only shows a message and shutdown
    ''' continues. The closing routine is called directly because End terminates the process without
    ''' raising form closing events.
    ''' </summary>
    Private Sub cmdEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnde.Click
        Cursor.Current = Cursors.WaitCursor

        sqlite_cmd = SQLconn6.CreateCommand()
        sqlite_cmd.CommandText = "update tlang set lang= @lang"
        sqlite_cmd.Parameters.AddWithValue("@lang", idLang)
        Try
            SQLconn6.SetPassword(DbPw)
            SQLconn6.Open()
            sqlite_cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Fehler beim Speichern der NET Language")
        End Try

        SQLconn6.Close()

        Cursor.Current = Cursors.Default
        MainForm_FormClosing(Me, New FormClosingEventArgs(CloseReason.UserClosing, False))
        End
    End Sub

    ''' <summary>
    ''' Redraws the clock into a new 310x310 bitmap each second and puts the same image into this
    ''' form and into frm01SelPersonTime.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Me.Text = DateTime.Now

        Dim BM As New Bitmap(310, 310)
        Dim Graph As Graphics = Graphics.FromImage(BM)
        Dim ZeigeFont As New Font("Comic Sans MS", 20, FontStyle.Bold)
        Dim StundePen As New Pen(Color.Red, 10)
        Dim SekundePen As New Pen(Color.Red, 3)
        Dim Stunden As Integer = DateTime.Now.Hour
        Dim Minuten As Integer = DateTime.Now.Minute
        Dim Sekunden As Integer = DateTime.Now.Second

        Dim posX As Integer
        Dim posY As Integer
        Dim ZaehlZif As Integer
        Dim ZaehlGrad As Integer
        StundePen.EndCap = Drawing2D.LineCap.Triangle
        StundePen.StartCap = Drawing2D.LineCap.RoundAnchor

        Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Graph.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

        ' Converts to a 12-hour value; hour 0 stays 0, which rotates to the same position as 12.
        If Stunden > 12 Then
            Stunden = Stunden - 12
        End If

        Graph.FillEllipse(Brushes.Silver, 1, 1, 308, 308)

        Graph.FillEllipse(Brushes.Black, 15, 15, 280, 280)

        ZaehlZif = 12
        ZaehlGrad = 90

        ' Places 12 numerals at 30-degree steps, starting with 12 at 90 degrees (top). Subtracting
        ' the sine moves up on screen, so rising angles go counterclockwise as the numbers fall.
        ' The loop ends after 420 degrees, giving 12 values.
        Do
            posX = 132 + (Math.Cos((ZaehlGrad * Math.PI) / 180) * 120)
            posY = 136 - (Math.Sin((ZaehlGrad * Math.PI) / 180) * 120)

            If ZaehlZif = 12 Then
                posX = posX - 7
            End If

            Graph.DrawString(Str(ZaehlZif), ZeigeFont, Brushes.White, posX, posY)

            ZaehlZif = ZaehlZif - 1
            ZaehlGrad = ZaehlGrad + 30

        Loop Until ZaehlGrad > 420
        ZeigeFont.Dispose()

        ZaehlGrad = 90

        ' Minute dots every 6 degrees around the full circle; the pass at 450 degrees lands on the
        ' same spot as the first at 90.
        Do
            posX = 154 + (Math.Cos((ZaehlGrad * Math.PI) / 180) * 135)
            posY = 154 - (Math.Sin((ZaehlGrad * Math.PI) / 180) * 135)

            Graph.FillEllipse(Brushes.White, posX, posY, 3, 3)
            ZaehlGrad = ZaehlGrad + 6
        Loop Until ZaehlGrad > 450

        ' Each hand is drawn along +x and rotated about the centre (155,155) by translating to the
        ' origin, rotating and translating back. The -90 makes zero point straight up. At 3:30 the
        ' hour hand turns -90 + 90 + 15 = 15 degrees.
        Graph.TranslateTransform(-155, -155)
        Graph.RotateTransform(-90 + (Stunden * 30) + (Minuten \ 2), Drawing2D.MatrixOrder.Append)
        Graph.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        Graph.DrawLine(StundePen, 155, 155, 245, 155)
        Graph.ResetTransform()

        Graph.TranslateTransform(-155, -155)
        ' The minute hand also advances one degree per 10 seconds; at 30 minutes 40 seconds it
        ' turns -90 + 180 + 4 = 94 degrees.
        Graph.RotateTransform(-90 + (Minuten * 6) + (Sekunden \ 10), Drawing2D.MatrixOrder.Append)
        Graph.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        ' The hour pen is reused at width 8 for the longer minute hand, then disposed.
        StundePen.Width = 8
        Graph.DrawLine(StundePen, 155, 155, 280, 155)
        StundePen.Dispose()
        Graph.ResetTransform()

        Graph.TranslateTransform(-155, -155)
        Graph.RotateTransform(-90 + (Sekunden * 6), Drawing2D.MatrixOrder.Append)
        Graph.TranslateTransform(155, 155, Drawing2D.MatrixOrder.Append)
        Graph.DrawLine(SekundePen, 155, 155, 280, 155)
        SekundePen.Dispose()

        Graph.FillEllipse(Brushes.Blue, 147, 147, 16, 16)
        Graph.Dispose()

        ' The previous bitmap is disposed only after both picture boxes point to the new one.
        Dim OldBM As Image = PictureBox1.Image
        PictureBox1.Image = BM
        frm01SelPersonTime.PictureBox2.Image = BM
        If OldBM IsNot Nothing Then OldBM.Dispose()
    End Sub


#Region " Serial Comport Addi"

    ''' <summary>
    ''' Creates a new instance of the form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Clear and add listeners to debug
        Debug.Listeners.Clear()
        ' Debug output goes to Debug.txt, created anew in the working directory, and to the
        ' console. MainForm_FormClosing flushes and closes these listeners.
        Dim tcCon As TextWriterTraceListener = New TextWriterTraceListener(File.CreateText("Debug.txt"))       ' Log to file
        Debug.Listeners.Add(tcCon)
        Debug.Listeners.Add(New TextWriterTraceListener(System.Console.Out))                                  ' Log to console
        Debug.WriteLine("-------------------------------------")

        ' Create a new VirtualComPort class object
        vcp = New VirtualComPort()

        ' Reader data and disconnect notices come back through these handlers. Polling starts only
        ' after ScanPorts opens a port.
        AddHandler vcp.PortReadEvent, AddressOf OnPortData
        AddHandler vcp.PortDisconnectedEvent, AddressOf OnPortDisconnected

        gPolling = False
        gReadingMode = VirtualComPort.TransmitMode.[Standard]

        ' Set the timer interval
        Timer2.Interval = 300

        AddHandler FormClosing, AddressOf MainForm_FormClosing

        ' Runs during construction, so the reader is connected before the form is first shown.
        ScanPorts()

    End Sub
    ''' <summary>
    ''' Scans the available serial ports on the system.
    ''' </summary>
    Private Sub ScanPorts()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Debug.WriteLine("Scan Ports: Addimat USB 2 Waiter Lock (serial)")

        ' Get a list of the active ports
        Dim port As String = vcp.getConnectedWaiterLockPorts()
        Debug.WriteLine("Scan Ports: " & port)

        If port = "" Then
            Exit Sub
        End If

        Dim intErg As Integer
        Dim PortRight As String

        intErg = Len(port)
        ' The last character of the returned string is dropped before the rest is used as the port
        ' name.
        PortRight = Mid(port, 1, intErg - 1)
        Cursor.Current = Cursors.Default

        ' Polling is stopped and any open port closed before reopening, so ticks never hit a
        ' half-opened port.
        Timer2.Stop()
        vcp.CloseComPort()

        ' Try to open the com port
        Dim errorMsg As String = ""
        ' On failure only a message is shown. On success the reader indicator is shown, Addi is
        ' set and polling begins.
        If Not vcp.OpenComPort(PortRight, errorMsg) Then
            MessageBox.Show(PortRight & " cannot be opened. Reason: " & errorMsg, "Error", MessageBoxButtons.OK)
        Else
            Application.DoEvents()
            PBaddi.Visible = True
            Addi = True
            Application.DoEvents()

            Timer2.Start()

        End If

    End Sub

    ''' <summary>
    ''' This event occurs when the port is disconnected.
    ''' </summary>
    ''' <param name="port">The port.</param>
    Private Sub OnPortDisconnected(ByVal port As String)
        ' Stops polling before closing the port. It also clears AddiLog, so a stale code is not
        ' reused.
        Timer2.Stop()
        vcp.CloseComPort()
        PBaddi.Visible = False
        Addi = False
        AddiLog = ""

    End Sub

    ''' <summary>
    ''' This event occurs when the port is reconnecting.
    ''' </summary>
    ''' <param name="port">The port.</param>
    Private Sub OnPortReconnecting(ByVal port As String)
        ' Shows the reader indicator and sets Addi, without starting polling.
        Application.DoEvents()
        PBaddi.Visible = True
        Addi = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This event occurs when the port is reconnected.
    ''' </summary>
    ''' <param name="port">The port.</param>
    Private Sub OnPortReconnected(ByVal port As String)

        ' Restores the indicator and Addi, then restarts polling.
        Application.DoEvents()
        PBaddi.Visible = True
        Addi = True
        Application.DoEvents()

        If (gReadingMode = VirtualComPort.TransmitMode.[Standard]) Then
        End If

        Timer2.Start()

    End Sub

    ''' <summary>
    ''' When data is read from a port this event occurs.
    ''' </summary>
    ''' <param name="mode">The transmit mode.</param>
    ''' <param name="text">The data.</param>
    Private Sub OnPortData(ByVal mode As VirtualComPort.TransmitMode, ByVal text As String)

        ' Line breaks become spaces and the ends are trimmed, so the text can match the stored
        ' code exactly; for example, "1234" followed by CR LF becomes "1234".
        text = text.Replace(ControlChars.Cr, " "c)
        text = text.Replace(ControlChars.Lf, " "c)
        text = text.Trim()

        AddiLog = text
        AddiLogin()
    End Sub


    ''' <summary>
    ''' Asks the reader for data each 300 ms; any exception is only logged, so polling continues.
    ''' </summary>
    Private Sub timer2_Tick_1(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick

        Try
            vcp.RequestData(gReadingMode)
        Catch ex As Exception
            Debug.WriteLine("MainForm: Timer1_tick Exception: " & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Logs in whoever's code matches AddiLog. Nothing happens while this form is hidden, which it
    ''' is once it has opened table selection.
    ''' </summary>
    Public Sub AddiLogin()


        If Me.Visible = False Then Exit Sub


        Dim dataView As DataView
        dataView = New DataView(UallT)


        ' Quotes in the read code are doubled so the row filter stays valid. An unknown code
        ' leaves dataView empty and nothing happens.
        dataView.RowFilter = "Addimat = '" & Replace(AddiLog, "'", "''") & "'"

        Dim iCashier As Integer
        Dim bBill As Boolean
        Dim bAdmin As Boolean
        Dim bBoss As Boolean


        If dataView.Count > 0 Then

            ' Ranks the matched user with the same flag order as getPerson.
            LPerson = dataView(0).Item("nameengl")
            EPerson = LPerson

            bBoss = CType(dataView(0).Item("Boss"), Boolean)
            bAdmin = CType(dataView(0).Item("admin"), Boolean)
            iCashier = CType(dataView(0).Item("Cashier"), Integer)
            bBill = CType(dataView(0).Item("bill"), Boolean)

            If bBoss = True Then
                UserStatus = 4
            ElseIf bAdmin = True Then
                UserStatus = 3
            ElseIf iCashier = 1 Then
                UserStatus = 2
            ElseIf bBill = True Then
                UserStatus = 1
            Else
                UserStatus = 0
            End If

            ' Status 3 or higher gets a separate login dialog. Lower ranks hide this form and go
            ' straight to table selection.
            If UserStatus >= 3 Then
                frm00LoginAddimat.ShowDialog()

            Else
                Me.Visible = False
                frm02SelectTable.ShowDialog()
            End If


        End If
    End Sub


    ''' <summary>
    ''' This event is called when the form is closing.
    ''' </summary>
    ''' <param name="sender">The object the sent the event.</param>
    ''' <param name="e">The event handler.</param>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' Stops both timers and waits so a pending tick does not poll a closing port. It then
        ' closes the port, waits again, and flushes and closes the debug listeners. Errors are
        ' only logged.
        Try
            Cursor.Current = Cursors.WaitCursor

            Timer1.Stop()
            Timer2.Stop()

            ' Do events to allow timer to stop
            Application.DoEvents()
            Thread.Sleep(500)

            vcp.CloseComPort()

            ' Do events to allow com port to close
            Application.DoEvents()
            Thread.Sleep(500)

            Cursor.Current = Cursors.Default

            ' Flush and close debug
            Debug.Flush()
            Debug.Close()

        Catch ex As Exception
            Debug.WriteLine("MainForm FormClosing Exception: " & ex.Message)
        End Try
    End Sub


#End Region

End Class
