<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm04PettyCash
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm04PettyCash))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btClose = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVpetty = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtSave = New System.Windows.Forms.Button()
        Me.btNew = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btDelete = New System.Windows.Forms.Button()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblACC = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAccNr = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtAcc = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ButEdit = New System.Windows.Forms.Button()
        Me.ReSize2 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVpetty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btClose
        '
        Me.btClose.BackColor = System.Drawing.SystemColors.Control
        Me.btClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClose.Location = New System.Drawing.Point(949, 387)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(161, 51)
        Me.btClose.TabIndex = 4
        Me.btClose.Tag = "j002"
        Me.btClose.Text = "btClose"
        Me.btClose.UseVisualStyleBackColor = False
        Me.btClose.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(807, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(121, 45)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(707, 36)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'DGVpetty
        '
        Me.DGVpetty.AllowUserToAddRows = False
        Me.DGVpetty.AllowUserToDeleteRows = False
        Me.DGVpetty.AllowUserToOrderColumns = True
        Me.DGVpetty.AllowUserToResizeColumns = False
        Me.DGVpetty.AllowUserToResizeRows = False
        Me.DGVpetty.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGVpetty.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGVpetty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVpetty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Column1, Me.Price})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVpetty.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGVpetty.Location = New System.Drawing.Point(9, 63)
        Me.DGVpetty.MultiSelect = False
        Me.DGVpetty.Name = "DGVpetty"
        Me.DGVpetty.ReadOnly = True
        Me.DGVpetty.RowHeadersVisible = False
        Me.DGVpetty.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVpetty.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVpetty.Size = New System.Drawing.Size(919, 375)
        Me.DGVpetty.TabIndex = 3
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Text"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Price
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Price.DefaultCellStyle = DataGridViewCellStyle2
        Me.Price.HeaderText = "Price"
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'BtSave
        '
        Me.BtSave.BackColor = System.Drawing.SystemColors.Control
        Me.BtSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSave.Location = New System.Drawing.Point(949, 387)
        Me.BtSave.Name = "BtSave"
        Me.BtSave.Size = New System.Drawing.Size(161, 51)
        Me.BtSave.TabIndex = 5
        Me.BtSave.Tag = "b002"
        Me.BtSave.Text = "BtSave"
        Me.BtSave.UseVisualStyleBackColor = False
        Me.BtSave.Visible = False
        '
        'btNew
        '
        Me.btNew.BackColor = System.Drawing.SystemColors.Control
        Me.btNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNew.Location = New System.Drawing.Point(949, 330)
        Me.btNew.Name = "btNew"
        Me.btNew.Size = New System.Drawing.Size(161, 51)
        Me.btNew.TabIndex = 5
        Me.btNew.Tag = "b001"
        Me.btNew.Text = "btNew"
        Me.btNew.UseVisualStyleBackColor = False
        Me.btNew.Visible = False
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCancel.Location = New System.Drawing.Point(949, 330)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(161, 51)
        Me.btCancel.TabIndex = 6
        Me.btCancel.Tag = "b004"
        Me.btCancel.Text = "btCancel"
        Me.btCancel.UseVisualStyleBackColor = False
        Me.btCancel.Visible = False
        '
        'btDelete
        '
        Me.btDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDelete.Location = New System.Drawing.Point(949, 273)
        Me.btDelete.Name = "btDelete"
        Me.btDelete.Size = New System.Drawing.Size(161, 51)
        Me.btDelete.TabIndex = 7
        Me.btDelete.Tag = "b005"
        Me.btDelete.Text = "btDelete"
        Me.btDelete.UseVisualStyleBackColor = False
        Me.btDelete.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.FormattingEnabled = True
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(34, 125)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(268, 292)
        Me.List1.TabIndex = 8
        Me.List1.Visible = False
        '
        'txtText
        '
        Me.txtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.Location = New System.Drawing.Point(12, 467)
        Me.txtText.MaxLength = 30
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(326, 22)
        Me.txtText.TabIndex = 0
        Me.txtText.Visible = False
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.White
        Me.lblText.Location = New System.Drawing.Point(12, 446)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(45, 13)
        Me.lblText.TabIndex = 11
        Me.lblText.Tag = "41"
        Me.lblText.Text = "lblText"
        Me.lblText.Visible = False
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.White
        Me.lblPrice.Location = New System.Drawing.Point(382, 446)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(49, 13)
        Me.lblPrice.TabIndex = 12
        Me.lblPrice.Tag = "price"
        Me.lblPrice.Text = "lblPrice"
        Me.lblPrice.Visible = False
        '
        'lblACC
        '
        Me.lblACC.AutoSize = True
        Me.lblACC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACC.ForeColor = System.Drawing.Color.White
        Me.lblACC.Location = New System.Drawing.Point(596, 446)
        Me.lblACC.Name = "lblACC"
        Me.lblACC.Size = New System.Drawing.Size(44, 13)
        Me.lblACC.TabIndex = 13
        Me.lblACC.Tag = "54"
        Me.lblACC.Text = "lblACC"
        Me.lblACC.Visible = False
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(385, 467)
        Me.txtPrice.MaxLength = 20
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(119, 22)
        Me.txtPrice.TabIndex = 1
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrice.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(513, 469)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'lblAccNr
        '
        Me.lblAccNr.AutoSize = True
        Me.lblAccNr.Location = New System.Drawing.Point(933, 446)
        Me.lblAccNr.Name = "lblAccNr"
        Me.lblAccNr.Size = New System.Drawing.Size(47, 13)
        Me.lblAccNr.TabIndex = 4
        Me.lblAccNr.Text = "lblAccNr"
        Me.lblAccNr.Visible = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ColumnHeadersVisible = False
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.DGV2.Location = New System.Drawing.Point(588, 151)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV2.Size = New System.Drawing.Size(206, 254)
        Me.DGV2.TabIndex = 2
        Me.DGV2.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'txtAcc
        '
        Me.txtAcc.BackColor = System.Drawing.Color.White
        Me.txtAcc.Location = New System.Drawing.Point(596, 466)
        Me.txtAcc.Name = "txtAcc"
        Me.txtAcc.Size = New System.Drawing.Size(211, 22)
        Me.txtAcc.TabIndex = 3
        Me.txtAcc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtAcc.Visible = False
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(933, 467)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(31, 13)
        Me.lblID.TabIndex = 17
        Me.lblID.Visible = False
        '
        'ButEdit
        '
        Me.ButEdit.BackColor = System.Drawing.SystemColors.Control
        Me.ButEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButEdit.Location = New System.Drawing.Point(949, 216)
        Me.ButEdit.Name = "ButEdit"
        Me.ButEdit.Size = New System.Drawing.Size(161, 51)
        Me.ButEdit.TabIndex = 18
        Me.ButEdit.Tag = "b003"
        Me.ButEdit.Text = "ButEdit"
        Me.ButEdit.UseVisualStyleBackColor = False
        Me.ButEdit.Visible = False
        '
        'ReSize2
        '
        Me.ReSize2.About = Nothing
        Me.ReSize2.AutoCenterFormOnLoad = False
        Me.ReSize2.Enabled = True
        Me.ReSize2.HostContainer = Me
        Me.ReSize2.InitialHostContainerHeight = 501.0R
        Me.ReSize2.InitialHostContainerWidth = 1122.0R
        Me.ReSize2.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(9, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Label3"
        '
        'frm04PettyCash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(1122, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtAcc)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.lblAccNr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.lblACC)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.txtText)
        Me.Controls.Add(Me.btDelete)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btNew)
        Me.Controls.Add(Me.BtSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.DGVpetty)
        Me.Name = "frm04PettyCash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVpetty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
