<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm00Login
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
        Me.LblPW = New System.Windows.Forms.Label()
        Me.TxtPW = New System.Windows.Forms.TextBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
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
        'LblPW
        '
        Me.LblPW.Location = New System.Drawing.Point(12, 50)
        Me.LblPW.Name = "LblPW"
        Me.LblPW.Size = New System.Drawing.Size(300, 20)
        Me.LblPW.TabIndex = 1
        Me.LblPW.Tag = "will03"
        '
        'TxtPW
        '
        Me.TxtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.TxtPW.Location = New System.Drawing.Point(12, 73)
        Me.TxtPW.Name = "TxtPW"
        Me.TxtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPW.Size = New System.Drawing.Size(300, 29)
        Me.TxtPW.TabIndex = 2
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(12, 115)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(144, 45)
        Me.ButOK.TabIndex = 3
        Me.ButOK.Tag = "b017"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(168, 115)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(144, 45)
        Me.ButCancel.TabIndex = 4
        Me.ButCancel.Tag = "L38"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'Frm00Login
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(324, 172)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TxtPW)
        Me.Controls.Add(Me.LblPW)
        Me.Controls.Add(Me.LblLogger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm00Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblLogger As System.Windows.Forms.Label
    Friend WithEvents LblPW As System.Windows.Forms.Label
    Friend WithEvents TxtPW As System.Windows.Forms.TextBox
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
End Class
