<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm09Port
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintG1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblWhat = New System.Windows.Forms.Label()
        Me.CmbPort = New System.Windows.Forms.ComboBox()
        Me.txtMM = New System.Windows.Forms.TextBox()
        Me.checkbCutter = New System.Windows.Forms.CheckBox()
        Me.cmbLayout = New System.Windows.Forms.ComboBox()
        Me.cmbMenuLangu = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblClick = New System.Windows.Forms.Label()
        Me.BtCancel = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ButDrawer = New System.Windows.Forms.Button()
        CType(Me.PrintG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintG1
        '
        Me.PrintG1.AllowUserToAddRows = False
        Me.PrintG1.AllowUserToDeleteRows = False
        Me.PrintG1.AllowUserToResizeColumns = False
        Me.PrintG1.AllowUserToResizeRows = False
        Me.PrintG1.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PrintG1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.PrintG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.PrintG1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PrintG1.DefaultCellStyle = DataGridViewCellStyle2
        Me.PrintG1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PrintG1.Location = New System.Drawing.Point(7, 47)
        Me.PrintG1.MultiSelect = False
        Me.PrintG1.Name = "PrintG1"
        Me.PrintG1.ReadOnly = True
        Me.PrintG1.RowTemplate.Height = 31
        Me.PrintG1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PrintG1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PrintG1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PrintG1.ShowEditingIcon = False
        Me.PrintG1.Size = New System.Drawing.Size(914, 387)
        Me.PrintG1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClose.Location = New System.Drawing.Point(779, 475)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(142, 36)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Tag = "j002"
        Me.btnClose.Text = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.Location = New System.Drawing.Point(778, 475)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(142, 36)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Tag = "b002"
        Me.btnSave.Text = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(12, 487)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(28, 13)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "lblID"
        Me.lblID.Visible = False
        '
        'lblWhat
        '
        Me.lblWhat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhat.ForeColor = System.Drawing.Color.Blue
        Me.lblWhat.Location = New System.Drawing.Point(7, 445)
        Me.lblWhat.Name = "lblWhat"
        Me.lblWhat.Size = New System.Drawing.Size(234, 21)
        Me.lblWhat.TabIndex = 5
        Me.lblWhat.Text = "lblWhat"
        Me.lblWhat.Visible = False
        '
        'CmbPort
        '
        Me.CmbPort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbPort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPort.DropDownWidth = 300
        Me.CmbPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPort.FormattingEnabled = True
        Me.CmbPort.Location = New System.Drawing.Point(248, 445)
        Me.CmbPort.MaxDropDownItems = 20
        Me.CmbPort.Name = "CmbPort"
        Me.CmbPort.Size = New System.Drawing.Size(198, 24)
        Me.CmbPort.TabIndex = 6
        Me.CmbPort.Visible = False
        '
        'txtMM
        '
        Me.txtMM.Location = New System.Drawing.Point(483, 445)
        Me.txtMM.Name = "txtMM"
        Me.txtMM.Size = New System.Drawing.Size(39, 20)
        Me.txtMM.TabIndex = 7
        Me.txtMM.Visible = False
        '
        'checkbCutter
        '
        Me.checkbCutter.AutoSize = True
        Me.checkbCutter.Location = New System.Drawing.Point(589, 445)
        Me.checkbCutter.Name = "checkbCutter"
        Me.checkbCutter.Size = New System.Drawing.Size(15, 14)
        Me.checkbCutter.TabIndex = 8
        Me.checkbCutter.UseVisualStyleBackColor = True
        Me.checkbCutter.Visible = False
        '
        'cmbLayout
        '
        Me.cmbLayout.FormattingEnabled = True
        Me.cmbLayout.Items.AddRange(New Object() {"English", "Deutsch", "Thai", "Spain", "Portuguese", "French", "Italian", "Norway", "Sweden", "Turkiye", "Russian", "Serbian", "Netherland", "Arabic", "China", "Korea", "Japan"})
        Me.cmbLayout.Location = New System.Drawing.Point(642, 445)
        Me.cmbLayout.MaxDropDownItems = 13
        Me.cmbLayout.Name = "cmbLayout"
        Me.cmbLayout.Size = New System.Drawing.Size(109, 21)
        Me.cmbLayout.TabIndex = 9
        Me.cmbLayout.Visible = False
        '
        'cmbMenuLangu
        '
        Me.cmbMenuLangu.FormattingEnabled = True
        Me.cmbMenuLangu.Items.AddRange(New Object() {"1", "2"})
        Me.cmbMenuLangu.Location = New System.Drawing.Point(835, 445)
        Me.cmbMenuLangu.Name = "cmbMenuLangu"
        Me.cmbMenuLangu.Size = New System.Drawing.Size(40, 21)
        Me.cmbMenuLangu.TabIndex = 10
        Me.cmbMenuLangu.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 11
        Me.Label1.Tag = "PrSeting"
        Me.Label1.Text = "Label1"
        '
        'lblClick
        '
        Me.lblClick.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClick.ForeColor = System.Drawing.Color.Green
        Me.lblClick.Location = New System.Drawing.Point(700, 25)
        Me.lblClick.Name = "lblClick"
        Me.lblClick.Size = New System.Drawing.Size(220, 22)
        Me.lblClick.TabIndex = 12
        Me.lblClick.Tag = "dblEdit"
        Me.lblClick.Text = "lblClick"
        Me.lblClick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtCancel
        '
        Me.BtCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtCancel.Location = New System.Drawing.Point(630, 475)
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(142, 36)
        Me.BtCancel.TabIndex = 13
        Me.BtCancel.Tag = "b004"
        Me.BtCancel.Text = "BtCancel"
        Me.BtCancel.UseVisualStyleBackColor = False
        Me.BtCancel.Visible = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 523.0R
        Me.ReSize1.InitialHostContainerWidth = 933.0R
        Me.ReSize1.Tag = Nothing
        '
        'ButDrawer
        '
        Me.ButDrawer.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButDrawer.Location = New System.Drawing.Point(28, 475)
        Me.ButDrawer.Name = "ButDrawer"
        Me.ButDrawer.Size = New System.Drawing.Size(142, 36)
        Me.ButDrawer.TabIndex = 14
        Me.ButDrawer.Tag = "cashdoor"
        Me.ButDrawer.Text = "ButDrawer"
        Me.ButDrawer.UseVisualStyleBackColor = False
        Me.ButDrawer.Visible = False
        '
        'frm09Port
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(933, 523)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButDrawer)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.lblClick)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMenuLangu)
        Me.Controls.Add(Me.cmbLayout)
        Me.Controls.Add(Me.checkbCutter)
        Me.Controls.Add(Me.txtMM)
        Me.Controls.Add(Me.CmbPort)
        Me.Controls.Add(Me.lblWhat)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.PrintG1)
        Me.MaximizeBox = False
        Me.Name = "frm09Port"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Port"
        CType(Me.PrintG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
