<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm04Discount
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
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButP = New System.Windows.Forms.Button()
        Me.ButP1 = New System.Windows.Forms.Button()
        Me.ButP2 = New System.Windows.Forms.Button()
        Me.ButWithout = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ButFrage = New System.Windows.Forms.Button()
        Me.LblNewPerzent = New System.Windows.Forms.Label()
        Me.LblDiscount = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButP
        '
        Me.ButP.BackColor = System.Drawing.Color.Red
        Me.ButP.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButP.Location = New System.Drawing.Point(25, 68)
        Me.ButP.Name = "ButP"
        Me.ButP.Size = New System.Drawing.Size(230, 140)
        Me.ButP.TabIndex = 0
        Me.ButP.Text = "ButP"
        Me.ButP.UseVisualStyleBackColor = False
        Me.ButP.Visible = False
        '
        'ButP1
        '
        Me.ButP1.BackColor = System.Drawing.Color.Red
        Me.ButP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButP1.Location = New System.Drawing.Point(280, 68)
        Me.ButP1.Name = "ButP1"
        Me.ButP1.Size = New System.Drawing.Size(230, 140)
        Me.ButP1.TabIndex = 1
        Me.ButP1.Text = "ButP1"
        Me.ButP1.UseVisualStyleBackColor = False
        Me.ButP1.Visible = False
        '
        'ButP2
        '
        Me.ButP2.BackColor = System.Drawing.Color.Red
        Me.ButP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButP2.Location = New System.Drawing.Point(535, 68)
        Me.ButP2.Name = "ButP2"
        Me.ButP2.Size = New System.Drawing.Size(230, 140)
        Me.ButP2.TabIndex = 2
        Me.ButP2.Text = "ButP2"
        Me.ButP2.UseVisualStyleBackColor = False
        Me.ButP2.Visible = False
        '
        'ButWithout
        '
        Me.ButWithout.BackColor = System.Drawing.Color.LimeGreen
        Me.ButWithout.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButWithout.Location = New System.Drawing.Point(25, 256)
        Me.ButWithout.Name = "ButWithout"
        Me.ButWithout.Size = New System.Drawing.Size(230, 140)
        Me.ButWithout.TabIndex = 3
        Me.ButWithout.Tag = "b018"
        Me.ButWithout.Text = "ButWithout"
        Me.ButWithout.UseVisualStyleBackColor = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClose.Location = New System.Drawing.Point(535, 256)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(230, 140)
        Me.ButClose.TabIndex = 4
        Me.ButClose.Tag = "j002"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'ButFrage
        '
        Me.ButFrage.BackColor = System.Drawing.Color.Gray
        Me.ButFrage.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButFrage.ForeColor = System.Drawing.Color.White
        Me.ButFrage.Location = New System.Drawing.Point(320, 275)
        Me.ButFrage.Name = "ButFrage"
        Me.ButFrage.Size = New System.Drawing.Size(148, 103)
        Me.ButFrage.TabIndex = 5
        Me.ButFrage.Text = "% ?"
        Me.ButFrage.UseVisualStyleBackColor = False
        Me.ButFrage.Visible = False
        '
        'LblNewPerzent
        '
        Me.LblNewPerzent.AutoSize = True
        Me.LblNewPerzent.Location = New System.Drawing.Point(345, 383)
        Me.LblNewPerzent.Name = "LblNewPerzent"
        Me.LblNewPerzent.Size = New System.Drawing.Size(75, 13)
        Me.LblNewPerzent.TabIndex = 6
        Me.LblNewPerzent.Text = "LblNewPerzent"
        Me.LblNewPerzent.Visible = False
        '
        'LblDiscount
        '
        Me.LblDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiscount.ForeColor = System.Drawing.Color.Red
        Me.LblDiscount.Location = New System.Drawing.Point(30, 14)
        Me.LblDiscount.Name = "LblDiscount"
        Me.LblDiscount.Size = New System.Drawing.Size(736, 40)
        Me.LblDiscount.TabIndex = 7
        Me.LblDiscount.Tag = "UI2"
        Me.LblDiscount.Text = "LblDiscount"
        Me.LblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm04Discount
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(799, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblDiscount)
        Me.Controls.Add(Me.LblNewPerzent)
        Me.Controls.Add(Me.ButFrage)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButWithout)
        Me.Controls.Add(Me.ButP2)
        Me.Controls.Add(Me.ButP1)
        Me.Controls.Add(Me.ButP)
        Me.Name = "Frm04Discount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALDATEC-Software Discount"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButP As System.Windows.Forms.Button
    Friend WithEvents ButP1 As System.Windows.Forms.Button
    Friend WithEvents ButP2 As System.Windows.Forms.Button
    Friend WithEvents ButWithout As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButFrage As System.Windows.Forms.Button
    Friend WithEvents LblNewPerzent As System.Windows.Forms.Label
    Friend WithEvents LblDiscount As System.Windows.Forms.Label
End Class
