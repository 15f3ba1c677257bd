' Shows a per-day sales report split across up to seven chosen accounts. Load marks the seven
' default account check boxes, fills their captions from AccT, and binds the shared DSReport
' "Reports" table to an embedded local report. Each check box handler keeps a count of ticked
' boxes and writes the account number and caption into the first free slot of cont1..cont7 /
' lbl1..lbl7, or clears its slot when unticked, using AccNo and ACCName as scratch values.
' ReportErneuern builds a SQLite query with one summed column per slot, refills "Reports", passes
' the slot captions as report parameters and re-renders.
Imports System
Imports System.Data
Imports System.Data.SQLite
Imports Microsoft.Reporting.WinForms
Public Class frmPrint05
    ''' <summary>
    ''' cont1..cont7 are the seven report column slots; each holds an account number, or 0 when
    ''' free. The SQL in ReportErneuern puts slot N in result column contN, and lblN holds the same
    ''' slot's caption.
    ''' </summary>
    Dim cont1 As Integer
    Dim cont2 As Integer
    Dim cont3 As Integer
    Dim cont4 As Integer
    Dim cont5 As Integer
    Dim cont6 As Integer
    Dim cont7 As Integer
    ''' <summary>
    ''' AnzHaken is written only by CountHaken and holds how many account boxes were ticked at the
    ''' last count.
    ''' </summary>
    Dim AnzHaken As Integer
    ''' <summary>
    ''' AccNo and ACCName are scratch values. Each CheckedChanged handler sets them before calling
    ''' ClearOldAcc or NeuerAcc, which read them instead of taking parameters.
    ''' </summary>
    Dim AccNo As Integer
    ''' <summary>
    ''' While NeuStart is 1, the CB8000 to CB8030 handlers do nothing, so Load can tick those boxes
    ''' without filling slots through NeuerAcc.
    ''' </summary>
    Dim NeuStart As Integer
    Dim ACCName As String
    ''' <summary>
    ''' These parameter objects are built in Load and passed to the report one by one.
    ''' ReportErneuern rebuilds only the seven prmstxt values.
    ''' </summary>
    Dim prms1 As ReportParameter
    Dim prms2 As ReportParameter
    Dim prms3 As ReportParameter
    Dim prmsDay As ReportParameter
    Dim prmstxt1 As ReportParameter
    Dim prmstxt2 As ReportParameter
    Dim prmstxt3 As ReportParameter
    Dim prmstxt4 As ReportParameter
    Dim prmstxt5 As ReportParameter
    Dim prmstxt6 As ReportParameter
    Dim prmstxt7 As ReportParameter
    Dim prmsRest As ReportParameter
    Dim prmsTotal As ReportParameter


    ''' <summary>
    ''' Runs once when the form opens: it pauses the admin form's Timer2, sets captions, presets
    ''' seven slots and binds the report. It then renders the report in print layout.
    ''' </summary>
    Private Sub frmPrint05_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Timer2 is started again in FormClosed, but only when Addi is True.
        frm05AdminMain.Timer2.Stop()
        ' If the form's designed width is wider than the screen's working area, the form is
        ' maximized instead.
        If Me.Width > My.Computer.Screen.WorkingArea.Width Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Each caption comes from getCaption with the current idLang and a fixed key. The window
        ' title puts Titel in front of the looked-up text.
        Me.Text = Titel & " - " & getCaption(idLang, "peracc1")
        GBaccounts.Text = getCaption(idLang, "accname")
        ButClose.Text = getCaption(idLang, "j002")
        ButRefresh.Text = getCaption(idLang, "refresh")
        ButClearAll.Text = getCaption(idLang, "clear")
        GroupBox1.Text = getCaption(idLang, "L32")

        ' die wichtigsten Haken
        NeuStart = 1
        ' NeuStart was set to 1 just before these boxes are ticked, so their handlers skip the
        ' slot logic. At this point the box captions are not yet loaded, so NeuerAcc would have
        ' stored empty names. The slots are filled directly below instead.
        CB8000.Checked = True
        CB8005.Checked = True
        CB8010.Checked = True
        CB8015.Checked = True
        CB8020.Checked = True
        CB8025.Checked = True
        CB8030.Checked = True
        NeuStart = 0
        ' CB8080 and CB8081 are shown only when ProgArt is "B", with captions taken from Bafi and
        ' Massa. Otherwise they stay hidden, but ClearAll and CountHaken still touch them.
        If ProgArt = "B" Then
            CB8080.Visible = True
            CB8080.Text = Bafi
            CB8081.Visible = True
            CB8081.Text = Massa
        End If

        'Name der Accounts holen
        Dim dv01 As New DataView(AccT)
        'Name üsetzen
        dv01.RowFilter = "AccNr = 8000"
        ' Each RowFilter change narrows dv01 to the AccT rows with that AccNr, and dv01(0) takes
        ' the first match. Every listed account number must exist in AccT, because indexing row 0
        ' of an empty view throws. The seven preset slots get 8000, 8005, ... 8030 in order,
        ' together with the matching label text.
        cont1 = 8000
        CB8000.Text = dv01(0).Item("AccTxt").ToString
        lbl1.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8005"
        cont2 = 8005
        CB8005.Text = dv01(0).Item("AccTxt").ToString
        lbl2.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8010"
        cont3 = 8010
        CB8010.Text = dv01(0).Item("AccTxt").ToString
        lbl3.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8015"
        cont4 = 8015
        CB8015.Text = dv01(0).Item("AccTxt").ToString
        lbl4.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8020"
        cont5 = 8020
        CB8020.Text = dv01(0).Item("AccTxt").ToString
        lbl5.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8025"
        cont6 = 8025
        CB8025.Text = dv01(0).Item("AccTxt").ToString
        lbl6.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8030"
        cont7 = 8030
        CB8030.Text = dv01(0).Item("AccTxt").ToString
        lbl7.Text = dv01(0).Item("AccTxt").ToString
        ' Accounts 8035 to 8075 start unticked, so only their check box captions are set here.
        ' Their slot labels are filled later by NeuerAcc when a user ticks them.
        dv01.RowFilter = "AccNr = 8035"
        CB8035.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8040"
        CB8040.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8045"
        CB8045.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8050"
        CB8050.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8055"
        CB8055.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8060"
        CB8060.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8065"
        CB8065.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8070"
        CB8070.Text = dv01(0).Item("AccTxt").ToString
        dv01.RowFilter = "AccNr = 8075"
        CB8075.Text = dv01(0).Item("AccTxt").ToString


        ' The report source and parameters are set up only when PrintWas is "ButperDayAcc05". In
        ' any other case the viewer is refreshed without a data source or report definition being
        ' assigned here.
        If PrintWas = "ButperDayAcc05" Then
            ' The dataset name "DS05" must match the dataset the embedded report expects. Its
            ' value is the same DSReport "Reports" table that ReportErneuern later clears and
            ' refills, so a refresh shows the new rows.
            Dim datasource As New ReportDataSource("DS05")
            datasource.Value = DSReport.Tables("Reports")
            ReportViewer1.LocalReport.DataSources.Add(datasource)
            ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep05.rdlc"
            prms1 = New ReportParameter("Titel01", Owner1)
            ' The period text joins captions with the two date pickers' displayed text from
            ' frm05AdminMain. It does not use RepStart and RepEnd, which filter the query.
            prms2 = New ReportParameter("RepZeit", getCaption(idLang, "perday") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
            prms3 = New ReportParameter("PrmCurr", Curr)
            prmsDay = New ReportParameter("prmDay", getCaption(idLang, "t008"))
            ' The seven column headings come from lbl1..lbl7, which hold the preset account names
            ' at this point.
            prmstxt1 = New ReportParameter("prmtxt1", lbl1.Text)
            prmstxt2 = New ReportParameter("prmtxt2", lbl2.Text)
            prmstxt3 = New ReportParameter("prmtxt3", lbl3.Text)
            prmstxt4 = New ReportParameter("prmtxt4", lbl4.Text)
            prmstxt5 = New ReportParameter("prmtxt5", lbl5.Text)
            prmstxt6 = New ReportParameter("prmtxt6", lbl6.Text)
            prmstxt7 = New ReportParameter("prmtxt7", lbl7.Text)
            prmsRest = New ReportParameter("prmRest", getCaption(idLang, "rest"))
            prmsTotal = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

            ' Each parameter is set by its own SetParameters call. The names given (Titel01,
            ' RepZeit, PrmCurr, prmDay, prmtxt1..7, prmRest, prmTotal) must match the parameters
            ' the report defines.
            ReportViewer1.LocalReport.SetParameters(prms1)
            ReportViewer1.LocalReport.SetParameters(prms2)
            ReportViewer1.LocalReport.SetParameters(prms3)
            ReportViewer1.LocalReport.SetParameters(prmsDay)
            ReportViewer1.LocalReport.SetParameters(prmstxt1)
            ReportViewer1.LocalReport.SetParameters(prmstxt2)
            ReportViewer1.LocalReport.SetParameters(prmstxt3)
            ReportViewer1.LocalReport.SetParameters(prmstxt4)
            ReportViewer1.LocalReport.SetParameters(prmstxt5)
            ReportViewer1.LocalReport.SetParameters(prmstxt6)
            ReportViewer1.LocalReport.SetParameters(prmstxt7)
            ReportViewer1.LocalReport.SetParameters(prmsRest)
            ReportViewer1.LocalReport.SetParameters(prmsTotal)

            ' The window size follows the admin form: height is its height minus 20, and width is
            ' 1.45 times its height. For example, an 800-pixel-tall admin form gives a window 780
            ' tall and 1160 wide, placed 10 down and 50 right of it.
            ReportViewer1.ResetPageSettings()
            Me.Height = frm05AdminMain.Height - 20
            Me.Width = CInt(frm05AdminMain.Height * 1.45)
            Me.Top = frm05AdminMain.Top + 10
            Me.Left = frm05AdminMain.Left + 50
        End If

        ' The report is rendered once, switched to print layout and then rendered again, so the
        ' first visible output is the paginated view.
        ReportViewer1.RefreshReport()

        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.RefreshReport()

    End Sub

    Private Sub ButClearAll_Click(sender As Object, e As EventArgs) Handles ButClearAll.Click
        ClearAll()
    End Sub

    ''' <summary>
    ''' Frees all seven slots and unticks every account box, including the hidden CB8080 and CB8081.
    ''' The slots are zeroed before the boxes change, so when unticking fires each handler,
    ''' ClearOldAcc finds no slot holding that account and leaves everything as it is. Also runs
    ''' from FormClosing.
    ''' </summary>
    Sub ClearAll()
        cont1 = 0
        cont2 = 0
        cont3 = 0
        cont4 = 0
        cont5 = 0
        cont6 = 0
        cont7 = 0
        lbl1.Text = ""
        lbl2.Text = ""
        lbl3.Text = ""
        lbl4.Text = ""
        lbl5.Text = ""
        lbl6.Text = ""
        lbl7.Text = ""
        CB8000.Checked = False
        CB8005.Checked = False
        CB8010.Checked = False
        CB8015.Checked = False
        CB8020.Checked = False
        CB8025.Checked = False
        CB8030.Checked = False
        CB8035.Checked = False
        CB8040.Checked = False
        CB8045.Checked = False
        CB8050.Checked = False
        CB8055.Checked = False
        CB8060.Checked = False
        CB8065.Checked = False
        CB8070.Checked = False
        CB8075.Checked = False
        CB8080.Checked = False
        CB8081.Checked = False

    End Sub
    ''' <summary>
    ''' Counts the ticked account boxes from scratch over all eighteen, visible or not.
    ''' CheckedChanged fires after the state has changed, so a box just ticked is already included
    ''' in the count.
    ''' </summary>
    Public Sub CountHaken()
        AnzHaken = 0
        If CB8000.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8005.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8010.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8015.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8020.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8025.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8030.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8035.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8040.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8045.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8050.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8055.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8060.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8065.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8070.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8075.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8080.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
        If CB8081.Checked = True Then
            AnzHaken = AnzHaken + 1
        End If
    End Sub
    ''' <summary>
    ''' Frees the first slot whose number equals AccNo and blanks its label. If no slot holds AccNo,
    ''' nothing changes. This happens when a box is unticked after its tick was rejected, or while
    ''' ClearAll runs.
    ''' </summary>
    Public Sub ClearOldAcc()
        If cont1 = AccNo Then
            cont1 = 0
            lbl1.Text = ""
        ElseIf cont2 = AccNo Then
            cont2 = 0
            lbl2.Text = ""
        ElseIf cont3 = AccNo Then
            cont3 = 0
            lbl3.Text = ""
        ElseIf cont4 = AccNo Then
            cont4 = 0
            lbl4.Text = ""
        ElseIf cont5 = AccNo Then
            cont5 = 0
            lbl5.Text = ""
        ElseIf cont6 = AccNo Then
            cont6 = 0
            lbl6.Text = ""
        ElseIf cont7 = AccNo Then
            cont7 = 0
            lbl7.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Puts AccNo and ACCName into the lowest-numbered free slot. Freed slots are reused first:
    ''' with slots 1 to 4 holding 8000, 8005, 8010 and 8015, unticking 8005 frees slot 2, and then
    ''' ticking 8040 places it in slot 2 rather than slot 5. If all seven slots are taken, nothing
    ''' is stored. The handlers reach this only after CountHaken has allowed at most seven ticks.
    ''' </summary>
    Public Sub NeuerAcc()
        If cont1 = 0 Then
            cont1 = AccNo
            lbl1.Text = ACCName
        ElseIf cont2 = 0 Then
            cont2 = AccNo
            lbl2.Text = ACCName
        ElseIf cont3 = 0 Then
            cont3 = AccNo
            lbl3.Text = ACCName
        ElseIf cont4 = 0 Then
            cont4 = AccNo
            lbl4.Text = ACCName
        ElseIf cont5 = 0 Then
            cont5 = AccNo
            lbl5.Text = ACCName
        ElseIf cont6 = 0 Then
            cont6 = AccNo
            lbl6.Text = ACCName
        ElseIf cont7 = 0 Then
            cont7 = AccNo
            lbl7.Text = ACCName
        End If
    End Sub

    ''' <summary>
    ''' Shared pattern of all account handlers: remember this box's account, free its slot on
    ''' untick, and on tick allow at most seven boxes before assigning a slot. The NeuStart guard
    ''' lets Load preset this box silently.
    ''' </summary>
    Private Sub CB8000_CheckedChanged(sender As Object, e As EventArgs) Handles CB8000.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8000.Text
            AccNo = 8000
            If CB8000.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                ' An eighth tick makes AnzHaken 8. The global Msg, MsgOK and MsgFarbe values are
                ' read by frmXmessage, which is shown modally. Unticking the box afterwards fires
                ' this handler again, which calls ClearOldAcc for an account no slot holds, so no
                ' slot changes.
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8000.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as CB8000_CheckedChanged, for account 8005, including the NeuStart guard.
    ''' </summary>
    Private Sub CB8005_CheckedChanged(sender As Object, e As EventArgs) Handles CB8005.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8005.Text
            AccNo = 8005
            If CB8005.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8005.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8010, which Load also presets while NeuStart is 1.
    ''' </summary>
    Private Sub CB8010_CheckedChanged(sender As Object, e As EventArgs) Handles CB8010.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8010.Text
            AccNo = 8010
            If CB8010.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8010.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8015.
    ''' </summary>
    Private Sub CB8015_CheckedChanged(sender As Object, e As EventArgs) Handles CB8015.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8015.Text
            AccNo = 8015
            If CB8015.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8015.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8020.
    ''' </summary>
    Private Sub CB8020_CheckedChanged(sender As Object, e As EventArgs) Handles CB8020.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8020.Text
            AccNo = 8020
            If CB8020.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8020.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8025.
    ''' </summary>
    Private Sub CB8025_CheckedChanged(sender As Object, e As EventArgs) Handles CB8025.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8025.Text
            AccNo = 8025
            If CB8025.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8025.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8030, the last of the seven boxes Load presets under the NeuStart
    ''' guard.
    ''' </summary>
    Private Sub CB8030_CheckedChanged(sender As Object, e As EventArgs) Handles CB8030.CheckedChanged
        If NeuStart = 0 Then
            ACCName = Me.CB8030.Text
            AccNo = 8030
            If CB8030.Checked = False Then
                ClearOldAcc()
                Exit Sub
            Else
                CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & getCaption(idLang, "accPosibl")
                    MsgOK = getCaption(idLang, "b017")
                    MsgFarbe = Color.Blue
                    frmXmessage.ShowDialog()
                    Me.CB8030.Checked = False
                    Exit Sub
                End If
                NeuerAcc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' From here on the handlers have no NeuStart check. Load never changes these boxes, so they
    ''' run only on user clicks or ClearAll.
    ''' </summary>
    Private Sub CB8035_CheckedChanged(sender As Object, e As EventArgs) Handles CB8035.CheckedChanged
        ACCName = Me.CB8035.Text
        AccNo = 8035
        If CB8035.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8035.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8040.
    ''' </summary>
    Private Sub CB8040_CheckedChanged(sender As Object, e As EventArgs) Handles CB8040.CheckedChanged
        ACCName = Me.CB8040.Text
        AccNo = 8040
        If CB8040.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8040.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8045.
    ''' </summary>
    Private Sub CB8045_CheckedChanged(sender As Object, e As EventArgs) Handles CB8045.CheckedChanged
        ACCName = Me.CB8045.Text
        AccNo = 8045
        If CB8045.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8045.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8050.
    ''' </summary>
    Private Sub CB8050_CheckedChanged(sender As Object, e As EventArgs) Handles CB8050.CheckedChanged
        ACCName = Me.CB8050.Text
        AccNo = 8050
        If CB8050.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8050.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8055.
    ''' </summary>
    Private Sub CB8055_CheckedChanged(sender As Object, e As EventArgs) Handles CB8055.CheckedChanged
        ACCName = Me.CB8055.Text
        AccNo = 8055
        If CB8055.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8055.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8060.
    ''' </summary>
    Private Sub CB8060_CheckedChanged(sender As Object, e As EventArgs) Handles CB8060.CheckedChanged
        ACCName = Me.CB8060.Text
        AccNo = 8060
        If CB8060.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8060.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8065.
    ''' </summary>
    Private Sub CB8065_CheckedChanged(sender As Object, e As EventArgs) Handles CB8065.CheckedChanged
        ACCName = Me.CB8065.Text
        AccNo = 8065
        If CB8065.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8065.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8070.
    ''' </summary>
    Private Sub CB8070_CheckedChanged(sender As Object, e As EventArgs) Handles CB8070.CheckedChanged
        ACCName = Me.CB8070.Text
        AccNo = 8070
        If CB8070.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8070.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8075.
    ''' </summary>
    Private Sub CB8075_CheckedChanged(sender As Object, e As EventArgs) Handles CB8075.CheckedChanged
        ACCName = Me.CB8075.Text
        AccNo = 8075
        If CB8075.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8075.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Account 8080's box is visible only when ProgArt is "B". The handler still runs when ClearAll
    ''' unticks it.
    ''' </summary>
    Private Sub CB8080_CheckedChanged(sender As Object, e As EventArgs) Handles CB8080.CheckedChanged
        ACCName = Me.CB8080.Text
        AccNo = 8080
        If CB8080.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8080.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for account 8081, visible under the same ProgArt condition as CB8080.
    ''' </summary>
    Private Sub CB8081_CheckedChanged(sender As Object, e As EventArgs) Handles CB8081.CheckedChanged
        ACCName = Me.CB8081.Text
        AccNo = 8081
        If CB8081.Checked = False Then
            ClearOldAcc()
            Exit Sub
        Else
            CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & getCaption(idLang, "accPosibl")
                MsgOK = getCaption(idLang, "b017")
                MsgFarbe = Color.Blue
                frmXmessage.ShowDialog()
                Me.CB8081.Checked = False
                Exit Sub
            End If
            NeuerAcc()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the report from the current slot choices. Ticking boxes alone does not requery.
    ''' </summary>
    Private Sub ButRefresh_Click(sender As Object, e As EventArgs) Handles ButRefresh.Click
        ReportErneuern()
    End Sub

    ''' <summary>
    ''' Builds one query whose shape depends on VatInc, replaces the rows in DSReport "Reports", and
    ''' updates the seven heading parameters before re-rendering. The other report parameters keep
    ''' the values set in Load.
    ''' </summary>
    Sub ReportErneuern()
        Dim Feld As String = "Konto"

        If VatInc = 0 Or VatInc = 2 Then ' 0 = do not taking account
            ' With VatInc 0 or 2, no VAT is added. Each row's price after promotion is p =
            ' sellprice - sellprice*PromPerc/100, and its value is p + p*local/100 +
            ' p*service/100. For example, sellprice 100 with PromPerc 10 gives p = 90; local 5
            ' adds 4.5 and service 10 adds 9, for 103.5. CASE on Konto sends the value to contN
            ' only when Konto equals slot N's number. A free slot holds 0, so its column sums only
            ' rows whose Konto is 0. SumDay adds every filtered row of the day, whatever its
            ' account.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & Feld & ")WHEN " & cont1 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont1, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont2 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont2, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont3 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont3, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont4 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont4, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont5 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont5, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont6 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont6, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont7 & " THEN " _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont7, " _
                                      & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                              & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                              & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) " _
                                              & "AS SumDay " _
                                      & "FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        Else
            ' For any other VatInc, each row's value from the branch above is raised by its VAT
            ' percent: v + v*VAT/100. For example, 103.5 with VAT 7 becomes 103.5 + 7.245 =
            ' 110.745. The WHERE, GROUP BY and ORDER BY parts are the same in both branches: rows
            ' with savedate between RepStart and RepEnd, BillNr above 0, and the del filter,
            ' giving one row per SaveDate in date order. RepStart and RepEnd are inserted as text,
            ' so they must already be valid SQL literals for savedate.
            PrintSQL = "SELECT SaveDate, Sum(Case(" & Feld & ")WHEN " & cont1 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont1, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont2 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont2, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont3 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont3, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont4 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont4, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont5 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont5, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont6 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont6, " _
                                      & "Sum(Case(" & Feld & ")WHEN " & cont7 & " THEN " _
                                                    & "((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                                    & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                                    & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100))" _
                                                    & " Else '0' END) AS cont7, " _
                                      & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                        & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                        & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+" _
                                        & "(((([sellprice]-(([sellprice]*[PromPerc])/100)))+" _
                                        & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+" _
                                        & "((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) " _
                                      & "AS SumDay " _
                                      & "FROM sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') GROUP BY SaveDate ORDER BY SaveDate"
        End If
        ' DSReport is cleared before the fill, so the "Reports" table bound in Load holds only
        ' this query's rows rather than adding to old ones.
        DSReport.Clear()

        ' The query runs on SQLconn4 through a new adapter stored in the shared ReportA.
        ReportA = New SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' A free slot's blank label is passed as a single space, so none of the seven heading
        ' parameters gets an empty string.
        Dim txt1 As String = IIf(lbl1.Text = "", " ", lbl1.Text)
        Dim txt2 As String = IIf(lbl2.Text = "", " ", lbl2.Text)
        Dim txt3 As String = IIf(lbl3.Text = "", " ", lbl3.Text)
        Dim txt4 As String = IIf(lbl4.Text = "", " ", lbl4.Text)
        Dim txt5 As String = IIf(lbl5.Text = "", " ", lbl5.Text)
        Dim txt6 As String = IIf(lbl6.Text = "", " ", lbl6.Text)
        Dim txt7 As String = IIf(lbl7.Text = "", " ", lbl7.Text)
        prmstxt1 = New ReportParameter("prmtxt1", txt1)
        prmstxt2 = New ReportParameter("prmtxt2", txt2)
        prmstxt3 = New ReportParameter("prmtxt3", txt3)
        prmstxt4 = New ReportParameter("prmtxt4", txt4)
        prmstxt5 = New ReportParameter("prmtxt5", txt5)
        prmstxt6 = New ReportParameter("prmtxt6", txt6)
        prmstxt7 = New ReportParameter("prmtxt7", txt7)
        ReportViewer1.LocalReport.SetParameters(prmstxt1)
        ReportViewer1.LocalReport.SetParameters(prmstxt2)
        ReportViewer1.LocalReport.SetParameters(prmstxt3)
        ReportViewer1.LocalReport.SetParameters(prmstxt4)
        ReportViewer1.LocalReport.SetParameters(prmstxt5)
        ReportViewer1.LocalReport.SetParameters(prmstxt6)
        ReportViewer1.LocalReport.SetParameters(prmstxt7)

        ' Re-renders with the refilled rows and new headings, keeping the display mode chosen in
        ' Load.
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Freeing every slot and unticking every box on close means the form starts from the Load
    ''' presets the next time it opens.
    ''' </summary>
    Private Sub frmPrint05_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearAll()
    End Sub

    ''' <summary>
    ''' Restarts the admin form's Timer2, stopped in Load, only when Addi is True. Otherwise the
    ''' timer stays stopped after this form closes.
    ''' </summary>
    Private Sub frmPrint05_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi = True Then
            frm05AdminMain.Timer2.Start()
        End If
    End Sub
End Class
