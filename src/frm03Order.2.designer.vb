Partial Class frm03Order
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm03Order))
        Me.BoxTable = New System.Windows.Forms.GroupBox()
        Me.lblTablename = New System.Windows.Forms.Label()
        Me.BoxPerson1 = New System.Windows.Forms.GroupBox()
        Me.LPerson = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ButBack = New System.Windows.Forms.Button()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButX = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButChangePrice = New System.Windows.Forms.Button()
        Me.ShowPrice = New System.Windows.Forms.Label()
        Me.lblNichtImMenu = New System.Windows.Forms.Label()
        Me.idFood = New System.Windows.Forms.Label()
        Me.lOrder = New System.Windows.Forms.Label()
        Me.ButAdd = New System.Windows.Forms.Button()
        Me.ButClear = New System.Windows.Forms.Button()
        Me.But0 = New System.Windows.Forms.Button()
        Me.But9 = New System.Windows.Forms.Button()
        Me.But8 = New System.Windows.Forms.Button()
        Me.But7 = New System.Windows.Forms.Button()
        Me.But6 = New System.Windows.Forms.Button()
        Me.But5 = New System.Windows.Forms.Button()
        Me.But4 = New System.Windows.Forms.Button()
        Me.But3 = New System.Windows.Forms.Button()
        Me.But2 = New System.Windows.Forms.Button()
        Me.But1 = New System.Windows.Forms.Button()
        Me.ButOrder = New System.Windows.Forms.Button()
        Me.Gextras = New System.Windows.Forms.DataGridView()
        Me.EingabeHold = New System.Windows.Forms.Label()
        Me.TimNotMenue = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gOrder = New System.Windows.Forms.DataGridView()
        Me.BoxLady = New System.Windows.Forms.GroupBox()
        Me.lblXX = New System.Windows.Forms.Label()
        Me.lblLadyAnz = New System.Windows.Forms.Label()
        Me.lblLadyNr = New System.Windows.Forms.Label()
        Me.lblLadyArt = New System.Windows.Forms.Label()
        Me.lblLadyName = New System.Windows.Forms.Label()
        Me.BoxOrder = New System.Windows.Forms.GroupBox()
        Me.lblAddDate = New System.Windows.Forms.Label()
        Me.lblMakeBy = New System.Windows.Forms.Label()
        Me.lblVatNo = New System.Windows.Forms.Label()
        Me.Lpricein = New System.Windows.Forms.Label()
        Me.lblThaiZub = New System.Windows.Forms.Label()
        Me.lblThaiTxt = New System.Windows.Forms.Label()
        Me.lblEngZub = New System.Windows.Forms.Label()
        Me.lblEngTxt = New System.Windows.Forms.Label()
        Me.IDrExtr = New System.Windows.Forms.Label()
        Me.LKonto = New System.Windows.Forms.Label()
        Me.Lprice = New System.Windows.Forms.Label()
        Me.lNr = New System.Windows.Forms.Label()
        Me.btnNotInMenu = New System.Windows.Forms.Button()
        Me.GBnotinmenu = New System.Windows.Forms.GroupBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.Label()
        Me.lblCurr = New System.Windows.Forms.Label()
        Me.ButtKomma = New System.Windows.Forms.Button()
        Me.lblNiMtxt = New System.Windows.Forms.Label()
        Me.lblNrNiM = New System.Windows.Forms.Label()
        Me.ButtAdd = New System.Windows.Forms.Button()
        Me.ButtCanc = New System.Windows.Forms.Button()
        Me.Butt0 = New System.Windows.Forms.Button()
        Me.Butt9 = New System.Windows.Forms.Button()
        Me.Butt8 = New System.Windows.Forms.Button()
        Me.Butt7 = New System.Windows.Forms.Button()
        Me.Butt6 = New System.Windows.Forms.Button()
        Me.Butt5 = New System.Windows.Forms.Button()
        Me.Butt4 = New System.Windows.Forms.Button()
        Me.Butt3 = New System.Windows.Forms.Button()
        Me.Butt2 = New System.Windows.Forms.Button()
        Me.Butt1 = New System.Windows.Forms.Button()
        Me.GPSelNiM = New System.Windows.Forms.GroupBox()
        Me.ButAcc07 = New System.Windows.Forms.Button()
        Me.ButAcc06 = New System.Windows.Forms.Button()
        Me.ButAcc05 = New System.Windows.Forms.Button()
        Me.ButAcc04 = New System.Windows.Forms.Button()
        Me.ButAcc03 = New System.Windows.Forms.Button()
        Me.ButAcc02 = New System.Windows.Forms.Button()
        Me.ButAcc01 = New System.Windows.Forms.Button()
        Me.ButAcc00 = New System.Windows.Forms.Button()
        Me.ButtoCancel = New System.Windows.Forms.Button()
        Me.GbBar = New System.Windows.Forms.GroupBox()
        Me.butPerDrink = New System.Windows.Forms.Button()
        Me.butLD2 = New System.Windows.Forms.Button()
        Me.ButFin1 = New System.Windows.Forms.Button()
        Me.ButFin2 = New System.Windows.Forms.Button()
        Me.butLD1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab1 = New System.Windows.Forms.TabPage()
        Me.DGVtab1 = New System.Windows.Forms.DataGridView()
        Me.Tab2 = New System.Windows.Forms.TabPage()
        Me.DGVtab2 = New System.Windows.Forms.DataGridView()
        Me.Tab3 = New System.Windows.Forms.TabPage()
        Me.DGVtab3 = New System.Windows.Forms.DataGridView()
        Me.Tab4 = New System.Windows.Forms.TabPage()
        Me.DGVtab4 = New System.Windows.Forms.DataGridView()
        Me.Tab5 = New System.Windows.Forms.TabPage()
        Me.DGVtab5 = New System.Windows.Forms.DataGridView()
        Me.Tab6 = New System.Windows.Forms.TabPage()
        Me.DGVtab6 = New System.Windows.Forms.DataGridView()
        Me.DGVtab7 = New System.Windows.Forms.DataGridView()
        Me.PBchangeScreen = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButCancelWS = New System.Windows.Forms.Button()
        Me.GroupBoxBar = New System.Windows.Forms.GroupBox()
        Me.BarW = New System.Windows.Forms.Button()
        Me.BarS = New System.Windows.Forms.Button()
        Me.GroupBoxK3 = New System.Windows.Forms.GroupBox()
        Me.K3W = New System.Windows.Forms.Button()
        Me.K3S = New System.Windows.Forms.Button()
        Me.GroupBoxK2 = New System.Windows.Forms.GroupBox()
        Me.K2W = New System.Windows.Forms.Button()
        Me.K2S = New System.Windows.Forms.Button()
        Me.GroupBoxK1 = New System.Windows.Forms.GroupBox()
        Me.K1W = New System.Windows.Forms.Button()
        Me.K1S = New System.Windows.Forms.Button()
        Me.lblWaitStart = New System.Windows.Forms.Label()
        Me.lblChangeScreen = New System.Windows.Forms.Label()
        Me.lblLangu = New System.Windows.Forms.Label()
        Me.GroupBoxMal = New System.Windows.Forms.GroupBox()
        Me.ButRueck = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblAnz = New System.Windows.Forms.Label()
        Me.LblNr = New System.Windows.Forms.Label()
        Me.LblText = New System.Windows.Forms.Label()
        Me.ButXok = New System.Windows.Forms.Button()
        Me.ButXcancel = New System.Windows.Forms.Button()
        Me.x0 = New System.Windows.Forms.Button()
        Me.x9 = New System.Windows.Forms.Button()
        Me.x8 = New System.Windows.Forms.Button()
        Me.x7 = New System.Windows.Forms.Button()
        Me.x6 = New System.Windows.Forms.Button()
        Me.x5 = New System.Windows.Forms.Button()
        Me.x4 = New System.Windows.Forms.Button()
        Me.x3 = New System.Windows.Forms.Button()
        Me.x2 = New System.Windows.Forms.Button()
        Me.x1 = New System.Windows.Forms.Button()
        Me.BoxTable.SuspendLayout()
        Me.BoxPerson1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Gextras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxLady.SuspendLayout()
        Me.BoxOrder.SuspendLayout()
        Me.GBnotinmenu.SuspendLayout()
        Me.GPSelNiM.SuspendLayout()
        Me.GbBar.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Tab1.SuspendLayout()
        CType(Me.DGVtab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab2.SuspendLayout()
        CType(Me.DGVtab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab3.SuspendLayout()
        CType(Me.DGVtab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab4.SuspendLayout()
        CType(Me.DGVtab4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab5.SuspendLayout()
        CType(Me.DGVtab5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab6.SuspendLayout()
        CType(Me.DGVtab6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVtab7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBchangeScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxBar.SuspendLayout()
        Me.GroupBoxK3.SuspendLayout()
        Me.GroupBoxK2.SuspendLayout()
        Me.GroupBoxK1.SuspendLayout()
        Me.GroupBoxMal.SuspendLayout()
        Me.SuspendLayout()
        '
        'BoxTable
        '
        Me.BoxTable.BackColor = System.Drawing.Color.Transparent
        Me.BoxTable.Controls.Add(Me.lblTablename)
        Me.BoxTable.Location = New System.Drawing.Point(153, 48)
        Me.BoxTable.Name = "BoxTable"
        Me.BoxTable.Size = New System.Drawing.Size(110, 36)
        Me.BoxTable.TabIndex = 45
        Me.BoxTable.TabStop = False
        Me.BoxTable.Tag = "k004"
        Me.BoxTable.Text = "Table"
        '
        'lblTablename
        '
        Me.lblTablename.BackColor = System.Drawing.Color.Lime
        Me.lblTablename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTablename.Location = New System.Drawing.Point(6, 16)
        Me.lblTablename.Name = "lblTablename"
        Me.lblTablename.Size = New System.Drawing.Size(86, 15)
        Me.lblTablename.TabIndex = 10
        Me.lblTablename.Tag = ""
        Me.lblTablename.Text = "lblTablename"
        Me.lblTablename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BoxPerson1
        '
        Me.BoxPerson1.BackColor = System.Drawing.Color.Transparent
        Me.BoxPerson1.Controls.Add(Me.LPerson)
        Me.BoxPerson1.Location = New System.Drawing.Point(13, 48)
        Me.BoxPerson1.Name = "BoxPerson1"
        Me.BoxPerson1.Size = New System.Drawing.Size(134, 36)
        Me.BoxPerson1.TabIndex = 44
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
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 575.0R
        Me.ReSize1.InitialHostContainerWidth = 1024.0R
        Me.ReSize1.Tag = Nothing
        '
        'ButBack
        '
        Me.ButBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButBack.Image = CType(resources.GetObject("ButBack.Image"), System.Drawing.Image)
        Me.ButBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButBack.Location = New System.Drawing.Point(12, 515)
        Me.ButBack.Name = "ButBack"
        Me.ButBack.Size = New System.Drawing.Size(151, 45)
        Me.ButBack.TabIndex = 46
        Me.ButBack.Tag = "L38"
        Me.ButBack.Text = "ButBack"
        Me.ButBack.UseVisualStyleBackColor = True
        '
        'ButDelete
        '
        Me.ButDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButDelete.Image = CType(resources.GetObject("ButDelete.Image"), System.Drawing.Image)
        Me.ButDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButDelete.Location = New System.Drawing.Point(169, 515)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(151, 45)
        Me.ButDelete.TabIndex = 47
        Me.ButDelete.Tag = "b005"
        Me.ButDelete.Text = "ButDelete"
        Me.ButDelete.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Black
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.ButX)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ButChangePrice)
        Me.GroupBox1.Controls.Add(Me.ShowPrice)
        Me.GroupBox1.Controls.Add(Me.lblNichtImMenu)
        Me.GroupBox1.Controls.Add(Me.idFood)
        Me.GroupBox1.Controls.Add(Me.lOrder)
        Me.GroupBox1.Controls.Add(Me.ButAdd)
        Me.GroupBox1.Controls.Add(Me.ButClear)
        Me.GroupBox1.Controls.Add(Me.But0)
        Me.GroupBox1.Controls.Add(Me.But9)
        Me.GroupBox1.Controls.Add(Me.But8)
        Me.GroupBox1.Controls.Add(Me.But7)
        Me.GroupBox1.Controls.Add(Me.But6)
        Me.GroupBox1.Controls.Add(Me.But5)
        Me.GroupBox1.Controls.Add(Me.But4)
        Me.GroupBox1.Controls.Add(Me.But3)
        Me.GroupBox1.Controls.Add(Me.But2)
        Me.GroupBox1.Controls.Add(Me.But1)
        Me.GroupBox1.Location = New System.Drawing.Point(372, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(295, 384)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        '
        'ButX
        '
        Me.ButX.BackColor = System.Drawing.Color.Green
        Me.ButX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButX.ForeColor = System.Drawing.Color.White
        Me.ButX.Location = New System.Drawing.Point(86, 15)
        Me.ButX.Name = "ButX"
        Me.ButX.Size = New System.Drawing.Size(34, 27)
        Me.ButX.TabIndex = 81
        Me.ButX.Text = "X"
        Me.ButX.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(178, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 12)
        Me.Label1.TabIndex = 80
        Me.Label1.Tag = ""
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButChangePrice
        '
        Me.ButChangePrice.BackgroundImage = CType(resources.GetObject("ButChangePrice.BackgroundImage"), System.Drawing.Image)
        Me.ButChangePrice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButChangePrice.Location = New System.Drawing.Point(243, 10)
        Me.ButChangePrice.Name = "ButChangePrice"
        Me.ButChangePrice.Size = New System.Drawing.Size(24, 23)
        Me.ButChangePrice.TabIndex = 53
        Me.ButChangePrice.UseVisualStyleBackColor = True
        '
        'ShowPrice
        '
        Me.ShowPrice.BackColor = System.Drawing.Color.Transparent
        Me.ShowPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowPrice.ForeColor = System.Drawing.Color.White
        Me.ShowPrice.Location = New System.Drawing.Point(122, 17)
        Me.ShowPrice.Name = "ShowPrice"
        Me.ShowPrice.Size = New System.Drawing.Size(116, 20)
        Me.ShowPrice.TabIndex = 52
        Me.ShowPrice.Text = "55555"
        Me.ShowPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNichtImMenu
        '
        Me.lblNichtImMenu.BackColor = System.Drawing.Color.Transparent
        Me.lblNichtImMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNichtImMenu.ForeColor = System.Drawing.Color.White
        Me.lblNichtImMenu.Location = New System.Drawing.Point(11, 102)
        Me.lblNichtImMenu.Name = "lblNichtImMenu"
        Me.lblNichtImMenu.Size = New System.Drawing.Size(271, 25)
        Me.lblNichtImMenu.TabIndex = 46
        Me.lblNichtImMenu.Text = "lblNichtImMenu"
        Me.lblNichtImMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNichtImMenu.Visible = False
        '
        'idFood
        '
        Me.idFood.BackColor = System.Drawing.Color.Red
        Me.idFood.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idFood.ForeColor = System.Drawing.Color.Yellow
        Me.idFood.Location = New System.Drawing.Point(6, 13)
        Me.idFood.Name = "idFood"
        Me.idFood.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.idFood.Size = New System.Drawing.Size(77, 30)
        Me.idFood.TabIndex = 45
        Me.idFood.Text = "9999"
        Me.idFood.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lOrder
        '
        Me.lOrder.BackColor = System.Drawing.Color.Black
        Me.lOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOrder.ForeColor = System.Drawing.Color.Yellow
        Me.lOrder.Location = New System.Drawing.Point(8, 49)
        Me.lOrder.Name = "lOrder"
        Me.lOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lOrder.Size = New System.Drawing.Size(276, 80)
        Me.lOrder.TabIndex = 44
        Me.lOrder.Text = "Label1"
        '
        'ButAdd
        '
        Me.ButAdd.BackColor = System.Drawing.Color.Green
        Me.ButAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAdd.ForeColor = System.Drawing.Color.White
        Me.ButAdd.Location = New System.Drawing.Point(102, 322)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(88, 50)
        Me.ButAdd.TabIndex = 43
        Me.ButAdd.Tag = "1add"
        Me.ButAdd.Text = "1add"
        Me.ButAdd.UseVisualStyleBackColor = False
        '
        'ButClear
        '
        Me.ButClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClear.ForeColor = System.Drawing.Color.White
        Me.ButClear.Location = New System.Drawing.Point(197, 322)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(88, 50)
        Me.ButClear.TabIndex = 42
        Me.ButClear.Tag = "1clear"
        Me.ButClear.Text = "1clear"
        Me.ButClear.UseVisualStyleBackColor = False
        '
        'But0
        '
        Me.But0.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But0.ForeColor = System.Drawing.Color.White
        Me.But0.Location = New System.Drawing.Point(7, 322)
        Me.But0.Name = "But0"
        Me.But0.Size = New System.Drawing.Size(88, 50)
        Me.But0.TabIndex = 41
        Me.But0.Text = "0"
        Me.But0.UseVisualStyleBackColor = False
        '
        'But9
        '
        Me.But9.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But9.ForeColor = System.Drawing.Color.White
        Me.But9.Location = New System.Drawing.Point(197, 260)
        Me.But9.Name = "But9"
        Me.But9.Size = New System.Drawing.Size(88, 50)
        Me.But9.TabIndex = 40
        Me.But9.Text = "9"
        Me.But9.UseVisualStyleBackColor = False
        '
        'But8
        '
        Me.But8.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But8.ForeColor = System.Drawing.Color.White
        Me.But8.Location = New System.Drawing.Point(102, 260)
        Me.But8.Name = "But8"
        Me.But8.Size = New System.Drawing.Size(88, 50)
        Me.But8.TabIndex = 39
        Me.But8.Text = "8"
        Me.But8.UseVisualStyleBackColor = False
        '
        'But7
        '
        Me.But7.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But7.ForeColor = System.Drawing.Color.White
        Me.But7.Location = New System.Drawing.Point(7, 260)
        Me.But7.Name = "But7"
        Me.But7.Size = New System.Drawing.Size(88, 50)
        Me.But7.TabIndex = 38
        Me.But7.Text = "7"
        Me.But7.UseVisualStyleBackColor = False
        '
        'But6
        '
        Me.But6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But6.ForeColor = System.Drawing.Color.White
        Me.But6.Location = New System.Drawing.Point(197, 198)
        Me.But6.Name = "But6"
        Me.But6.Size = New System.Drawing.Size(88, 50)
        Me.But6.TabIndex = 37
        Me.But6.Text = "6"
        Me.But6.UseVisualStyleBackColor = False
        '
        'But5
        '
        Me.But5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But5.ForeColor = System.Drawing.Color.White
        Me.But5.Location = New System.Drawing.Point(102, 198)
        Me.But5.Name = "But5"
        Me.But5.Size = New System.Drawing.Size(88, 50)
        Me.But5.TabIndex = 36
        Me.But5.Text = "5"
        Me.But5.UseVisualStyleBackColor = False
        '
        'But4
        '
        Me.But4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But4.ForeColor = System.Drawing.Color.White
        Me.But4.Location = New System.Drawing.Point(7, 198)
        Me.But4.Name = "But4"
        Me.But4.Size = New System.Drawing.Size(88, 50)
        Me.But4.TabIndex = 35
        Me.But4.Text = "4"
        Me.But4.UseVisualStyleBackColor = False
        '
        'But3
        '
        Me.But3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But3.ForeColor = System.Drawing.Color.White
        Me.But3.Location = New System.Drawing.Point(197, 136)
        Me.But3.Name = "But3"
        Me.But3.Size = New System.Drawing.Size(88, 50)
        Me.But3.TabIndex = 34
        Me.But3.Text = "3"
        Me.But3.UseVisualStyleBackColor = False
        '
        'But2
        '
        Me.But2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But2.ForeColor = System.Drawing.Color.White
        Me.But2.Location = New System.Drawing.Point(102, 136)
        Me.But2.Name = "But2"
        Me.But2.Size = New System.Drawing.Size(88, 50)
        Me.But2.TabIndex = 33
        Me.But2.Text = "2"
        Me.But2.UseVisualStyleBackColor = False
        '
        'But1
        '
        Me.But1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.But1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But1.ForeColor = System.Drawing.Color.White
        Me.But1.Location = New System.Drawing.Point(7, 136)
        Me.But1.Name = "But1"
        Me.But1.Size = New System.Drawing.Size(88, 50)
        Me.But1.TabIndex = 32
        Me.But1.Text = "1"
        Me.But1.UseVisualStyleBackColor = False
        '
        'ButOrder
        '
        Me.ButOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButOrder.Image = CType(resources.GetObject("ButOrder.Image"), System.Drawing.Image)
        Me.ButOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButOrder.Location = New System.Drawing.Point(845, 515)
        Me.ButOrder.Name = "ButOrder"
        Me.ButOrder.Size = New System.Drawing.Size(151, 45)
        Me.ButOrder.TabIndex = 51
        Me.ButOrder.Tag = "prbon"
        Me.ButOrder.Text = "ButOrder"
        Me.ButOrder.UseVisualStyleBackColor = True
        '
        'Gextras
        '
        Me.Gextras.AllowUserToAddRows = False
        Me.Gextras.AllowUserToDeleteRows = False
        Me.Gextras.AllowUserToResizeColumns = False
        Me.Gextras.AllowUserToResizeRows = False
        Me.Gextras.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Gextras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gextras.ColumnHeadersVisible = False
        Me.Gextras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Gextras.Location = New System.Drawing.Point(696, 90)
        Me.Gextras.MultiSelect = False
        Me.Gextras.Name = "Gextras"
        Me.Gextras.ReadOnly = True
        Me.Gextras.RowHeadersVisible = False
        Me.Gextras.RowTemplate.Height = 40
        Me.Gextras.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Gextras.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Gextras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Gextras.Size = New System.Drawing.Size(300, 410)
        Me.Gextras.TabIndex = 53
        Me.Gextras.Visible = False
        '
        'EingabeHold
        '
        Me.EingabeHold.Location = New System.Drawing.Point(351, 42)
        Me.EingabeHold.Name = "EingabeHold"
        Me.EingabeHold.Size = New System.Drawing.Size(46, 15)
        Me.EingabeHold.TabIndex = 57
        Me.EingabeHold.Text = "EingabeHold"
        Me.EingabeHold.Visible = False
        '
        'TimNotMenue
        '
        Me.TimNotMenue.Interval = 5000
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(939, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'gOrder
        '
        Me.gOrder.AllowUserToAddRows = False
        Me.gOrder.AllowUserToDeleteRows = False
        Me.gOrder.AllowUserToResizeColumns = False
        Me.gOrder.AllowUserToResizeRows = False
        Me.gOrder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gOrder.ColumnHeadersVisible = False
        Me.gOrder.Location = New System.Drawing.Point(12, 90)
        Me.gOrder.MultiSelect = False
        Me.gOrder.Name = "gOrder"
        Me.gOrder.RowHeadersVisible = False
        Me.gOrder.RowTemplate.ReadOnly = True
        Me.gOrder.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gOrder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gOrder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gOrder.ShowEditingIcon = False
        Me.gOrder.Size = New System.Drawing.Size(327, 410)
        Me.gOrder.TabIndex = 78
        Me.gOrder.TabStop = False
        '
        'BoxLady
        '
        Me.BoxLady.Controls.Add(Me.lblXX)
        Me.BoxLady.Controls.Add(Me.lblLadyAnz)
        Me.BoxLady.Controls.Add(Me.lblLadyNr)
        Me.BoxLady.Controls.Add(Me.lblLadyArt)
        Me.BoxLady.Controls.Add(Me.lblLadyName)
        Me.BoxLady.Location = New System.Drawing.Point(21, 584)
        Me.BoxLady.Name = "BoxLady"
        Me.BoxLady.Size = New System.Drawing.Size(149, 79)
        Me.BoxLady.TabIndex = 79
        Me.BoxLady.TabStop = False
        Me.BoxLady.Text = "BoxLady"
        Me.BoxLady.Visible = False
        '
        'lblXX
        '
        Me.lblXX.AutoSize = True
        Me.lblXX.Location = New System.Drawing.Point(95, 16)
        Me.lblXX.Name = "lblXX"
        Me.lblXX.Size = New System.Drawing.Size(62, 25)
        Me.lblXX.TabIndex = 74
        Me.lblXX.Text = "lblXX"
        '
        'lblLadyAnz
        '
        Me.lblLadyAnz.AutoSize = True
        Me.lblLadyAnz.Location = New System.Drawing.Point(8, 62)
        Me.lblLadyAnz.Name = "lblLadyAnz"
        Me.lblLadyAnz.Size = New System.Drawing.Size(118, 25)
        Me.lblLadyAnz.TabIndex = 72
        Me.lblLadyAnz.Text = "lblLadyAnz"
        '
        'lblLadyNr
        '
        Me.lblLadyNr.AutoSize = True
        Me.lblLadyNr.Location = New System.Drawing.Point(6, 46)
        Me.lblLadyNr.Name = "lblLadyNr"
        Me.lblLadyNr.Size = New System.Drawing.Size(103, 25)
        Me.lblLadyNr.TabIndex = 71
        Me.lblLadyNr.Text = "lblLadyNr"
        '
        'lblLadyArt
        '
        Me.lblLadyArt.AutoSize = True
        Me.lblLadyArt.Location = New System.Drawing.Point(6, 31)
        Me.lblLadyArt.Name = "lblLadyArt"
        Me.lblLadyArt.Size = New System.Drawing.Size(108, 25)
        Me.lblLadyArt.TabIndex = 70
        Me.lblLadyArt.Text = "lblLadyArt"
        '
        'lblLadyName
        '
        Me.lblLadyName.AutoSize = True
        Me.lblLadyName.Location = New System.Drawing.Point(6, 16)
        Me.lblLadyName.Name = "lblLadyName"
        Me.lblLadyName.Size = New System.Drawing.Size(137, 25)
        Me.lblLadyName.TabIndex = 69
        Me.lblLadyName.Text = "lblLadyName"
        '
        'BoxOrder
        '
        Me.BoxOrder.Controls.Add(Me.lblAddDate)
        Me.BoxOrder.Controls.Add(Me.lblMakeBy)
        Me.BoxOrder.Controls.Add(Me.lblVatNo)
        Me.BoxOrder.Controls.Add(Me.Lpricein)
        Me.BoxOrder.Controls.Add(Me.lblThaiZub)
        Me.BoxOrder.Controls.Add(Me.lblThaiTxt)
        Me.BoxOrder.Controls.Add(Me.lblEngZub)
        Me.BoxOrder.Controls.Add(Me.lblEngTxt)
        Me.BoxOrder.Controls.Add(Me.IDrExtr)
        Me.BoxOrder.Controls.Add(Me.LKonto)
        Me.BoxOrder.Controls.Add(Me.Lprice)
        Me.BoxOrder.Controls.Add(Me.lNr)
        Me.BoxOrder.Location = New System.Drawing.Point(21, 666)
        Me.BoxOrder.Name = "BoxOrder"
        Me.BoxOrder.Size = New System.Drawing.Size(191, 87)
        Me.BoxOrder.TabIndex = 80
        Me.BoxOrder.TabStop = False
        Me.BoxOrder.Text = "BoxOrder"
        Me.BoxOrder.Visible = False
        '
        'lblAddDate
        '
        Me.lblAddDate.AutoSize = True
        Me.lblAddDate.Location = New System.Drawing.Point(129, 50)
        Me.lblAddDate.Name = "lblAddDate"
        Me.lblAddDate.Size = New System.Drawing.Size(117, 25)
        Me.lblAddDate.TabIndex = 80
        Me.lblAddDate.Text = "lblAddDate"
        '
        'lblMakeBy
        '
        Me.lblMakeBy.AutoSize = True
        Me.lblMakeBy.Location = New System.Drawing.Point(129, 37)
        Me.lblMakeBy.Name = "lblMakeBy"
        Me.lblMakeBy.Size = New System.Drawing.Size(112, 25)
        Me.lblMakeBy.TabIndex = 79
        Me.lblMakeBy.Text = "lblMakeBy"
        '
        'lblVatNo
        '
        Me.lblVatNo.AutoSize = True
        Me.lblVatNo.Location = New System.Drawing.Point(129, 24)
        Me.lblVatNo.Name = "lblVatNo"
        Me.lblVatNo.Size = New System.Drawing.Size(93, 25)
        Me.lblVatNo.TabIndex = 78
        Me.lblVatNo.Text = "lblVatNo"
        '
        'Lpricein
        '
        Me.Lpricein.AutoSize = True
        Me.Lpricein.Location = New System.Drawing.Point(128, 11)
        Me.Lpricein.Name = "Lpricein"
        Me.Lpricein.Size = New System.Drawing.Size(88, 25)
        Me.Lpricein.TabIndex = 77
        Me.Lpricein.Text = "Lpricein"
        '
        'lblThaiZub
        '
        Me.lblThaiZub.AutoSize = True
        Me.lblThaiZub.Location = New System.Drawing.Point(68, 53)
        Me.lblThaiZub.Name = "lblThaiZub"
        Me.lblThaiZub.Size = New System.Drawing.Size(113, 25)
        Me.lblThaiZub.TabIndex = 76
        Me.lblThaiZub.Text = "lblThaiZub"
        '
        'lblThaiTxt
        '
        Me.lblThaiTxt.AutoSize = True
        Me.lblThaiTxt.Location = New System.Drawing.Point(66, 37)
        Me.lblThaiTxt.Name = "lblThaiTxt"
        Me.lblThaiTxt.Size = New System.Drawing.Size(106, 25)
        Me.lblThaiTxt.TabIndex = 75
        Me.lblThaiTxt.Text = "lblThaiTxt"
        '
        'lblEngZub
        '
        Me.lblEngZub.AutoSize = True
        Me.lblEngZub.Location = New System.Drawing.Point(66, 22)
        Me.lblEngZub.Name = "lblEngZub"
        Me.lblEngZub.Size = New System.Drawing.Size(109, 25)
        Me.lblEngZub.TabIndex = 74
        Me.lblEngZub.Text = "lblEngZub"
        '
        'lblEngTxt
        '
        Me.lblEngTxt.AutoSize = True
        Me.lblEngTxt.Location = New System.Drawing.Point(66, 7)
        Me.lblEngTxt.Name = "lblEngTxt"
        Me.lblEngTxt.Size = New System.Drawing.Size(102, 25)
        Me.lblEngTxt.TabIndex = 73
        Me.lblEngTxt.Text = "lblEngTxt"
        '
        'IDrExtr
        '
        Me.IDrExtr.AutoSize = True
        Me.IDrExtr.Location = New System.Drawing.Point(23, 51)
        Me.IDrExtr.Name = "IDrExtr"
        Me.IDrExtr.Size = New System.Drawing.Size(77, 25)
        Me.IDrExtr.TabIndex = 68
        Me.IDrExtr.Text = "IDrExtr"
        '
        'LKonto
        '
        Me.LKonto.AutoSize = True
        Me.LKonto.Location = New System.Drawing.Point(23, 38)
        Me.LKonto.Name = "LKonto"
        Me.LKonto.Size = New System.Drawing.Size(80, 25)
        Me.LKonto.TabIndex = 67
        Me.LKonto.Text = "LKonto"
        '
        'Lprice
        '
        Me.Lprice.AutoSize = True
        Me.Lprice.Location = New System.Drawing.Point(23, 25)
        Me.Lprice.Name = "Lprice"
        Me.Lprice.Size = New System.Drawing.Size(71, 25)
        Me.Lprice.TabIndex = 66
        Me.Lprice.Text = "Lprice"
        '
        'lNr
        '
        Me.lNr.AutoSize = True
        Me.lNr.Location = New System.Drawing.Point(26, 12)
        Me.lNr.Name = "lNr"
        Me.lNr.Size = New System.Drawing.Size(39, 25)
        Me.lNr.TabIndex = 65
        Me.lNr.Text = "lNr"
        '
        'btnNotInMenu
        '
        Me.btnNotInMenu.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnNotInMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNotInMenu.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnNotInMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNotInMenu.Location = New System.Drawing.Point(696, 521)
        Me.btnNotInMenu.Name = "btnNotInMenu"
        Me.btnNotInMenu.Size = New System.Drawing.Size(143, 34)
        Me.btnNotInMenu.TabIndex = 81
        Me.btnNotInMenu.Tag = "1001"
        Me.btnNotInMenu.Text = "btnNotInMenu"
        Me.btnNotInMenu.UseVisualStyleBackColor = False
        '
        'GBnotinmenu
        '
        Me.GBnotinmenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GBnotinmenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GBnotinmenu.Controls.Add(Me.lblPrice)
        Me.GBnotinmenu.Controls.Add(Me.lblX)
        Me.GBnotinmenu.Controls.Add(Me.txtPrice)
        Me.GBnotinmenu.Controls.Add(Me.lblCurr)
        Me.GBnotinmenu.Controls.Add(Me.ButtKomma)
        Me.GBnotinmenu.Controls.Add(Me.lblNiMtxt)
        Me.GBnotinmenu.Controls.Add(Me.lblNrNiM)
        Me.GBnotinmenu.Controls.Add(Me.ButtAdd)
        Me.GBnotinmenu.Controls.Add(Me.ButtCanc)
        Me.GBnotinmenu.Controls.Add(Me.Butt0)
        Me.GBnotinmenu.Controls.Add(Me.Butt9)
        Me.GBnotinmenu.Controls.Add(Me.Butt8)
        Me.GBnotinmenu.Controls.Add(Me.Butt7)
        Me.GBnotinmenu.Controls.Add(Me.Butt6)
        Me.GBnotinmenu.Controls.Add(Me.Butt5)
        Me.GBnotinmenu.Controls.Add(Me.Butt4)
        Me.GBnotinmenu.Controls.Add(Me.Butt3)
        Me.GBnotinmenu.Controls.Add(Me.Butt2)
        Me.GBnotinmenu.Controls.Add(Me.Butt1)
        Me.GBnotinmenu.ForeColor = System.Drawing.Color.White
        Me.GBnotinmenu.Location = New System.Drawing.Point(395, 589)
        Me.GBnotinmenu.Name = "GBnotinmenu"
        Me.GBnotinmenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GBnotinmenu.Size = New System.Drawing.Size(295, 384)
        Me.GBnotinmenu.TabIndex = 81
        Me.GBnotinmenu.TabStop = False
        Me.GBnotinmenu.Visible = False
        '
        'lblPrice
        '
        Me.lblPrice.BackColor = System.Drawing.Color.Black
        Me.lblPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.Yellow
        Me.lblPrice.Location = New System.Drawing.Point(93, 49)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrice.Size = New System.Drawing.Size(124, 35)
        Me.lblPrice.TabIndex = 44
        Me.lblPrice.Text = "lblPrice"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.ForeColor = System.Drawing.Color.Red
        Me.lblX.Location = New System.Drawing.Point(258, 49)
        Me.lblX.Name = "lblX"
        Me.lblX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblX.Size = New System.Drawing.Size(26, 40)
        Me.lblX.TabIndex = 56
        Me.lblX.Text = "X"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.ForeColor = System.Drawing.Color.White
        Me.txtPrice.Location = New System.Drawing.Point(7, 48)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrice.Size = New System.Drawing.Size(87, 37)
        Me.txtPrice.TabIndex = 55
        Me.txtPrice.Text = "Price:"
        Me.txtPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurr
        '
        Me.lblCurr.BackColor = System.Drawing.Color.Black
        Me.lblCurr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurr.ForeColor = System.Drawing.Color.Yellow
        Me.lblCurr.Location = New System.Drawing.Point(217, 49)
        Me.lblCurr.Name = "lblCurr"
        Me.lblCurr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurr.Size = New System.Drawing.Size(38, 35)
        Me.lblCurr.TabIndex = 54
        Me.lblCurr.Text = "$"
        Me.lblCurr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtKomma
        '
        Me.ButtKomma.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ButtKomma.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtKomma.ForeColor = System.Drawing.Color.White
        Me.ButtKomma.Location = New System.Drawing.Point(155, 264)
        Me.ButtKomma.Name = "ButtKomma"
        Me.ButtKomma.Size = New System.Drawing.Size(88, 50)
        Me.ButtKomma.TabIndex = 53
        Me.ButtKomma.Text = ","
        Me.ButtKomma.UseVisualStyleBackColor = False
        '
        'lblNiMtxt
        '
        Me.lblNiMtxt.BackColor = System.Drawing.Color.Transparent
        Me.lblNiMtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNiMtxt.ForeColor = System.Drawing.Color.White
        Me.lblNiMtxt.Location = New System.Drawing.Point(11, 10)
        Me.lblNiMtxt.Name = "lblNiMtxt"
        Me.lblNiMtxt.Size = New System.Drawing.Size(273, 33)
        Me.lblNiMtxt.TabIndex = 52
        Me.lblNiMtxt.Text = "lblNiMtxt"
        Me.lblNiMtxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNrNiM
        '
        Me.lblNrNiM.BackColor = System.Drawing.Color.Red
        Me.lblNrNiM.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNrNiM.ForeColor = System.Drawing.Color.Yellow
        Me.lblNrNiM.Location = New System.Drawing.Point(6, 13)
        Me.lblNrNiM.Name = "lblNrNiM"
        Me.lblNrNiM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNrNiM.Size = New System.Drawing.Size(76, 37)
        Me.lblNrNiM.TabIndex = 45
        Me.lblNrNiM.Text = "NiM"
        Me.lblNrNiM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNrNiM.Visible = False
        '
        'ButtAdd
        '
        Me.ButtAdd.BackColor = System.Drawing.Color.Green
        Me.ButtAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtAdd.ForeColor = System.Drawing.Color.White
        Me.ButtAdd.Location = New System.Drawing.Point(22, 322)
        Me.ButtAdd.Name = "ButtAdd"
        Me.ButtAdd.Size = New System.Drawing.Size(120, 50)
        Me.ButtAdd.TabIndex = 43
        Me.ButtAdd.Tag = "1add"
        Me.ButtAdd.Text = "1add"
        Me.ButtAdd.UseVisualStyleBackColor = False
        '
        'ButtCanc
        '
        Me.ButtCanc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtCanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtCanc.ForeColor = System.Drawing.Color.White
        Me.ButtCanc.Location = New System.Drawing.Point(155, 322)
        Me.ButtCanc.Name = "ButtCanc"
        Me.ButtCanc.Size = New System.Drawing.Size(126, 50)
        Me.ButtCanc.TabIndex = 42
        Me.ButtCanc.Tag = "b004"
        Me.ButtCanc.Text = "ButtCanc"
        Me.ButtCanc.UseVisualStyleBackColor = False
        '
        'Butt0
        '
        Me.Butt0.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt0.ForeColor = System.Drawing.Color.White
        Me.Butt0.Location = New System.Drawing.Point(44, 264)
        Me.Butt0.Name = "Butt0"
        Me.Butt0.Size = New System.Drawing.Size(88, 50)
        Me.Butt0.TabIndex = 41
        Me.Butt0.Text = "0"
        Me.Butt0.UseVisualStyleBackColor = False
        '
        'Butt9
        '
        Me.Butt9.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt9.ForeColor = System.Drawing.Color.White
        Me.Butt9.Location = New System.Drawing.Point(197, 206)
        Me.Butt9.Name = "Butt9"
        Me.Butt9.Size = New System.Drawing.Size(88, 50)
        Me.Butt9.TabIndex = 40
        Me.Butt9.Text = "9"
        Me.Butt9.UseVisualStyleBackColor = False
        '
        'Butt8
        '
        Me.Butt8.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt8.ForeColor = System.Drawing.Color.White
        Me.Butt8.Location = New System.Drawing.Point(102, 206)
        Me.Butt8.Name = "Butt8"
        Me.Butt8.Size = New System.Drawing.Size(88, 50)
        Me.Butt8.TabIndex = 39
        Me.Butt8.Text = "8"
        Me.Butt8.UseVisualStyleBackColor = False
        '
        'Butt7
        '
        Me.Butt7.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt7.ForeColor = System.Drawing.Color.White
        Me.Butt7.Location = New System.Drawing.Point(7, 206)
        Me.Butt7.Name = "Butt7"
        Me.Butt7.Size = New System.Drawing.Size(88, 50)
        Me.Butt7.TabIndex = 38
        Me.Butt7.Text = "7"
        Me.Butt7.UseVisualStyleBackColor = False
        '
        'Butt6
        '
        Me.Butt6.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt6.ForeColor = System.Drawing.Color.White
        Me.Butt6.Location = New System.Drawing.Point(197, 148)
        Me.Butt6.Name = "Butt6"
        Me.Butt6.Size = New System.Drawing.Size(88, 50)
        Me.Butt6.TabIndex = 37
        Me.Butt6.Text = "6"
        Me.Butt6.UseVisualStyleBackColor = False
        '
        'Butt5
        '
        Me.Butt5.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt5.ForeColor = System.Drawing.Color.White
        Me.Butt5.Location = New System.Drawing.Point(102, 148)
        Me.Butt5.Name = "Butt5"
        Me.Butt5.Size = New System.Drawing.Size(88, 50)
        Me.Butt5.TabIndex = 36
        Me.Butt5.Text = "5"
        Me.Butt5.UseVisualStyleBackColor = False
        '
        'Butt4
        '
        Me.Butt4.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt4.ForeColor = System.Drawing.Color.White
        Me.Butt4.Location = New System.Drawing.Point(7, 148)
        Me.Butt4.Name = "Butt4"
        Me.Butt4.Size = New System.Drawing.Size(88, 50)
        Me.Butt4.TabIndex = 35
        Me.Butt4.Text = "4"
        Me.Butt4.UseVisualStyleBackColor = False
        '
        'Butt3
        '
        Me.Butt3.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt3.ForeColor = System.Drawing.Color.White
        Me.Butt3.Location = New System.Drawing.Point(197, 90)
        Me.Butt3.Name = "Butt3"
        Me.Butt3.Size = New System.Drawing.Size(88, 50)
        Me.Butt3.TabIndex = 34
        Me.Butt3.Text = "3"
        Me.Butt3.UseVisualStyleBackColor = False
        '
        'Butt2
        '
        Me.Butt2.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt2.ForeColor = System.Drawing.Color.White
        Me.Butt2.Location = New System.Drawing.Point(102, 90)
        Me.Butt2.Name = "Butt2"
        Me.Butt2.Size = New System.Drawing.Size(88, 50)
        Me.Butt2.TabIndex = 33
        Me.Butt2.Text = "2"
        Me.Butt2.UseVisualStyleBackColor = False
        '
        'Butt1
        '
        Me.Butt1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Butt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butt1.ForeColor = System.Drawing.Color.White
        Me.Butt1.Location = New System.Drawing.Point(7, 90)
        Me.Butt1.Name = "Butt1"
        Me.Butt1.Size = New System.Drawing.Size(88, 50)
        Me.Butt1.TabIndex = 32
        Me.Butt1.Text = "1"
        Me.Butt1.UseVisualStyleBackColor = False
        '
        'GPSelNiM
        '
        Me.GPSelNiM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GPSelNiM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GPSelNiM.Controls.Add(Me.ButAcc07)
        Me.GPSelNiM.Controls.Add(Me.ButAcc06)
        Me.GPSelNiM.Controls.Add(Me.ButAcc05)
        Me.GPSelNiM.Controls.Add(Me.ButAcc04)
        Me.GPSelNiM.Controls.Add(Me.ButAcc03)
        Me.GPSelNiM.Controls.Add(Me.ButAcc02)
        Me.GPSelNiM.Controls.Add(Me.ButAcc01)
        Me.GPSelNiM.Controls.Add(Me.ButAcc00)
        Me.GPSelNiM.Controls.Add(Me.ButtoCancel)
        Me.GPSelNiM.ForeColor = System.Drawing.Color.White
        Me.GPSelNiM.Location = New System.Drawing.Point(230, 608)
        Me.GPSelNiM.Name = "GPSelNiM"
        Me.GPSelNiM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GPSelNiM.Size = New System.Drawing.Size(295, 384)
        Me.GPSelNiM.TabIndex = 81
        Me.GPSelNiM.TabStop = False
        Me.GPSelNiM.Visible = False
        '
        'ButAcc07
        '
        Me.ButAcc07.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc07.Location = New System.Drawing.Point(57, 295)
        Me.ButAcc07.Name = "ButAcc07"
        Me.ButAcc07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc07.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc07.TabIndex = 51
        Me.ButAcc07.Text = "ButAcc07"
        Me.ButAcc07.UseVisualStyleBackColor = False
        '
        'ButAcc06
        '
        Me.ButAcc06.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc06.Location = New System.Drawing.Point(57, 255)
        Me.ButAcc06.Name = "ButAcc06"
        Me.ButAcc06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc06.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc06.TabIndex = 50
        Me.ButAcc06.Text = "ButAcc06"
        Me.ButAcc06.UseVisualStyleBackColor = False
        '
        'ButAcc05
        '
        Me.ButAcc05.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc05.Location = New System.Drawing.Point(57, 215)
        Me.ButAcc05.Name = "ButAcc05"
        Me.ButAcc05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc05.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc05.TabIndex = 49
        Me.ButAcc05.Text = "ButAcc05"
        Me.ButAcc05.UseVisualStyleBackColor = False
        '
        'ButAcc04
        '
        Me.ButAcc04.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc04.Location = New System.Drawing.Point(57, 175)
        Me.ButAcc04.Name = "ButAcc04"
        Me.ButAcc04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc04.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc04.TabIndex = 48
        Me.ButAcc04.Text = "ButAcc04"
        Me.ButAcc04.UseVisualStyleBackColor = False
        '
        'ButAcc03
        '
        Me.ButAcc03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc03.Location = New System.Drawing.Point(57, 135)
        Me.ButAcc03.Name = "ButAcc03"
        Me.ButAcc03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc03.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc03.TabIndex = 47
        Me.ButAcc03.Text = "ButAcc03"
        Me.ButAcc03.UseVisualStyleBackColor = False
        '
        'ButAcc02
        '
        Me.ButAcc02.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc02.Location = New System.Drawing.Point(57, 95)
        Me.ButAcc02.Name = "ButAcc02"
        Me.ButAcc02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc02.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc02.TabIndex = 46
        Me.ButAcc02.Text = "ButAcc02"
        Me.ButAcc02.UseVisualStyleBackColor = False
        '
        'ButAcc01
        '
        Me.ButAcc01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc01.Location = New System.Drawing.Point(57, 55)
        Me.ButAcc01.Name = "ButAcc01"
        Me.ButAcc01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc01.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc01.TabIndex = 45
        Me.ButAcc01.Text = "ButAcc01"
        Me.ButAcc01.UseVisualStyleBackColor = False
        '
        'ButAcc00
        '
        Me.ButAcc00.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButAcc00.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButAcc00.Location = New System.Drawing.Point(57, 15)
        Me.ButAcc00.Name = "ButAcc00"
        Me.ButAcc00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButAcc00.Size = New System.Drawing.Size(171, 35)
        Me.ButAcc00.TabIndex = 44
        Me.ButAcc00.Text = "ButAcc00"
        Me.ButAcc00.UseVisualStyleBackColor = False
        '
        'ButtoCancel
        '
        Me.ButtoCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtoCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtoCancel.ForeColor = System.Drawing.Color.White
        Me.ButtoCancel.Location = New System.Drawing.Point(57, 336)
        Me.ButtoCancel.Name = "ButtoCancel"
        Me.ButtoCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtoCancel.Size = New System.Drawing.Size(171, 38)
        Me.ButtoCancel.TabIndex = 42
        Me.ButtoCancel.Tag = ""
        Me.ButtoCancel.Text = "ButtoCancel"
        Me.ButtoCancel.UseVisualStyleBackColor = False
        '
        'GbBar
        '
        Me.GbBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GbBar.Controls.Add(Me.butPerDrink)
        Me.GbBar.Controls.Add(Me.butLD2)
        Me.GbBar.Controls.Add(Me.ButFin1)
        Me.GbBar.Controls.Add(Me.ButFin2)
        Me.GbBar.Controls.Add(Me.butLD1)
        Me.GbBar.Location = New System.Drawing.Point(328, 510)
        Me.GbBar.Name = "GbBar"
        Me.GbBar.Size = New System.Drawing.Size(362, 50)
        Me.GbBar.TabIndex = 82
        Me.GbBar.TabStop = False
        Me.GbBar.Visible = False
        '
        'butPerDrink
        '
        Me.butPerDrink.BackColor = System.Drawing.SystemColors.Control
        Me.butPerDrink.Location = New System.Drawing.Point(53, 9)
        Me.butPerDrink.Name = "butPerDrink"
        Me.butPerDrink.Size = New System.Drawing.Size(95, 36)
        Me.butPerDrink.TabIndex = 4
        Me.butPerDrink.Text = "butPerDrink"
        Me.butPerDrink.UseVisualStyleBackColor = False
        Me.butPerDrink.Visible = False
        '
        'butLD2
        '
        Me.butLD2.BackColor = System.Drawing.SystemColors.Control
        Me.butLD2.Location = New System.Drawing.Point(102, 8)
        Me.butLD2.Name = "butLD2"
        Me.butLD2.Size = New System.Drawing.Size(95, 36)
        Me.butLD2.TabIndex = 3
        Me.butLD2.Text = "butLD2"
        Me.butLD2.UseVisualStyleBackColor = False
        Me.butLD2.Visible = False
        '
        'ButFin1
        '
        Me.ButFin1.BackColor = System.Drawing.SystemColors.Control
        Me.ButFin1.Location = New System.Drawing.Point(199, 8)
        Me.ButFin1.Name = "ButFin1"
        Me.ButFin1.Size = New System.Drawing.Size(78, 36)
        Me.ButFin1.TabIndex = 2
        Me.ButFin1.Text = "ButFin1"
        Me.ButFin1.UseVisualStyleBackColor = False
        Me.ButFin1.Visible = False
        '
        'ButFin2
        '
        Me.ButFin2.BackColor = System.Drawing.SystemColors.Control
        Me.ButFin2.Location = New System.Drawing.Point(278, 8)
        Me.ButFin2.Name = "ButFin2"
        Me.ButFin2.Size = New System.Drawing.Size(78, 36)
        Me.ButFin2.TabIndex = 1
        Me.ButFin2.Text = "ButFin2"
        Me.ButFin2.UseVisualStyleBackColor = False
        Me.ButFin2.Visible = False
        '
        'butLD1
        '
        Me.butLD1.BackColor = System.Drawing.SystemColors.Control
        Me.butLD1.Location = New System.Drawing.Point(6, 8)
        Me.butLD1.Name = "butLD1"
        Me.butLD1.Size = New System.Drawing.Size(95, 36)
        Me.butLD1.TabIndex = 0
        Me.butLD1.Text = "butLD1"
        Me.butLD1.UseVisualStyleBackColor = False
        Me.butLD1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.Tab1)
        Me.TabControl1.Controls.Add(Me.Tab2)
        Me.TabControl1.Controls.Add(Me.Tab3)
        Me.TabControl1.Controls.Add(Me.Tab4)
        Me.TabControl1.Controls.Add(Me.Tab5)
        Me.TabControl1.Controls.Add(Me.Tab6)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 55)
        Me.TabControl1.Location = New System.Drawing.Point(1038, 89)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(326, 432)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 83
        Me.TabControl1.Visible = False
        '
        'Tab1
        '
        Me.Tab1.AutoScroll = True
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Tab1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab1.Controls.Add(Me.DGVtab1)
        Me.Tab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab1.Location = New System.Drawing.Point(4, 117)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab1.Size = New System.Drawing.Size(318, 311)
        Me.Tab1.TabIndex = 0
        Me.Tab1.Text = "Drinks"
        '
        'DGVtab1
        '
        Me.DGVtab1.AllowUserToAddRows = False
        Me.DGVtab1.AllowUserToDeleteRows = False
        Me.DGVtab1.AllowUserToResizeColumns = False
        Me.DGVtab1.AllowUserToResizeRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVtab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab1.Location = New System.Drawing.Point(3, 3)
        Me.DGVtab1.MultiSelect = False
        Me.DGVtab1.Name = "DGVtab1"
        Me.DGVtab1.ReadOnly = True
        Me.DGVtab1.RowHeadersVisible = False
        Me.DGVtab1.RowHeadersWidth = 20
        Me.DGVtab1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab1.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVtab1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab1.ShowEditingIcon = False
        Me.DGVtab1.Size = New System.Drawing.Size(308, 301)
        Me.DGVtab1.TabIndex = 60
        Me.DGVtab1.TabStop = False
        '
        'Tab2
        '
        Me.Tab2.BackColor = System.Drawing.Color.Red
        Me.Tab2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab2.Controls.Add(Me.DGVtab2)
        Me.Tab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab2.Location = New System.Drawing.Point(4, 117)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.Size = New System.Drawing.Size(318, 311)
        Me.Tab2.TabIndex = 2
        Me.Tab2.Text = "Starter"
        '
        'DGVtab2
        '
        Me.DGVtab2.AllowUserToAddRows = False
        Me.DGVtab2.AllowUserToDeleteRows = False
        Me.DGVtab2.AllowUserToResizeColumns = False
        Me.DGVtab2.AllowUserToResizeRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGVtab2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVtab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab2.Location = New System.Drawing.Point(0, 0)
        Me.DGVtab2.MultiSelect = False
        Me.DGVtab2.Name = "DGVtab2"
        Me.DGVtab2.ReadOnly = True
        Me.DGVtab2.RowHeadersVisible = False
        Me.DGVtab2.RowHeadersWidth = 20
        Me.DGVtab2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab2.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVtab2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab2.ShowEditingIcon = False
        Me.DGVtab2.Size = New System.Drawing.Size(314, 307)
        Me.DGVtab2.TabIndex = 61
        Me.DGVtab2.TabStop = False
        '
        'Tab3
        '
        Me.Tab3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Tab3.Controls.Add(Me.DGVtab3)
        Me.Tab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab3.Location = New System.Drawing.Point(4, 117)
        Me.Tab3.Name = "Tab3"
        Me.Tab3.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab3.Size = New System.Drawing.Size(318, 311)
        Me.Tab3.TabIndex = 1
        Me.Tab3.Text = "MainDish"
        '
        'DGVtab3
        '
        Me.DGVtab3.AllowUserToAddRows = False
        Me.DGVtab3.AllowUserToDeleteRows = False
        Me.DGVtab3.AllowUserToResizeColumns = False
        Me.DGVtab3.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVtab3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVtab3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab3.Location = New System.Drawing.Point(3, 3)
        Me.DGVtab3.MultiSelect = False
        Me.DGVtab3.Name = "DGVtab3"
        Me.DGVtab3.ReadOnly = True
        Me.DGVtab3.RowHeadersVisible = False
        Me.DGVtab3.RowHeadersWidth = 20
        Me.DGVtab3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab3.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVtab3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab3.ShowEditingIcon = False
        Me.DGVtab3.Size = New System.Drawing.Size(312, 305)
        Me.DGVtab3.TabIndex = 62
        Me.DGVtab3.TabStop = False
        '
        'Tab4
        '
        Me.Tab4.BackColor = System.Drawing.Color.White
        Me.Tab4.Controls.Add(Me.DGVtab4)
        Me.Tab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab4.Location = New System.Drawing.Point(4, 117)
        Me.Tab4.Name = "Tab4"
        Me.Tab4.Size = New System.Drawing.Size(318, 311)
        Me.Tab4.TabIndex = 3
        Me.Tab4.Text = "Dessert"
        '
        'DGVtab4
        '
        Me.DGVtab4.AllowUserToAddRows = False
        Me.DGVtab4.AllowUserToDeleteRows = False
        Me.DGVtab4.AllowUserToResizeColumns = False
        Me.DGVtab4.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVtab4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab4.Location = New System.Drawing.Point(0, 0)
        Me.DGVtab4.MultiSelect = False
        Me.DGVtab4.Name = "DGVtab4"
        Me.DGVtab4.ReadOnly = True
        Me.DGVtab4.RowHeadersVisible = False
        Me.DGVtab4.RowHeadersWidth = 20
        Me.DGVtab4.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab4.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVtab4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab4.ShowEditingIcon = False
        Me.DGVtab4.Size = New System.Drawing.Size(318, 311)
        Me.DGVtab4.TabIndex = 62
        Me.DGVtab4.TabStop = False
        '
        'Tab5
        '
        Me.Tab5.BackColor = System.Drawing.Color.Teal
        Me.Tab5.Controls.Add(Me.DGVtab5)
        Me.Tab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab5.Location = New System.Drawing.Point(4, 117)
        Me.Tab5.Name = "Tab5"
        Me.Tab5.Size = New System.Drawing.Size(318, 311)
        Me.Tab5.TabIndex = 4
        Me.Tab5.Text = "Sonstiges"
        '
        'DGVtab5
        '
        Me.DGVtab5.AllowUserToAddRows = False
        Me.DGVtab5.AllowUserToDeleteRows = False
        Me.DGVtab5.AllowUserToResizeColumns = False
        Me.DGVtab5.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGVtab5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab5.Location = New System.Drawing.Point(0, 0)
        Me.DGVtab5.MultiSelect = False
        Me.DGVtab5.Name = "DGVtab5"
        Me.DGVtab5.ReadOnly = True
        Me.DGVtab5.RowHeadersVisible = False
        Me.DGVtab5.RowHeadersWidth = 20
        Me.DGVtab5.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab5.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVtab5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab5.ShowEditingIcon = False
        Me.DGVtab5.Size = New System.Drawing.Size(318, 311)
        Me.DGVtab5.TabIndex = 62
        Me.DGVtab5.TabStop = False
        '
        'Tab6
        '
        Me.Tab6.Controls.Add(Me.DGVtab6)
        Me.Tab6.Location = New System.Drawing.Point(4, 117)
        Me.Tab6.Name = "Tab6"
        Me.Tab6.Size = New System.Drawing.Size(318, 311)
        Me.Tab6.TabIndex = 5
        Me.Tab6.Text = "Sonst2"
        '
        'DGVtab6
        '
        Me.DGVtab6.AllowUserToAddRows = False
        Me.DGVtab6.AllowUserToDeleteRows = False
        Me.DGVtab6.AllowUserToResizeColumns = False
        Me.DGVtab6.AllowUserToResizeRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab6.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGVtab6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab6.Location = New System.Drawing.Point(0, 0)
        Me.DGVtab6.MultiSelect = False
        Me.DGVtab6.Name = "DGVtab6"
        Me.DGVtab6.ReadOnly = True
        Me.DGVtab6.RowHeadersVisible = False
        Me.DGVtab6.RowHeadersWidth = 20
        Me.DGVtab6.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab6.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVtab6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab6.ShowEditingIcon = False
        Me.DGVtab6.Size = New System.Drawing.Size(318, 311)
        Me.DGVtab6.TabIndex = 61
        Me.DGVtab6.TabStop = False
        '
        'DGVtab7
        '
        Me.DGVtab7.AllowUserToAddRows = False
        Me.DGVtab7.AllowUserToDeleteRows = False
        Me.DGVtab7.AllowUserToResizeColumns = False
        Me.DGVtab7.AllowUserToResizeRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVtab7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGVtab7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVtab7.Location = New System.Drawing.Point(0, 0)
        Me.DGVtab7.MultiSelect = False
        Me.DGVtab7.Name = "DGVtab7"
        Me.DGVtab7.ReadOnly = True
        Me.DGVtab7.RowHeadersVisible = False
        Me.DGVtab7.RowHeadersWidth = 20
        Me.DGVtab7.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DGVtab7.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DGVtab7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab7.ShowEditingIcon = False
        Me.DGVtab7.Size = New System.Drawing.Size(318, 311)
        Me.DGVtab7.TabIndex = 62
        Me.DGVtab7.TabStop = False
        '
        'PBchangeScreen
        '
        Me.PBchangeScreen.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PBchangeScreen.BackColor = System.Drawing.Color.Transparent
        Me.PBchangeScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBchangeScreen.Image = CType(resources.GetObject("PBchangeScreen.Image"), System.Drawing.Image)
        Me.PBchangeScreen.Location = New System.Drawing.Point(790, 14)
        Me.PBchangeScreen.Name = "PBchangeScreen"
        Me.PBchangeScreen.Size = New System.Drawing.Size(60, 60)
        Me.PBchangeScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBchangeScreen.TabIndex = 84
        Me.PBchangeScreen.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(640, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 85
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox2.Controls.Add(Me.ButCancelWS)
        Me.GroupBox2.Controls.Add(Me.GroupBoxBar)
        Me.GroupBox2.Controls.Add(Me.GroupBoxK3)
        Me.GroupBox2.Controls.Add(Me.GroupBoxK2)
        Me.GroupBox2.Controls.Add(Me.GroupBoxK1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(569, 577)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(295, 384)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'ButCancelWS
        '
        Me.ButCancelWS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButCancelWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancelWS.ForeColor = System.Drawing.Color.White
        Me.ButCancelWS.Location = New System.Drawing.Point(94, 323)
        Me.ButCancelWS.Name = "ButCancelWS"
        Me.ButCancelWS.Size = New System.Drawing.Size(177, 50)
        Me.ButCancelWS.TabIndex = 43
        Me.ButCancelWS.Tag = ""
        Me.ButCancelWS.Text = "ButCancelWS"
        Me.ButCancelWS.UseVisualStyleBackColor = False
        '
        'GroupBoxBar
        '
        Me.GroupBoxBar.BackColor = System.Drawing.Color.Blue
        Me.GroupBoxBar.Controls.Add(Me.BarW)
        Me.GroupBoxBar.Controls.Add(Me.BarS)
        Me.GroupBoxBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBar.ForeColor = System.Drawing.Color.White
        Me.GroupBoxBar.Location = New System.Drawing.Point(18, 247)
        Me.GroupBoxBar.Name = "GroupBoxBar"
        Me.GroupBoxBar.Size = New System.Drawing.Size(250, 69)
        Me.GroupBoxBar.TabIndex = 4
        Me.GroupBoxBar.TabStop = False
        Me.GroupBoxBar.Tag = ""
        Me.GroupBoxBar.Text = "GroupBoxBar"
        '
        'BarW
        '
        Me.BarW.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BarW.ForeColor = System.Drawing.Color.Black
        Me.BarW.Location = New System.Drawing.Point(8, 21)
        Me.BarW.Name = "BarW"
        Me.BarW.Size = New System.Drawing.Size(118, 34)
        Me.BarW.TabIndex = 3
        Me.BarW.Tag = ""
        Me.BarW.Text = "BarW"
        Me.BarW.UseVisualStyleBackColor = False
        '
        'BarS
        '
        Me.BarS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BarS.ForeColor = System.Drawing.Color.Black
        Me.BarS.Location = New System.Drawing.Point(130, 21)
        Me.BarS.Name = "BarS"
        Me.BarS.Size = New System.Drawing.Size(111, 34)
        Me.BarS.TabIndex = 2
        Me.BarS.Tag = ""
        Me.BarS.Text = "BarS"
        Me.BarS.UseVisualStyleBackColor = False
        '
        'GroupBoxK3
        '
        Me.GroupBoxK3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxK3.Controls.Add(Me.K3W)
        Me.GroupBoxK3.Controls.Add(Me.K3S)
        Me.GroupBoxK3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxK3.ForeColor = System.Drawing.Color.White
        Me.GroupBoxK3.Location = New System.Drawing.Point(18, 172)
        Me.GroupBoxK3.Name = "GroupBoxK3"
        Me.GroupBoxK3.Size = New System.Drawing.Size(250, 69)
        Me.GroupBoxK3.TabIndex = 3
        Me.GroupBoxK3.TabStop = False
        Me.GroupBoxK3.Tag = "s3"
        Me.GroupBoxK3.Text = "GroupBoxK3"
        '
        'K3W
        '
        Me.K3W.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K3W.ForeColor = System.Drawing.Color.Black
        Me.K3W.Location = New System.Drawing.Point(8, 21)
        Me.K3W.Name = "K3W"
        Me.K3W.Size = New System.Drawing.Size(118, 34)
        Me.K3W.TabIndex = 3
        Me.K3W.Tag = ""
        Me.K3W.Text = "K3W"
        Me.K3W.UseVisualStyleBackColor = False
        '
        'K3S
        '
        Me.K3S.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K3S.ForeColor = System.Drawing.Color.Black
        Me.K3S.Location = New System.Drawing.Point(130, 21)
        Me.K3S.Name = "K3S"
        Me.K3S.Size = New System.Drawing.Size(111, 34)
        Me.K3S.TabIndex = 2
        Me.K3S.Tag = ""
        Me.K3S.Text = "K3S"
        Me.K3S.UseVisualStyleBackColor = False
        '
        'GroupBoxK2
        '
        Me.GroupBoxK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBoxK2.Controls.Add(Me.K2W)
        Me.GroupBoxK2.Controls.Add(Me.K2S)
        Me.GroupBoxK2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxK2.ForeColor = System.Drawing.Color.White
        Me.GroupBoxK2.Location = New System.Drawing.Point(18, 93)
        Me.GroupBoxK2.Name = "GroupBoxK2"
        Me.GroupBoxK2.Size = New System.Drawing.Size(250, 69)
        Me.GroupBoxK2.TabIndex = 2
        Me.GroupBoxK2.TabStop = False
        Me.GroupBoxK2.Tag = ""
        Me.GroupBoxK2.Text = "GroupBoxK2"
        '
        'K2W
        '
        Me.K2W.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K2W.ForeColor = System.Drawing.Color.Black
        Me.K2W.Location = New System.Drawing.Point(8, 21)
        Me.K2W.Name = "K2W"
        Me.K2W.Size = New System.Drawing.Size(118, 34)
        Me.K2W.TabIndex = 3
        Me.K2W.Tag = ""
        Me.K2W.Text = "K2W"
        Me.K2W.UseVisualStyleBackColor = False
        '
        'K2S
        '
        Me.K2S.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K2S.ForeColor = System.Drawing.Color.Black
        Me.K2S.Location = New System.Drawing.Point(130, 21)
        Me.K2S.Name = "K2S"
        Me.K2S.Size = New System.Drawing.Size(111, 34)
        Me.K2S.TabIndex = 2
        Me.K2S.Tag = ""
        Me.K2S.Text = "K2S"
        Me.K2S.UseVisualStyleBackColor = False
        '
        'GroupBoxK1
        '
        Me.GroupBoxK1.BackColor = System.Drawing.Color.Red
        Me.GroupBoxK1.Controls.Add(Me.K1W)
        Me.GroupBoxK1.Controls.Add(Me.K1S)
        Me.GroupBoxK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxK1.ForeColor = System.Drawing.Color.White
        Me.GroupBoxK1.Location = New System.Drawing.Point(18, 16)
        Me.GroupBoxK1.Name = "GroupBoxK1"
        Me.GroupBoxK1.Size = New System.Drawing.Size(250, 69)
        Me.GroupBoxK1.TabIndex = 1
        Me.GroupBoxK1.TabStop = False
        Me.GroupBoxK1.Tag = ""
        Me.GroupBoxK1.Text = "GroupBoxK1"
        '
        'K1W
        '
        Me.K1W.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K1W.ForeColor = System.Drawing.Color.Black
        Me.K1W.Location = New System.Drawing.Point(8, 21)
        Me.K1W.Name = "K1W"
        Me.K1W.Size = New System.Drawing.Size(118, 34)
        Me.K1W.TabIndex = 1
        Me.K1W.Tag = ""
        Me.K1W.Text = "K1W"
        Me.K1W.UseVisualStyleBackColor = False
        '
        'K1S
        '
        Me.K1S.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.K1S.ForeColor = System.Drawing.Color.Black
        Me.K1S.Location = New System.Drawing.Point(130, 21)
        Me.K1S.Name = "K1S"
        Me.K1S.Size = New System.Drawing.Size(111, 34)
        Me.K1S.TabIndex = 0
        Me.K1S.Tag = ""
        Me.K1S.Text = "K1S"
        Me.K1S.UseVisualStyleBackColor = False
        '
        'lblWaitStart
        '
        Me.lblWaitStart.BackColor = System.Drawing.Color.Transparent
        Me.lblWaitStart.Location = New System.Drawing.Point(602, 74)
        Me.lblWaitStart.Name = "lblWaitStart"
        Me.lblWaitStart.Size = New System.Drawing.Size(130, 14)
        Me.lblWaitStart.TabIndex = 86
        Me.lblWaitStart.Tag = "01WaitStart"
        Me.lblWaitStart.Text = "lblWaitStart"
        Me.lblWaitStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChangeScreen
        '
        Me.lblChangeScreen.BackColor = System.Drawing.Color.Transparent
        Me.lblChangeScreen.Location = New System.Drawing.Point(755, 74)
        Me.lblChangeScreen.Name = "lblChangeScreen"
        Me.lblChangeScreen.Size = New System.Drawing.Size(130, 14)
        Me.lblChangeScreen.TabIndex = 87
        Me.lblChangeScreen.Tag = "PrMenu"
        Me.lblChangeScreen.Text = "lblChangeScreen"
        Me.lblChangeScreen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLangu
        '
        Me.lblLangu.BackColor = System.Drawing.Color.Transparent
        Me.lblLangu.Location = New System.Drawing.Point(867, 74)
        Me.lblLangu.Name = "lblLangu"
        Me.lblLangu.Size = New System.Drawing.Size(130, 14)
        Me.lblLangu.TabIndex = 88
        Me.lblLangu.Tag = "t004"
        Me.lblLangu.Text = "lblLangu"
        Me.lblLangu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxMal
        '
        Me.GroupBoxMal.BackColor = System.Drawing.Color.DarkGray
        Me.GroupBoxMal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBoxMal.Controls.Add(Me.ButRueck)
        Me.GroupBoxMal.Controls.Add(Me.Label3)
        Me.GroupBoxMal.Controls.Add(Me.LblAnz)
        Me.GroupBoxMal.Controls.Add(Me.LblNr)
        Me.GroupBoxMal.Controls.Add(Me.LblText)
        Me.GroupBoxMal.Controls.Add(Me.ButXok)
        Me.GroupBoxMal.Controls.Add(Me.ButXcancel)
        Me.GroupBoxMal.Controls.Add(Me.x0)
        Me.GroupBoxMal.Controls.Add(Me.x9)
        Me.GroupBoxMal.Controls.Add(Me.x8)
        Me.GroupBoxMal.Controls.Add(Me.x7)
        Me.GroupBoxMal.Controls.Add(Me.x6)
        Me.GroupBoxMal.Controls.Add(Me.x5)
        Me.GroupBoxMal.Controls.Add(Me.x4)
        Me.GroupBoxMal.Controls.Add(Me.x3)
        Me.GroupBoxMal.Controls.Add(Me.x2)
        Me.GroupBoxMal.Controls.Add(Me.x1)
        Me.GroupBoxMal.Location = New System.Drawing.Point(967, 355)
        Me.GroupBoxMal.Name = "GroupBoxMal"
        Me.GroupBoxMal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBoxMal.Size = New System.Drawing.Size(295, 384)
        Me.GroupBoxMal.TabIndex = 82
        Me.GroupBoxMal.TabStop = False
        Me.GroupBoxMal.Visible = False
        '
        'ButRueck
        '
        Me.ButRueck.BackColor = System.Drawing.Color.Black
        Me.ButRueck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButRueck.ForeColor = System.Drawing.Color.White
        Me.ButRueck.Location = New System.Drawing.Point(242, 16)
        Me.ButRueck.Name = "ButRueck"
        Me.ButRueck.Size = New System.Drawing.Size(42, 34)
        Me.ButRueck.TabIndex = 48
        Me.ButRueck.Text = ">"
        Me.ButRueck.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(73, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 25)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "X"
        '
        'LblAnz
        '
        Me.LblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAnz.Location = New System.Drawing.Point(6, 17)
        Me.LblAnz.Name = "LblAnz"
        Me.LblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblAnz.Size = New System.Drawing.Size(57, 37)
        Me.LblAnz.TabIndex = 46
        Me.LblAnz.Text = "LblAnz"
        '
        'LblNr
        '
        Me.LblNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNr.ForeColor = System.Drawing.Color.Yellow
        Me.LblNr.Location = New System.Drawing.Point(239, 46)
        Me.LblNr.Name = "LblNr"
        Me.LblNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblNr.Size = New System.Drawing.Size(36, 17)
        Me.LblNr.TabIndex = 45
        Me.LblNr.Text = "LblNr"
        Me.LblNr.Visible = False
        '
        'LblText
        '
        Me.LblText.BackColor = System.Drawing.Color.Black
        Me.LblText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.ForeColor = System.Drawing.Color.Yellow
        Me.LblText.Location = New System.Drawing.Point(9, 63)
        Me.LblText.Name = "LblText"
        Me.LblText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblText.Size = New System.Drawing.Size(276, 72)
        Me.LblText.TabIndex = 44
        Me.LblText.Text = "LblText"
        '
        'ButXok
        '
        Me.ButXok.BackColor = System.Drawing.Color.Green
        Me.ButXok.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButXok.ForeColor = System.Drawing.Color.White
        Me.ButXok.Location = New System.Drawing.Point(102, 322)
        Me.ButXok.Name = "ButXok"
        Me.ButXok.Size = New System.Drawing.Size(88, 50)
        Me.ButXok.TabIndex = 43
        Me.ButXok.Tag = "1add"
        Me.ButXok.Text = "1add"
        Me.ButXok.UseVisualStyleBackColor = False
        '
        'ButXcancel
        '
        Me.ButXcancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButXcancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButXcancel.ForeColor = System.Drawing.Color.White
        Me.ButXcancel.Location = New System.Drawing.Point(197, 322)
        Me.ButXcancel.Name = "ButXcancel"
        Me.ButXcancel.Size = New System.Drawing.Size(88, 50)
        Me.ButXcancel.TabIndex = 42
        Me.ButXcancel.Tag = "1clear"
        Me.ButXcancel.Text = "1clear"
        Me.ButXcancel.UseVisualStyleBackColor = False
        '
        'x0
        '
        Me.x0.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x0.ForeColor = System.Drawing.Color.White
        Me.x0.Location = New System.Drawing.Point(7, 322)
        Me.x0.Name = "x0"
        Me.x0.Size = New System.Drawing.Size(88, 50)
        Me.x0.TabIndex = 41
        Me.x0.Text = "0"
        Me.x0.UseVisualStyleBackColor = False
        '
        'x9
        '
        Me.x9.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x9.ForeColor = System.Drawing.Color.White
        Me.x9.Location = New System.Drawing.Point(197, 260)
        Me.x9.Name = "x9"
        Me.x9.Size = New System.Drawing.Size(88, 50)
        Me.x9.TabIndex = 40
        Me.x9.Text = "9"
        Me.x9.UseVisualStyleBackColor = False
        '
        'x8
        '
        Me.x8.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x8.ForeColor = System.Drawing.Color.White
        Me.x8.Location = New System.Drawing.Point(102, 260)
        Me.x8.Name = "x8"
        Me.x8.Size = New System.Drawing.Size(88, 50)
        Me.x8.TabIndex = 39
        Me.x8.Text = "8"
        Me.x8.UseVisualStyleBackColor = False
        '
        'x7
        '
        Me.x7.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x7.ForeColor = System.Drawing.Color.White
        Me.x7.Location = New System.Drawing.Point(7, 260)
        Me.x7.Name = "x7"
        Me.x7.Size = New System.Drawing.Size(88, 50)
        Me.x7.TabIndex = 38
        Me.x7.Text = "7"
        Me.x7.UseVisualStyleBackColor = False
        '
        'x6
        '
        Me.x6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x6.ForeColor = System.Drawing.Color.White
        Me.x6.Location = New System.Drawing.Point(197, 198)
        Me.x6.Name = "x6"
        Me.x6.Size = New System.Drawing.Size(88, 50)
        Me.x6.TabIndex = 37
        Me.x6.Text = "6"
        Me.x6.UseVisualStyleBackColor = False
        '
        'x5
        '
        Me.x5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x5.ForeColor = System.Drawing.Color.White
        Me.x5.Location = New System.Drawing.Point(102, 198)
        Me.x5.Name = "x5"
        Me.x5.Size = New System.Drawing.Size(88, 50)
        Me.x5.TabIndex = 36
        Me.x5.Text = "5"
        Me.x5.UseVisualStyleBackColor = False
        '
        'x4
        '
        Me.x4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x4.ForeColor = System.Drawing.Color.White
        Me.x4.Location = New System.Drawing.Point(7, 198)
        Me.x4.Name = "x4"
        Me.x4.Size = New System.Drawing.Size(88, 50)
        Me.x4.TabIndex = 35
        Me.x4.Text = "4"
        Me.x4.UseVisualStyleBackColor = False
        '
        'x3
        '
        Me.x3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x3.ForeColor = System.Drawing.Color.White
        Me.x3.Location = New System.Drawing.Point(197, 136)
        Me.x3.Name = "x3"
        Me.x3.Size = New System.Drawing.Size(88, 50)
        Me.x3.TabIndex = 34
        Me.x3.Text = "3"
        Me.x3.UseVisualStyleBackColor = False
        '
        'x2
        '
        Me.x2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x2.ForeColor = System.Drawing.Color.White
        Me.x2.Location = New System.Drawing.Point(102, 136)
        Me.x2.Name = "x2"
        Me.x2.Size = New System.Drawing.Size(88, 50)
        Me.x2.TabIndex = 33
        Me.x2.Text = "2"
        Me.x2.UseVisualStyleBackColor = False
        '
        'x1
        '
        Me.x1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.x1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x1.ForeColor = System.Drawing.Color.White
        Me.x1.Location = New System.Drawing.Point(7, 136)
        Me.x1.Name = "x1"
        Me.x1.Size = New System.Drawing.Size(88, 50)
        Me.x1.TabIndex = 32
        Me.x1.Text = "1"
        Me.x1.UseVisualStyleBackColor = False
        '
        'frm03Order
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBoxMal)
        Me.Controls.Add(Me.lblChangeScreen)
        Me.Controls.Add(Me.lblLangu)
        Me.Controls.Add(Me.lblWaitStart)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PBchangeScreen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GbBar)
        Me.Controls.Add(Me.GPSelNiM)
        Me.Controls.Add(Me.GBnotinmenu)
        Me.Controls.Add(Me.btnNotInMenu)
        Me.Controls.Add(Me.BoxOrder)
        Me.Controls.Add(Me.BoxLady)
        Me.Controls.Add(Me.gOrder)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.EingabeHold)
        Me.Controls.Add(Me.Gextras)
        Me.Controls.Add(Me.ButOrder)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.ButBack)
        Me.Controls.Add(Me.BoxTable)
        Me.Controls.Add(Me.BoxPerson1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm03Order"
        Me.Tag = ""
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BoxTable.ResumeLayout(False)
        Me.BoxPerson1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Gextras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxLady.ResumeLayout(False)
        Me.BoxLady.PerformLayout()
        Me.BoxOrder.ResumeLayout(False)
        Me.BoxOrder.PerformLayout()
        Me.GBnotinmenu.ResumeLayout(False)
        Me.GPSelNiM.ResumeLayout(False)
        Me.GbBar.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        CType(Me.DGVtab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab2.ResumeLayout(False)
        CType(Me.DGVtab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab3.ResumeLayout(False)
        CType(Me.DGVtab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab4.ResumeLayout(False)
        CType(Me.DGVtab4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab5.ResumeLayout(False)
        CType(Me.DGVtab5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab6.ResumeLayout(False)
        CType(Me.DGVtab6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVtab7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBchangeScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBoxBar.ResumeLayout(False)
        Me.GroupBoxK3.ResumeLayout(False)
        Me.GroupBoxK2.ResumeLayout(False)
        Me.GroupBoxK1.ResumeLayout(False)
        Me.GroupBoxMal.ResumeLayout(False)
        Me.GroupBoxMal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
