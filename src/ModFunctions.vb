' Holds the application-wide state of a point-of-sale program: shared SQLite and OLE DB
' connections, adapters, row variables, in-memory DataTables grouped into DataSets, and settings
' such as language, tax rates and shift start. The helper routines below read these globals
' directly rather than taking them as parameters. Caption lookups index the language tables by an
' id and by the current language column. The date helpers convert between Date values and yyyyMMdd
' strings, and CheckRest, GetSchichtw and GetDayCode compare dates in that string form. FillRegNr
' tops up the RegNr table while a marker file made by CreateTXT exists, and removes it with
' DeleteTXT afterwards.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb 'Used for Access Database
Imports System.Windows.Forms
Imports System.Management 'Interfacer for CPU, Bios, etc Info
Imports System.Data
Imports System
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Data.SQLite
Module ModFunctions


    ''' <summary>
    ''' Module-wide flags and settings, shared by every form that uses this module; the routines
    ''' below read and overwrite them without locking.
    ''' </summary>
    Public TD, RegOK, AkUsBook, AkUs As Boolean
    Public Mydatabase1, Mydatabase2, Mydatabase3, Mydatabase4, sqlite_string As String
    Public ShowFiled, Backuppfad, MyHelpFile As String

    ''' <summary>
    ''' Reader and adapter globals reused by many callers; FillRegNr overwrites sqlR each time it
    ''' runs a query.
    ''' </summary>
    Public sqlR As SQLiteDataReader
    Public sqDA As SQLiteDataAdapter
    Public sqDT As DataTable
    Public sqRow As DataRow
    Public dr As OleDbDataReader
    Public DS As DataSet
    Public DA As OleDbDataAdapter
    Public DT As DataTable
    Public Drow As DataRow
    Public SQL As String

    ''' <summary>
    ''' Each adapter/row pair below matches the DataTable of the same prefix declared further down,
    ''' for example SalesA and SalesR go with SalesT.
    ''' </summary>
    Public PrintA As OleDbDataAdapter, PrintR As DataRow
    Public PrinterA As OleDbDataAdapter, PrinterR As DataRow
    Public LA As SQLiteDataAdapter, LR As DataRow
    Public ContSalesA As SQLiteDataAdapter, ContSalesR As DataRow
    Public ContPettyA As SQLiteDataAdapter, ContPettyR As DataRow
    Public ContStaffA As SQLiteDataAdapter, ContStaffR As DataRow
    Public ContLagerA As SQLiteDataAdapter, ContLagerR As DataRow
    Public ContainerA, ContainerX As SQLiteDataAdapter, ContainerR As DataRow
    Public SA As SQLiteDataAdapter, SR As DataRow
    Public ExtrasA As SQLiteDataAdapter, ExtrasR As DataRow
    Public Extras2A As SQLiteDataAdapter, Extras2R As DataRow
    Public DrinkExA As SQLiteDataAdapter, DrinkExR As DataRow
    Public UallA As SQLiteDataAdapter, UallR As DataRow
    Public UA As SQLiteDataAdapter, UR As DataRow
    Public U2A As SQLiteDataAdapter, U2R As DataRow
    Public UZA As SQLiteDataAdapter, UZR As DataRow
    Public UAnwesendA As SQLiteDataAdapter, UAnwesendR As DataRow
    Public TableA As SQLiteDataAdapter, TableR As DataRow
    Public SalesA As SQLiteDataAdapter, SalesR As DataRow
    Public SalesAnzA As SQLiteDataAdapter, SalesAnzR As DataRow
    Public HappyHA As SQLiteDataAdapter, HappyHR As DataRow
    Public LadyA As SQLiteDataAdapter, LadyR As DataRow
    Public billA As SQLiteDataAdapter, billR As DataRow
    Public billOldA As SQLiteDataAdapter, billOldR As DataRow
    Public VatA As SQLiteDataAdapter, VatR As DataRow
    Public PettyA As SQLiteDataAdapter, PettyR As DataRow
    Public AccA As SQLiteDataAdapter, AccR As DataRow
    Public PrDayCashierA As SQLiteDataAdapter, PrDayCashierR As DataRow
    Public PrDayA As SQLiteDataAdapter, PrDayR As DataRow
    Public PrDayPayWA As SQLiteDataAdapter, PrDayPayWR As DataRow
    Public PDDelPersonA As SQLiteDataAdapter, PDDelPersonR As DataRow
    Public PDDelArtikelA As SQLiteDataAdapter, PDDelArtikelR As DataRow
    Public SalesWoA As SQLiteDataAdapter, SalesWoR As DataRow
    Public SalesListA As SQLiteDataAdapter, SalesListR As DataRow
    Public MoneyInA As SQLiteDataAdapter, MoneyInR As DataRow
    Public BillNrA As SQLiteDataAdapter, BillNrR As DataRow
    Public OrderA As SQLiteDataAdapter, OrderR As DataRow
    Public RegNrA As SQLiteDataAdapter
    Public ZahlartA As SQLiteDataAdapter
    Public ReportA, ReportU As SQLiteDataAdapter, ReportR As DataRow

    ''' <summary>
    ''' idLang is the two-letter language code; it selects the column read by GetCaption and drives
    ''' Tranlation, which sets PrLayout.
    ''' </summary>
    Public aktVersion, Curr, DeziTrenn, strLanguage, strFlag, idLang, DBpath As String
    ''' <summary>
    ''' Because this property is named MsgBox, any use of MsgBox inside this module refers to this
    ''' string property, not the Interaction.MsgBox function, so assigning to it shows nothing.
    ''' </summary>
    Private Property MsgBox As String
    Public Msg, Msg1, MsgYes, MsgOK, MsgNo As String
    Public AktuallDB, NameUser, pws, numReg, DamoDate, Titel, strLangu, ProgKind, macNr, Heart, Version As String
    Public Bafi, Fine1, Fine2, Massa, Owner1, Owner2, Street, plz, Ort, Telefon, TaxId, Mail As String
    Public Anfang, Ende, DistriButor, DistriMail, DistriWWW, KuNummer, extNr, c4DaDa, VArt As String
    ''' <summary>
    ''' Useday is the allowed number of days and RestDay the days left; CheckRest computes both.
    ''' Auslauf is added to 2000 there and compared with the current year.
    ''' </summary>
    Public SysNr, Lan, Useday, Checksum, Auslauf, RestDay As Integer
    Public PromotionPer, PromotionPer1, PromotionPer2, PromPercChange, PrDayEinKauf, AC As Integer
    Public BillPrinter, CashDrawer, DBstart, DBend, FE1, FE2, FuO1, FuO2, FoodOut As String
    Public PercenOut, Billnummer, VatInc, LenFine1, LenFine2 As Integer
    ''' <summary>
    ''' Tax rates and charges are held as Double, so money arithmetic built on them is subject to
    ''' binary floating-point rounding.
    ''' </summary>
    Public Vat1, Vat2, Vat3, Vat4, Vat5, Vat6, VatSum, LocalTax, ServCharge, OverPromotion, AnzKunden, PromPerc As Double
    Public WaitStart, Wait, LadyPriVouch, Addi, NFCok As Boolean
    ''' <summary>
    ''' Only the time of day of schicht is used, by GetSchichtw, as the hour at which a new business
    ''' day begins.
    ''' </summary>
    Public schicht, DemoDate As Date
    Public Schichtw, AddiLog As String
    Public HappyOH, Promotion, JesNow, UsePromotion, Disco As Boolean
    Public EPerson, TPerson, FullPerson, TBname, TBcolor, Passwort, PAWo As String
    Public UserStatus, Kundenzaehler, Bewirtungskst, Rdays As Long
    Public prbill, shBoss, copyOK, CloseConn1, PrintAfterPayment As Boolean
    ''' <summary>
    ''' Shared template cells for grid display, red for occupied and light green for free; the same
    ''' style objects are used wherever these cells are cloned or assigned.
    ''' </summary>
    Public BesetztCell As New DataGridViewTextBoxCell With {.Style = New DataGridViewCellStyle With {.BackColor = Color.Red}}
    Public FreieCell As New DataGridViewTextBoxCell With {.Style = New DataGridViewCellStyle With {.BackColor = Color.LightGreen}}
    Public ThaiOrder, EnGOrder As String
    Public LastNummer, OnlyNewOrder, AnzUser, PrDayZahl, OrdNr As Integer
    Public ZeitW As Date
    Public day1, day2, day3, day4, day5, day6, day7 As Boolean
    Public HHvon, HHbis As Date
    Public PRwas, PrTxt, PrLangu, PrLayout, Logo, PrWeite As String
    Public CutPaper, CancelPro, Schalter, DelPrint As Boolean
    Public Langu, SortA99, MenTab, ProgArt, Ladyboy As String
    Public BFKind As Long
    Public BarFine1, BarFine2, Lady1, Lady2 As Double
    Public Datum As Date
    Public PrintWas, PrintSQL As String
    Public RepStart, RepEnd As Integer
    Public cuspay, cusrest As Double

    ''' <summary>
    ''' One SQLite connection per purpose, created unopened; FillRegNr opens and closes SQLconn1
    ''' itself only when CloseConn1 is False.
    ''' </summary>
    Public SQLconn1 As New SQLiteConnection
    Public SQLconn2 As New SQLiteConnection
    Public SQLconn3 As New SQLiteConnection
    Public SQLconn4 As New SQLiteConnection
    Public SQLconn5 As New SQLiteConnection
    Public SQLconn6 As New SQLiteConnection
    ''' <summary>
    ''' Single command object shared by all callers; FillRegNr replaces it with a new command from
    ''' SQLconn1, so no other code may hold on to an earlier instance.
    ''' </summary>
    Public sqlite_cmd As New SQLiteCommand
    Public sqDS As New DataSet
    Public conn1 As New OleDbConnection
    Public conn3 As New OleDbConnection
    Public cmd As New OleDbCommand
    ''' <summary>
    ''' Backup folder under the machine-wide Common Documents folder, so every Windows user of the
    ''' PC sees the same path.
    ''' </summary>
    Public OrtEigDat As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)
    Public BackPfadNotC As Object = OrtEigDat & "\FGSsoftware\POS\Backup"

    ''' <summary>
    ''' Printer-side caption tables: GetCaptionPr looks up PrintT by id and reads the column named
    ''' by PrLayout.
    ''' </summary>
    Public PrDataLangu As New DataSet
    Public PrintT As DataTable = PrDataLangu.Tables.Add("PrLang")
    Public PrinterT As DataTable = PrDataLangu.Tables.Add("Drucker")

    ''' <summary>
    ''' UI caption table: GetCaption looks up LT by id and reads the column named by idLang, so LT
    ''' must be loaded before any caption is requested.
    ''' </summary>
    Public DataLangu As New DataSet("AktuelleSprache")
    Public LT As DataTable = DataLangu.Tables.Add("Lang")

    ''' <summary>
    ''' Working tables, each added to one DataSet so their names stay unique; Fill calls elsewhere
    ''' load them through the matching adapters.
    ''' </summary>
    Public DataRest As New DataSet("Rest")
    Public ContSalesT As DataTable = DataRest.Tables.Add("ContSales")
    Public ContPettyT As DataTable = DataRest.Tables.Add("ContPetty")
    Public ContStaffT As DataTable = DataRest.Tables.Add("ContStaff")
    Public ContLagerT As DataTable = DataRest.Tables.Add("ContLager")
    Public ContainerT As DataTable = DataRest.Tables.Add("Container")
    Public ST As DataTable = DataRest.Tables.Add("Menu")
    Public ExtrasT As DataTable = DataRest.Tables.Add("Extras")
    Public Extras2T As DataTable = DataRest.Tables.Add("Extras2")
    Public DrinkExT As DataTable = DataRest.Tables.Add("DrinkEx")
    Public UallT As DataTable = DataRest.Tables.Add("UsersAll")
    Public UT As DataTable = DataRest.Tables.Add("Users")
    Public U2T As DataTable = DataRest.Tables.Add("Users2")
    Public UZT As DataTable = DataRest.Tables.Add("UsersZ")
    Public UAnwesendT As DataTable = DataRest.Tables.Add("UAnwesend")
    Public TableT As DataTable = DataRest.Tables.Add("Tische")
    Public SalesT As DataTable = DataRest.Tables.Add("Sales")
    Public SalesAnzT As DataTable = DataRest.Tables.Add("TableSale")
    Public HappyHT As DataTable = DataRest.Tables.Add("HappyH")
    Public LadyT As DataTable = DataRest.Tables.Add("Lady")
    Public billT As DataTable = DataRest.Tables.Add("Bill")
    Public billOldT As DataTable = DataRest.Tables.Add("BillOld")
    Public VatT As DataTable = DataRest.Tables.Add("Vat")
    Public PettyT As DataTable = DataRest.Tables.Add("Petty")
    Public AccT As DataTable = DataRest.Tables.Add("Acc")
    Public PrDayCashierT As DataTable = DataRest.Tables.Add("PrDayCashier")
    Public PrDayT As DataTable = DataRest.Tables.Add("PrDay")
    Public PrDayPayWT As DataTable = DataRest.Tables.Add("PrDayPayW")
    Public PDDelPersonT As DataTable = DataRest.Tables.Add("PDDelPerson")
    Public PDDelArtikelT As DataTable = DataRest.Tables.Add("PDDelArtikel")
    Public SalesWoT As DataTable = DataRest.Tables.Add("SalesWo")
    Public SalesListT As DataTable = DataRest.Tables.Add("SalesList")
    Public MoneyInT As DataTable = DataRest.Tables.Add("MoneyIn")
    Public BillNrT As DataTable = DataRest.Tables.Add("BillNr")
    Public OrderT As DataTable = DataRest.Tables.Add("Orders")
    Public RegNrT As DataTable = DataRest.Tables.Add("RegNr")
    Public ZahlartT As DataTable = DataRest.Tables.Add("Zahlart")

    ''' <summary>
    ''' Separate DataSet for report output, so reports can be cleared or rebuilt without touching
    ''' the working tables in DataRest.
    ''' </summary>
    Public DSReport As New DataSet("Report")
    Public ReportT As DataTable = DSReport.Tables.Add("Reports")
    Public ReportT15 As DataTable = DSReport.Tables.Add("Reports15")
    Public ReportTsub As DataTable = DSReport.Tables.Add("ReportsSub")
    Public ReportT21a As DataTable = DSReport.Tables.Add("Reports21a")
    Public ReportT21b As DataTable = DSReport.Tables.Add("Reports21b")

    ''' <summary>
    ''' Colour used by FrmXmessage; CheckRest sets it to dark red before each expiry dialog.
    ''' </summary>
    Public MsgFarbe As System.Drawing.Color = Nothing
    Public DbPw As String = "<db-password>"
    Public DbPwL As String = "<db-password-l>"
    Public SalesPde As String = "www.pos-vendor.example/de/restaurant/kaufen.html"
    Public SalesPen As String = "www.pos-vendor.example/en/restaurant/kaufen.html"

    ''' <summary>
    ''' Only the form's top-level controls are visited; controls inside panels or group boxes are
    ''' not. A control's Tag is treated as a caption id, while empty tags and the markers "x", "y"
    ''' and "p" leave its text unchanged.
    ''' </summary>
    Public Sub CaptionX(Frm As Form)
        Dim a As Integer
        For a = 0 To Frm.Controls.Count - 1
            If Frm.Controls(a).Tag <> "" And Frm.Controls(a).Tag <> "x" And Frm.Controls(a).Tag <> "y" And Frm.Controls(a).Tag <> "" And Frm.Controls(a).Tag <> "p" Then
                Frm.Controls(a).Text = GetCaption(idLang, Frm.Controls(a).Tag)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The primary key on the "id" column is set again on each call so Rows.Find can be used. The
    ''' value returned is the cell in the column named by the global idLang, not by Xfield. The id
    ''' must exist in LT, because the row is read without a check for Nothing.
    ''' </summary>
    Public Function GetCaption(Xfield As String, idl As String) As String
        If Xfield = "" Or Len(Xfield) > 2 Then Xfield = "en"
        Dim a(1) As DataColumn
        a(0) = LT.Columns("id")
        LT.PrimaryKey = a
        LR = LT.Rows.Find(idl)
        Return LR(idLang).ToString
    End Function

    ''' <summary>
    ''' Same lookup as GetCaption but against the printer table PrintT, returning the column named
    ''' by PrLayout; Tranlation must have set PrLayout to a column that exists in PrintT.
    ''' </summary>
    Public Function GetCaptionPr(Xfield As String, idl As String) As String
        If Xfield = "" Then Xfield = "English"
        Dim a(1) As DataColumn
        a(0) = PrintT.Columns("id")
        PrintT.PrimaryKey = a
        PrintR = PrintT.Rows.Find(idl)
        Return PrintR(PrLayout).ToString
    End Function

    ''' <summary>
    ''' Compacts an Access file through the late-bound JRO JetEngine COM object, writes the result
    ''' to "backup.mdb" in the current working directory, then moves it to NewFilename. It returns
    ''' whether NewFilename exists afterwards; on any exception it releases the COM object, shows
    ''' the message and returns False.
    ''' </summary>
    Public Function CompactDB(SourceFilename As String, NewFilename As String, Optional bDeleteSource As Boolean = False) As Boolean
        Dim objJetEngine As Object = Nothing
        Try
            Dim SourceFileConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & SourceFilename & "';" & _
              "Persist Security Info=True;Jet OLEDB:Database Password=<jet-db-password>"
            objJetEngine = Activator.CreateInstance(Type.GetTypeFromProgID("JRO.JetEngine"))

            objJetEngine.GetType().InvokeMember("CompactDatabase", Reflection.BindingFlags.InvokeMethod, Nothing, objJetEngine, _
            New [Object]() {SourceFileConnString, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='backup.mdb';Jet OLEDB:Database Password=<jet-db-password>;Jet OLEDB:Engine Type=5"})
            ' The source is deleted before the move, so passing the same path as SourceFilename
            ' and NewFilename with bDeleteSource True replaces the file in place; without the
            ' delete, File.Move would fail because the destination already exists.
            If bDeleteSource = True Then
                File.Delete(SourceFilename)
            End If

            File.Move("backup.mdb", NewFilename)
            ' The COM object is released on both the success path and the Catch path, so the Jet
            ' engine is never left referenced.
            Marshal.ReleaseComObject(objJetEngine)
            objJetEngine = Nothing

            Return File.Exists(NewFilename)
        Catch ex As Exception
            If objJetEngine IsNot Nothing Then
                Marshal.ReleaseComObject(objJetEngine)
                objJetEngine = Nothing
            End If
            MessageBox.Show(ex.Message.ToString, "Info")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Works out the business date: before the shift start time it is still the previous day.
    ''' Example: with schicht at 06:00 and the clock at 03:15, "03:15" &gt; "06:00" is False, so
    ''' ZeitW becomes yesterday.
    ''' </summary>
    Public Sub GetSchichtw()
        ZeitW = Date.Today
        Dim a As String = Format(Now, "HH:mm")
        Dim b As String = Format(schicht, "HH:mm")
        ' Zero-padded 24-hour "HH:mm" strings sort the same way as the times they show, so a plain
        ' string comparison is enough here.
        If a > b Then
            ZeitW = Now()
        Else
            ZeitW = ZeitW.AddDays(-1.0)
        End If
        ' GetGlobalDate keeps only the date part, so the time that Now puts into ZeitW does not
        ' reach Schichtw.
        Schichtw = GetGlobalDate(ZeitW)
    End Sub

    ''' <summary>
    ''' Enforces the usage period. The start date comes from Anfang or, if that is empty, from
    ''' c4DaDa, which is created on first run. The days elapsed since then are checked against
    ''' Useday, and End closes the whole application on expiry.
    ''' </summary>
    Public Sub CheckRest()
        Dim nowD As Date = Now()
        Dim Days As Integer
        If Anfang = "" Then
            If c4DaDa = "" Then
                ' First-run gate: once the current year passes 2000 + Auslauf, no new period can
                ' start and the program exits after the message.
                If Year(Now()) > 2000 + Auslauf Then
                    Msg = GetCaption(idLang, "v4") & vbNewLine & GetCaption(idLang, "v5") & vbNewLine & DistriMail
                    MsgOK = GetCaption(idLang, "b017")
                    MsgFarbe = System.Drawing.Color.DarkRed
                    FrmXmessage.ShowDialog()
                    End
                End If
                Dim S As String
                Dim neu As Date = nowD.AddDays(Rdays)
                ' Both strings are produced as dd/MM/yyyy and reordered by character position into
                ' yyyyMMdd: the last four characters, then characters 4–5, then the first two.
                Dim AnfangT As String = Format(neu, "dd/MM/yyyy")
                Dim EndeT As String = Right(AnfangT, 4) & Mid(AnfangT, 4, 2) & Left(AnfangT, 2)
                S = Format(nowD, "dd/MM/yyyy")
                Dim Wert As String = Right(S, 4) & Mid(S, 4, 2) & Left(S, 2)
                ' The start and end strings are passed to SaveX and then also set in memory, so
                ' the rest of this call runs as if they had been loaded.
                SaveX(Wert, EndeT)
                Anfang = Wert
                c4DaDa = Wert
                Ende = EndeT
            End If

            Dim Jahrx As Integer = Left(c4DaDa, 4)
            Dim Monatx As Integer = Mid(c4DaDa, 5, 2)
            Dim Tagx As Integer = Right(c4DaDa, 2)
            DemoDate = New Date(Jahrx, Monatx, Tagx)

            ' TotalDays is a Double; assigning it to an Integer rounds it to the nearest whole day
            ' rather than truncating.
            Days = nowD.Subtract(DemoDate).TotalDays
            If Days < 0 Or Days > Useday Then
                MsgBox = "This version has expired." & vbNewLine & "Please contact:" & vbNewLine & DistriWWW
                End
            End If
            ' Example: Useday 30 and 12 days elapsed give RestDay 18.
            RestDay = Useday - Days
        Else
            nowD = Now()
            Dim Jahrx As Integer = Left(Anfang, 4)
            Dim Monatx As Integer = Mid(Anfang, 5, 2)
            Dim Tagx As Integer = Right(Anfang, 2)
            DemoDate = New Date(Jahrx, Monatx, Tagx)

            ' A negative count means the clock is earlier than the stored start date, and it is
            ' rejected the same way as an overrun.
            Days = nowD.Subtract(DemoDate).TotalDays
            If Days < 0 Or Days > Useday Then
                Msg = GetCaption(idLang, "v4") & vbNewLine & GetCaption(idLang, "v5") & vbNewLine & DistriWWW
                MsgOK = GetCaption(idLang, "b017")
                MsgFarbe = System.Drawing.Color.DarkRed
                FrmXmessage.StartPosition = FormStartPosition.CenterScreen
                FrmXmessage.ShowDialog()
                ' VArt "T" opens the purchase page in German or English according to idLang; any
                ' other value shows the extension form. Both paths then end the program.
                If VArt = "T" Then
                    If idLang = "de" Then
                        Process.Start("http://www.pos-vendor.example/de/restaurant/kaufen.html")
                    Else
                        Process.Start("http://www.pos-vendor.example/en/restaurant/kaufen.html")
                    End If
                Else
                    Frm01Verlaengerung.ShowDialog()
                End If
                End
            End If
        End If
        RestDay = Useday - Days
    End Sub


    ''' <summary>
    ''' Maps a one-letter payment code to its printed caption by building the key "Za" plus the
    ''' code. The match is case-sensitive, so "x" is lowercase. Any other code, including an empty
    ''' one, returns an empty string.
    ''' </summary>
    Public Function GetPay(Paywas)
        Dim tse As String = ""
        If Paywas = "A" Then
            tse = GetCaptionPr(PrLayout, "ZaA")
            Return tse
        Else
            If Paywas = "B" Then
                tse = GetCaptionPr(PrLayout, "ZaB")
                Return tse
            Else
                If Paywas = "C" Then
                    tse = GetCaptionPr(PrLayout, "ZaC")
                    Return tse
                Else
                    If Paywas = "D" Then
                        tse = GetCaptionPr(PrLayout, "ZaD")
                        Return tse
                    Else
                        If Paywas = "E" Then
                            tse = GetCaptionPr(PrLayout, "ZaE")
                            Return tse
                        Else
                            If Paywas = "F" Then
                                tse = GetCaptionPr(PrLayout, "ZaF")
                                Return tse
                            Else
                                If Paywas = "O" Then
                                    tse = GetCaptionPr(PrLayout, "ZaO")
                                    Return tse
                                Else
                                    If Paywas = "x" Then
                                        tse = GetCaptionPr(PrLayout, "Zax")
                                        Return tse
                                    Else
                                        If Paywas = "K" Then
                                            tse = GetCaptionPr(PrLayout, "ZaK")
                                            Return tse
                                        Else
                                            If Paywas = "S" Then
                                                tse = GetCaptionPr(PrLayout, "ZaS")
                                                Return tse
                                            Else
                                                Return tse
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                        End If

                    End If
                End If

            End If
        End If

    End Function


    ''' <summary>
    ''' Turns the two-letter idLang into the column name used in the printer caption table. An
    ''' unlisted code leaves PrLayout at its previous value.
    ''' </summary>
    Public Sub Tranlation()
        If idLang = "th" Then
            PrLayout = "Thai" : Return
        End If
        If idLang = "en" Then
            PrLayout = "English" : Return
        End If
        If idLang = "de" Then
            PrLayout = "Deutsch" : Return
        End If
        If idLang = "it" Then
            PrLayout = "Italian" : Return
        End If
        If idLang = "fr" Then
            PrLayout = "French" : Return
        End If
        If idLang = "es" Then
            PrLayout = "Spain" : Return
        End If

        If idLang = "pt" Then
            PrLayout = "Portuguese" : Return
        End If
        If idLang = "tr" Then
            PrLayout = "Turkiye" : Return
        End If
        If idLang = "nr" Then
            PrLayout = "Norway" : Return
        End If
        If idLang = "sv" Then
            PrLayout = "Sweden" : Return
        End If
        If idLang = "ru" Then
            PrLayout = "Russian" : Return
        End If
        If idLang = "sr" Then
            PrLayout = "Serbian" : Return
        End If
        If idLang = "nl" Then
            PrLayout = "Netherland" : Return
        End If
        If idLang = "ar" Then
            PrLayout = "Arabic" : Return
        End If
        If idLang = "cn" Then
            PrLayout = "China" : Return
        End If
        If idLang = "kr" Then
            PrLayout = "Korea" : Return
        End If
        If idLang = "jp" Then
            PrLayout = "Japan" : Return
        End If

    End Sub

    ''' <summary>
    ''' Keeps a pool of RegNr values. When fewer than 6 rows remain, it appends 30 numbers after the
    ''' current highest one. Example: highest 120 and count 4 give inserts of 121 to 150. It always
    ''' returns False.
    ''' </summary>
    Public Function FillRegNr()
        Dim i As Integer = 0
        Dim AnzNr As Integer = 30
        Dim ANR, DNR As Integer
        sqlite_cmd = SQLconn1.CreateCommand
        sqlite_cmd.CommandText = "SELECT RegNr.RegNr FROM RegNr ORDER BY RegNr.RegNr DESC"
        If CloseConn1 = False Then SQLconn1.Open()
        sqlR = sqlite_cmd.ExecuteReader()
        sqlR.Read()
        ' Read has already been called, so HasRows decides whether the first row can be read; an
        ' empty table starts numbering from 0, making the first inserted value 1.
        If sqlR.HasRows = True Then
            ANR = sqlR("RegNr")
            sqlR.Close()
            sqlite_cmd.CommandText = "SELECT Count(RegNr.RegNr) AS AnzahlvonRegNr FROM RegNr"
            sqlR = sqlite_cmd.ExecuteReader()
            sqlR.Read()
            DNR = sqlR("AnzahlvonRegNr")
            sqlR.Close()
        Else
            sqlR.Close()
            ANR = 0
            DNR = 0
        End If

        If DNR < 6 Then
            ' The marker file is created before inserting and removed afterwards, so other
            ' instances sharing DBpath wait in CreateTXT instead of inserting the same numbers.
            CreateTXT()
            sqlite_cmd = SQLconn1.CreateCommand
            For i = 0 To AnzNr - 1 Step 1
                ANR = ANR + 1
                sqlite_cmd.CommandText = "Insert into RegNr (RegNr) values (@RegNr)"
                sqlite_cmd.Parameters.Clear()
                sqlite_cmd.Parameters.AddWithValue("@RegNr", CStr(ANR))
                ' A failed insert is ignored and the loop continues with the next number, so fewer
                ' than 30 rows may be added.
                Try
                    sqlite_cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            DeleteTXT()
        End If
        If CloseConn1 = False Then SQLconn1.Close()
        FillRegNr = False
    End Function

    ''' <summary>
    ''' Path of the marker file, shared between CreateTXT and DeleteTXT, so DeleteTXT removes the
    ''' file that the last CreateTXT call made.
    ''' </summary>
    Public LanClose As String
    ''' <summary>
    ''' Waits until no Lan.Txt exists in DBpath, then creates a 10-byte one. The check repeats in a
    ''' tight loop with no delay; on the 50000th check the file is deleted, so the next pass finds
    ''' it gone and goes on.
    ''' </summary>
    Public Sub CreateTXT()
        Dim i As Integer = 0
        LanClose = DBpath & "Lan.Txt"
