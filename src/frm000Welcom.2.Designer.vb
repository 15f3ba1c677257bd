<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm000Welcom
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCurr = New System.Windows.Forms.Label()
        Me.txtCurr = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.ButStart = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblWelcome
        '
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.ForeColor = System.Drawing.Color.White
        Me.lblWelcome.Location = New System.Drawing.Point(12, 22)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(566, 47)
        Me.lblWelcome.TabIndex = 0
        Me.lblWelcome.Tag = "will01"
        Me.lblWelcome.Text = "lblWelcome"
        Me.lblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(566, 47)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurr
        '
        Me.lblCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurr.ForeColor = System.Drawing.Color.White
        Me.lblCurr.Location = New System.Drawing.Point(40, 157)
        Me.lblCurr.Name = "lblCurr"
        Me.lblCurr.Size = New System.Drawing.Size(213, 27)
        Me.lblCurr.TabIndex = 2
        Me.lblCurr.Tag = "curr"
        Me.lblCurr.Text = "lblCurr"
        Me.lblCurr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCurr
        '
        Me.txtCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurr.Location = New System.Drawing.Point(269, 158)
        Me.txtCurr.MaxLength = 3
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Size = New System.Drawing.Size(45, 22)
        Me.txtCurr.TabIndex = 0
        Me.txtCurr.Text = "CUR"
        Me.txtCurr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(19, 207)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(559, 27)
        Me.lblName.TabIndex = 4
        Me.lblName.Tag = "will02"
        Me.lblName.Text = "lblName"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(247, 237)
        Me.txtUserName.MaxLength = 10
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(97, 22)
        Me.txtUserName.TabIndex = 1
        Me.txtUserName.Text = "txtUserName"
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPW
        '
        Me.lblPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPW.ForeColor = System.Drawing.Color.White
        Me.lblPW.Location = New System.Drawing.Point(12, 294)
        Me.lblPW.Name = "lblPW"
        Me.lblPW.Size = New System.Drawing.Size(559, 27)
        Me.lblPW.TabIndex = 6
        Me.lblPW.Tag = "will03"
        Me.lblPW.Text = "lblPW"
        Me.lblPW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW.Location = New System.Drawing.Point(258, 324)
        Me.txtPW.MaxLength = 6
        Me.txtPW.Name = "txtPW"
        Me.txtPW.Size = New System.Drawing.Size(70, 22)
        Me.txtPW.TabIndex = 2
        Me.txtPW.Text = "txtPW"
        Me.txtPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButStart
        '
        Me.ButStart.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButStart.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButStart.Location = New System.Drawing.Point(379, 384)
        Me.ButStart.Name = "ButStart"
        Me.ButStart.Size = New System.Drawing.Size(138, 43)
        Me.ButStart.TabIndex = 3
        Me.ButStart.Tag = "l145"
        Me.ButStart.Text = "ButStart"
        Me.ButStart.UseVisualStyleBackColor = True
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCancel.Location = New System.Drawing.Point(67, 384)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(138, 43)
        Me.ButCancel.TabIndex = 9
        Me.ButCancel.Tag = "b004"
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'frm000Welcom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(590, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButStart)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.lblPW)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtCurr)
        Me.Controls.Add(Me.lblCurr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWelcome)
        Me.Name = "frm000Welcom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm000Welcom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
