<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm02SelectTable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm02SelectTable))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblColNew = New System.Windows.Forms.Label()
        Me.lblTabNew = New System.Windows.Forms.Label()
        Me.lblColOld = New System.Windows.Forms.Label()
        Me.lblTabOld = New System.Windows.Forms.Label()
        Me.ButPayCash = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BoxPerson1 = New System.Windows.Forms.GroupBox()
        Me.LPerson = New System.Windows.Forms.Label()
        Me.BoxTable = New System.Windows.Forms.GroupBox()
        Me.lblchange = New System.Windows.Forms.Label()
        Me.lblTable = New System.Windows.Forms.Label()
        Me.lbltxtchange = New System.Windows.Forms.Label()
        Me.ButChangeTab = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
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
        Me.ButRepBill = New System.Windows.Forms.Button()
        Me.ButBill = New System.Windows.Forms.Button()
        Me.ButBack = New System.Windows.Forms.Button()
        Me.gEX = New System.Windows.Forms.DataGridView()
        Me.lblSelectabc = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxPerson1.SuspendLayout()
        Me.BoxTable.SuspendLayout()
        CType(Me.DBGridF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGridA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gEX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(653, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(354, 35)
        Me.Label1.TabIndex = 29
        Me.Label1.Tag = "LgOrder"
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblColNew
        '
        Me.lblColNew.AutoSize = True
        Me.lblColNew.Location = New System.Drawing.Point(478, 31)
        Me.lblColNew.Name = "lblColNew"
        Me.lblColNew.Size = New System.Drawing.Size(54, 13)
        Me.lblColNew.TabIndex = 39
        Me.lblColNew.Text = "lblColNew"
        Me.lblColNew.Visible = False
        '
        'lblTabNew
        '
        Me.lblTabNew.AutoSize = True
        Me.lblTabNew.Location = New System.Drawing.Point(414, 31)
        Me.lblTabNew.Name = "lblTabNew"
        Me.lblTabNew.Size = New System.Drawing.Size(58, 13)
        Me.lblTabNew.TabIndex = 38
        Me.lblTabNew.Text = "lblTabNew"
        Me.lblTabNew.Visible = False
        '
        'lblColOld
        '
        Me.lblColOld.AutoSize = True
        Me.lblColOld.Location = New System.Drawing.Point(360, 31)
        Me.lblColOld.Name = "lblColOld"
        Me.lblColOld.Size = New System.Drawing.Size(48, 13)
        Me.lblColOld.TabIndex = 37
        Me.lblColOld.Text = "lblColOld"
        Me.lblColOld.Visible = False
        '
        'lblTabOld
        '
        Me.lblTabOld.AutoSize = True
        Me.lblTabOld.Location = New System.Drawing.Point(302, 31)
        Me.lblTabOld.Name = "lblTabOld"
        Me.lblTabOld.Size = New System.Drawing.Size(52, 13)
        Me.lblTabOld.TabIndex = 36
        Me.lblTabOld.Text = "lblTabOld"
        Me.lblTabOld.Visible = False
        '
        'ButPayCash
        '
        Me.ButPayCash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButPayCash.Image = CType(resources.GetObject("ButPayCash.Image"), System.Drawing.Image)
        Me.ButPayCash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPayCash.Location = New System.Drawing.Point(386, 48)
        Me.ButPayCash.Name = "ButPayCash"
        Me.ButPayCash.Size = New System.Drawing.Size(132, 38)
        Me.ButPayCash.TabIndex = 40
        Me.ButPayCash.Tag = "payCash"
        Me.ButPayCash.Text = "ButPayCash"
        Me.ButPayCash.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButPayCash.UseVisualStyleBackColor = True
        Me.ButPayCash.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(936, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'BoxPerson1
        '
        Me.BoxPerson1.BackColor = System.Drawing.Color.Transparent
        Me.BoxPerson1.Controls.Add(Me.LPerson)
        Me.BoxPerson1.Location = New System.Drawing.Point(13, 48)
        Me.BoxPerson1.Name = "BoxPerson1"
        Me.BoxPerson1.Size = New System.Drawing.Size(134, 36)
        Me.BoxPerson1.TabIndex = 42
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
        'BoxTable
        '
        Me.BoxTable.BackColor = System.Drawing.Color.Transparent
        Me.BoxTable.Controls.Add(Me.lblchange)
        Me.BoxTable.Controls.Add(Me.lblTable)
        Me.BoxTable.Location = New System.Drawing.Point(153, 48)
        Me.BoxTable.Name = "BoxTable"
        Me.BoxTable.Size = New System.Drawing.Size(110, 36)
        Me.BoxTable.TabIndex = 43
        Me.BoxTable.TabStop = False
        Me.BoxTable.Tag = "k004"
        Me.BoxTable.Text = "Table"
        '
        'lblchange
        '
        Me.lblchange.BackColor = System.Drawing.Color.Lime
        Me.lblchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblchange.Location = New System.Drawing.Point(72, 16)
        Me.lblchange.Name = "lblchange"
        Me.lblchange.Size = New System.Drawing.Size(20, 15)
        Me.lblchange.TabIndex = 11
        Me.lblchange.Tag = ""
        Me.lblchange.Text = "Tabel"
        Me.lblchange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTable
        '
        Me.lblTable.BackColor = System.Drawing.Color.Lime
        Me.lblTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTable.Location = New System.Drawing.Point(6, 16)
        Me.lblTable.Name = "lblTable"
        Me.lblTable.Size = New System.Drawing.Size(69, 15)
        Me.lblTable.TabIndex = 10
        Me.lblTable.Tag = ""
        Me.lblTable.Text = "Tabel"
        Me.lblTable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbltxtchange
        '
        Me.lbltxtchange.AutoSize = True
        Me.lbltxtchange.BackColor = System.Drawing.Color.Transparent
        Me.lbltxtchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltxtchange.ForeColor = System.Drawing.Color.Red
        Me.lbltxtchange.Location = New System.Drawing.Point(639, 52)
        Me.lbltxtchange.Name = "lbltxtchange"
        Me.lbltxtchange.Size = New System.Drawing.Size(91, 16)
        Me.lbltxtchange.TabIndex = 46
        Me.lbltxtchange.Text = "lbltxtchange"
        Me.lbltxtchange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbltxtchange.Visible = False
        '
        'ButChangeTab
        '
        Me.ButChangeTab.Location = New System.Drawing.Point(638, 31)
        Me.ButChangeTab.Name = "ButChangeTab"
        Me.ButChangeTab.Size = New System.Drawing.Size(137, 21)
        Me.ButChangeTab.TabIndex = 45
        Me.ButChangeTab.Tag = "changeTable"
        Me.ButChangeTab.Text = "ButChangeTab"
        Me.ButChangeTab.UseVisualStyleBackColor = True
        '
        'ButCancel
        '
        Me.ButCancel.Image = CType(resources.GetObject("ButCancel.Image"), System.Drawing.Image)
        Me.ButCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButCancel.Location = New System.Drawing.Point(796, 484)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(200, 45)
        Me.ButCancel.TabIndex = 59
        Me.ButCancel.Tag = "b004"
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = True
        Me.ButCancel.Visible = False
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
        Me.DBGridF.TabIndex = 58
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
        Me.DBGridE.TabIndex = 57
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
        Me.DBGridD.TabIndex = 56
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
        Me.DBGridC.TabIndex = 55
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
        Me.DBGridB.TabIndex = 54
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
        Me.DBGridA.TabIndex = 53
        '
        'ButF
        '
        Me.ButF.BackgroundImage = CType(resources.GetObject("ButF.BackgroundImage"), System.Drawing.Image)
        Me.ButF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButF.Location = New System.Drawing.Point(721, 418)
        Me.ButF.Name = "ButF"
        Me.ButF.Size = New System.Drawing.Size(60, 60)
        Me.ButF.TabIndex = 52
        Me.ButF.UseVisualStyleBackColor = True
        '
        'ButE
        '
        Me.ButE.BackgroundImage = CType(resources.GetObject("ButE.BackgroundImage"), System.Drawing.Image)
        Me.ButE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButE.Location = New System.Drawing.Point(721, 352)
        Me.ButE.Name = "ButE"
        Me.ButE.Size = New System.Drawing.Size(60, 60)
        Me.ButE.TabIndex = 51
        Me.ButE.UseVisualStyleBackColor = True
        '
        'ButD
        '
        Me.ButD.BackgroundImage = CType(resources.GetObject("ButD.BackgroundImage"), System.Drawing.Image)
        Me.ButD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButD.Location = New System.Drawing.Point(721, 287)
        Me.ButD.Name = "ButD"
        Me.ButD.Size = New System.Drawing.Size(60, 60)
        Me.ButD.TabIndex = 50
        Me.ButD.UseVisualStyleBackColor = True
        '
        'ButC
        '
        Me.ButC.BackgroundImage = CType(resources.GetObject("ButC.BackgroundImage"), System.Drawing.Image)
        Me.ButC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButC.Location = New System.Drawing.Point(721, 221)
        Me.ButC.Name = "ButC"
        Me.ButC.Size = New System.Drawing.Size(60, 60)
        Me.ButC.TabIndex = 49
        Me.ButC.UseVisualStyleBackColor = True
        '
        'ButB
        '
        Me.ButB.BackgroundImage = CType(resources.GetObject("ButB.BackgroundImage"), System.Drawing.Image)
        Me.ButB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButB.Location = New System.Drawing.Point(721, 155)
        Me.ButB.Name = "ButB"
        Me.ButB.Size = New System.Drawing.Size(60, 60)
        Me.ButB.TabIndex = 48
        Me.ButB.UseVisualStyleBackColor = True
        '
        'ButA
        '
        Me.ButA.BackgroundImage = CType(resources.GetObject("ButA.BackgroundImage"), System.Drawing.Image)
        Me.ButA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButA.Location = New System.Drawing.Point(721, 89)
        Me.ButA.Name = "ButA"
        Me.ButA.Size = New System.Drawing.Size(60, 60)
        Me.ButA.TabIndex = 47
        Me.ButA.UseVisualStyleBackColor = True
        '
        'ButRepBill
        '
        Me.ButRepBill.Image = CType(resources.GetObject("ButRepBill.Image"), System.Drawing.Image)
        Me.ButRepBill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButRepBill.Location = New System.Drawing.Point(515, 484)
        Me.ButRepBill.Name = "ButRepBill"
        Me.ButRepBill.Size = New System.Drawing.Size(200, 45)
        Me.ButRepBill.TabIndex = 63
        Me.ButRepBill.Tag = "repPri"
        Me.ButRepBill.Text = "ButRepBill"
        Me.ButRepBill.UseVisualStyleBackColor = True
        Me.ButRepBill.Visible = False
        '
        'ButBill
        '
        Me.ButBill.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButBill.Image = CType(resources.GetObject("ButBill.Image"), System.Drawing.Image)
        Me.ButBill.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButBill.Location = New System.Drawing.Point(266, 484)
        Me.ButBill.Name = "ButBill"
        Me.ButBill.Size = New System.Drawing.Size(200, 45)
        Me.ButBill.TabIndex = 62
        Me.ButBill.Tag = "y001"
        Me.ButBill.Text = "ButBill"
        Me.ButBill.UseVisualStyleBackColor = False
        Me.ButBill.Visible = False
        '
        'ButBack
        '
        Me.ButBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButBack.Image = CType(resources.GetObject("ButBack.Image"), System.Drawing.Image)
        Me.ButBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButBack.Location = New System.Drawing.Point(12, 484)
        Me.ButBack.Name = "ButBack"
        Me.ButBack.Size = New System.Drawing.Size(200, 45)
        Me.ButBack.TabIndex = 2
        Me.ButBack.Tag = "l162"
        Me.ButBack.Text = "ButBack"
        Me.ButBack.UseVisualStyleBackColor = True
        '
        'gEX
        '
        Me.gEX.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gEX.AllowDrop = True
        Me.gEX.AllowUserToAddRows = False
        Me.gEX.AllowUserToDeleteRows = False
        Me.gEX.AllowUserToResizeColumns = False
        Me.gEX.AllowUserToResizeRows = False
        Me.gEX.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gEX.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gEX.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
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
        'lblSelectabc
        '
        Me.lblSelectabc.AutoSize = True
        Me.lblSelectabc.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectabc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectabc.ForeColor = System.Drawing.Color.Red
        Me.lblSelectabc.Location = New System.Drawing.Point(718, 73)
        Me.lblSelectabc.Name = "lblSelectabc"
        Me.lblSelectabc.Size = New System.Drawing.Size(77, 13)
        Me.lblSelectabc.TabIndex = 64
        Me.lblSelectabc.Tag = "ABC"
        Me.lblSelectabc.Text = "lblSelectabc"
        Me.lblSelectabc.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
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
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'frm02SelectTable
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButChangeTab)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButRepBill)
        Me.Controls.Add(Me.ButBill)
        Me.Controls.Add(Me.ButBack)
        Me.Controls.Add(Me.gEX)
        Me.Controls.Add(Me.ButCancel)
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
        Me.Controls.Add(Me.lbltxtchange)
        Me.Controls.Add(Me.BoxTable)
        Me.Controls.Add(Me.BoxPerson1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButPayCash)
        Me.Controls.Add(Me.lblColNew)
        Me.Controls.Add(Me.lblTabNew)
        Me.Controls.Add(Me.lblColOld)
        Me.Controls.Add(Me.lblTabOld)
        Me.Controls.Add(Me.lblSelectabc)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm02SelectTable"
        Me.Text = "TALDATEC-Software Table"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxPerson1.ResumeLayout(False)
        Me.BoxTable.ResumeLayout(False)
        CType(Me.DBGridF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGridA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
