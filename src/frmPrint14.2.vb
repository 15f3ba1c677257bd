' Shows one of three families of local RDLC reports in ReportViewer1, each as an overview or a
' detail variant, chosen by the shared PrintWas value set before the form opens. Load and the two
' radio-button clicks dispatch to a pair of builder methods. Each builder resets the viewer, binds
' a named data source to a table, loads an embedded report definition and passes title, period and
' caption parameters. Some builders also query the SQLite sales or PettyCash tables for the
' RepStart–RepEnd period; each then sizes the form against frm05AdminMain and renders in print
' layout. The detail table report loads a sub-table once per opening, guarded by AnzOpUBericht,
' and feeds it to its subreport through an event handler. The admin form's Timer2 is stopped while
' this form is open and restarted on close only when Addi is set.
Imports Microsoft.Reporting.WinForms

Public Class frmPrint14
    ''' <summary>
    ''' Report parameters are held at class level, but each builder recreates the ones it uses just
    ''' before passing them to the viewer, so no value carries over from one report to the next.
    ''' </summary>
    Private prms1, prms2, prms3, prms4, prms5, prms6, prms7, prms8, prms9, prms10, prmsTotal, prmsTagSum As ReportParameter
    ''' <summary>
    ''' Counts how often the per-table sub-list has been loaded during this opening. DetailTable
    ''' loads it only while this is 0, and both close paths reset it so the next opening queries
    ''' again.
    ''' </summary>
    Private AnzOpUBericht As Integer = 0
    ''' <summary>
    ''' Stops the admin form's Timer2 while this form is open (FormClosed may restart it) and shows
    ''' the chosen period from the admin form's two date pickers. It then opens the overview variant
    ''' of whichever report PrintWas names.
    ''' </summary>
    Private Sub frmPrint14_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '##############################################################################################################################################################
        ' Info:  Bericht für Ladyboys Drinks, Tischliste, Petty Cash List
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        frm05AdminMain.Timer2.Stop()
        Me.Text = Titel
        Label3.Text = frm05AdminMain.DateTimePicker1.Text & " - " & frm05AdminMain.DateTimePicker2.Text

        '### caption #################################################################################################################################################
        RBoverview.Text = getCaption(idLang, "ovview")
        RBdetail.Text = getCaption(idLang, "g001")
        ButClose.Text = getCaption(idLang, "j002")

        ' PrintWas must hold one of three exact strings. Any other value leaves the labels and
        ' viewer untouched, and the radio handlers then do nothing either.
        If PrintWas = "14ButLadyDrinks" Then
            ' Overview is checked in code so the radio buttons match the report that is rendered
            ' on open.
            RBoverview.Checked = True
            ' Two statements on one line: the heading names the drink types and Bafi, the kinds of
            ' sale OverallLD counts.
            Label1.Text = Ladyboy & " Drinks +" : Label2.Text = Bafi
            OverallLD()
        ElseIf PrintWas = "Butpertable11" Then
            RBoverview.Checked = True
            Label1.Text = getCaption(idLang, "pertable") : Label2.Text = ""
            OverallTable()
        ElseIf PrintWas = "ButPetty21" Then
            RBoverview.Checked = True
            Label1.Text = getCaption(idLang, "R37") : Label2.Text = "" 'PettyCash
            OverallPetty()
        End If

    End Sub
    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so clicking the already selected button re-runs
    ''' the queries and redraws the report. The dispatch mirrors Load.
    ''' </summary>
    Private Sub RBoverview_Click(sender As System.Object, e As System.EventArgs) Handles RBoverview.Click
        '##############################################################################################################################################################
        ' Info:  Bericht Auswahl
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        If PrintWas = "14ButLadyDrinks" Then
            OverallLD()
        ElseIf PrintWas = "Butpertable11" Then
            OverallTable()
        ElseIf PrintWas = "ButPetty21" Then
            OverallPetty()
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the overview click, but to the detail builders, each of which uses its own
    ''' report definition and data source name.
    ''' </summary>
    Private Sub RBdetail_Click(sender As System.Object, e As System.EventArgs) Handles RBdetail.Click
        '##############################################################################################################################################################
        ' Info:  Bericht Auswahl
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        If PrintWas = "14ButLadyDrinks" Then
            DetailLD()
        ElseIf PrintWas = "Butpertable11" Then
            DetailTable()
        ElseIf PrintWas = "ButPetty21" Then
            DetailPetty()
        End If
    End Sub

    '=== Lady Boys Drinks ======================================================================================================================================
    Public Sub OverallLD()
        '##############################################################################################################################################################
        ' Info:  Bericht "Ladyboys Drinks"
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        '### RDLC ####################################################################################################################################################
        ReportViewer1.Reset()
        ' ReportViewer1.Reset() just before this discards the previous definition, data sources
        ' and parameters, so this is the only source. The name DS14a has to match the dataset name
        ' declared inside the embedded Rep14a definition.
        Dim DS1 As New ReportDataSource("DS14a")
        ' When the Reports table already exists in DSReport, the source holds that table object
        ' itself. Rows filled into it further down, before RefreshReport, are then what the report
        ' shows.
        DS1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(DS1)
        ' The definition is set before SetParameters because the viewer checks parameter names
        ' against the loaded definition.
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep14a.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        ' RepZeit is one line of text: the radio caption, the translated LadyDr and l136 captions,
        ' the first picker's text, the "to" caption and the second picker's text, each joined with
        ' a space.
        prms2 = New ReportParameter("RepZeit", RBoverview.Text & " " & getCaption(idLang, "LadyDr") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)

        '--- Summen --------------------------------------------------------------------------------------------------------------------------------------------------
        Dim Summen As String
        Summen = ""
        ' The connection is opened by hand because the data readers below need an open connection.
        ' All five count queries reuse it and the same command object.
        SQLconn4.Open()
        sqlite_cmd = SQLconn4.CreateCommand
        ' Counts rows of LadyArt '1' in the period whose del column is empty. Grouping by LadyArt
        ' yields at most one row, so a single Read suffices. RepStart and RepEnd are spliced in
        ' unquoted, so they must already be in a form SaveDate compares against.
        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '1') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        ' Read runs before HasRows is tested. With no matching sale, HasRows is false, the text
        ' part is skipped and Lanz is never read.
        sqlR.Read()
        ' The first segment starts Summen without a separator; each later one prepends ", ".
        ' Example: 3 rows of type 1, none of type 2 and 2 of type 3 give "3 x <Ladyboy> Drinks, 2
        ' x  <Bafi> 1".
        If sqlR.HasRows Then Summen = sqlR("Lanz") & " x " & Ladyboy & " Drinks"
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '2') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then Summen = Summen & ", " & sqlR("Lanz") & " x " & Ladyboy & " Cocktails"
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '3') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' Types 3 and 4 are both labelled with Bafi and told apart only by the trailing 1 or 2.
        If sqlR.HasRows Then Summen = Summen & ", " & sqlR("Lanz") & " x  " & Bafi & " 1"
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '4') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        If sqlR.HasRows Then Summen = Summen & ", " & sqlR("Lanz") & " x  " & Bafi & " 2"
        sqlR.Close()

        sqlite_cmd.CommandText = "SELECT LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') AND ((Ladyart) = '5') GROUP BY LadyArt"
        sqlR = sqlite_cmd.ExecuteReader
        sqlR.Read()
        ' Type 5 is labelled with Massa alone, with no suffix.
        If sqlR.HasRows Then Summen = Summen & ", " & sqlR("Lanz") & " x  " & Massa
        sqlR.Close()
        ' Closed before the adapter below, because Fill opens a closed connection itself and
        ' closes it again afterwards.
        SQLconn4.Close()

        ' Summen is the finished counts line; it stays empty when no sale of types 1 to 5 falls in
        ' the period.
        prms3 = New ReportParameter("Summen", Summen)
        prms4 = New ReportParameter("prmLadBoy", Ladyboy)
        prms5 = New ReportParameter("prmBarfine", Bafi)
        prms6 = New ReportParameter("prmMassage", Massa)
        ' Each parameter goes in its own SetParameters call, six values in all for this
        ' definition.
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms4)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)

        ' Main rows: one per lady number, name and type, with its count. Only types above 0 are
        ' kept, and ordering by LadyNr keeps each lady's types together. HAVING can test LadyArt
        ' because it is a grouping column.
        PrintSQL = "SELECT LadyNr, LadyName, LadyArt, Count(LadyArt) AS Lanz From sales WHERE (((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') GROUP BY LadyNr, LadyName, LadyArt Having (((LadyArt) > 0)) ORDER BY LadyNr"
        ' DataSet.Clear empties the rows of every table in DSReport, not only Reports. Without a
        ' clear, Fill would append to the rows of the previous run.
        DSReport.Clear()
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        ' Sized from the admin form. With a main height of 800, this form is 780 high and 720 wide
        ' (0.9 of the main height, not its width), placed 10 pixels below and 50 right of the main
        ' form's top-left corner.
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ' Rendering starts only after data and parameters are in place; print layout is switched
        ' on once the refresh is requested.
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub

    Public Sub DetailLD()
        '##############################################################################################################################################################
        ' Info:  Bericht "Ladyboys Drinks"
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        '### RDLC ####################################################################################################################################################
        ReportViewer1.Reset()
        ' The detail variant binds the same Reports table under DS14b, which must match the
        ' dataset name in Rep14b.
        Dim DS1 As New ReportDataSource("DS14b")
        DS1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(DS1)
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep14b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)
        prms2 = New ReportParameter("RepZeit", RBdetail.Text & " " & getCaption(idLang, "LadyDr") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        ' The detail definition receives no Summen value; prms3 is reused here to carry prmLadBoy.
        prms3 = New ReportParameter("prmLadBoy", Ladyboy)
        prms5 = New ReportParameter("prmBarfine", Bafi)
        prms6 = New ReportParameter("prmMassage", Massa)
        ReportViewer1.LocalReport.SetParameters(prms1)
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prms5)
        ReportViewer1.LocalReport.SetParameters(prms6)

        ' One row per sale with LadyArt above 0 and an empty del column, ordered by lady, then
        ' type, then date and time, so each lady's entries run chronologically within each type.
        PrintSQL = "SELECT  LadyNr, LadyName, LadyArt, selltxt2, date, time, SaveDate From sales WHERE (((LadyArt)>0) AND ((SaveDate) Between " & RepStart & " And " & RepEnd & ")) AND ((del) = '') ORDER BY LadyNr, LadyName, LadyArt, date, time"
        DSReport.Clear()
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(DSReport, "Reports")

        ReportViewer1.ResetPageSettings()

        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    '=== pertable ==============================================================================================================================================
    Public Sub OverallTable()
        '##############################################################################################################################################################
        ' Info:  Ausdruck "pertable"
        ' Serv:  Tablet
        ' DB:    SQLite
        '##############################################################################################################################################################
        ReportViewer1.Reset()
        ' No query runs in this method, so the report shows whatever rows the Reports table of
        ' DSReport holds when it is called.
        Dim DS1 As New ReportDataSource("DS11")
        DS1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(DS1)                                                      ' rdlc Report-Name in Projektmappe

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep11.rdlc"
        prms1 = New ReportParameter("Titel01", Owner1)                                                         ' Parameter name="Titel01"
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "pertable") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        ' Curr is passed to PrmCurr as it stands; this report takes no Ladyboy, Bafi or Massa
        ' labels.
        prms3 = New ReportParameter("PrmCurr", Curr)                                                           ' Parameter 
        ' The translated grandtotal caption goes to the report as prmTotal.
        prmsTotal = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)                                                      ' uebergabe Parameter an Report 
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        '--- Report1 = Orderlist -------------------------------------------------------------------------------------------------------------------------------------
        ReportViewer1.ResetPageSettings()
        ' Same placement rule as the other builders: 20 pixels shorter than the admin form and 0.9
        ' of its height wide.
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub
    Public Sub DetailTable()
        '##############################################################################################################################################################
        ' Info:  Ausdruck pertable Detail
        ' Serv:  Tablet
        ' DB:    SQLite
        '##############################################################################################################################################################
        ReportViewer1.Reset()
        ' Uses the same DS11 name and Reports table as the overview, but loads a different main
        ' definition that contains the subreport.
        Dim DS1 As New ReportDataSource("DS11")
        DS1.Value = DSReport.Tables("Reports")
        ReportViewer1.LocalReport.DataSources.Add(DS1)                                                      ' rdlc Report-Name in Projektmappe
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep11aHaupt.rdlc"

        '--- Tabelle "ReportU" 
        If AnzOpUBericht = 0 Then
            Rep11a_U_Bericht()                                                                                      ' Sub Report3 Untertabelle
        End If

        prms1 = New ReportParameter("Titel01", Owner1)                                                         ' Parameter name="Titel01"
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "pertable") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("PrmCurr", Curr)                                                           ' Parameter 
        prmsTotal = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))

        ReportViewer1.LocalReport.SetParameters(prms1)                                                      ' uebergabe Parameter an Report 
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)

        '--- Report1 = Orderlist -------------------------------------------------------------------------------------------------------------------------------------
        ReportViewer1.ResetPageSettings()
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50

        ' Attached after Reset, so it hooks the LocalReport that will render, and before
        ' RefreshReport, because subreport data is requested during rendering.
        AddHandler ReportViewer1.LocalReport.SubreportProcessing, AddressOf SubreportProcessingEventHandler1
        ReportViewer1.RefreshReport()

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub
    ''' <summary>
    ''' Increments the counter first, then builds one row per table name, table colour and bill
    ''' number for bills above 0 in the period whose del column is empty, carrying the summed bill
    ''' amount as SumTableAB.
    ''' </summary>
    Public Sub Rep11a_U_Bericht()
        '##############################################################################################################################################################
        ' Info:  Bericht Tischliste Sub Report Unterliste
        ' Serv:  Tablet
        ' DB:    SQLite
        '##############################################################################################################################################################
        AnzOpUBericht += 1
        '### Table ###################################################################################################################################################
        If VatInc = 0 Or VatInc = 2 Then
            PrintSQL = "SELECT tablename, tablecolor, billnr, Sum(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100))) as SumTableAB From sales WHERE ((savedate) Between " & RepStart & " And " & RepEnd & ") and billnr>0 AND [del] = '' GROUP BY tablename, tablecolor, billnr ORDER BY tablename"
        Else
            PrintSQL = "SELECT tablename, tablecolor, billnr, Sum((((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))+(((([sellprice]-(([sellprice]*[PromPerc])/100)))+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([local])/100)+((([sellprice]-(([sellprice]*[PromPerc])/100)))*([service])/100)))*([VAT]/100)) as SumTableAB From sales WHERE ((savedate)  Between " & RepStart & " And " & RepEnd & ") and billnr>0 and [del] = '' GROUP BY tablename, tablecolor, billnr ORDER BY tablename"
        End If

        ' Opened explicitly, so the connection stays open through Fill, which creates the ReportU
        ' table in DSReport if it is absent.
        ReportU = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        SQLconn4.Open()
        ReportU.Fill(DSReport, "ReportU")
        SQLconn4.Close()
    End Sub
    ''' <summary>
    ''' Answers every subreport request with the ReportU rows under the name DS_11a_Unter, which the
    ''' subreport must declare. It does not check which subreport is asking.
    ''' </summary>
    Public Sub SubreportProcessingEventHandler1(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)
        '##############################################################################################################################################################
        ' Info:  Ausdruck Tischliste
        ' Serv:  Tablet
        ' DB:    SQLite
        '##############################################################################################################################################################
        e.DataSources.Add(New ReportDataSource("DS_11a_Unter", DSReport.Tables("ReportU")))
    End Sub

    '=== petty ================================================================================================================================================
    Public Sub OverallPetty()
        '##############################################################################################################################################################
        ' Info:  Ausdruck "Petty Cash List"
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        ReportViewer1.Reset()
        ' Binds Reports21a under DS_21a. No query runs here, so the rows are whatever that table
        ' holds when this is called.
        Dim DS1 As New ReportDataSource("DS_21a")
        DS1.Value = DSReport.Tables("Reports21a")
        ReportViewer1.LocalReport.DataSources.Add(DS1)                                                      ' rdlc Report-Name in Projektmappe

        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep21a.rdlc"
        prms1 = New ReportParameter("Titel01", Owner1)                                                         ' Parameter name="Titel01"
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "R37") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("PrmCurr", Curr)                                                           ' Parameter 

        prmsTotal = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        ' prmsTagSum carries the translated "sum" caption, alongside the grand-total caption.
        prmsTagSum = New ReportParameter("prmTagSum", getCaption(idLang, "sum"))

        ReportViewer1.LocalReport.SetParameters(prms1)                                                      ' uebergabe Parameter an Report 
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.LocalReport.SetParameters(prmsTagSum)

        ReportViewer1.ResetPageSettings()
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub
    Public Sub DetailPetty()
        '##############################################################################################################################################################
        ' Info:  Bericht Petty Cash List
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################

        ReportViewer1.Reset()
        ' Binds Reports21b under DS_21b; the rows for this view are assembled below into
        ' ReportT21b before rendering.
        Dim DS1 As New ReportDataSource("DS_21b")
        DS1.Value = DSReport.Tables("Reports21b")
        ReportViewer1.LocalReport.DataSources.Add(DS1)                                                      ' rdlc Report-Name in Projektmappe
        ReportViewer1.LocalReport.ReportEmbeddedResource = "QuataVel.Rep21b.rdlc"

        prms1 = New ReportParameter("Titel01", Owner1)                                                         ' Parameter name="Titel01"
        prms2 = New ReportParameter("RepZeit", getCaption(idLang, "R37") & " " & getCaption(idLang, "l136") & " " & frm05AdminMain.DateTimePicker1.Text & " " & getCaption(idLang, "to") & " " & frm05AdminMain.DateTimePicker2.Text)
        prms3 = New ReportParameter("PrmCurr", Curr)                                                           ' Parameter 

        prmsTotal = New ReportParameter("prmTotal", getCaption(idLang, "grandtotal"))
        prmsTagSum = New ReportParameter("prmTagSum", getCaption(idLang, "sum"))

        ReportViewer1.LocalReport.SetParameters(prms1)                                                      ' uebergabe Parameter an Report 
        ReportViewer1.LocalReport.SetParameters(prms2)
        ReportViewer1.LocalReport.SetParameters(prms3)
        ReportViewer1.LocalReport.SetParameters(prmsTotal)
        ReportViewer1.LocalReport.SetParameters(prmsTagSum)

        ' A scratch DataSet receives the raw query result. The local ReportA declared next hides
        ' the shared adapter of the same name used by the other builders.
        Dim ZwReportDS As New DataSet("ZwRep")
        Dim ZwtableA As DataTable = ZwReportDS.Tables.Add("ZWreport")
        Dim ReportA As SQLite.SQLiteDataAdapter
        Dim zDate, accTxt As String

        ' ReportT21b gets its nine columns on first use and is only emptied afterwards, so its
        ' schema is built once and every call starts without rows. id is Int32, price is Double,
        ' and all the rest, SaveDate included, are strings.
        If ReportT21b.Columns.Count = 0 Then
            With ReportT21b.Columns
                .Add("id", Type.GetType("System.Int32"))
                .Add("Date", Type.GetType("System.String"))
                .Add("time", Type.GetType("System.String"))
                .Add("text", Type.GetType("System.String"))
                .Add("billNr", Type.GetType("System.String"))
                .Add("price", Type.GetType("System.Double"))
                .Add("Cashier", Type.GetType("System.String"))
                .Add("Konto", Type.GetType("System.String"))
                .Add("SaveDate", Type.GetType("System.String"))
            End With
        Else
            ReportT21b.Rows.Clear()
        End If

        ' Pulls every PettyCash entry in the period, ordered by SaveDate with id breaking ties.
        ' This query has no del filter.
        PrintSQL = "SELECT id,Date,time,text,billNr,price, Cashier,Konto,SaveDate FROM PettyCash where ((SaveDate) BETWEEN " & RepStart & " And " & RepEnd & ") ORDER BY SaveDate,id"
        ReportA = New SQLite.SQLiteDataAdapter(PrintSQL, SQLconn4)
        ReportA.Fill(ZwReportDS, "ZWreport")
        ' An unfiltered view over the scratch table, in the order the rows were filled.
        Dim view As New DataView(ZwtableA)

        Dim entry As Integer = 0
        Dim step2 As Integer = 0
        ' An empty period adds no rows, so the report renders with the cleared table.
        If view.Count > 0 Then
            entry = view.Count
            ' step2 advances together with m, so both index the same row; entry fixes the row
            ' count before the loop starts.
            For m As Integer = 0 To entry - 1
                ' SaveDate text goes through StringToDate, and the result is stored in the string
                ' column SaveDate.
                zDate = StringToDate(view(step2)("SaveDate").ToString)
                Dim viewA As New DataView(AccT)
                ' Konto is inserted unquoted, so the filter compares AccNr with it as a value:
                ' Konto 4 gives "AccNr = 4". The first match's AccTxt is used, and no match yields
                ' "---".
                viewA.RowFilter = $"AccNr = {view(step2)("Konto").ToString}"
                If viewA.Count > 0 Then
                    accTxt = viewA(0)("AccTxt").ToString
                Else
                    accTxt = "---"
                End If

                ' Each output row comes from NewRow, so it has ReportT21b's schema. Its Konto
                ' column holds the account text rather than the account number.
                ReportR = ReportT21b.NewRow
                ReportR("id") = view(step2)("id")
                ReportR("Date") = view(step2)("Date").ToString
                ReportR("time") = view(step2)("time").ToString
                ReportR("text") = view(step2)("text").ToString
                ReportR("billNr") = view(step2)("billNr").ToString
                ' id and price are copied as values into their typed columns; the other fields are
                ' copied as text.
                ReportR("price") = view(step2)("price")
                ReportR("Cashier") = view(step2)("Cashier").ToString
                ReportR("Konto") = accTxt
                ReportR("SaveDate") = zDate
                ReportT21b.Rows.Add(ReportR)
                step2 += 1
            Next
        End If

        ' Sizing and rendering follow the fill, so the report is drawn from the rebuilt
        ' ReportT21b.
        ReportViewer1.ResetPageSettings()
        Me.Height = frm05AdminMain.Height - 20
        Me.Width = CInt(frm05AdminMain.Height * 0.9)
        Me.Top = frm05AdminMain.Top + 10
        Me.Left = frm05AdminMain.Left + 50
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

    End Sub

    ''' <summary>
    ''' Close raises FormClosed, which already resets the counter and may restart Timer2; the
    ''' assignment after it runs once Close returns.
    ''' </summary>
    Private Sub ButClose_Click(sender As System.Object, e As System.EventArgs) Handles ButClose.Click
        '##############################################################################################################################################################
        ' Info:  Bericht schliessen
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        Me.Close()
        AnzOpUBericht = 0
    End Sub
    ''' <summary>
    ''' FormClosed runs for every way of closing, not only the button, which is why the counter
    ''' reset and the timer restart are here. Timer2 restarts only when Addi is true; otherwise it
    ''' stays stopped from Load.
    ''' </summary>
    Private Sub frmPrint14_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '##############################################################################################################################################################
        ' Info:  Bericht schliessen
        ' Serv:  Tablet
        ' DB:    local
        '##############################################################################################################################################################
        AnzOpUBericht = 0
        If Addi Then frm05AdminMain.Timer2.Start()
    End Sub
End Class
