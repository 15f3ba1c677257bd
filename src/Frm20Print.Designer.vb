<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm20Print
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PPC1 = New System.Windows.Forms.PrintPreviewControl()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SuspendLayout()
        '
        'PPC1
        '
        Me.PPC1.AutoZoom = False
        Me.PPC1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PPC1.Location = New System.Drawing.Point(0, 40)
        Me.PPC1.Name = "PPC1"
        Me.PPC1.Size = New System.Drawing.Size(399, 663)
        Me.PPC1.TabIndex = 0
        Me.PPC1.Zoom = 1.0R
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(0, 3)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(119, 31)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.Tag = "j002"
        Me.BtnClose.Text = "BtnClose"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'Frm20Print
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(399, 703)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.PPC1)
        Me.Name = "Frm20Print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm20Print"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PPC1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
