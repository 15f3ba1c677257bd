' Lets staff clock in or out by clicking their name in a six-column grid built from the UZT
' entries. On load, cells are styled as present when their id matches a ZeitID in the UAnwesendT
' rows. A click on a red cell stamps ZeitOut on the matching open StaffTime record. A click on any
' other named cell inserts a new open record. Either write replaces the grid with a greeting
' showing the name and time, and TimerUnload closes the form when it ticks.
Imports System.Data.SQLite

Public Class Frm01SelPersonTime

    Private Sub Frm01SelPersonTime_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaptionX(Me)
        Call GetSchichtw()
        ' An empty ZeitOut marks an open (clocked-in) record, and the insert in DGV1_CellClick
        ' writes exactly that. This query is put into SQL before FillUAnwesend is called.
        SQL = "SELECT StaffTime.rowid, StaffTime.ZeitID, StaffTime.ZeitName FROM StaffTime WHERE (((StaffTime.ZeitOut) = '') AND ((StaffTime.ZeitDatum)='" & Schichtw & "'))"
        Call FillUAnwesend()

        Call FillGrid()
        ' Selecting a cell and then clearing the selection after ResizeMich leaves the grid with a
        ' current cell but no highlighted one.
        DGV1.CurrentCell = DGV1.Rows(0).Cells(0)
        DGV1.Rows(0).Cells(0).Selected = True
        ResizeMich()
        DGV1.CurrentCell.Selected = False
        DGV1.Visible = True
        LblUeberschrift.Visible = True
        LblPresent.Visible = True
        LblHallo.Visible = False
        LblTime.Visible = False
        LblName.Visible = False
        ' The timer starts at once, so the form closes on its first tick even if nobody clicks.
        TimerUnload.Enabled = True
    End Sub

    Sub FillGrid()

        Dim DvAnwesend As New DataView(UAnwesendT)

        Dim dvl As Integer
        Dim myD As Integer = -1

        Dim actR1, actC1 As Integer
        actR1 = 0
        actC1 = 0

        Dim RowsOver As Integer
        Dim RowsCount As String
        Dim LenRows, PosRows As Integer

        With DGV1
            .Rows.Clear()
            ' The row count is the ceiling of entries divided by six, read from the text of the
            ' division result. For 14 entries the text is "2,33…" or "2.33…", the part before the
            ' separator gives 2 and the nonzero fraction adds 1, so there are 3 rows. For 12
            ' entries the text is "2" and the Else branch sets 2 rows.
            RowsCount = UZT.Rows.Count / 6
            If InStr(1, RowsCount, ",") > 0 Or InStr(1, RowsCount, ".") > 0 Then
                ' Only one separator appears in the text, so the Or of the two positions (one of
                ' them 0) yields the position of the other.
                PosRows = InStr(1, RowsCount, ",") Or InStr(1, RowsCount, ".")
                LenRows = Len(RowsCount)
                RowsOver = Strings.Left(RowsCount, PosRows - 1)
                dvl = IIf(Strings.Right(RowsCount, LenRows - PosRows) > 0, 1, 0)
                .RowCount = RowsOver + dvl

            Else
                .RowCount = UZT.Rows.Count / 6
            End If


            .ColumnCount = 6

            For i As Integer = 0 To UZT.Rows.Count - 1
                ' myD runs in step with i, starting at 0.
                myD = myD + 1
                UZR = UZT.Rows(myD)

                .Rows(actR1).Cells(actC1).Value = UZR!Zeitname
                .Rows(actR1).Height = .Height / 12 - 0.1
                .Columns(actC1).Width = .Width / 6 - 0.1

                ' Any row whose ZeitID matches this entry's id marks the cell as present.
                DvAnwesend.RowFilter = "ZeitID = '" & UZR!id & "'"
                If DvAnwesend.Count > 0 Then
                    .Rows(actR1).Cells(actC1).Style = BesetztCell.Style
                End If
                ' After column 5 the position wraps to column 0 of the next row, so the entry at
                ' index 6 lands at row 1, column 0.
                If actC1 = 5 Then
                    actC1 = 0
                    actR1 = actR1 + 1
                Else
                    actC1 = actC1 + 1
                End If
            Next

        End With
    End Sub

    Sub ResizeMich()

        With DGV1
            Dim rct, rch, AktRow As Integer
            ' These heights replace the ones set in FillGrid. Up to ten rows each take a tenth of
            ' the grid height, leaving space below. More rows share the full height, so 12 rows on
            ' a 600-pixel grid get 49 pixels each.
            If .RowCount <= 10 Then
                For rct = 0 To DGV1.Rows.Count - 1
                    .Rows(AktRow).Height = .Height / 10 - 1
                    AktRow = AktRow + 1
                Next

            Else
                rch = .RowCount
                For rct = 0 To DGV1.Rows.Count - 1
                    .Rows(AktRow).Height = .Height / rch - 1
                    AktRow = AktRow + 1
                Next
            End If


            .Columns(0).Width = .Width / 6 - 1
            .Columns(1).Width = .Width / 6 - 1
            .Columns(2).Width = .Width / 6 - 1
            .Columns(3).Width = .Width / 6 - 1
            .Columns(4).Width = .Width / 6 - 1
            .Columns(5).Width = .Width / 6 - 1

        End With
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        Dim AnwesendRec As DataView
        Dim UZTRec As DataView
        ' Cells past the last entry hold no name, so clicks on them do nothing.
        If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then Exit Sub

        If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Red Then
            UZTRec = New DataView(UAnwesendT)
            ' Quotes in the name are doubled so the RowFilter expression stays valid. The first
            ' matching record supplies the rowid to update.
            UZTRec.RowFilter = "ZeitName = '" & Replace(DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, "'", "''") & "'"
            AnwesendRec = UZTRec
            sqlite_cmd = SQLconn1.CreateCommand

            SQLconn1.Open()
            sqlite_cmd.CommandText = "update StaffTime set ZeitOut ='" & Format(Now, "dd.MM.yyyy HH:mm:ss") & "' where rowid= " & AnwesendRec(0).Item("rowid") & ""
            ' CreateTXT runs before the write and DeleteTXT after it, on both success and failure.
            Call CreateTXT()
            Try
                ' A failed write is shown, and the greeting is not.
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                Call DeleteTXT()
                SQLconn1.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Call DeleteTXT()

            SQLconn1.Close()

            LblHallo.Text = GetCaption(idLang, "TKBy")

            LblTime.Text = Format(Now, "HH:mm:ss")
            LblName.Text = AnwesendRec(0).Item("ZeitName")
            DGV1.Visible = False
            LblUeberschrift.Visible = False
            LblPresent.Visible = False
            LblHallo.Visible = True
            LblTime.Visible = True
            LblName.Visible = True
            ' Disabling and then enabling the timer restarts its countdown, so the greeting stays
            ' up for a full interval.
            TimerUnload.Enabled = False
            TimerUnload.Enabled = True
        Else
            UZTRec = New DataView(UZT)
            UZTRec.RowFilter = "Zeitname = '" & Replace(DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, "'", "''") & "'"
            AnwesendRec = UZTRec
            sqlite_cmd = SQLconn1.CreateCommand

            SQLconn1.Open()
            ' The new record gets ZeitIn set to now and an empty ZeitOut, which is the condition
            ' the load query selects on.
            sqlite_cmd.CommandText = "Insert Into StaffTime " & _
                "(ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut)" & _
                "values (" & AnwesendRec(0).Item("id") & ", '" & Replace(AnwesendRec(0).Item("Zeitname").ToString, "'", "''") & "', '" & Schichtw & "', '" & Format(Now, "dd.MM.yyyy HH:mm:ss") & "', '')"

            Call CreateTXT()
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                Call DeleteTXT()
                SQLconn1.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Call DeleteTXT()
            SQLconn1.Close()

            LblHallo.Text = GetCaption(idLang, "TKHi")

            LblTime.Text = Format(Now, "HH:mm:ss")
            If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Red Then
                LblName.Text = AnwesendRec(0).Item("ZeitName")
            Else
                LblName.Text = AnwesendRec(0).Item("ZeitName")

            End If
            DGV1.Visible = False
            LblUeberschrift.Visible = False
            LblPresent.Visible = False
            LblHallo.Visible = True
            LblTime.Visible = True
            LblName.Visible = True
            TimerUnload.Enabled = False
            TimerUnload.Enabled = True
        End If
    End Sub

    Private Sub BtCancel_Click(sender As Object, e As EventArgs) Handles BtCancel.Click
        ' The timer is stopped first so a pending tick does not close the form a second time.
        TimerUnload.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form when the interval ends, whether it is showing the grid or a greeting.
    ''' </summary>
    Private Sub TimerUnload_Tick(sender As Object, e As EventArgs) Handles TimerUnload.Tick
        Me.Close()
    End Sub
End Class
