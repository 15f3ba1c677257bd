' Shows staff names as a touch grid, six per row, so each person can clock in or out for the
' current shift value Schichtw. On load it builds the query for open StaffTime entries, loads
' attendance, then lays out the grid from UZT and styles present people with BesetztCell's style.
' Clicking a red cell stamps ZeitOut on that person's open entry, while any other non-empty cell
' inserts a new entry with an empty ZeitOut. After either write the grid gives way to a greeting
' with name and time, and TimerUnload closes the form.
Imports System.Data.SQLite
Public Class frm01SelPersonTime

    Private Sub frm01SelPersonTime_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ModFunctions.captionX(Me)
        getSchichtw()

        ' An entry counts as open while ZeitOut is still the empty string, which is exactly what
        ' the insert in DGV1_CellClick writes.
        SQL = "SELECT StaffTime.rowid, StaffTime.ZeitID, StaffTime.ZeitName FROM StaffTime WHERE (((StaffTime.ZeitOut) = " & "''" & ") AND ((StaffTime.ZeitDatum)=" & "'" & Schichtw & "'" & "))"

        FillUAnwesend()

        FillGrid()

        ' Making the first cell current and deselecting it after resizing leaves the grid with no
        ' highlighted cell.
        DGV1.Rows(0).Cells(0).Selected = True
        ResizeMich()
        DGV1.CurrentCell.Selected = False
        DGV1.Visible = True
        lblUeberschrift.Visible = True
        lblPresent.Visible = True
        lblHallo.Visible = False
        lblTime.Visible = False
        lblName.Visible = False
        ' The timer starts on load, so the form closes after one interval even if nobody taps a
        ' name.
        TimerUnload.Enabled = True


    End Sub

    Public Sub FillGrid()
        Dim UAnwesendV As New DataView(UAnwesendT)
        Dim zaehler As Integer = -1
        Dim ZeilenC As Integer
        Dim SpaltenC As Integer
        Dim MLRowCount As String

        Dim ZeilenCI As Integer
        Dim ZeilenCD As Integer
        With DGV1

            .Rows.Clear()
            ' The quotient is kept as text so its integer and fractional parts can be split, e.g.
            ' 13 people give "2,1666…" or "2.1666…" depending on culture.
            MLRowCount = UZT.Rows.Count / 6
            If InStr(1, MLRowCount, ",") > 0 _
                Or InStr(1, MLRowCount, ".") > 0 Then
                ' Only one separator occurs, so the other InStr returns 0 and the Or yields the
                ' separator's position.
                ZeilenCI = InStr(1, MLRowCount, ",") Or InStr(1, MLRowCount, ".")
                ZeilenCD = Len(MLRowCount)
                ' For 13 people this gives 2 full rows plus 1 for the remainder, so 3 rows; an
                ' exact quotient such as 12/6 takes the Else branch.
                ZeilenC = Strings.Left(MLRowCount, ZeilenCI - 1)
                SpaltenC = IIf(Strings.Right(MLRowCount, ZeilenCD - ZeilenCI) > 0, 1, 0)

                .RowCount = ZeilenC + SpaltenC
            Else
                .RowCount = UZT.Rows.Count / 6
            End If
            .ColumnCount = 6
            'Welche Personen können eingeloggt werden
            ZeilenC = 0
            SpaltenC = 0
            For I As Integer = 0 To UZT.Rows.Count - 1
                zaehler += 1

                UZR = UZT.Rows(zaehler)

                .Rows(ZeilenC).Cells(SpaltenC).Value = UZR("Zeitname")
                ' These sizes are provisional; ResizeMich recomputes heights and widths right
                ' after FillGrid on load.
                .Rows(ZeilenC).Height = .Height / 12 - 0.1
                .Columns(SpaltenC).Width = .Width / 6 - 0.1
                'für welche Personen wird schon eingecheckt
                UAnwesendV.RowFilter = "ZeitID = '" & UZR("id") & "'"

                If UAnwesendV.Count > 0 Then
                    .Rows(ZeilenC).Cells(SpaltenC).Style = BesetztCell.Style
                End If

                If SpaltenC = 5 Then
                    SpaltenC = 0
                    ZeilenC = ZeilenC + 1
                Else
                    SpaltenC += 1
                End If
            Next
        End With
    End Sub

    Public Sub ResizeMich()

        With DGV1

            Dim I As Integer


            Dim ML As Integer
            Dim Zeilen As Integer

            ' Up to ten rows each get a tenth of the grid height, so short lists keep large tiles;
            ' more rows share the height equally, e.g. 20 rows at 400 px give 19 px each.
            If .RowCount <= 10 Then

                For I = 0 To DGV1.Rows.Count - 1
                    .Rows(ML).Height = (.Height / 10 - 1)
                    ML = ML + 1
                Next
            Else
                Zeilen = .RowCount

                For I = 0 To DGV1.Rows.Count - 1
                    .Rows(ML).Height = (.Height / Zeilen) - 1
                    ML = ML + 1
                Next
            End If

            .Columns(0).Width = (.Width / 6) - 1
            .Columns(1).Width = (.Width / 6) - 1
            .Columns(2).Width = (.Width / 6) - 1
            .Columns(3).Width = (.Width / 6) - 1
            .Columns(4).Width = (.Width / 6) - 1
            .Columns(5).Width = (.Width / 6) - 1

        End With
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' Unused cells at the end of the last row have no value, so clicks on them do nothing.
        If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then Exit Sub
        ' Red back colour is what marks a person as present, so it decides between clocking out
        ' and clocking in.
        If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Red Then

            'Person Abmelden
            Dim UAnwesendV As New DataView(UAnwesendT)

            ' Quotes in the name are doubled so the filter expression stays valid; the first open
            ' entry for that name is used.
            UAnwesendV.RowFilter = "ZeitName = '" & Replace(DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & "", "'", "''") & "'"
            sqlite_cmd = SQLconn1.CreateCommand
            SQLconn1.Open()
            sqlite_cmd.CommandText = "update StaffTime set ZeitOut ='" & Format(Now, "dd.MM.yyyy HH:mm:ss") & "' where rowid= " & UAnwesendV(0)("rowid") & ""
            ' CreateTXT precedes the command and DeleteTXT follows it on both the success and the
            ' error path, and the connection is closed on both paths too.
            CreateTXT()
            '-----
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            '-----
            DeleteTXT()
            SQLconn1.Close()

            lblHallo.Text = getCaption(idLang, "TKBy")
            lblTime.Text = Format(Now, "HH:mm:ss")

            lblName.Text = UAnwesendV(0)("ZeitName")

            DGV1.Visible = False
            lblUeberschrift.Visible = False
            lblPresent.Visible = False
            lblHallo.Visible = True
            lblTime.Visible = True
            lblName.Visible = True

            ' Switching the timer off and on restarts its interval, so the greeting stays visible
            ' for a full period.
            TimerUnload.Enabled = False
            TimerUnload.Enabled = True

        Else
            'Person einchecken
            Dim UZTDV As New DataView(UZT)
            UZTDV.RowFilter = "Zeitname = '" & Replace(DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & "", "'", "''") & "'"
            sqlite_cmd = SQLconn1.CreateCommand
            SQLconn1.Open()
            ' ZeitIn uses the same dd.MM.yyyy HH:mm:ss format as ZeitOut, and the empty ZeitOut
            ' marks the entry as open.
            sqlite_cmd.CommandText = "Insert Into StaffTime (ZeitID, ZeitName, ZeitDatum, ZeitIn, ZeitOut)" _
            & "values (" & UZTDV(0)("id") & ", '" & Replace(UZTDV(0)("Zeitname").ToString, "'", "''") & "', '" & Schichtw & "', '" & Format(Now, "dd.MM.yyyy HH:mm:ss") & "', '')"

            CreateTXT()
            '-----
            Try
                sqlite_cmd.ExecuteNonQuery()
            Catch ex As Exception
                DeleteTXT()
                SQLconn1.Close()
                MsgBox(ex.Message)
                Exit Sub
            End Try
            '-----
            DeleteTXT()

            SQLconn1.Close()

            lblHallo.Text = getCaption(idLang, "TKHi")
            lblTime.Text = Format(Now, "HH:mm:ss")
            If DGV1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Red Then
                lblName.Text = UZTDV(0)("ZeitName")
            Else
                lblName.Text = UZTDV(0)("ZeitName")
            End If
            DGV1.Visible = False
            lblUeberschrift.Visible = False
            lblPresent.Visible = False
            lblHallo.Visible = True
            lblTime.Visible = True
            lblName.Visible = True
            TimerUnload.Enabled = False
            TimerUnload.Enabled = True

        End If
    End Sub

    Private Sub BtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancel.Click
        ' The timer is stopped first so it cannot tick once the form has begun closing.
        TimerUnload.Enabled = False
        Me.Close()
    End Sub

    Private Sub TimerUnload_Tick(sender As Object, e As EventArgs) Handles TimerUnload.Tick
        Me.Close()
    End Sub
End Class
