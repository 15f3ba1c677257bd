<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm05Extr1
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTab = New System.Windows.Forms.Label()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.ButEdit = New System.Windows.Forms.Button()
        Me.ButNew = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.DGVExtr1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt2Sprache = New System.Windows.Forms.TextBox()
        Me.txt1Sprache = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.lblnew = New System.Windows.Forms.Label()
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTab
        '
        Me.lblTab.AutoSize = True
        Me.lblTab.Location = New System.Drawing.Point(723, 195)
        Me.lblTab.Name = "lblTab"
        Me.lblTab.Size = New System.Drawing.Size(36, 13)
        Me.lblTab.TabIndex = 0
        Me.lblTab.Text = "lblTab"
        Me.lblTab.Visible = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVExtr1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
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
        Me.GroupBox1.Controls.Add(Me.txt2Sprache)
        Me.GroupBox1.Controls.Add(Me.txt1Sprache)
        Me.GroupBox1.Controls.Add(Me.txtID)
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
        'txt2Sprache
        '
        Me.txt2Sprache.Location = New System.Drawing.Point(362, 20)
        Me.txt2Sprache.Name = "txt2Sprache"
        Me.txt2Sprache.Size = New System.Drawing.Size(180, 20)
        Me.txt2Sprache.TabIndex = 30
        '
        'txt1Sprache
        '
        Me.txt1Sprache.Location = New System.Drawing.Point(115, 20)
        Me.txt1Sprache.Name = "txt1Sprache"
        Me.txt1Sprache.Size = New System.Drawing.Size(180, 20)
        Me.txt1Sprache.TabIndex = 29
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(29, 20)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(50, 20)
        Me.txtID.TabIndex = 28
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
        'lblnew
        '
        Me.lblnew.AutoSize = True
        Me.lblnew.Location = New System.Drawing.Point(723, 217)
        Me.lblnew.Name = "lblnew"
        Me.lblnew.Size = New System.Drawing.Size(37, 13)
        Me.lblnew.TabIndex = 41
        Me.lblnew.Text = "lblnew"
        Me.lblnew.Visible = False
        '
        'frm05Extr1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.SandyBrown
        Me.ClientSize = New System.Drawing.Size(771, 485)
        Me.Controls.Add(Me.lblnew)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGVExtr1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButNew)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.lblTab)
        Me.Name = "frm05Extr1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Extr1"
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
