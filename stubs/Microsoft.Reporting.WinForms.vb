' Plain stand-in for the Microsoft.Reporting.WinForms report viewer, which is not to be had here.
' It renders no .rdlc layout: RefreshReport shows as text the report's name, the parameters it was
' given and the rows of every data source, sub-report data included (SubreportProcessing is raised).

Namespace Global.Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        PrintLayout
    End Enum

    Public Enum ZoomMode
        Percent
    End Enum

    Public Class ReportParameter
        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Value = value
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String
    End Class

    Public Class ReportDataSource
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Value = dataSourceValue
        End Sub
        Public ReadOnly Property Name As String
        Public Property Value As Object
    End Class

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Implements IDisposable
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public ReadOnly Property Parameters As New List(Of ReportParameter)
        Public Event SubreportProcessing(sender As Object, e As SubreportProcessingEventArgs)

        Public Sub SetParameters(parameter As ReportParameter)
            Parameters.RemoveAll(Function(p) p.Name = parameter.Name)
            Parameters.Add(parameter)
        End Sub

        Friend Function Render() As String
            Dim text As New Text.StringBuilder(ReportEmbeddedResource & vbCrLf)
            For Each p In Parameters
                text.AppendLine(p.Name & ": " & p.Value)
            Next
            Dim subreport As New SubreportProcessingEventArgs
            ' Raised once per render here, with one shared argument, while the real LocalReport
            ' raises it for each sub-report it processes.
            RaiseEvent SubreportProcessing(Me, subreport)
            For Each source In DataSources.Concat(subreport.DataSources)
                text.AppendLine().AppendLine("[" & source.Name & "]")
                Dim table = TryCast(source.Value, DataTable)
                If table Is Nothing Then Continue For
                text.AppendLine(String.Join(vbTab, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each row As DataRow In table.Rows
                    text.AppendLine(String.Join(vbTab, row.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Return text.ToString()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            DataSources.Clear()
            Parameters.Clear()
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl
        Private ReadOnly Page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}

        Public Sub New()
            Controls.Add(Page)
        End Sub

        Public Property LocalReport As New LocalReport
        Public Property ShowRefreshButton As Boolean = True
        ''' <summary>
        ''' ZoomMode is only stored here; the real viewer zooms with it.
        ''' </summary>
        Public Property ZoomMode As ZoomMode

        Public Sub Reset()
            LocalReport = New LocalReport
            Page.Clear()
        End Sub

        ''' <summary>
        ''' Does nothing here.
        ''' </summary>
        Public Sub ResetPageSettings()
        End Sub

        ''' <summary>
        ''' The mode is ignored here; the real viewer switches to its print-layout view.
        ''' </summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
        End Sub

        Public Sub RefreshReport()
            Page.Text = LocalReport.Render()
        End Sub
    End Class
End Namespace
