<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm000Welcom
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
        Me.LblWelcome = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblCurr = New System.Windows.Forms.Label()
        Me.TxtCurr = New System.Windows.Forms.TextBox()
        Me.LblName = New System.Windows.Forms.Label()
        Me.TxtUserName = New System.Windows.Forms.TextBox()
        Me.LblPW = New System.Windows.Forms.Label()
        Me.TxtPW = New System.Windows.Forms.TextBox()
        Me.ButStart = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblWelcome
        '
        Me.LblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWelcome.ForeColor = System.Drawing.Color.White
        Me.LblWelcome.Location = New System.Drawing.Point(12, 22)
        Me.LblWelcome.Name = "LblWelcome"
        Me.LblWelcome.Size = New System.Drawing.Size(566, 47)
        Me.LblWelcome.TabIndex = 0
        Me.LblWelcome.Tag = "will01"
        Me.LblWelcome.Text = "LblWelcome"
        Me.LblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'LblCurr
        '
        Me.LblCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurr.ForeColor = System.Drawing.Color.White
        Me.LblCurr.Location = New System.Drawing.Point(40, 157)
        Me.LblCurr.Name = "LblCurr"
        Me.LblCurr.Size = New System.Drawing.Size(213, 27)
        Me.LblCurr.TabIndex = 2
        Me.LblCurr.Tag = "curr"
        Me.LblCurr.Text = "LblCurr"
        Me.LblCurr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCurr
        '
        Me.TxtCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurr.Location = New System.Drawing.Point(269, 158)
        Me.TxtCurr.MaxLength = 3
        Me.TxtCurr.Name = "TxtCurr"
        Me.TxtCurr.Size = New System.Drawing.Size(45, 22)
        Me.TxtCurr.TabIndex = 0
        Me.TxtCurr.Text = "CUR"
        Me.TxtCurr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblName
        '
        Me.LblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.ForeColor = System.Drawing.Color.White
        Me.LblName.Location = New System.Drawing.Point(19, 207)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(559, 27)
        Me.LblName.TabIndex = 4
        Me.LblName.Tag = "will02"
        Me.LblName.Text = "LblName"
        Me.LblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUserName
        '
        Me.TxtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUserName.Location = New System.Drawing.Point(247, 237)
        Me.TxtUserName.MaxLength = 10
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(97, 22)
        Me.TxtUserName.TabIndex = 1
        Me.TxtUserName.Text = "TxtUserName"
        Me.TxtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblPW
        '
        Me.LblPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPW.ForeColor = System.Drawing.Color.White
        Me.LblPW.Location = New System.Drawing.Point(12, 294)
        Me.LblPW.Name = "LblPW"
        Me.LblPW.Size = New System.Drawing.Size(559, 27)
        Me.LblPW.TabIndex = 6
        Me.LblPW.Tag = "will03"
        Me.LblPW.Text = "LblPW"
        Me.LblPW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPW
        '
        Me.TxtPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPW.Location = New System.Drawing.Point(258, 324)
        Me.TxtPW.MaxLength = 6
        Me.TxtPW.Name = "TxtPW"
        Me.TxtPW.Size = New System.Drawing.Size(70, 22)
        Me.TxtPW.TabIndex = 2
        Me.TxtPW.Text = "TxtPW"
        Me.TxtPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Frm000Welcom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Blue
        Me.ClientSize = New System.Drawing.Size(590, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButStart)
        Me.Controls.Add(Me.TxtPW)
        Me.Controls.Add(Me.LblPW)
        Me.Controls.Add(Me.TxtUserName)
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.TxtCurr)
        Me.Controls.Add(Me.LblCurr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblWelcome)
        Me.Name = "Frm000Welcom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm000Welcom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblWelcome As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblCurr As System.Windows.Forms.Label
    Friend WithEvents TxtCurr As System.Windows.Forms.TextBox
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents LblPW As System.Windows.Forms.Label
    Friend WithEvents TxtPW As System.Windows.Forms.TextBox
    Friend WithEvents ButStart As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
End Class
