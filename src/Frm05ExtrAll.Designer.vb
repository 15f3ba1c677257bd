<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05ExtrAll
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblNum = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Txt2Sprache = New System.Windows.Forms.TextBox()
        Me.Txt1Sprache = New System.Windows.Forms.TextBox()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.DGVExtr1 = New System.Windows.Forms.DataGridView()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButNew = New System.Windows.Forms.Button()
        Me.ButEdit = New System.Windows.Forms.Button()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.LblText = New System.Windows.Forms.Label()
        Me.LblID = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNum
        '
        Me.LblNum.AutoSize = True
        Me.LblNum.Location = New System.Drawing.Point(723, 219)
        Me.LblNum.Name = "LblNum"
        Me.LblNum.Size = New System.Drawing.Size(39, 13)
        Me.LblNum.TabIndex = 50
        Me.LblNum.Text = "LblNum"
        Me.LblNum.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Txt2Sprache)
        Me.GroupBox1.Controls.Add(Me.Txt1Sprache)
        Me.GroupBox1.Controls.Add(Me.ButSave)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 432)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 52)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'Txt2Sprache
        '
        Me.Txt2Sprache.Location = New System.Drawing.Point(362, 20)
        Me.Txt2Sprache.Name = "Txt2Sprache"
        Me.Txt2Sprache.Size = New System.Drawing.Size(180, 20)
        Me.Txt2Sprache.TabIndex = 30
        '
        'Txt1Sprache
        '
        Me.Txt1Sprache.Location = New System.Drawing.Point(115, 20)
        Me.Txt1Sprache.Name = "Txt1Sprache"
        Me.Txt1Sprache.Size = New System.Drawing.Size(180, 20)
        Me.Txt1Sprache.TabIndex = 29
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Silver
        Me.ButSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButSave.Location = New System.Drawing.Point(616, 12)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(131, 35)
        Me.ButSave.TabIndex = 31
        Me.ButSave.Tag = "b002"
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'DGVExtr1
        '
        Me.DGVExtr1.AllowUserToAddRows = False
        Me.DGVExtr1.AllowUserToDeleteRows = False
        Me.DGVExtr1.AllowUserToResizeColumns = False
        Me.DGVExtr1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVExtr1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVExtr1.Location = New System.Drawing.Point(27, 36)
        Me.DGVExtr1.MultiSelect = False
        Me.DGVExtr1.Name = "DGVExtr1"
        Me.DGVExtr1.ReadOnly = True
        Me.DGVExtr1.RowHeadersVisible = False
        Me.DGVExtr1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVExtr1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVExtr1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVExtr1.Size = New System.Drawing.Size(584, 396)
        Me.DGVExtr1.TabIndex = 48
        Me.DGVExtr1.TabStop = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.Silver
        Me.ButClose.Location = New System.Drawing.Point(628, 388)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(131, 35)
        Me.ButClose.TabIndex = 47
        Me.ButClose.Tag = "b004"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(765, 32)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButNew
        '
        Me.ButNew.BackColor = System.Drawing.Color.Silver
        Me.ButNew.Location = New System.Drawing.Point(628, 64)
        Me.ButNew.Name = "ButNew"
        Me.ButNew.Size = New System.Drawing.Size(131, 35)
        Me.ButNew.TabIndex = 45
        Me.ButNew.Tag = "b001"
        Me.ButNew.Text = "ButNew"
        Me.ButNew.UseVisualStyleBackColor = False
        '
        'ButEdit
        '
        Me.ButEdit.BackColor = System.Drawing.Color.Silver
        Me.ButEdit.Location = New System.Drawing.Point(628, 105)
        Me.ButEdit.Name = "ButEdit"
        Me.ButEdit.Size = New System.Drawing.Size(131, 35)
        Me.ButEdit.TabIndex = 44
        Me.ButEdit.Tag = "b003"
        Me.ButEdit.Text = "ButEdit"
        Me.ButEdit.UseVisualStyleBackColor = False
        '
        'ButDelete
        '
        Me.ButDelete.BackColor = System.Drawing.Color.Silver
        Me.ButDelete.Location = New System.Drawing.Point(628, 146)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(131, 35)
        Me.ButDelete.TabIndex = 43
        Me.ButDelete.Tag = "b005"
        Me.ButDelete.Text = "ButDelete"
        Me.ButDelete.UseVisualStyleBackColor = False
        '
        'LblText
        '
        Me.LblText.AutoSize = True
        Me.LblText.Location = New System.Drawing.Point(723, 197)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(38, 13)
        Me.LblText.TabIndex = 42
        Me.LblText.Text = "LblText"
        Me.LblText.Visible = False
        '
        'LblID
        '
        Me.LblID.AutoSize = True
        Me.LblID.Location = New System.Drawing.Point(720, 244)
        Me.LblID.Name = "LblID"
        Me.LblID.Size = New System.Drawing.Size(28, 13)
        Me.LblID.TabIndex = 51
        Me.LblID.Text = "LblID"
        Me.LblID.Visible = False
        '
        'Frm05ExtrAll
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(771, 485)
        Me.Controls.Add(Me.LblID)
        Me.Controls.Add(Me.LblNum)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGVExtr1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButNew)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.LblText)
        Me.Name = "Frm05ExtrAll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software ExtrAll"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblNum As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt2Sprache As System.Windows.Forms.TextBox
    Friend WithEvents Txt1Sprache As System.Windows.Forms.TextBox
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Private WithEvents DGVExtr1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButNew As System.Windows.Forms.Button
    Friend WithEvents ButEdit As System.Windows.Forms.Button
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
End Class
