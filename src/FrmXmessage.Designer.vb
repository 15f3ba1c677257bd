<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXmessage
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
        Me.components = New System.ComponentModel.Container()
        Me.LblTop = New System.Windows.Forms.Label()
        Me.LblDown = New System.Windows.Forms.Label()
        Me.ButYes = New System.Windows.Forms.Button()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOnlyYes = New System.Windows.Forms.Button()
        Me.MsgTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LblGrund = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblTop
        '
        Me.LblTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTop.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LblTop.Location = New System.Drawing.Point(0, 7)
        Me.LblTop.Name = "LblTop"
        Me.LblTop.Size = New System.Drawing.Size(410, 64)
        Me.LblTop.TabIndex = 0
        Me.LblTop.Text = "LblTop"
        Me.LblTop.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblTop.Visible = False
        '
        'LblDown
        '
        Me.LblDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDown.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LblDown.Location = New System.Drawing.Point(0, 173)
        Me.LblDown.Name = "LblDown"
        Me.LblDown.Size = New System.Drawing.Size(410, 37)
        Me.LblDown.TabIndex = 1
        Me.LblDown.Text = "LblDown"
        Me.LblDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblDown.Visible = False
        '
        'ButYes
        '
        Me.ButYes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButYes.Location = New System.Drawing.Point(12, 72)
        Me.ButYes.Name = "ButYes"
        Me.ButYes.Size = New System.Drawing.Size(150, 100)
        Me.ButYes.TabIndex = 1
        Me.ButYes.Text = "ButYes"
        Me.ButYes.UseVisualStyleBackColor = False
        Me.ButYes.Visible = False
        '
        'ButNo
        '
        Me.ButNo.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButNo.Location = New System.Drawing.Point(249, 72)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(150, 100)
        Me.ButNo.TabIndex = 0
        Me.ButNo.Text = "ButNo"
        Me.ButNo.UseVisualStyleBackColor = False
        Me.ButNo.Visible = False
        '
        'ButOnlyYes
        '
        Me.ButOnlyYes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButOnlyYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButOnlyYes.Location = New System.Drawing.Point(137, 72)
        Me.ButOnlyYes.Name = "ButOnlyYes"
        Me.ButOnlyYes.Size = New System.Drawing.Size(150, 100)
        Me.ButOnlyYes.TabIndex = 3
        Me.ButOnlyYes.Text = "ButOnlyYes"
        Me.ButOnlyYes.UseVisualStyleBackColor = False
        Me.ButOnlyYes.Visible = False
        '
        'LblGrund
        '
        Me.LblGrund.AutoSize = True
        Me.LblGrund.Location = New System.Drawing.Point(2, 141)
        Me.LblGrund.Name = "LblGrund"
        Me.LblGrund.Size = New System.Drawing.Size(46, 13)
        Me.LblGrund.TabIndex = 5
        Me.LblGrund.Text = "LblGrund"
        Me.LblGrund.Visible = False
        '
        'FrmXmessage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(411, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblGrund)
        Me.Controls.Add(Me.ButOnlyYes)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButYes)
        Me.Controls.Add(Me.LblDown)
        Me.Controls.Add(Me.LblTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmXmessage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmXmessage"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTop As System.Windows.Forms.Label
    Friend WithEvents LblDown As System.Windows.Forms.Label
    Friend WithEvents ButYes As System.Windows.Forms.Button
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOnlyYes As System.Windows.Forms.Button
    Friend WithEvents MsgTimer As System.Windows.Forms.Timer
    Friend WithEvents LblGrund As System.Windows.Forms.Label
End Class
