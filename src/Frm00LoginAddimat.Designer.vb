<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm00LoginAddimat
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblLogger = New System.Windows.Forms.Label()
        Me.ButAdmin = New System.Windows.Forms.Button()
        Me.ButTable = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblLogger
        '
        Me.LblLogger.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblLogger.Location = New System.Drawing.Point(12, 9)
        Me.LblLogger.Name = "LblLogger"
        Me.LblLogger.Size = New System.Drawing.Size(300, 30)
        Me.LblLogger.TabIndex = 0
        Me.LblLogger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButAdmin
        '
        Me.ButAdmin.Location = New System.Drawing.Point(12, 50)
        Me.ButAdmin.Name = "ButAdmin"
        Me.ButAdmin.Size = New System.Drawing.Size(144, 45)
        Me.ButAdmin.TabIndex = 1
        Me.ButAdmin.Tag = "a001"
        Me.ButAdmin.UseVisualStyleBackColor = True
        '
        'ButTable
        '
        Me.ButTable.Location = New System.Drawing.Point(168, 50)
        Me.ButTable.Name = "ButTable"
        Me.ButTable.Size = New System.Drawing.Size(144, 45)
        Me.ButTable.TabIndex = 2
        Me.ButTable.Tag = "LGOrder"
        Me.ButTable.UseVisualStyleBackColor = True
        '
        'Frm00LoginAddimat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 107)
        Me.Controls.Add(Me.ButTable)
        Me.Controls.Add(Me.ButAdmin)
        Me.Controls.Add(Me.LblLogger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm00LoginAddimat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblLogger As System.Windows.Forms.Label
    Friend WithEvents ButAdmin As System.Windows.Forms.Button
    Friend WithEvents ButTable As System.Windows.Forms.Button
End Class
