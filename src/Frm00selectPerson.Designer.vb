Imports LarcomAndYoung

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm00selectPerson
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm00selectPerson))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LblLimit = New System.Windows.Forms.Label
        Me.LblVersion = New System.Windows.Forms.Label
        Me.cmdEnde = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.LblDatum = New System.Windows.Forms.Label
        Me.PBaddi = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.PBacr = New System.Windows.Forms.PictureBox
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBaddi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBacr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblLimit
        '
        Me.LblLimit.AutoSize = True
        Me.LblLimit.BackColor = System.Drawing.Color.Transparent
        Me.LblLimit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLimit.ForeColor = System.Drawing.Color.Red
        Me.LblLimit.Location = New System.Drawing.Point(8, 66)
        Me.LblLimit.Name = "LblLimit"
        Me.LblLimit.Size = New System.Drawing.Size(61, 16)
        Me.LblLimit.TabIndex = 7
        Me.LblLimit.Text = "LblLimit"
        Me.LblLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblLimit.Visible = False
        '
        'LblVersion
        '
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.ForeColor = System.Drawing.Color.Blue
        Me.LblVersion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblVersion.Location = New System.Drawing.Point(8, 50)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(281, 16)
        Me.LblVersion.TabIndex = 10
        Me.LblVersion.Text = "Version: 1.0.0.0 S"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdEnde
        '
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnde.ForeColor = System.Drawing.Color.Black
        Me.cmdEnde.Image = CType(resources.GetObject("cmdEnde.Image"), System.Drawing.Image)
        Me.cmdEnde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEnde.Location = New System.Drawing.Point(675, 12)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(152, 38)
        Me.cmdEnde.TabIndex = 11
        Me.cmdEnde.Tag = "t002"
        Me.cmdEnde.Text = "cmdEnde"
        Me.cmdEnde.UseMnemonic = False
        Me.cmdEnde.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.translate
        Me.PictureBox2.Location = New System.Drawing.Point(832, 13)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(200, 140)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 85)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV1.ColumnHeadersHeight = 40
        Me.DGV1.ColumnHeadersVisible = False
        Me.DGV1.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.Black
        Me.DGV1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DGV1.Location = New System.Drawing.Point(12, 161)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 100
        Me.DGV1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Cyan
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Cyan
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(1)
        Me.DGV1.RowTemplate.DividerHeight = 1
        Me.DGV1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(1005, 105)
        Me.DGV1.TabIndex = 13
        Me.DGV1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(934, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(85, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 575
        Me.ReSize1.InitialHostContainerWidth = 1024
        Me.ReSize1.Tag = Nothing
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV2.ColumnHeadersHeight = 40
        Me.DGV2.ColumnHeadersVisible = False
        Me.DGV2.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.EnableHeadersVisualStyles = False
        Me.DGV2.Location = New System.Drawing.Point(12, 320)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowHeadersWidth = 100
        Me.DGV2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV2.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV2.Size = New System.Drawing.Size(1005, 126)
        Me.DGV2.TabIndex = 17
        Me.DGV2.TabStop = False
        Me.DGV2.Visible = False
        '
        'LblDatum
        '
        Me.LblDatum.BackColor = System.Drawing.Color.Transparent
        Me.LblDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDatum.Location = New System.Drawing.Point(771, -3)
        Me.LblDatum.Name = "LblDatum"
        Me.LblDatum.Size = New System.Drawing.Size(244, 18)
        Me.LblDatum.TabIndex = 18
        Me.LblDatum.Text = "LblDatum"
        Me.LblDatum.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBaddi
        '
        Me.PBaddi.BackColor = System.Drawing.Color.Transparent
        Me.PBaddi.BackgroundImage = My.Resources.Resources.AddOK
        Me.PBaddi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBaddi.Location = New System.Drawing.Point(934, 18)
        Me.PBaddi.Name = "PBaddi"
        Me.PBaddi.Size = New System.Drawing.Size(10, 10)
        Me.PBaddi.TabIndex = 19
        Me.PBaddi.TabStop = False
        Me.PBaddi.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BtnHelp.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.BtnHelp.Location = New System.Drawing.Point(751, 65)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(76, 32)
        Me.BtnHelp.TabIndex = 20
        Me.BtnHelp.Tag = "08"
        Me.BtnHelp.Text = "BtnHelp"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'PBacr
        '
        Me.PBacr.BackColor = System.Drawing.Color.Transparent
        Me.PBacr.BackgroundImage = My.Resources.Resources.ACRok
        Me.PBacr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBacr.Location = New System.Drawing.Point(1009, 18)
        Me.PBacr.Name = "PBacr"
        Me.PBacr.Size = New System.Drawing.Size(10, 10)
        Me.PBacr.TabIndex = 22
        Me.PBacr.TabStop = False
        Me.PBacr.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Frm00selectPerson
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = My.Resources.Resources.hintergrund_grau
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.PBacr)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.PBaddi)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.LblDatum)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblLimit)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm00selectPerson"
        Me.Text = "Frm00selectPerson"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBaddi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBacr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblLimit As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents cmdEnde As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents LblDatum As System.Windows.Forms.Label
    Friend WithEvents PBaddi As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents PBacr As System.Windows.Forms.PictureBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

End Class
