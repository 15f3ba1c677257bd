<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm03Kalender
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.lbDate = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ButOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButOK.Location = New System.Drawing.Point(141, 241)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(135, 71)
        Me.ButOK.TabIndex = 2
        Me.ButOK.Text = "ButOK"
        Me.ButOK.UseVisualStyleBackColor = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.CalendarDimensions = New System.Drawing.Size(1, 2)
        Me.MonthCalendar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MonthCalendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 3
        Me.MonthCalendar1.Visible = False
        '
        'lbDate
        '
        Me.lbDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.ForeColor = System.Drawing.Color.White
        Me.lbDate.Location = New System.Drawing.Point(24, 97)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(221, 35)
        Me.lbDate.TabIndex = 4
        Me.lbDate.Text = "lbDate"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(251, 97)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 28)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "x"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.White
        Me.lblText.Location = New System.Drawing.Point(0, 9)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(294, 35)
        Me.lblText.TabIndex = 6
        Me.lblText.Text = "lblText"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm03Kalender
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(406, 336)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.lblText)
        Me.Name = "frm03Kalender"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm03Kalender"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
