<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm04SelectBill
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm04SelectBill))
        Me.gEX = New System.Windows.Forms.DataGridView()
        Me.DBGridF = New System.Windows.Forms.DataGridView()
        Me.DBGridE = New System.Windows.Forms.DataGridView()
        Me.DBGridD = New System.Windows.Forms.DataGridView()
        Me.DBGridC = New System.Windows.Forms.DataGridView()
        Me.DBGridB = New System.Windows.Forms.DataGridView()
        Me.DBGridA = New System.Windows.Forms.DataGridView()
        Me.ButF = New System.Windows.Forms.Button()
        Me.ButE = New System.Windows.Forms.Button()
        Me.ButD = New System.Windows.Forms.Button()
        Me.ButC = New System.Windows.Forms.Button()
        Me.ButB = New System.Windows.Forms.Button()
        Me.ButA = New System.Windows.Forms.Button()
        Me.BoxTable = New System.Windows.Forms.GroupBox()
        Me.Lblchange = New System.Windows.Forms.Label()
        Me.LblTable = New System.Windows.Forms.Label()
        Me.BoxPerson1 = New System.Windows.Forms.GroupBox()
        Me.LPerson = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblSelectabc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButLogOut = New System.Windows.Forms.Button()
        Me.ButBack = New System.Windows.Forms.Button()
        Me.ButMoneyIN = New System.Windows.Forms.Button()
        Me.ButPetty = New System.Windows.Forms.Button()
        Me.ButPrintDay = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ButCashDrawer = New System.Windows.Forms.Button()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxTable.SuspendLayout()
        Me.BoxPerson1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gEX
        '
        Me.gEX.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gEX.AllowDrop = True
        Me.gEX.AllowUserToAddRows = False
        Me.gEX.AllowUserToDeleteRows = False
        Me.gEX.AllowUserToResizeColumns = False
        Me.gEX.AllowUserToResizeRows = False
        Me.gEX.BackgroundColor = System.Drawing.Color.DarkSalmon
        Me.gEX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gEX.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.gEX.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.gEX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gEX.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Sienna
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gEX.DefaultCellStyle = DataGridViewCellStyle1
        Me.gEX.EnableHeadersVisualStyles = False
        Me.gEX.Location = New System.Drawing.Point(13, 89)
        Me.gEX.MultiSelect = False
        Me.gEX.Name = "gEX"
        Me.gEX.ReadOnly = True
        Me.gEX.RowHeadersVisible = False
        Me.gEX.RowTemplate.ReadOnly = True
        Me.gEX.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gEX.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gEX.Size = New System.Drawing.Size(703, 388)
        Me.gEX.TabIndex = 1
        '
        'DBGridF
        '
        Me.DBGridF.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridF.AllowUserToAddRows = False
        Me.DBGridF.AllowUserToDeleteRows = False
        Me.DBGridF.AllowUserToResizeColumns = False
        Me.DBGridF.AllowUserToResizeRows = False
        Me.DBGridF.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridF.ColumnHeadersVisible = False
        Me.DBGridF.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridF.Location = New System.Drawing.Point(785, 418)
        Me.DBGridF.MultiSelect = False
        Me.DBGridF.Name = "DBGridF"
        Me.DBGridF.ReadOnly = True
        Me.DBGridF.RowHeadersVisible = False
        Me.DBGridF.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridF.Size = New System.Drawing.Size(211, 60)
        Me.DBGridF.TabIndex = 82
        '
        'DBGridE
        '
        Me.DBGridE.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridE.AllowUserToAddRows = False
        Me.DBGridE.AllowUserToDeleteRows = False
        Me.DBGridE.AllowUserToResizeColumns = False
        Me.DBGridE.AllowUserToResizeRows = False
        Me.DBGridE.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridE.ColumnHeadersVisible = False
        Me.DBGridE.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridE.Location = New System.Drawing.Point(785, 352)
        Me.DBGridE.MultiSelect = False
        Me.DBGridE.Name = "DBGridE"
        Me.DBGridE.ReadOnly = True
        Me.DBGridE.RowHeadersVisible = False
        Me.DBGridE.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridE.Size = New System.Drawing.Size(211, 60)
        Me.DBGridE.TabIndex = 81
        '
        'DBGridD
        '
        Me.DBGridD.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridD.AllowUserToAddRows = False
        Me.DBGridD.AllowUserToDeleteRows = False
        Me.DBGridD.AllowUserToResizeColumns = False
        Me.DBGridD.AllowUserToResizeRows = False
        Me.DBGridD.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridD.ColumnHeadersVisible = False
        Me.DBGridD.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridD.Location = New System.Drawing.Point(785, 287)
        Me.DBGridD.MultiSelect = False
        Me.DBGridD.Name = "DBGridD"
        Me.DBGridD.ReadOnly = True
        Me.DBGridD.RowHeadersVisible = False
        Me.DBGridD.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridD.Size = New System.Drawing.Size(211, 60)
        Me.DBGridD.TabIndex = 80
        '
        'DBGridC
        '
        Me.DBGridC.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridC.AllowUserToAddRows = False
        Me.DBGridC.AllowUserToDeleteRows = False
        Me.DBGridC.AllowUserToResizeColumns = False
        Me.DBGridC.AllowUserToResizeRows = False
        Me.DBGridC.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridC.ColumnHeadersVisible = False
        Me.DBGridC.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridC.Location = New System.Drawing.Point(785, 221)
        Me.DBGridC.MultiSelect = False
        Me.DBGridC.Name = "DBGridC"
        Me.DBGridC.ReadOnly = True
        Me.DBGridC.RowHeadersVisible = False
        Me.DBGridC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridC.Size = New System.Drawing.Size(211, 60)
        Me.DBGridC.TabIndex = 79
        '
        'DBGridB
        '
        Me.DBGridB.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridB.AllowUserToAddRows = False
        Me.DBGridB.AllowUserToDeleteRows = False
        Me.DBGridB.AllowUserToResizeColumns = False
        Me.DBGridB.AllowUserToResizeRows = False
        Me.DBGridB.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridB.ColumnHeadersVisible = False
        Me.DBGridB.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridB.Location = New System.Drawing.Point(785, 155)
        Me.DBGridB.MultiSelect = False
        Me.DBGridB.Name = "DBGridB"
        Me.DBGridB.ReadOnly = True
        Me.DBGridB.RowHeadersVisible = False
        Me.DBGridB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridB.Size = New System.Drawing.Size(211, 60)
        Me.DBGridB.TabIndex = 78
        '
        'DBGridA
        '
        Me.DBGridA.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DBGridA.AllowUserToAddRows = False
        Me.DBGridA.AllowUserToDeleteRows = False
        Me.DBGridA.AllowUserToOrderColumns = True
        Me.DBGridA.AllowUserToResizeColumns = False
        Me.DBGridA.AllowUserToResizeRows = False
        Me.DBGridA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DBGridA.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DBGridA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DBGridA.ColumnHeadersVisible = False
        Me.DBGridA.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DBGridA.Location = New System.Drawing.Point(785, 89)
        Me.DBGridA.MultiSelect = False
        Me.DBGridA.Name = "DBGridA"
        Me.DBGridA.ReadOnly = True
        Me.DBGridA.RowHeadersVisible = False
        Me.DBGridA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DBGridA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DBGridA.Size = New System.Drawing.Size(211, 60)
        Me.DBGridA.TabIndex = 77
        '
        'ButF
        '
        Me.ButF.BackgroundImage = CType(resources.GetObject("ButF.BackgroundImage"), System.Drawing.Image)
        Me.ButF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButF.Location = New System.Drawing.Point(721, 418)
        Me.ButF.Name = "ButF"
        Me.ButF.Size = New System.Drawing.Size(60, 60)
        Me.ButF.TabIndex = 76
        Me.ButF.UseVisualStyleBackColor = True
        '
        'ButE
        '
        Me.ButE.BackgroundImage = CType(resources.GetObject("ButE.BackgroundImage"), System.Drawing.Image)
        Me.ButE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButE.Location = New System.Drawing.Point(721, 352)
        Me.ButE.Name = "ButE"
        Me.ButE.Size = New System.Drawing.Size(60, 60)
        Me.ButE.TabIndex = 75
        Me.ButE.UseVisualStyleBackColor = True
        '
        'ButD
        '
        Me.ButD.BackgroundImage = CType(resources.GetObject("ButD.BackgroundImage"), System.Drawing.Image)
        Me.ButD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButD.Location = New System.Drawing.Point(721, 287)
        Me.ButD.Name = "ButD"
        Me.ButD.Size = New System.Drawing.Size(60, 60)
        Me.ButD.TabIndex = 74
        Me.ButD.UseVisualStyleBackColor = True
        '
        'ButC
        '
        Me.ButC.BackgroundImage = CType(resources.GetObject("ButC.BackgroundImage"), System.Drawing.Image)
        Me.ButC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButC.Location = New System.Drawing.Point(721, 221)
        Me.ButC.Name = "ButC"
        Me.ButC.Size = New System.Drawing.Size(60, 60)
        Me.ButC.TabIndex = 73
        Me.ButC.UseVisualStyleBackColor = True
        '
        'ButB
        '
        Me.ButB.BackgroundImage = CType(resources.GetObject("ButB.BackgroundImage"), System.Drawing.Image)
        Me.ButB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButB.Location = New System.Drawing.Point(721, 155)
        Me.ButB.Name = "ButB"
        Me.ButB.Size = New System.Drawing.Size(60, 60)
        Me.ButB.TabIndex = 72
        Me.ButB.UseVisualStyleBackColor = True
        '
        'ButA
        '
        Me.ButA.BackgroundImage = CType(resources.GetObject("ButA.BackgroundImage"), System.Drawing.Image)
        Me.ButA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButA.Location = New System.Drawing.Point(721, 89)
        Me.ButA.Name = "ButA"
        Me.ButA.Size = New System.Drawing.Size(60, 60)
        Me.ButA.TabIndex = 71
        Me.ButA.UseVisualStyleBackColor = True
        '
        'BoxTable
        '
        Me.BoxTable.BackColor = System.Drawing.Color.Transparent
        Me.BoxTable.Controls.Add(Me.Lblchange)
        Me.BoxTable.Controls.Add(Me.LblTable)
        Me.BoxTable.Location = New System.Drawing.Point(153, 48)
        Me.BoxTable.Name = "BoxTable"
        Me.BoxTable.Size = New System.Drawing.Size(110, 36)
        Me.BoxTable.TabIndex = 69
        Me.BoxTable.TabStop = False
        Me.BoxTable.Tag = "k004"
        Me.BoxTable.Text = "Table"
        '
        'Lblchange
        '
        Me.Lblchange.BackColor = System.Drawing.Color.Lime
        Me.Lblchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblchange.Location = New System.Drawing.Point(72, 16)
        Me.Lblchange.Name = "Lblchange"
        Me.Lblchange.Size = New System.Drawing.Size(20, 15)
        Me.Lblchange.TabIndex = 11
        Me.Lblchange.Tag = ""
        Me.Lblchange.Text = "Tabel"
        Me.Lblchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTable
        '
        Me.LblTable.BackColor = System.Drawing.Color.Lime
        Me.LblTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTable.Location = New System.Drawing.Point(6, 16)
        Me.LblTable.Name = "LblTable"
        Me.LblTable.Size = New System.Drawing.Size(69, 15)
        Me.LblTable.TabIndex = 10
        Me.LblTable.Tag = ""
        Me.LblTable.Text = "Tabel"
        Me.LblTable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BoxPerson1
        '
        Me.BoxPerson1.BackColor = System.Drawing.Color.Transparent
        Me.BoxPerson1.Controls.Add(Me.LPerson)
        Me.BoxPerson1.Location = New System.Drawing.Point(13, 48)
        Me.BoxPerson1.Name = "BoxPerson1"
        Me.BoxPerson1.Size = New System.Drawing.Size(134, 36)
        Me.BoxPerson1.TabIndex = 68
        Me.BoxPerson1.TabStop = False
        Me.BoxPerson1.Tag = "g102"
        Me.BoxPerson1.Text = "Logged"
        '
        'LPerson
        '
        Me.LPerson.BackColor = System.Drawing.Color.Lime
        Me.LPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPerson.Location = New System.Drawing.Point(6, 16)
        Me.LPerson.Name = "LPerson"
        Me.LPerson.Size = New System.Drawing.Size(119, 15)
        Me.LPerson.TabIndex = 10
        Me.LPerson.Text = "LPerson"
        Me.LPerson.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.translate
        Me.PictureBox1.Location = New System.Drawing.Point(936, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'LblSelectabc
        '
        Me.LblSelectabc.AutoSize = True
        Me.LblSelectabc.BackColor = System.Drawing.Color.Transparent
        Me.LblSelectabc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSelectabc.ForeColor = System.Drawing.Color.Blue
        Me.LblSelectabc.Location = New System.Drawing.Point(718, 73)
        Me.LblSelectabc.Name = "LblSelectabc"
        Me.LblSelectabc.Size = New System.Drawing.Size(81, 13)
        Me.LblSelectabc.TabIndex = 83
        Me.LblSelectabc.Tag = "ABC"
        Me.LblSelectabc.Text = "LblSelectabc"
        Me.LblSelectabc.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(518, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(489, 35)
        Me.Label1.TabIndex = 85
        Me.Label1.Tag = "head"
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButLogOut
        '
        Me.ButLogOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButLogOut.Image = CType(resources.GetObject("ButLogOut.Image"), System.Drawing.Image)
        Me.ButLogOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButLogOut.Location = New System.Drawing.Point(163, 486)
        Me.ButLogOut.Name = "ButLogOut"
        Me.ButLogOut.Size = New System.Drawing.Size(144, 45)
        Me.ButLogOut.TabIndex = 86
        Me.ButLogOut.Tag = "l162"
        Me.ButLogOut.Text = "ButLogOut"
        Me.ButLogOut.UseVisualStyleBackColor = True
        '
        'ButBack
        '
        Me.ButBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButBack.Image = CType(resources.GetObject("ButBack.Image"), System.Drawing.Image)
        Me.ButBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButBack.Location = New System.Drawing.Point(13, 486)
        Me.ButBack.Name = "ButBack"
        Me.ButBack.Size = New System.Drawing.Size(144, 45)
        Me.ButBack.TabIndex = 87
        Me.ButBack.Tag = "L38"
        Me.ButBack.Text = "ButBack"
        Me.ButBack.UseVisualStyleBackColor = True
        '
        'ButMoneyIN
        '
        Me.ButMoneyIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButMoneyIN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButMoneyIN.Image = CType(resources.GetObject("ButMoneyIN.Image"), System.Drawing.Image)
        Me.ButMoneyIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButMoneyIN.Location = New System.Drawing.Point(313, 486)
        Me.ButMoneyIN.Name = "ButMoneyIN"
        Me.ButMoneyIN.Size = New System.Drawing.Size(144, 45)
        Me.ButMoneyIN.TabIndex = 88
        Me.ButMoneyIN.Tag = "monin"
        Me.ButMoneyIN.Text = "ButMoneyIN"
        Me.ButMoneyIN.UseVisualStyleBackColor = False
        Me.ButMoneyIN.Visible = False
        '
        'ButPetty
        '
        Me.ButPetty.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButPetty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButPetty.ForeColor = System.Drawing.Color.White
        Me.ButPetty.Image = CType(resources.GetObject("ButPetty.Image"), System.Drawing.Image)
        Me.ButPetty.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPetty.Location = New System.Drawing.Point(463, 486)
        Me.ButPetty.Name = "ButPetty"
        Me.ButPetty.Size = New System.Drawing.Size(144, 45)
        Me.ButPetty.TabIndex = 89
        Me.ButPetty.Tag = "monout"
        Me.ButPetty.Text = "ButPetty"
        Me.ButPetty.UseVisualStyleBackColor = False
        Me.ButPetty.Visible = False
        '
        'ButPrintDay
        '
        Me.ButPrintDay.BackColor = System.Drawing.SystemColors.Control
        Me.ButPrintDay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButPrintDay.Image = CType(resources.GetObject("ButPrintDay.Image"), System.Drawing.Image)
        Me.ButPrintDay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPrintDay.Location = New System.Drawing.Point(637, 486)
        Me.ButPrintDay.Name = "ButPrintDay"
        Me.ButPrintDay.Size = New System.Drawing.Size(144, 45)
        Me.ButPrintDay.TabIndex = 90
        Me.ButPrintDay.Tag = "PrDay"
        Me.ButPrintDay.Text = "ButPrintDay"
        Me.ButPrintDay.UseVisualStyleBackColor = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 537.0R
        Me.ReSize1.InitialHostContainerWidth = 1008.0R
        Me.ReSize1.Tag = Nothing
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'ButCashDrawer
        '
        Me.ButCashDrawer.BackColor = System.Drawing.SystemColors.Control
        Me.ButCashDrawer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButCashDrawer.Image = CType(resources.GetObject("ButCashDrawer.Image"), System.Drawing.Image)
        Me.ButCashDrawer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButCashDrawer.Location = New System.Drawing.Point(852, 486)
        Me.ButCashDrawer.Name = "ButCashDrawer"
        Me.ButCashDrawer.Size = New System.Drawing.Size(144, 45)
        Me.ButCashDrawer.TabIndex = 91
        Me.ButCashDrawer.Tag = "cashdoor"
        Me.ButCashDrawer.Text = "ButCashDrawer"
        Me.ButCashDrawer.UseVisualStyleBackColor = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'Frm04SelectBill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = My.Resources.Resources.hintergrund_rot
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButCashDrawer)
        Me.Controls.Add(Me.ButPrintDay)
        Me.Controls.Add(Me.ButPetty)
        Me.Controls.Add(Me.ButMoneyIN)
        Me.Controls.Add(Me.ButBack)
        Me.Controls.Add(Me.ButLogOut)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gEX)
        Me.Controls.Add(Me.DBGridF)
        Me.Controls.Add(Me.DBGridE)
        Me.Controls.Add(Me.DBGridD)
        Me.Controls.Add(Me.DBGridC)
        Me.Controls.Add(Me.DBGridB)
        Me.Controls.Add(Me.DBGridA)
        Me.Controls.Add(Me.ButF)
        Me.Controls.Add(Me.ButE)
        Me.Controls.Add(Me.ButD)
        Me.Controls.Add(Me.ButC)
        Me.Controls.Add(Me.ButB)
        Me.Controls.Add(Me.ButA)
        Me.Controls.Add(Me.BoxTable)
        Me.Controls.Add(Me.BoxPerson1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblSelectabc)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm04SelectBill"
        Me.Text = "TALDATEC-Software Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.gEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxTable.ResumeLayout(False)
        Me.BoxPerson1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gEX As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridF As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridE As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridD As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridC As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridB As System.Windows.Forms.DataGridView
    Friend WithEvents DBGridA As System.Windows.Forms.DataGridView
    Friend WithEvents ButF As System.Windows.Forms.Button
    Friend WithEvents ButE As System.Windows.Forms.Button
    Friend WithEvents ButD As System.Windows.Forms.Button
    Friend WithEvents ButC As System.Windows.Forms.Button
    Friend WithEvents ButB As System.Windows.Forms.Button
    Friend WithEvents ButA As System.Windows.Forms.Button
    Friend WithEvents BoxTable As System.Windows.Forms.GroupBox
    Friend WithEvents Lblchange As System.Windows.Forms.Label
    Friend WithEvents LblTable As System.Windows.Forms.Label
    Friend WithEvents BoxPerson1 As System.Windows.Forms.GroupBox
    Friend WithEvents LPerson As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblSelectabc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButLogOut As System.Windows.Forms.Button
    Friend WithEvents ButBack As System.Windows.Forms.Button
    Friend WithEvents ButMoneyIN As System.Windows.Forms.Button
    Friend WithEvents ButPetty As System.Windows.Forms.Button
    Friend WithEvents ButPrintDay As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ButCashDrawer As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
End Class
