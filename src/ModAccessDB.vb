' Creates a blank Jet database file at a given path, defines a salesData table in it with ADOX,
' and then copies every row of the SQLite Sales table into it as a backup. CreatedNewDB must run
' first, because it sets Mydatabase6, which FillAccessDB reads to open conn6. FillAccessDB loads
' all Sales rows into a DataSet over SQLconn4 and inserts them one at a time through cmd on conn6.
' While copying, it moves the admin form's progress bar, and at the end it shows a confirmation
' dialog.
Imports System.IO
Imports System.Data.OleDb
Imports ADODB
Imports ADOX
Imports System.Data.SQLite    'imports für SQLite

Module ModAccessDB
    ''' <summary>
    ''' Shared OLE DB connection that FillAccessDB points at Mydatabase6, and that FillAccessDB
    ''' closes and disposes when the copy finishes.
    ''' </summary>
    Public conn6 As New OleDbConnection
    Dim strCat As String

    Dim DB_Conn As ADODB.Connection
    ''' <summary>
    ''' Path of the database built by CreatedNewDB, kept here so that FillAccessDB and its final
    ''' message can use it.
    ''' </summary>
    Public Mydatabase6 As String

    ''' <summary>
    ''' Returns True only after the file, the table and the full copy have all succeeded; any
    ''' failure leaves the result at the default False.
    ''' </summary>
    Public Function CreatedNewDB(ByVal sDestDBPath As String) As Boolean
        Dim blnCreated As Boolean = False
        ' FillAccessDB has no handler of its own, so an error raised during the copy also lands in
        ' E_Handle here.
        On Error GoTo E_Handle
 
        'creates a blank Access database at specified location

        Dim cat As New ADOX.Catalog()

        ' The same Jet 4.0 connection string both creates the file and opens the ADODB connection
        ' to it.
        strCat = "Provider=Microsoft.Jet.OLEDB.4.0;" &
               "Data Source=" & sDestDBPath & ";"
        Mydatabase6 = sDestDBPath

        cat.Create(strCat)

        cat = Nothing

        DB_Conn = New Connection
        DB_Conn.Open(strCat)

        'create table and table's structure
        'and fill db with tables 
        Dim cat2 As Catalog
        Dim tbl As Table
        Dim idx As Index

        cat2 = New Catalog
        cat2.ActiveConnection = DB_Conn

        ' cat now refers to the catalog bound to the open connection, so the table appended below
        ' goes into the new file.
        cat = cat2

        tbl = New Table

        ' These column names must match the select and insert lists in FillAccessDB, so a column
        ' added here has to be added there too.
        With tbl
            .Name = "salesData"
            .ParentCatalog = cat

            .Columns.Append("ID", ADOX.DataTypeEnum.adInteger)
            .Columns("ID").Properties("Nullable").Value = True
            .Columns.Append("paywith", ADOX.DataTypeEnum.adVarWChar, 1)
            .Columns.Append("servicename", ADOX.DataTypeEnum.adVarWChar, 20)
            .Columns.Append("date", ADOX.DataTypeEnum.adVarWChar, 20)
            .Columns.Append("time", ADOX.DataTypeEnum.adVarWChar, 20)
            .Columns.Append("tablename", ADOX.DataTypeEnum.adVarWChar, 20)
            .Columns.Append("tablecolor", ADOX.DataTypeEnum.adVarWChar, 1)
            .Columns.Append("sellNr", ADOX.DataTypeEnum.adInteger)
            .Columns.Append("sellTxt", ADOX.DataTypeEnum.adVarWChar, 100)
            .Columns.Append("makeby", ADOX.DataTypeEnum.adVarWChar, 1)
            .Columns.Append("sellprice", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("billnr", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("billDatTime", ADOX.DataTypeEnum.adVarWChar, 100)
            .Columns.Append("del", ADOX.DataTypeEnum.adVarWChar, 100)
            .Columns.Append("PromPerc", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("Cashier", ADOX.DataTypeEnum.adVarWChar, 100)
            .Columns.Append("local", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("service", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("VAT", ADOX.DataTypeEnum.adDouble)
            .Columns.Append("SellDatum", ADOX.DataTypeEnum.adVarWChar, 20)

        End With
        cat.Tables.Append(tbl)

        ' The ADODB connection is closed before the copy, because FillAccessDB opens its own OLE
        ' DB connection to the same file.
        DB_Conn.Close()

        tbl = Nothing
        cat = Nothing
        idx = Nothing
        DB_Conn = Nothing

        FillAccessDB()

        CreatedNewDB = True
        Exit Function

' conn6 is closed here because an error inside FillAccessDB can arrive while that connection is
' still open.
E_Handle:
        If Err.Number <> 0 Then

            MsgBox("Error Creating Database." & vbCr & Err.Number & vbCr & Err.Description)
            conn6.Close()

            tbl = Nothing
            cat = Nothing
            DB_Conn = Nothing
        End If

    End Function
    Public Sub FillAccessDB()
        frm05AdminMain.ProgressBar1.Visible = True
        frm05AdminMain.ProgressBar1.Minimum = 0
        frm05AdminMain.ProgressBar1.Maximum = 100

        ' A new DataSet on each call keeps rows from an earlier backup out of the "Txt" table.
        sqDS = New DataSet()

        SQLconn4.Open()
        ' Ordering by ID makes the rows go into the Access table in ID order.
        sqDA = New SQLite.SQLiteDataAdapter("select ID, paywith, servicename, date, time, tablename, tablecolor, sellNr, sellTxt, makeby, sellprice, billnr, billDatTime, del, PromPerc, Cashier, local, service, VAT, SellDatum from Sales order by ID", SQLconn4)
        sqDA.Fill(sqDS, "Txt")
        SQLconn4.Close()


        conn6.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Mydatabase6 & ";"
        cmd.Connection = conn6
        conn6.Open()


        Dim Count As Integer = 0
        Dim Count2 As Integer = 0

        sqDT = sqDS.Tables("Txt")
        ' With the maximum set to the row count, Value reaches it on the last row; for example,
        ' 250 rows end at 250 of 250. With zero rows, the loop never runs.
        frm05AdminMain.ProgressBar1.Maximum = sqDT.Rows.Count
        For f As Integer = 0 To sqDT.Rows.Count - 1
            sqRow = sqDT.Rows(f)

            Count = Count + 1
            frm05AdminMain.ProgressBar1.Value = Count
            frm05AdminMain.ProgressBar1.Refresh()
            ' Every value, numeric ones included, is written as a quoted literal. The columns
            ' date, time, del, local and service are bracketed so Jet does not read them as
            ' keywords.
            cmd.CommandText = "Insert Into salesData (ID, paywith, servicename, [date], [time], tablename, tablecolor, sellNr, sellTxt, makeby, sellprice, billnr, billDatTime, [del], promPerc, Cashier, [local], [service], VAT, SellDatum)" _
                & "values ('" _
                & SqlText(sqRow("ID")) & "','" _
                & SqlText(sqRow("paywith")) & "','" _
                & SqlText(sqRow("servicename")) & "','" _
                & SqlText(sqRow("date")) & "','" _
                & SqlText(sqRow("time")) & "','" _
                & SqlText(sqRow("tablename")) & "','" _
                & SqlText(sqRow("tablecolor")) & "','" _
                & SqlText(sqRow("sellNr")) & "','" _
                & SqlText(sqRow("sellTxt")) & "','" _
                & SqlText(sqRow("makeby")) & "','" _
                & SqlText(sqRow("sellprice")) & "','" _
                & SqlText(sqRow("billnr")) & "','" _
                & SqlText(sqRow("billDatTime")) & "','" _
                & SqlText(sqRow("del")) & "','" _
                & SqlText(sqRow("PromPerc")) & "','" _
                & SqlText(sqRow("Cashier")) & "','" _
                & SqlText(sqRow("local")) & "','" _
                & SqlText(sqRow("service")) & "','" _
                & SqlText(sqRow("VAT")) & "','" _
                & SqlText(sqRow("SellDatum")) & "')"
            cmd.ExecuteNonQuery()

        Next f

        conn6.Close()
        conn6.Dispose()

        ' The confirmation shows a localized caption followed by the backup file path.
        Msg = GetCaption(idLang, "Backup4") & vbNewLine & Mydatabase6
        MsgOK = GetCaption(idLang, "b017")
        MsgFarbe = Color.Gray
        FrmXmessage.ShowDialog()

        frm05AdminMain.ClearGBoxBackup()
    End Sub

    'doubles single quotes so a value can be placed inside a quoted SQL literal
    Private Function SqlText(ByVal value As Object) As String
        ' Concatenating with "" turns a null or DBNull field into an empty string. The Replace
        ' then doubles each quote, so O'Neil becomes O''Neil.
        Dim text As String = CStr("" & value)
        Return text.Replace("'", "''")
    End Function

End Module
