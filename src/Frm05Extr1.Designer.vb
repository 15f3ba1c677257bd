<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05Extr1
    Inherits System.Windows.Forms.Form

    'Form überschreibt Dispose zum Bereinigen der Komponentenliste.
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
        Me.LblTab = New System.Windows.Forms.Label()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.ButEdit = New System.Windows.Forms.Button()
        Me.ButNew = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.DGVExtr1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Txt2Sprache = New System.Windows.Forms.TextBox()
        Me.Txt1Sprache = New System.Windows.Forms.TextBox()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.Lblnew = New System.Windows.Forms.Label()
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTab
        '
        Me.LblTab.AutoSize = True
        Me.LblTab.Location = New System.Drawing.Point(723, 195)
        Me.LblTab.Name = "LblTab"
        Me.LblTab.Size = New System.Drawing.Size(36, 13)
        Me.LblTab.TabIndex = 0
        Me.LblTab.Text = "LblTab"
        Me.LblTab.Visible = False
        '
        'ButDelete
        '
        Me.ButDelete.BackColor = System.Drawing.Color.Silver
        Me.ButDelete.Location = New System.Drawing.Point(628, 144)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(131, 35)
        Me.ButDelete.TabIndex = 22
        Me.ButDelete.Tag = "b005"
        Me.ButDelete.Text = "ButDelete"
        Me.ButDelete.UseVisualStyleBackColor = False
        '
        'ButEdit
        '
        Me.ButEdit.BackColor = System.Drawing.Color.Silver
        Me.ButEdit.Location = New System.Drawing.Point(628, 103)
        Me.ButEdit.Name = "ButEdit"
        Me.ButEdit.Size = New System.Drawing.Size(131, 35)
        Me.ButEdit.TabIndex = 23
        Me.ButEdit.Tag = "b003"
        Me.ButEdit.Text = "ButEdit"
        Me.ButEdit.UseVisualStyleBackColor = False
        '
        'ButNew
        '
        Me.ButNew.BackColor = System.Drawing.Color.Silver
        Me.ButNew.Location = New System.Drawing.Point(628, 62)
        Me.ButNew.Name = "ButNew"
        Me.ButNew.Size = New System.Drawing.Size(131, 35)
        Me.ButNew.TabIndex = 24
        Me.ButNew.Tag = "b001"
        Me.ButNew.Text = "ButNew"
        Me.ButNew.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(765, 32)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.Silver
        Me.ButClose.Location = New System.Drawing.Point(628, 386)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(131, 35)
        Me.ButClose.TabIndex = 26
        Me.ButClose.Tag = "b004"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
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
        Me.DGVExtr1.Location = New System.Drawing.Point(27, 34)
        Me.DGVExtr1.MultiSelect = False
        Me.DGVExtr1.Name = "DGVExtr1"
        Me.DGVExtr1.ReadOnly = True
        Me.DGVExtr1.RowHeadersVisible = False
        Me.DGVExtr1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVExtr1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVExtr1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVExtr1.Size = New System.Drawing.Size(584, 396)
        Me.DGVExtr1.TabIndex = 39
        Me.DGVExtr1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Red
        Me.GroupBox1.Controls.Add(Me.Txt2Sprache)
        Me.GroupBox1.Controls.Add(Me.Txt1Sprache)
        Me.GroupBox1.Controls.Add(Me.TxtID)
        Me.GroupBox1.Controls.Add(Me.ButSave)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 430)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 52)
        Me.GroupBox1.TabIndex = 40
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
        'TxtID
        '
        Me.TxtID.Location = New System.Drawing.Point(29, 20)
        Me.TxtID.Name = "TxtID"
        Me.TxtID.Size = New System.Drawing.Size(50, 20)
        Me.TxtID.TabIndex = 28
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
        'Lblnew
        '
        Me.Lblnew.AutoSize = True
        Me.Lblnew.Location = New System.Drawing.Point(723, 217)
        Me.Lblnew.Name = "Lblnew"
        Me.Lblnew.Size = New System.Drawing.Size(37, 13)
        Me.Lblnew.TabIndex = 41
        Me.Lblnew.Text = "Lblnew"
        Me.Lblnew.Visible = False
        '
        'Frm05Extr1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.SandyBrown
        Me.ClientSize = New System.Drawing.Size(771, 485)
        Me.Controls.Add(Me.Lblnew)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGVExtr1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButNew)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.LblTab)
        Me.Name = "Frm05Extr1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Extr1"
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTab As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButNew As System.Windows.Forms.Button
    Friend WithEvents ButEdit As System.Windows.Forms.Button
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Private WithEvents DGVExtr1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents Txt2Sprache As System.Windows.Forms.TextBox
    Friend WithEvents Txt1Sprache As System.Windows.Forms.TextBox
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents Lblnew As System.Windows.Forms.Label
End Class
