<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm03Kalender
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
        Me.ButOK = New System.Windows.Forms.Button
        Me.lbDate = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.LblText = New System.Windows.Forms.Label
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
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
        'LblText
        '
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.ForeColor = System.Drawing.Color.White
        Me.LblText.Location = New System.Drawing.Point(0, 9)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(294, 35)
        Me.LblText.TabIndex = 6
        Me.LblText.Text = "LblText"
        Me.LblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(116, 97)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 7
        Me.MonthCalendar1.Visible = False
        '
        'Frm03Kalender
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(406, 336)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LblText)
        Me.Name = "Frm03Kalender"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm03Kalender"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents lbDate As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
End Class
