<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr05ChangeAcc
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
        Me.ButClose = New System.Windows.Forms.Button()
        Me.DGVAcc = New System.Windows.Forms.DataGridView()
        Me.GroupBoxAcc = New System.Windows.Forms.GroupBox()
        Me.TxtAccount = New System.Windows.Forms.TextBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.LblDoppel = New System.Windows.Forms.Label()
        Me.LblNr = New System.Windows.Forms.Label()
        CType(Me.DGVAcc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAcc.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.Silver
        Me.ButClose.Location = New System.Drawing.Point(86, 503)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(131, 35)
        Me.ButClose.TabIndex = 35
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'DGVAcc
        '
        Me.DGVAcc.AllowUserToAddRows = False
        Me.DGVAcc.AllowUserToDeleteRows = False
        Me.DGVAcc.AllowUserToOrderColumns = True
        Me.DGVAcc.AllowUserToResizeColumns = False
        Me.DGVAcc.AllowUserToResizeRows = False
        Me.DGVAcc.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGVAcc.ColumnHeadersVisible = False
        Me.DGVAcc.Location = New System.Drawing.Point(52, 25)
        Me.DGVAcc.MultiSelect = False
        Me.DGVAcc.Name = "DGVAcc"
        Me.DGVAcc.ReadOnly = True
        Me.DGVAcc.RowHeadersVisible = False
        Me.DGVAcc.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGVAcc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAcc.Size = New System.Drawing.Size(196, 449)
        Me.DGVAcc.TabIndex = 37
        '
        'GroupBoxAcc
        '
        Me.GroupBoxAcc.BackColor = System.Drawing.Color.Red
        Me.GroupBoxAcc.Controls.Add(Me.TxtAccount)
        Me.GroupBoxAcc.Controls.Add(Me.ButCancel)
        Me.GroupBoxAcc.Controls.Add(Me.ButSave)
        Me.GroupBoxAcc.ForeColor = System.Drawing.Color.White
        Me.GroupBoxAcc.Location = New System.Drawing.Point(4, 480)
        Me.GroupBoxAcc.Name = "GroupBoxAcc"
        Me.GroupBoxAcc.Size = New System.Drawing.Size(287, 79)
        Me.GroupBoxAcc.TabIndex = 38
        Me.GroupBoxAcc.TabStop = False
        Me.GroupBoxAcc.Text = "GroupBoxAcc"
        Me.GroupBoxAcc.Visible = False
        '
        'TxtAccount
        '
        Me.TxtAccount.Location = New System.Drawing.Point(6, 31)
        Me.TxtAccount.MaxLength = 20
        Me.TxtAccount.Name = "TxtAccount"
        Me.TxtAccount.Size = New System.Drawing.Size(155, 20)
        Me.TxtAccount.TabIndex = 39
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.Color.Silver
        Me.ButCancel.ForeColor = System.Drawing.Color.Black
        Me.ButCancel.Location = New System.Drawing.Point(176, 45)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(105, 22)
        Me.ButCancel.TabIndex = 38
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Silver
        Me.ButSave.ForeColor = System.Drawing.Color.Black
        Me.ButSave.Location = New System.Drawing.Point(176, 17)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(105, 22)
        Me.ButSave.TabIndex = 37
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'LblDoppel
        '
        Me.LblDoppel.ForeColor = System.Drawing.Color.Green
        Me.LblDoppel.Location = New System.Drawing.Point(1, 0)
        Me.LblDoppel.Name = "LblDoppel"
        Me.LblDoppel.Size = New System.Drawing.Size(291, 25)
        Me.LblDoppel.TabIndex = 39
        Me.LblDoppel.Text = "LblDoppel"
        Me.LblDoppel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNr
        '
        Me.LblNr.AutoSize = True
        Me.LblNr.Location = New System.Drawing.Point(12, 403)
        Me.LblNr.Name = "LblNr"
        Me.LblNr.Size = New System.Drawing.Size(28, 13)
        Me.LblNr.TabIndex = 40
        Me.LblNr.Text = "LblNr"
        Me.LblNr.Visible = False
        '
        'Fr05ChangeAcc
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(292, 564)
        Me.Controls.Add(Me.LblNr)
        Me.Controls.Add(Me.LblDoppel)
        Me.Controls.Add(Me.GroupBoxAcc)
        Me.Controls.Add(Me.DGVAcc)
        Me.Controls.Add(Me.ButClose)
        Me.Name = "Fr05ChangeAcc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software"
        CType(Me.DGVAcc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAcc.ResumeLayout(False)
        Me.GroupBoxAcc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents DGVAcc As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxAcc As System.Windows.Forms.GroupBox
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents TxtAccount As System.Windows.Forms.TextBox
    Friend WithEvents LblDoppel As System.Windows.Forms.Label
    Friend WithEvents LblNr As System.Windows.Forms.Label
End Class
