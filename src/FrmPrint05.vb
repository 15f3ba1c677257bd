' Shows a per-day sales report with up to seven columns, one for each account the user ticks in a
' list of checkboxes, plus a daily total. Load ticks the first seven accounts, fills the seven
' slots cont1..cont7 and the labels Lbl1..Lbl7 from the account table, binds the report and
' renders it. Each checkbox handler keeps the slots in step with the ticks: unticking frees the
' slot that holds that account, and ticking fills the first free slot but refuses an eighth tick.
' The refresh button rebuilds the SQL from the slot numbers, refills the "Reports" table bound to
' the report and passes the slot labels as column headings. Closing clears every slot and tick and
' may restart the main form's timer that Load stopped.
Imports Microsoft.Reporting.WinForms
Public Class FrmPrint05
    ''' <summary>
    ''' Seven account slots, each holding an account number or 0 when free. Slot i pairs with label
    ''' Lbl i, SQL column cont i and report parameter prmTxt i, so each heading sits over the sum
    ''' for the same account.
    ''' </summary>
    Dim cont1 As Integer
    Dim cont2 As Integer
    Dim cont3 As Integer
    Dim cont4 As Integer
    Dim cont5 As Integer
    Dim cont6 As Integer
    Dim cont7 As Integer
    ''' <summary>
    ''' Number of ticked checkboxes, recomputed by CountHaken just before a new tick is accepted.
    ''' </summary>
    Dim AnzHaken As Integer
    ''' <summary>
    ''' Account number and text of the checkbox whose handler is running. ClearOldAcc and NeuerAcc
    ''' read these instead of taking parameters, so every handler sets both before calling either
    ''' one.
    ''' </summary>
    Dim AccNo As Integer
    ''' <summary>
    ''' Set to 1 while Load ticks the seven default boxes, which makes the handlers for 8000 to 8030
    ''' skip their slot logic. Load then fills those slots directly.
    ''' </summary>
    Dim NeuStart As Integer
    Dim ACCName As String
    ''' <summary>
    ''' Report parameters. Load builds all of them, but ReportErneuern rebuilds only the seven
    ''' heading texts, so title, period, currency and the fixed captions keep their Load values
    ''' while the form is open.
    ''' </summary>
    Dim prms1 As ReportParameter
    Dim prms2 As ReportParameter
    Dim prms3 As ReportParameter
    Dim prmsDay As ReportParameter
    Dim prmsTxt1 As ReportParameter
    Dim prmsTxt2 As ReportParameter
    Dim prmsTxt3 As ReportParameter
    Dim prmsTxt4 As ReportParameter
    Dim prmsTxt5 As ReportParameter
    Dim prmsTxt6 As ReportParameter
    Dim prmsTxt7 As ReportParameter
    Dim prmsRest As ReportParameter
    Dim prmsTotal As ReportParameter
    Private Sub FrmPrint05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The main form's Timer2 stays stopped while this report is open; FormClosed restarts it
        ' only when Addi is true.
        Frm05AdminMain.Timer2.Stop()
        ' A form wider than the usable screen area is maximized instead of running past its edge.
        If Me.Width > My.Computer.Screen.WorkingArea.Width Then
            Me.WindowState = FormWindowState.Maximized
        End If
        Me.Text = Titel & " - " & GetCaption(idLang, "peracc1")
        GBaccounts.Text = GetCaption(idLang, "accname")
        ButClose.Text = GetCaption(idLang, "j002")
        ButRefresh.Text = GetCaption(idLang, "refresh")
        ButClearAll.Text = GetCaption(idLang, "clear")
        GroupBox1.Text = GetCaption(idLang, "L32")
        ' The ticks below fire CheckedChanged. With NeuStart at 1 the guarded handlers do nothing,
        ' which matters because the checkbox texts are not yet loaded from AccT and NeuerAcc would
        ' copy the designer texts into the labels.
        NeuStart = 1
        CB8000.Checked = True : CB8005.Checked = True
        CB8010.Checked = True : CB8015.Checked = True
        CB8020.Checked = True : CB8025.Checked = True
        ' NeuStart goes back to 0 here, so from now on every tick and untick updates the slots.
        CB8030.Checked = True : NeuStart = 0
        ' The two extra accounts are shown only for ProgArt "B". Otherwise they stay hidden and
        ' unticked, though CountHaken and ClearAll still read and set them.
        If ProgArt = "B" Then
            CB8080.Visible = True : CB8080.Text = Bafi
            CB8081.Visible = True : CB8081.Text = Massa
        End If
        ' Each RowFilter below narrows the view to one account number and Item(0) takes the first
        ' match. AccT must therefore hold a row for every number from 8000 to 8075, or indexing
        ' the empty view raises an exception.
        Dim mview As New DataView(AccT)
        mview.RowFilter = "AccNr = 8000"
        ' The first seven accounts go straight into slots 1 to 7, with their texts in the labels,
        ' to match the seven ticks set above.
        cont1 = 8000
        CB8000.Text = mview.Item(0)("AccTxt").ToString
        Lbl1.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8005"
        cont2 = 8005
        CB8005.Text = mview.Item(0)("AccTxt").ToString
        Lbl2.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8010"
        cont3 = 8010
        CB8010.Text = mview.Item(0)("AccTxt").ToString
        Lbl3.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8015"
        cont4 = 8015
        CB8015.Text = mview.Item(0)("AccTxt").ToString
        Lbl4.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8020"
        cont5 = 8020
        CB8020.Text = mview.Item(0)("AccTxt").ToString
        Lbl5.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8025"
        cont6 = 8025
        CB8025.Text = mview.Item(0)("AccTxt").ToString
        Lbl6.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8030"
        cont7 = 8030
        CB8030.Text = mview.Item(0)("AccTxt").ToString
        Lbl7.Text = mview.Item(0)("AccTxt").ToString
        ' Accounts 8035 to 8075 only get their checkbox text here. They start unticked and take a
        ' slot only when the user ticks them.
        mview.RowFilter = "AccNr = 8035"
        CB8035.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8040"
        CB8040.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8045"
        CB8045.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8050"
        CB8050.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8055"
        CB8055.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8060"
        CB8060.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8065"
        CB8065.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8070"
        CB8070.Text = mview.Item(0)("AccTxt").ToString
        mview.RowFilter = "AccNr = 8075"
        CB8075.Text = mview.Item(0)("AccTxt").ToString
        ' The data source and parameters are set only when the caller has set PrintWas to this
        ' value. The refresh in ReportErneuern relies on this binding and on the parameters set
        ' here.
        If PrintWas = "ButperDayAcc05" Then
            Dim rds1 As New ReportDataSource("DS05")
            ' The report reads the "Reports" table of DSReport. ReportErneuern refills that same
            ' table, so this binding stays valid across refreshes.
            rds1.Value = DSReport.Tables("Reports")
            ReportViewer1.LocalReport.DataSources.Add(rds1)
            ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep05.rdlc"
            prms1 = New ReportParameter("Titel01", Owner1)
            ' The period line joins, with spaces, two localized captions, the text of the main
            ' form's first date picker, the "to" caption and the text of the second date picker.
            prms2 = New ReportParameter("RepZeit", GetCaption(idLang, "perday") & " " & GetCaption(idLang, "l136") & " " & Frm05AdminMain.DateTimePicker1.Text & " " & GetCaption(idLang, "to") & " " & Frm05AdminMain.DateTimePicker2.Text)
            prms3 = New ReportParameter("PrmCurr", Curr)
            prmsDay = New ReportParameter("prmDay", GetCaption(idLang, "t008"))
            prmsTxt1 = New ReportParameter("prmTxt1", Lbl1.Text)
            prmsTxt2 = New ReportParameter("prmTxt2", Lbl2.Text)
            prmsTxt3 = New ReportParameter("prmTxt3", Lbl3.Text)
            prmsTxt4 = New ReportParameter("prmTxt4", Lbl4.Text)
            prmsTxt5 = New ReportParameter("prmTxt5", Lbl5.Text)
            prmsTxt6 = New ReportParameter("prmTxt6", Lbl6.Text)
            prmsTxt7 = New ReportParameter("prmTxt7", Lbl7.Text)
            prmsRest = New ReportParameter("prmRest", GetCaption(idLang, "rest"))
            prmsTotal = New ReportParameter("prmTotal", GetCaption(idLang, "grandtotal"))
            ' Each SetParameters call passes one parameter by name. The names must match those
            ' declared in the embedded Rep05 report.
            ReportViewer1.LocalReport.SetParameters(prms1)
            ReportViewer1.LocalReport.SetParameters(prms2)
            ReportViewer1.LocalReport.SetParameters(prms3)
            ReportViewer1.LocalReport.SetParameters(prmsDay)
            ReportViewer1.LocalReport.SetParameters(prmsTxt1)
            ReportViewer1.LocalReport.SetParameters(prmsTxt2)
            ReportViewer1.LocalReport.SetParameters(prmsTxt3)
            ReportViewer1.LocalReport.SetParameters(prmsTxt4)
            ReportViewer1.LocalReport.SetParameters(prmsTxt5)
            ReportViewer1.LocalReport.SetParameters(prmsTxt6)
            ReportViewer1.LocalReport.SetParameters(prmsTxt7)
            ReportViewer1.LocalReport.SetParameters(prmsRest)
            ReportViewer1.LocalReport.SetParameters(prmsTotal)
            ReportViewer1.ResetPageSettings()
            ' Size and position follow the main form. With a main form 800 pixels high at top 100
            ' and left 40, this form becomes 780 high and CInt(800 * 1.45) = 1160 wide, placed at
            ' top 110 and left 90.
            Me.Height = Frm05AdminMain.Height - 20
            Me.Width = CInt(Frm05AdminMain.Height * 1.45)
            Me.Top = Frm05AdminMain.Top + 10
            Me.Left = Frm05AdminMain.Left + 50
        End If
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.RefreshReport()
    End Sub
    Private Sub ButClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClearAll.Click
        Call ClearAll()
    End Sub
    ''' <summary>
    ''' Empties all seven slots and labels first, then unticks every box. Each untick fires its
    ''' handler, whose ClearOldAcc then finds no slot holding that account and changes nothing.
    ''' </summary>
    Sub ClearAll()
        cont1 = 0 : cont2 = 0 : cont3 = 0 : cont4 = 0 : cont5 = 0
        cont6 = 0 : cont7 = 0
        Lbl1.Text = "" : Lbl2.Text = ""
        Lbl3.Text = "" : Lbl4.Text = "" : Lbl5.Text = ""
        Lbl6.Text = "" : Lbl7.Text = ""
        CB8000.Checked = False : CB8005.Checked = False
        CB8010.Checked = False : CB8015.Checked = False
        CB8020.Checked = False : CB8025.Checked = False
        CB8030.Checked = False : CB8035.Checked = False
        CB8040.Checked = False : CB8045.Checked = False
        CB8050.Checked = False : CB8055.Checked = False
        CB8060.Checked = False : CB8065.Checked = False
        CB8070.Checked = False : CB8075.Checked = False
        CB8080.Checked = False : CB8081.Checked = False
    End Sub
    ''' <summary>
    ''' Counts ticks across all 18 boxes, including the two that stay hidden outside ProgArt "B".
    ''' The handlers call it after the tick has already been applied, so the count includes the box
    ''' just ticked.
    ''' </summary>
    Sub CountHaken()
        AnzHaken = 0
        If CB8000.Checked Then AnzHaken += 1
        If CB8005.Checked Then AnzHaken += 1
        If CB8010.Checked Then AnzHaken += 1
        If CB8015.Checked Then AnzHaken += 1
        If CB8020.Checked Then AnzHaken += 1
        If CB8025.Checked Then AnzHaken += 1
        If CB8030.Checked Then AnzHaken += 1
        If CB8035.Checked Then AnzHaken += 1
        If CB8040.Checked Then AnzHaken += 1
        If CB8045.Checked Then AnzHaken += 1
        If CB8050.Checked Then AnzHaken += 1
        If CB8055.Checked Then AnzHaken += 1
        If CB8060.Checked Then AnzHaken += 1
        If CB8065.Checked Then AnzHaken += 1
        If CB8070.Checked Then AnzHaken += 1
        If CB8075.Checked Then AnzHaken += 1
        If CB8080.Checked Then AnzHaken += 1
        If CB8081.Checked Then AnzHaken += 1
    End Sub
    ''' <summary>
    ''' Frees the first slot, searched from 1 to 7, that holds AccNo and blanks its label; if no
    ''' slot holds it, nothing changes. Later slots are not moved up, so a gap stays where the
    ''' account was.
    ''' </summary>
    Sub ClearOldAcc()
        If cont1 = AccNo Then
            cont1 = 0 : Lbl1.Text = ""
        Else
            If cont2 = AccNo Then
                cont2 = 0 : Lbl2.Text = ""
            Else
                If cont3 = AccNo Then
                    cont3 = 0 : Lbl3.Text = ""
                Else
                    If cont4 = AccNo Then
                        cont4 = 0 : Lbl4.Text = ""
                    Else
                        If cont5 = AccNo Then
                            cont5 = 0 : Lbl5.Text = ""
                        Else
                            If cont6 = AccNo Then
                                cont6 = 0 : Lbl6.Text = ""
                            Else
                                If cont7 = AccNo Then
                                    cont7 = 0 : Lbl7.Text = ""
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts AccNo and ACCName into the first slot that is 0, so freed gaps are reused. For example,
    ''' with slots holding 8000 to 8030, unticking 8010 frees slot 3, and ticking 8050 then lands in
    ''' slot 3 and Lbl3. When all seven slots are full nothing is stored; the seven-tick limit in
    ''' the handlers keeps user ticks from reaching that point.
    ''' </summary>
    Sub NeuerAcc()
        If cont1 = 0 Then
            cont1 = AccNo : Lbl1.Text = ACCName
        Else
            If cont2 = 0 Then
                cont2 = AccNo : Lbl2.Text = ACCName
            Else
                If cont3 = 0 Then
                    cont3 = AccNo : Lbl3.Text = ACCName
                Else
                    If cont4 = 0 Then
                        cont4 = AccNo : Lbl4.Text = ACCName
                    Else
                        If cont5 = 0 Then
                            cont5 = AccNo : Lbl5.Text = ACCName
                        Else
                            If cont6 = 0 Then
                                cont6 = AccNo : Lbl6.Text = ACCName
                            Else
                                If cont7 = 0 Then
                                    cont7 = AccNo : Lbl7.Text = ACCName
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' All 18 boxes follow the same handler pattern: an untick frees the account's slot, and a tick
    ''' is counted and then either refused or given the first free slot. Only the first seven
    ''' handlers, for the boxes Load ticks, check NeuStart.
    ''' </summary>
    Private Sub CB8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8000.CheckedChanged
        If NeuStart = 0 Then
            ' Both shared fields are set before either helper runs, since ClearOldAcc and NeuerAcc
            ' read them rather than taking arguments.
            ACCName = CB8000.Text : AccNo = 8000
            If CB8000.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                ' Seven is the number of slots. With seven boxes already ticked, ticking an eighth
                ' gives AnzHaken = 8, so that tick is refused.
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    ' Msg, MsgOK and MsgFarbe are shared values read by the message form, so they
                    ' are set before it opens as a modal dialog. The handler waits here until the
                    ' dialog closes.
                    FrmXmessage.ShowDialog()
                    ' Unticking re-enters this handler with Checked False, which calls ClearOldAcc
                    ' for 8000. NeuerAcc was never called for this tick, so no slot holds 8000 and
                    ' nothing is freed; Exit Sub then ends the outer call.
                    CB8000.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8005_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8005.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8005.Text : AccNo = 8005
            If CB8005.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8005.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8010.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8010.Text : AccNo = 8010
            If CB8010.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8010.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8015_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8015.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8015.Text : AccNo = 8015
            If CB8015.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8015.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8020_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8020.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8020.Text : AccNo = 8020
            If CB8020.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8020.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8025_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8025.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8025.Text : AccNo = 8025
            If CB8025.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8025.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    Private Sub CB8030_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8030.CheckedChanged
        If NeuStart = 0 Then
            ACCName = CB8030.Text : AccNo = 8030
            If CB8030.Checked = False Then
                Call ClearOldAcc()
            Else
                Call CountHaken()
                If AnzHaken > 7 Then
                    Msg = "7 " & GetCaption(idLang, "accPosibl")
                    MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                    FrmXmessage.ShowDialog()
                    CB8030.Checked = False : Exit Sub
                Else
                    Call NeuerAcc()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handlers from 8035 onward have no NeuStart check. Load never ticks these boxes, so they fire
    ''' only on user changes and from ClearAll.
    ''' </summary>
    Private Sub CB8035_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8035.CheckedChanged
        ACCName = CB8035.Text : AccNo = 8035
        If CB8035.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8035.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8040_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8040.CheckedChanged
        ACCName = CB8040.Text : AccNo = 8040
        If CB8040.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8040.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8045_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8045.CheckedChanged
        ACCName = CB8045.Text : AccNo = 8045
        If CB8045.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8045.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8050.CheckedChanged
        ACCName = CB8050.Text : AccNo = 8050
        If CB8050.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8050.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8055_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8055.CheckedChanged
        ACCName = CB8055.Text : AccNo = 8055
        If CB8055.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8055.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8060_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8060.CheckedChanged
        ACCName = CB8060.Text : AccNo = 8060
        If CB8060.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8060.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8065_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8065.CheckedChanged
        ACCName = CB8065.Text : AccNo = 8065
        If CB8065.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8065.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8070_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8070.CheckedChanged
        ACCName = CB8070.Text : AccNo = 8070
        If CB8070.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8070.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8075_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8075.CheckedChanged
        ACCName = CB8075.Text : AccNo = 8075
        If CB8075.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8075.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Account 8080 takes the same slot path as the others, though its box is visible only for
    ''' ProgArt "B".
    ''' </summary>
    Private Sub CB8080_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8080.CheckedChanged
        ACCName = CB8080.Text : AccNo = 8080
        If CB8080.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8080.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    Private Sub CB8081_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB8081.CheckedChanged
        ACCName = CB8081.Text : AccNo = 8081
        If CB8081.Checked = False Then
            Call ClearOldAcc()
        Else
            Call CountHaken()
            If AnzHaken > 7 Then
                Msg = "7 " & GetCaption(idLang, "accPosibl")
                MsgOK = GetCaption(idLang, "b017") : MsgFarbe = Color.Blue
                FrmXmessage.ShowDialog()
                CB8081.Checked = False : Exit Sub
            Else
                Call NeuerAcc()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only this button queries the database again. Ticking and unticking change only the slots and
    ''' labels until it is pressed.
    ''' </summary>
    Private Sub ButRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRefresh.Click
        Call ReportErneuern()
    End Sub
    ''' <summary>
    ''' Builds one query with a column per slot, fills the report table and sends the current labels
    ''' as headings. Slot numbers are concatenated into the SQL, so a free slot (0) becomes a column
    ''' that sums only rows whose Konto is 0.
    ''' </summary>
    Sub ReportErneuern()
        Dim Konto As String = "Konto"
        ' VatInc 0 or 2 selects the query without VAT; any other value adds VAT on top of each
        ' line amount.
        If VatInc = 0 Or VatInc = 2 Then
            ' Line amount: net is sellprice minus PromPerc percent of it, then local and service
            ' percent of net are added. For sellprice 100, PromPerc 10, local 5 and service 10,
            ' net is 90 and the line is 90 + 4.5 + 9 = 103.5. The CASE adds a line to column cont
            ' i only when its Konto equals slot i, while SumDay totals every line of the day,
            ' ticked account or not. Rows count when savedate lies between RepStart and RepEnd,
            ' BillNr > 0 and del is empty, giving one row per SaveDate in date order.
            PrintSQL = "SELECT SaveDate, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont1 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont1, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont2 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont2, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont3 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont3, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont4 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont4, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont5 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont5, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont6 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont6, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont7 & " THEN (((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) Else '0' END) AS cont7, " _
            & "Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) AS SumDay " _
            & "FROM sales " _
            & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " _
            & "GROUP BY SaveDate " _
            & "ORDER BY SaveDate"
        Else
            ' Same columns, filter and grouping, but each line amount is also multiplied by 1 +
            ' VAT/100. The 103.5 from above with VAT 8 becomes 103.5 + 8.28 = 111.78.
            PrintSQL = "SELECT SaveDate, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont1 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont1, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont2 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont2, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont3 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont3, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont4 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont4, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont5 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont5, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont6 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont6, " _
            & "Sum(Case(" & Konto & ")WHEN " & cont7 & " THEN ((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) Else '0' END) AS cont7, " _
            & "Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) AS SumDay " _
            & "FROM sales " _
            & "WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and (((BillNr) > 0)) AND (([del]) = '') " _
            & "GROUP BY SaveDate " _
            & "ORDER BY SaveDate"
        End If
        ' DSReport is cleared before the fill so the rows of an earlier run are not kept next to
        ' the new ones.
        DSReport.Clear()
        ' A new adapter on SQLconn4 runs PrintSQL, and Fill writes into the "Reports" table that
        ' Load bound to the report as "DS05".
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")
        ' An empty label, meaning a free slot, is sent as a single space rather than an empty
        ' string.
        Dim Txt1 As String = CStr(IIf(Lbl1.Text = "", " ", Lbl1.Text))
        Dim Txt2 As String = CStr(IIf(Lbl2.Text = "", " ", Lbl2.Text))
        Dim Txt3 As String = CStr(IIf(Lbl3.Text = "", " ", Lbl3.Text))
        Dim Txt4 As String = CStr(IIf(Lbl4.Text = "", " ", Lbl4.Text))
        Dim Txt5 As String = CStr(IIf(Lbl5.Text = "", " ", Lbl5.Text))
        Dim Txt6 As String = CStr(IIf(Lbl6.Text = "", " ", Lbl6.Text))
        Dim Txt7 As String = CStr(IIf(Lbl7.Text = "", " ", Lbl7.Text))
        prmsTxt1 = New ReportParameter("prmTxt1", Txt1)
        prmsTxt2 = New ReportParameter("prmTxt2", Txt2)
        prmsTxt3 = New ReportParameter("prmTxt3", Txt3)
        prmsTxt4 = New ReportParameter("prmTxt4", Txt4)
        prmsTxt5 = New ReportParameter("prmTxt5", Txt5)
        prmsTxt6 = New ReportParameter("prmTxt6", Txt6)
        prmsTxt7 = New ReportParameter("prmTxt7", Txt7)
        ' Only the seven heading parameters are set again; the others keep the values from Load.
        ReportViewer1.LocalReport.SetParameters(prmsTxt1)
        ReportViewer1.LocalReport.SetParameters(prmsTxt2)
        ReportViewer1.LocalReport.SetParameters(prmsTxt3)
        ReportViewer1.LocalReport.SetParameters(prmsTxt4)
        ReportViewer1.LocalReport.SetParameters(prmsTxt5)
        ReportViewer1.LocalReport.SetParameters(prmsTxt6)
        ReportViewer1.LocalReport.SetParameters(prmsTxt7)
        ' The report is rendered again from the refilled table with the new headings.
        ReportViewer1.RefreshReport()
    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clearing on close leaves every slot at 0 and every box unticked.
    ''' </summary>
    Private Sub FrmPrint05_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearAll()
    End Sub
    ''' <summary>
    ''' Restarts the main form's Timer2, which Load stopped, but only when Addi is true; otherwise
    ''' the timer stays stopped after this form closes.
    ''' </summary>
    Private Sub FrmPrint05_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Addi Then Frm05AdminMain.Timer2.Start()
    End Sub
End Class