Suchen:
        If File.Exists(LanClose) = True Then
            i += 1
            If i = 50000 Then Kill(LanClose)
            GoTo Suchen
        End If

        Dim txtFileStr As New FileStream(LanClose, FileMode.Create)
        txtFileStr.SetLength(10)
        txtFileStr.Close()
    End Sub

    ''' <summary>
    ''' Removes the marker only if it exists, so calling it twice or without CreateTXT does nothing.
    ''' </summary>
    Public Sub DeleteTXT()
        If File.Exists(LanClose) = True Then
            Kill(LanClose)
        End If
    End Sub

    ''' <summary>
    ''' Stores in Heart the hardware address, as a hex string, of the first adapter that is neither
    ''' loopback nor tunnel and whose name starts with "LAN". If none matches, Heart keeps its old
    ''' value.
    ''' </summary>
    Public Sub CeckHeart()
        For Each NIC As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            With NIC
                If Not .NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Loopback Then
                    If Not .NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Tunnel Then
                        If Mid(.Name.ToString, 1, 3) = "LAN" Then
                            Heart = .GetPhysicalAddress.ToString
                            Exit Sub
                        End If
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Replaces only the first comma with a dot and turns an empty value into "0". Example: "12,50"
    ''' gives pos 3 and gesamt 5, so Left gives "12", Right gives "50", and the result is "12.50";
    ''' "1,2,3" becomes "1.2,3".
    ''' </summary>
    Public Function ChangeKomma(Komma)
        If InStr(1, CStr(Komma), ",", vbBinaryCompare) > 0 Then
            Dim pos As Integer = InStr(1, CStr(Komma), ",", vbBinaryCompare)
            Dim gesamt As Integer = Len(Komma)
            Return Left(Komma, pos - 1) & "." & Right(Komma, gesamt - pos)
        Else
            Return IIf(Komma <> "", Komma, "0")
        End If
    End Function

    Public Function GetFirstDayOfMonth(ByVal givenDate As Date) As Date
        Dim b As New Date(givenDate.Year, givenDate.Month, 1)
        Return b
    End Function
    ''' <summary>
    ''' Checks a code by character position: 1–2 must not exceed 12 (520), 11–12 must not exceed 31
    ''' (521). It then builds "20" followed by characters 9–10, 1–2 and 11–12, and returns 522 if
    ''' that text sorts before Ende, otherwise 0. The numeric comparisons convert the substrings, so
    ''' non-digits raise an exception.
    ''' </summary>
    Public Function GetDayCode(ByVal givenText As String) As Integer
        If Mid(givenText, 1, 2) > 12 Then Return 520
        If Mid(givenText, 11, 2) > 31 Then Return 521
        Dim gilltab As String = "20" & Mid(givenText, 9, 2) & Mid(givenText, 1, 2) & Mid(givenText, 11, 2)
        If gilltab < Ende Then Return 522
        Return 0
    End Function

    ''' <summary>
    ''' First day of the next month minus one day, which handles month lengths and leap years, for
    ''' example 29 for February of a leap year.
    ''' </summary>
    Public Function GetTheLastDayOfMonth(ByVal givenDate As Date) As Date
        Dim a As Date = GetFirstDayOfMonth(givenDate)
        a = a.AddMonths(1)
        Return a.Subtract(New TimeSpan(1, 0, 0, 0, 0))
    End Function
    ''' <summary>
    ''' Zero-padded yyyyMMdd with the time dropped; as text it sorts in date order, which the string
    ''' comparisons with Ende and Anfang rely on.
    ''' </summary>
    Public Function GetGlobalDate(ByVal givenDatum As Date) As String
        Dim it As String = Format(givenDatum.Year, "0000") & Format(givenDatum.Month, "00") & Format(givenDatum.Day, "00")
        Return New String(it)
    End Function

    ''' <summary>
    ''' Inverse of GetGlobalDate; the invariant culture keeps parsing independent of regional
    ''' settings, and any text not exactly in yyyyMMdd form throws a FormatException.
    ''' </summary>
    Public Function StringToDate(ByVal givenString As String) As DateTime
        Dim dat As Date = DateTime.ParseExact(givenString, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        Return dat
    End Function
End Module
