<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm04PettyCash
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm04PettyCash))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtClose = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVpetty = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtSave = New System.Windows.Forms.Button()
        Me.BtNew = New System.Windows.Forms.Button()
        Me.BtCancel = New System.Windows.Forms.Button()
        Me.BtDelete = New System.Windows.Forms.Button()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.TxtText = New System.Windows.Forms.TextBox()
        Me.LblText = New System.Windows.Forms.Label()
        Me.LblPrice = New System.Windows.Forms.Label()
        Me.LblACC = New System.Windows.Forms.Label()
        Me.TxtPrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblAccNr = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtAcc = New System.Windows.Forms.Label()
        Me.LblID = New System.Windows.Forms.Label()
        Me.ButEdit = New System.Windows.Forms.Button()
        Me.ReSize2 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVpetty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtClose
        '
        Me.BtClose.BackColor = System.Drawing.SystemColors.Control
        Me.BtClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtClose.Location = New System.Drawing.Point(949, 387)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(161, 51)
        Me.BtClose.TabIndex = 4
        Me.BtClose.Tag = "j002"
        Me.BtClose.Text = "BtClose"
        Me.BtClose.UseVisualStyleBackColor = False
        Me.BtClose.Visible = False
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
        'BtNew
        '
        Me.BtNew.BackColor = System.Drawing.SystemColors.Control
        Me.BtNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNew.Location = New System.Drawing.Point(949, 330)
        Me.BtNew.Name = "BtNew"
        Me.BtNew.Size = New System.Drawing.Size(161, 51)
        Me.BtNew.TabIndex = 5
        Me.BtNew.Tag = "b001"
        Me.BtNew.Text = "BtNew"
        Me.BtNew.UseVisualStyleBackColor = False
        Me.BtNew.Visible = False
        '
        'BtCancel
        '
        Me.BtCancel.BackColor = System.Drawing.SystemColors.Control
        Me.BtCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtCancel.Location = New System.Drawing.Point(949, 330)
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(161, 51)
        Me.BtCancel.TabIndex = 6
        Me.BtCancel.Tag = "b004"
        Me.BtCancel.Text = "BtCancel"
        Me.BtCancel.UseVisualStyleBackColor = False
        Me.BtCancel.Visible = False
        '
        'BtDelete
        '
        Me.BtDelete.BackColor = System.Drawing.SystemColors.Control
        Me.BtDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtDelete.Location = New System.Drawing.Point(949, 273)
        Me.BtDelete.Name = "BtDelete"
        Me.BtDelete.Size = New System.Drawing.Size(161, 51)
        Me.BtDelete.TabIndex = 7
        Me.BtDelete.Tag = "b005"
        Me.BtDelete.Text = "BtDelete"
        Me.BtDelete.UseVisualStyleBackColor = False
        Me.BtDelete.Visible = False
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
        'TxtText
        '
        Me.TxtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtText.Location = New System.Drawing.Point(12, 467)
        Me.TxtText.MaxLength = 30
        Me.TxtText.Name = "TxtText"
        Me.TxtText.Size = New System.Drawing.Size(326, 22)
        Me.TxtText.TabIndex = 0
        Me.TxtText.Visible = False
        '
        'LblText
        '
        Me.LblText.AutoSize = True
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.ForeColor = System.Drawing.Color.White
        Me.LblText.Location = New System.Drawing.Point(12, 446)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(45, 13)
        Me.LblText.TabIndex = 11
        Me.LblText.Tag = "41"
        Me.LblText.Text = "LblText"
        Me.LblText.Visible = False
        '
        'LblPrice
        '
        Me.LblPrice.AutoSize = True
        Me.LblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrice.ForeColor = System.Drawing.Color.White
        Me.LblPrice.Location = New System.Drawing.Point(382, 446)
        Me.LblPrice.Name = "LblPrice"
        Me.LblPrice.Size = New System.Drawing.Size(49, 13)
        Me.LblPrice.TabIndex = 12
        Me.LblPrice.Tag = "price"
        Me.LblPrice.Text = "LblPrice"
        Me.LblPrice.Visible = False
        '
        'LblACC
        '
        Me.LblACC.AutoSize = True
        Me.LblACC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblACC.ForeColor = System.Drawing.Color.White
        Me.LblACC.Location = New System.Drawing.Point(596, 446)
        Me.LblACC.Name = "LblACC"
        Me.LblACC.Size = New System.Drawing.Size(44, 13)
        Me.LblACC.TabIndex = 13
        Me.LblACC.Tag = "54"
        Me.LblACC.Text = "LblACC"
        Me.LblACC.Visible = False
        '
        'TxtPrice
        '
        Me.TxtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrice.Location = New System.Drawing.Point(385, 467)
        Me.TxtPrice.MaxLength = 20
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Size = New System.Drawing.Size(119, 22)
        Me.TxtPrice.TabIndex = 1
        Me.TxtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPrice.Visible = False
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
        'LblAccNr
        '
        Me.LblAccNr.AutoSize = True
        Me.LblAccNr.Location = New System.Drawing.Point(933, 446)
        Me.LblAccNr.Name = "LblAccNr"
        Me.LblAccNr.Size = New System.Drawing.Size(47, 13)
        Me.LblAccNr.TabIndex = 4
        Me.LblAccNr.Text = "LblAccNr"
        Me.LblAccNr.Visible = False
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
        'TxtAcc
        '
        Me.TxtAcc.BackColor = System.Drawing.Color.White
        Me.TxtAcc.Location = New System.Drawing.Point(596, 466)
        Me.TxtAcc.Name = "TxtAcc"
        Me.TxtAcc.Size = New System.Drawing.Size(211, 22)
        Me.TxtAcc.TabIndex = 3
        Me.TxtAcc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtAcc.Visible = False
        '
        'LblID
        '
        Me.LblID.Location = New System.Drawing.Point(933, 467)
        Me.LblID.Name = "LblID"
        Me.LblID.Size = New System.Drawing.Size(31, 13)
        Me.LblID.TabIndex = 17
        Me.LblID.Visible = False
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
        'Frm04PettyCash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(1122, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.LblID)
        Me.Controls.Add(Me.TxtAcc)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.LblAccNr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtPrice)
        Me.Controls.Add(Me.LblACC)
        Me.Controls.Add(Me.LblPrice)
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.TxtText)
        Me.Controls.Add(Me.BtDelete)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.BtNew)
        Me.Controls.Add(Me.BtSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.DGVpetty)
        Me.Name = "Frm04PettyCash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVpetty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents DGVpetty As System.Windows.Forms.DataGridView
    Friend WithEvents Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtDelete As System.Windows.Forms.Button
    Friend WithEvents BtCancel As System.Windows.Forms.Button
    Friend WithEvents BtNew As System.Windows.Forms.Button
    Friend WithEvents BtSave As System.Windows.Forms.Button
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents TxtText As System.Windows.Forms.TextBox
    Friend WithEvents TxtPrice As System.Windows.Forms.TextBox
    Friend WithEvents LblACC As System.Windows.Forms.Label
    Friend WithEvents LblPrice As System.Windows.Forms.Label
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAccNr As System.Windows.Forms.Label
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAcc As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents ButEdit As System.Windows.Forms.Button
    Friend WithEvents ReSize2 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
