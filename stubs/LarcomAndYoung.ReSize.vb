' Stand-in for the LarcomAndYoung.Windows.Forms.ReSize component, which is not to be had here.
' It scales the host's controls (bounds and font) by the host's size against its initial size, and
' centres the host form on load when asked.
Imports System.ComponentModel

Namespace Global.LarcomAndYoung.Windows.Forms

    Public Class ReSize
        Inherits Component
        Private Host As Control
        Private ReadOnly Original As New Dictionary(Of Control, Tuple(Of Rectangle, Single))

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property About As Object
        Public Property AutoCenterFormOnLoad As Boolean
        Public Property Enabled As Boolean = True
        Public Property InitialHostContainerWidth As Double
        Public Property InitialHostContainerHeight As Double
        Public Property Tag As Object

        Public Property HostContainer As Control
            Get
                Return Host
            End Get
            Set(value As Control)
                Host = value
                AddHandler Host.HandleCreated, AddressOf HostCreated
                AddHandler Host.Resize, Sub() ScaleControls()
            End Set
        End Property

        Private Sub HostCreated(sender As Object, e As EventArgs)
            Remember(Host)
            If AutoCenterFormOnLoad AndAlso TypeOf Host Is Form Then
                Dim area = Screen.FromControl(Host).WorkingArea
                Host.Location = New Point(area.Left + (area.Width - Host.Width) \ 2, area.Top + (area.Height - Host.Height) \ 2)
            End If
            ScaleControls()
        End Sub

        Private Sub Remember(parent As Control)
            For Each c As Control In parent.Controls
                If Not Original.ContainsKey(c) Then Original(c) = Tuple.Create(c.Bounds, c.Font.Size)
                Remember(c)
            Next
        End Sub

        Private Sub ScaleControls()
            If Not Enabled OrElse Original.Count = 0 OrElse InitialHostContainerWidth <= 0 OrElse InitialHostContainerHeight <= 0 Then Return
            Dim fx = Host.ClientSize.Width / InitialHostContainerWidth
            Dim fy = Host.ClientSize.Height / InitialHostContainerHeight
            If fx <= 0 OrElse fy <= 0 Then Return
            For Each entry In Original
                Dim r = entry.Value.Item1
                entry.Key.Bounds = New Rectangle(CInt(r.X * fx), CInt(r.Y * fy), CInt(r.Width * fx), CInt(r.Height * fy))
                entry.Key.Font = New Font(entry.Key.Font.FontFamily, CSng(entry.Value.Item2 * Math.Min(fx, fy)), entry.Key.Font.Style)
            Next
        End Sub
    End Class
End Namespace
