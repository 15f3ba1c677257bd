<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm04ShowDetailBill
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm04ShowDetailBill))
        Me.BtPrintScreen = New System.Windows.Forms.Button()
        Me.BtPrint = New System.Windows.Forms.Button()
        Me.BtCancel = New System.Windows.Forms.Button()
        Me.PPC1 = New System.Windows.Forms.PrintPreviewControl()
        Me.SuspendLayout()
        '
        'BtPrintScreen
        '
        Me.BtPrintScreen.Image = CType(resources.GetObject("BtPrintScreen.Image"), System.Drawing.Image)
        Me.BtPrintScreen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtPrintScreen.Location = New System.Drawing.Point(14, 670)
        Me.BtPrintScreen.Name = "BtPrintScreen"
        Me.BtPrintScreen.Size = New System.Drawing.Size(170, 67)
        Me.BtPrintScreen.TabIndex = 0
        Me.BtPrintScreen.Tag = "PrSc"
        Me.BtPrintScreen.Text = "BtPrintScreen"
        Me.BtPrintScreen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtPrintScreen.UseVisualStyleBackColor = True
        '
        'BtPrint
        '
        Me.BtPrint.Image = CType(resources.GetObject("BtPrint.Image"), System.Drawing.Image)
        Me.BtPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtPrint.Location = New System.Drawing.Point(222, 670)
        Me.BtPrint.Name = "BtPrint"
        Me.BtPrint.Size = New System.Drawing.Size(107, 67)
        Me.BtPrint.TabIndex = 1
        Me.BtPrint.Tag = "R4"
        Me.BtPrint.Text = "BtPrint"
        Me.BtPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtPrint.UseVisualStyleBackColor = True
        '
        'BtCancel
        '
        Me.BtCancel.Image = CType(resources.GetObject("BtCancel.Image"), System.Drawing.Image)
        Me.BtCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtCancel.Location = New System.Drawing.Point(352, 670)
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(107, 67)
        Me.BtCancel.TabIndex = 2
        Me.BtCancel.Tag = "b004"
        Me.BtCancel.Text = "BtCancel"
        Me.BtCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtCancel.UseVisualStyleBackColor = True
        '
        'PPC1
        '
        Me.PPC1.AutoZoom = False
        Me.PPC1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PPC1.Location = New System.Drawing.Point(0, 0)
        Me.PPC1.Name = "PPC1"
        Me.PPC1.Size = New System.Drawing.Size(548, 664)
        Me.PPC1.TabIndex = 3
        Me.PPC1.Zoom = 1.0R
        '
        'frm04ShowDetailBill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(548, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.PPC1)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.BtPrint)
        Me.Controls.Add(Me.BtPrintScreen)
        Me.Name = "frm04ShowDetailBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALDATEC Detail Bill"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
