Partial Class frm05AdminMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm05AdminMain))
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ButSetting = New System.Windows.Forms.Button()
        Me.LblAdmin = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtUser = New System.Windows.Forms.Button()
        Me.ButTable = New System.Windows.Forms.Button()
        Me.ButTab1 = New System.Windows.Forms.Button()
        Me.ButTab2 = New System.Windows.Forms.Button()
        Me.ButTab3 = New System.Windows.Forms.Button()
        Me.ButTab4 = New System.Windows.Forms.Button()
        Me.ButTab5 = New System.Windows.Forms.Button()
        Me.ButTab6 = New System.Windows.Forms.Button()
        Me.ButHappy = New System.Windows.Forms.Button()
        Me.ButReport = New System.Windows.Forms.Button()
        Me.ButLogOff = New System.Windows.Forms.Button()
        Me.ButBackup = New System.Windows.Forms.Button()
        Me.ButEnde = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblMenuChange = New System.Windows.Forms.Label()
        Me.ButLadys = New System.Windows.Forms.Button()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GBoxSettings = New System.Windows.Forms.GroupBox()
        Me.txtTel = New System.Windows.Forms.Label()
        Me.btnAdressdaten = New System.Windows.Forms.Button()
        Me.lblRegTel = New System.Windows.Forms.Label()
        Me.TxtCurr = New System.Windows.Forms.TextBox()
        Me.lblCurr = New System.Windows.Forms.Label()
        Me.ButAccounts = New System.Windows.Forms.Button()
        Me.ButPrintSprache = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.GBoutside = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtPerrcOutside = New System.Windows.Forms.TextBox()
        Me.TxtOutside = New System.Windows.Forms.TextBox()
        Me.GBfine = New System.Windows.Forms.GroupBox()
        Me.txtFine2 = New System.Windows.Forms.TextBox()
        Me.lblFine2 = New System.Windows.Forms.Label()
        Me.txtFine1 = New System.Windows.Forms.TextBox()
        Me.lblFine1 = New System.Windows.Forms.Label()
        Me.GBladyDrink = New System.Windows.Forms.GroupBox()
        Me.lblD2 = New System.Windows.Forms.Label()
        Me.CBladyPlus = New System.Windows.Forms.CheckBox()
        Me.TxtD2 = New System.Windows.Forms.TextBox()
        Me.TxtD1 = New System.Windows.Forms.TextBox()
        Me.lblD1 = New System.Windows.Forms.Label()
        Me.GBpromotion = New System.Windows.Forms.GroupBox()
        Me.lblCurrr = New System.Windows.Forms.Label()
        Me.TxtPromOver = New System.Windows.Forms.TextBox()
        Me.lblOver = New System.Windows.Forms.Label()
        Me.CBaskProm = New System.Windows.Forms.CheckBox()
        Me.lblOr3 = New System.Windows.Forms.Label()
        Me.TxtPromPerc3 = New System.Windows.Forms.TextBox()
        Me.TxtPromPerc2 = New System.Windows.Forms.TextBox()
        Me.lblOr2 = New System.Windows.Forms.Label()
        Me.CBpromotion = New System.Windows.Forms.CheckBox()
        Me.TxtPromPerc1 = New System.Windows.Forms.TextBox()
        Me.lblOr1 = New System.Windows.Forms.Label()
        Me.GBorderfoot = New System.Windows.Forms.GroupBox()
        Me.txtOrderFoot2 = New System.Windows.Forms.TextBox()
        Me.txtOrderFoot1 = New System.Windows.Forms.TextBox()
        Me.lblOrderFoot2 = New System.Windows.Forms.Label()
        Me.lblOrderFoot1 = New System.Windows.Forms.Label()
        Me.GBrechnung = New System.Windows.Forms.GroupBox()
        Me.txtRechFoot2 = New System.Windows.Forms.TextBox()
        Me.txtRechFoot1 = New System.Windows.Forms.TextBox()
        Me.lblRFoot2 = New System.Windows.Forms.Label()
        Me.lblRFoot1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GBchangday = New System.Windows.Forms.GroupBox()
        Me.MTBchangDay = New System.Windows.Forms.MaskedTextBox()
        Me.CheckPayLeo = New System.Windows.Forms.CheckBox()
        Me.opPrDayEK = New System.Windows.Forms.CheckBox()
        Me.opKdZaehler = New System.Windows.Forms.CheckBox()
        Me.OpBwkst = New System.Windows.Forms.CheckBox()
        Me.TxtKurT = New System.Windows.Forms.TextBox()
        Me.TxtService = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblKurTax = New System.Windows.Forms.Label()
        Me.lblService = New System.Windows.Forms.Label()
        Me.GBoxMWSt = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtVat5 = New System.Windows.Forms.TextBox()
        Me.txtVat3 = New System.Windows.Forms.TextBox()
        Me.txtVat6 = New System.Windows.Forms.TextBox()
        Me.txtVat4 = New System.Windows.Forms.TextBox()
        Me.txtVat2 = New System.Windows.Forms.TextBox()
        Me.txtVat1 = New System.Windows.Forms.TextBox()
        Me.RadioBohne = New System.Windows.Forms.RadioButton()
        Me.RadioBexcl = New System.Windows.Forms.RadioButton()
        Me.RadioBincl = New System.Windows.Forms.RadioButton()
        Me.txtOrt = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.Label()
        Me.LblTaxID = New System.Windows.Forms.Label()
        Me.LblMail = New System.Windows.Forms.Label()
        Me.LblOrt = New System.Windows.Forms.Label()
        Me.lblstreet = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.Label()
        Me.lblname2 = New System.Windows.Forms.Label()
        Me.lblname1 = New System.Windows.Forms.Label()
        Me.ButLogo = New System.Windows.Forms.Button()
        Me.ButPrinter = New System.Windows.Forms.Button()
        Me.txtTaxID = New System.Windows.Forms.Label()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.GBoxUser = New System.Windows.Forms.GroupBox()
        Me.ButUsDelete = New System.Windows.Forms.Button()
        Me.ButUsEdit = New System.Windows.Forms.Button()
        Me.ButUsNew = New System.Windows.Forms.Button()
        Me.DGVuser = New System.Windows.Forms.DataGridView()
        Me.GBTable = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButTableEdit = New System.Windows.Forms.Button()
        Me.ButTableDel = New System.Windows.Forms.Button()
        Me.DGVtable = New System.Windows.Forms.DataGridView()
        Me.GBoxTab1 = New System.Windows.Forms.GroupBox()
        Me.lblEx2 = New System.Windows.Forms.Label()
        Me.lblEx1 = New System.Windows.Forms.Label()
        Me.ButTab1Delete = New System.Windows.Forms.Button()
        Me.ButTab1Edit = New System.Windows.Forms.Button()
        Me.ButTab1New = New System.Windows.Forms.Button()
        Me.DGVtab1 = New System.Windows.Forms.DataGridView()
        Me.GBoxTab2 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ButTab2Delete = New System.Windows.Forms.Button()
        Me.ButTab2Edit = New System.Windows.Forms.Button()
        Me.ButTab2New = New System.Windows.Forms.Button()
        Me.DGVtab2 = New System.Windows.Forms.DataGridView()
        Me.GBoxTab3 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ButTab3Delete = New System.Windows.Forms.Button()
        Me.ButTab3Edit = New System.Windows.Forms.Button()
        Me.ButTab3New = New System.Windows.Forms.Button()
        Me.DGVtab3 = New System.Windows.Forms.DataGridView()
        Me.GBoxTab4 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButTab4Delete = New System.Windows.Forms.Button()
        Me.ButTab4Edit = New System.Windows.Forms.Button()
        Me.ButTab4New = New System.Windows.Forms.Button()
        Me.DGVtab4 = New System.Windows.Forms.DataGridView()
        Me.GBoxTab5 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ButTab5Delete = New System.Windows.Forms.Button()
        Me.ButTab5Edit = New System.Windows.Forms.Button()
        Me.ButTab5New = New System.Windows.Forms.Button()
        Me.DGVtab5 = New System.Windows.Forms.DataGridView()
        Me.GBoxTab6 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ButTab6Delete = New System.Windows.Forms.Button()
        Me.ButTab6Edit = New System.Windows.Forms.Button()
        Me.ButTab6New = New System.Windows.Forms.Button()
        Me.DGVtab6 = New System.Windows.Forms.DataGridView()
        Me.GBoxLadyBoy = New System.Windows.Forms.GroupBox()
        Me.ButDPcancel = New System.Windows.Forms.Button()
        Me.lblnewDP = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CBprint = New System.Windows.Forms.CheckBox()
        Me.ButDPsave = New System.Windows.Forms.Button()
        Me.CBtime = New System.Windows.Forms.CheckBox()
        Me.CBoffDuty = New System.Windows.Forms.CheckBox()
        Me.txtSprache2 = New System.Windows.Forms.TextBox()
        Me.txtSprache1 = New System.Windows.Forms.TextBox()
        Me.TxtIDdp = New System.Windows.Forms.TextBox()
        Me.ButDPdelete = New System.Windows.Forms.Button()
        Me.ButDPEdit = New System.Windows.Forms.Button()
        Me.ButDPNew = New System.Windows.Forms.Button()
        Me.DGVDrinkPers = New System.Windows.Forms.DataGridView()
        Me.GBoxHappy = New System.Windows.Forms.GroupBox()
        Me.GPHHdaytime = New System.Windows.Forms.GroupBox()
        Me.MTBbis = New System.Windows.Forms.MaskedTextBox()
        Me.MTBvon = New System.Windows.Forms.MaskedTextBox()
        Me.lblBis = New System.Windows.Forms.Label()
        Me.lblvon = New System.Windows.Forms.Label()
        Me.ButHHtimeSave = New System.Windows.Forms.Button()
        Me.CBsamstag = New System.Windows.Forms.CheckBox()
        Me.CBsonntag = New System.Windows.Forms.CheckBox()
        Me.CBfreitag = New System.Windows.Forms.CheckBox()
        Me.CBdonnerstag = New System.Windows.Forms.CheckBox()
        Me.CBmittwoch = New System.Windows.Forms.CheckBox()
        Me.CBdienstag = New System.Windows.Forms.CheckBox()
        Me.CBmonday = New System.Windows.Forms.CheckBox()
        Me.ButHHcance = New System.Windows.Forms.Button()
        Me.lblNewHH = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblHHText = New System.Windows.Forms.Label()
        Me.ButHHsave = New System.Windows.Forms.Button()
        Me.txtHHprice = New System.Windows.Forms.TextBox()
        Me.txtIdHH = New System.Windows.Forms.TextBox()
        Me.ButHHdelete = New System.Windows.Forms.Button()
        Me.ButHHedit = New System.Windows.Forms.Button()
        Me.ButHHnew = New System.Windows.Forms.Button()
        Me.DGVhappyHour = New System.Windows.Forms.DataGridView()
        Me.GBoxReport = New System.Windows.Forms.GroupBox()
        Me.ButPetty21 = New System.Windows.Forms.Button()
        Me.ButperMonth06 = New System.Windows.Forms.Button()
        Me.GBprintMenu = New System.Windows.Forms.GroupBox()
        Me.ButHappyH = New System.Windows.Forms.Button()
        Me.ButTab06 = New System.Windows.Forms.Button()
        Me.ButTab05 = New System.Windows.Forms.Button()
        Me.ButTab04 = New System.Windows.Forms.Button()
        Me.ButTab03 = New System.Windows.Forms.Button()
        Me.ButTab02 = New System.Windows.Forms.Button()
        Me.ButTab01 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RBaaZZ = New System.Windows.Forms.RadioButton()
        Me.RB0199 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RB2Langu = New System.Windows.Forms.RadioButton()
        Me.RB1Langu = New System.Windows.Forms.RadioButton()
        Me.ButReprintb20 = New System.Windows.Forms.Button()
        Me.ButSalNoBill19 = New System.Windows.Forms.Button()
        Me.ButStaffTime15 = New System.Windows.Forms.Button()
        Me.ButTimeFrame12 = New System.Windows.Forms.Button()
        Me.Butpertable11 = New System.Windows.Forms.Button()
        Me.ButperStaff10 = New System.Windows.Forms.Button()
        Me.ButAccounting09 = New System.Windows.Forms.Button()
        Me.Butperacc08 = New System.Windows.Forms.Button()
        Me.Butpermenu07 = New System.Windows.Forms.Button()
        Me.ButKundenzaehler16 = New System.Windows.Forms.Button()
        Me.ButperDayAcc05 = New System.Windows.Forms.Button()
        Me.ButperDay04 = New System.Windows.Forms.Button()
        Me.ButBillNr03 = New System.Windows.Forms.Button()
        Me.ButPetcash02 = New System.Windows.Forms.Button()
        Me.ButDailyIncome01 = New System.Windows.Forms.Button()
        Me.ButLadyDrinks14 = New System.Windows.Forms.Button()
        Me.GBreportTime = New System.Windows.Forms.GroupBox()
        Me.lblDBort = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblfrom = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.lblDateRange = New System.Windows.Forms.Label()
        Me.RBlastQuarter = New System.Windows.Forms.RadioButton()
        Me.RBLastMonth = New System.Windows.Forms.RadioButton()
        Me.RBThisMonth = New System.Windows.Forms.RadioButton()
        Me.RB1day = New System.Windows.Forms.RadioButton()
        Me.ButDailyOverview13 = New System.Windows.Forms.Button()
        Me.GBoxBackup = New System.Windows.Forms.GroupBox()
        Me.lblProgBar1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GBdelete = New System.Windows.Forms.GroupBox()
        Me.ButAccess = New System.Windows.Forms.Button()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButJes = New System.Windows.Forms.Button()
        Me.lblTimeRec = New System.Windows.Forms.Label()
        Me.lblOpBill = New System.Windows.Forms.Label()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblDatabase = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxSettings.SuspendLayout()
        Me.GBoutside.SuspendLayout()
        Me.GBfine.SuspendLayout()
        Me.GBladyDrink.SuspendLayout()
        Me.GBpromotion.SuspendLayout()
        Me.GBorderfoot.SuspendLayout()
        Me.GBrechnung.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GBchangday.SuspendLayout()
        Me.GBoxMWSt.SuspendLayout()
        Me.GBoxUser.SuspendLayout()
        CType(Me.DGVuser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBTable.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVtable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab1.SuspendLayout()
        CType(Me.DGVtab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab2.SuspendLayout()
        CType(Me.DGVtab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab3.SuspendLayout()
        CType(Me.DGVtab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab4.SuspendLayout()
        CType(Me.DGVtab4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab5.SuspendLayout()
        CType(Me.DGVtab5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxTab6.SuspendLayout()
        CType(Me.DGVtab6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxLadyBoy.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVDrinkPers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxHappy.SuspendLayout()
        Me.GPHHdaytime.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGVhappyHour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxReport.SuspendLayout()
        Me.GBprintMenu.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GBreportTime.SuspendLayout()
        Me.GBoxBackup.SuspendLayout()
        Me.GBdelete.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 544.0R
        Me.ReSize1.InitialHostContainerWidth = 1012.0R
        Me.ReSize1.Tag = Nothing
        '
        'ButSetting
        '
        Me.ButSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButSetting.Image = CType(resources.GetObject("ButSetting.Image"), System.Drawing.Image)
        Me.ButSetting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSetting.Location = New System.Drawing.Point(23, 37)
        Me.ButSetting.Name = "ButSetting"
        Me.ButSetting.Size = New System.Drawing.Size(157, 30)
        Me.ButSetting.TabIndex = 0
        Me.ButSetting.Tag = "123"
        Me.ButSetting.Text = "Settings"
        Me.ButSetting.UseVisualStyleBackColor = True
        '
        'LblAdmin
        '
        Me.LblAdmin.BackColor = System.Drawing.Color.Transparent
        Me.LblAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAdmin.Location = New System.Drawing.Point(165, -3)
        Me.LblAdmin.Name = "LblAdmin"
        Me.LblAdmin.Size = New System.Drawing.Size(703, 37)
        Me.LblAdmin.TabIndex = 2
        Me.LblAdmin.Text = "LblAdmin"
        Me.LblAdmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(911, 15)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(200, 140)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(93, 78)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'ButtUser
        '
        Me.ButtUser.Image = CType(resources.GetObject("ButtUser.Image"), System.Drawing.Image)
        Me.ButtUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtUser.Location = New System.Drawing.Point(23, 72)
        Me.ButtUser.Name = "ButtUser"
        Me.ButtUser.Size = New System.Drawing.Size(157, 30)
        Me.ButtUser.TabIndex = 1
        Me.ButtUser.Tag = "l160"
        Me.ButtUser.Text = "CreateUser"
        Me.ButtUser.UseVisualStyleBackColor = True
        '
        'ButTable
        '
        Me.ButTable.Image = CType(resources.GetObject("ButTable.Image"), System.Drawing.Image)
        Me.ButTable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButTable.Location = New System.Drawing.Point(23, 105)
        Me.ButTable.Name = "ButTable"
        Me.ButTable.Size = New System.Drawing.Size(157, 30)
        Me.ButTable.TabIndex = 2
        Me.ButTable.Tag = "k004"
        Me.ButTable.Text = "Table"
        Me.ButTable.UseVisualStyleBackColor = True
        '
        'ButTab1
        '
        Me.ButTab1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab1.ForeColor = System.Drawing.Color.Black
        Me.ButTab1.Location = New System.Drawing.Point(12, 15)
        Me.ButTab1.Name = "ButTab1"
        Me.ButTab1.Size = New System.Drawing.Size(134, 25)
        Me.ButTab1.TabIndex = 3
        Me.ButTab1.Text = "ButTab1"
        Me.ButTab1.UseVisualStyleBackColor = False
        '
        'ButTab2
        '
        Me.ButTab2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab2.ForeColor = System.Drawing.Color.Black
        Me.ButTab2.Location = New System.Drawing.Point(12, 42)
        Me.ButTab2.Name = "ButTab2"
        Me.ButTab2.Size = New System.Drawing.Size(134, 25)
        Me.ButTab2.TabIndex = 4
        Me.ButTab2.Text = "ButTab2"
        Me.ButTab2.UseVisualStyleBackColor = False
        '
        'ButTab3
        '
        Me.ButTab3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab3.ForeColor = System.Drawing.Color.Black
        Me.ButTab3.Location = New System.Drawing.Point(12, 69)
        Me.ButTab3.Name = "ButTab3"
        Me.ButTab3.Size = New System.Drawing.Size(134, 25)
        Me.ButTab3.TabIndex = 5
        Me.ButTab3.Text = "ButTab3"
        Me.ButTab3.UseVisualStyleBackColor = False
        '
        'ButTab4
        '
        Me.ButTab4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab4.ForeColor = System.Drawing.Color.Black
        Me.ButTab4.Location = New System.Drawing.Point(12, 96)
        Me.ButTab4.Name = "ButTab4"
        Me.ButTab4.Size = New System.Drawing.Size(134, 25)
        Me.ButTab4.TabIndex = 6
        Me.ButTab4.Text = "ButTab4"
        Me.ButTab4.UseVisualStyleBackColor = False
        '
        'ButTab5
        '
        Me.ButTab5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab5.ForeColor = System.Drawing.Color.Black
        Me.ButTab5.Location = New System.Drawing.Point(12, 123)
        Me.ButTab5.Name = "ButTab5"
        Me.ButTab5.Size = New System.Drawing.Size(134, 25)
        Me.ButTab5.TabIndex = 7
        Me.ButTab5.Text = "ButTab5"
        Me.ButTab5.UseVisualStyleBackColor = False
        '
        'ButTab6
        '
        Me.ButTab6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab6.ForeColor = System.Drawing.Color.Black
        Me.ButTab6.Location = New System.Drawing.Point(12, 150)
        Me.ButTab6.Name = "ButTab6"
        Me.ButTab6.Size = New System.Drawing.Size(134, 25)
        Me.ButTab6.TabIndex = 8
        Me.ButTab6.Text = "ButTab6"
        Me.ButTab6.UseVisualStyleBackColor = False
        '
        'ButHappy
        '
        Me.ButHappy.Image = CType(resources.GetObject("ButHappy.Image"), System.Drawing.Image)
        Me.ButHappy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButHappy.Location = New System.Drawing.Point(23, 365)
        Me.ButHappy.Name = "ButHappy"
        Me.ButHappy.Size = New System.Drawing.Size(157, 30)
        Me.ButHappy.TabIndex = 10
        Me.ButHappy.Tag = "happy"
        Me.ButHappy.Text = "happy"
        Me.ButHappy.UseVisualStyleBackColor = True
        '
        'ButReport
        '
        Me.ButReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButReport.Image = CType(resources.GetObject("ButReport.Image"), System.Drawing.Image)
        Me.ButReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButReport.Location = New System.Drawing.Point(23, 400)
        Me.ButReport.Name = "ButReport"
        Me.ButReport.Size = New System.Drawing.Size(157, 30)
        Me.ButReport.TabIndex = 11
        Me.ButReport.Tag = "k003"
        Me.ButReport.Text = "Report"
        Me.ButReport.UseVisualStyleBackColor = False
        '
        'ButLogOff
        '
        Me.ButLogOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButLogOff.Image = CType(resources.GetObject("ButLogOff.Image"), System.Drawing.Image)
        Me.ButLogOff.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButLogOff.Location = New System.Drawing.Point(23, 470)
        Me.ButLogOff.Name = "ButLogOff"
        Me.ButLogOff.Size = New System.Drawing.Size(157, 30)
        Me.ButLogOff.TabIndex = 13
        Me.ButLogOff.Tag = "l162"
        Me.ButLogOff.Text = "LogOff"
        Me.ButLogOff.UseVisualStyleBackColor = False
        '
        'ButBackup
        '
        Me.ButBackup.BackColor = System.Drawing.Color.Maroon
        Me.ButBackup.ForeColor = System.Drawing.Color.White
        Me.ButBackup.Image = CType(resources.GetObject("ButBackup.Image"), System.Drawing.Image)
        Me.ButBackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButBackup.Location = New System.Drawing.Point(23, 435)
        Me.ButBackup.Name = "ButBackup"
        Me.ButBackup.Size = New System.Drawing.Size(157, 30)
        Me.ButBackup.TabIndex = 12
        Me.ButBackup.Tag = "l009"
        Me.ButBackup.Text = "Backup Database"
        Me.ButBackup.UseVisualStyleBackColor = False
        '
        'ButEnde
        '
        Me.ButEnde.Image = CType(resources.GetObject("ButEnde.Image"), System.Drawing.Image)
        Me.ButEnde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButEnde.Location = New System.Drawing.Point(23, 505)
        Me.ButEnde.Name = "ButEnde"
        Me.ButEnde.Size = New System.Drawing.Size(157, 30)
        Me.ButEnde.TabIndex = 14
        Me.ButEnde.Tag = "t002"
        Me.ButEnde.Text = "ButEnde"
        Me.ButEnde.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightSeaGreen
        Me.GroupBox1.Controls.Add(Me.LblMenuChange)
        Me.GroupBox1.Controls.Add(Me.ButTab1)
        Me.GroupBox1.Controls.Add(Me.ButTab3)
        Me.GroupBox1.Controls.Add(Me.ButTab4)
        Me.GroupBox1.Controls.Add(Me.ButTab5)
        Me.GroupBox1.Controls.Add(Me.ButTab6)
        Me.GroupBox1.Controls.Add(Me.ButTab2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(23, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 185)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "MenuIt"
        Me.GroupBox1.Text = "Menue"
        '
        'LblMenuChange
        '
        Me.LblMenuChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMenuChange.Location = New System.Drawing.Point(12, 175)
        Me.LblMenuChange.Name = "LblMenuChange"
        Me.LblMenuChange.Size = New System.Drawing.Size(133, 9)
        Me.LblMenuChange.TabIndex = 9
        Me.LblMenuChange.Text = "LblMenuChange"
        Me.LblMenuChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButLadys
        '
        Me.ButLadys.BackColor = System.Drawing.Color.Red
        Me.ButLadys.ForeColor = System.Drawing.Color.White
        Me.ButLadys.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButLadys.Location = New System.Drawing.Point(23, 330)
        Me.ButLadys.Name = "ButLadys"
        Me.ButLadys.Size = New System.Drawing.Size(157, 30)
        Me.ButLadys.TabIndex = 9
        Me.ButLadys.Tag = ""
        Me.ButLadys.Text = "Lady/Boy"
        Me.ButLadys.UseVisualStyleBackColor = False
        Me.ButLadys.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(196, 31)
        Me.PictureBox11.TabIndex = 37
        Me.PictureBox11.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(722, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBoxSettings
        '
        Me.GBoxSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxSettings.BackColor = System.Drawing.Color.LightSeaGreen
        Me.GBoxSettings.Controls.Add(Me.txtTel)
        Me.GBoxSettings.Controls.Add(Me.btnAdressdaten)
        Me.GBoxSettings.Controls.Add(Me.lblRegTel)
        Me.GBoxSettings.Controls.Add(Me.TxtCurr)
        Me.GBoxSettings.Controls.Add(Me.lblCurr)
        Me.GBoxSettings.Controls.Add(Me.ButAccounts)
        Me.GBoxSettings.Controls.Add(Me.ButPrintSprache)
        Me.GBoxSettings.Controls.Add(Me.ButSave)
        Me.GBoxSettings.Controls.Add(Me.GBoutside)
        Me.GBoxSettings.Controls.Add(Me.GBfine)
        Me.GBoxSettings.Controls.Add(Me.GBladyDrink)
        Me.GBoxSettings.Controls.Add(Me.GBpromotion)
        Me.GBoxSettings.Controls.Add(Me.GBorderfoot)
        Me.GBoxSettings.Controls.Add(Me.GBrechnung)
        Me.GBoxSettings.Controls.Add(Me.GroupBox2)
        Me.GBoxSettings.Controls.Add(Me.opPrDayEK)
        Me.GBoxSettings.Controls.Add(Me.opKdZaehler)
        Me.GBoxSettings.Controls.Add(Me.OpBwkst)
        Me.GBoxSettings.Controls.Add(Me.TxtKurT)
        Me.GBoxSettings.Controls.Add(Me.TxtService)
        Me.GBoxSettings.Controls.Add(Me.Label12)
        Me.GBoxSettings.Controls.Add(Me.Label13)
        Me.GBoxSettings.Controls.Add(Me.LblKurTax)
        Me.GBoxSettings.Controls.Add(Me.lblService)
        Me.GBoxSettings.Controls.Add(Me.GBoxMWSt)
        Me.GBoxSettings.Controls.Add(Me.txtOrt)
        Me.GBoxSettings.Controls.Add(Me.txtMail)
        Me.GBoxSettings.Controls.Add(Me.txtStreet)
        Me.GBoxSettings.Controls.Add(Me.LblTaxID)
        Me.GBoxSettings.Controls.Add(Me.LblMail)
        Me.GBoxSettings.Controls.Add(Me.LblOrt)
        Me.GBoxSettings.Controls.Add(Me.lblstreet)
        Me.GBoxSettings.Controls.Add(Me.txtName2)
        Me.GBoxSettings.Controls.Add(Me.txtName1)
        Me.GBoxSettings.Controls.Add(Me.lblname2)
        Me.GBoxSettings.Controls.Add(Me.lblname1)
        Me.GBoxSettings.Controls.Add(Me.ButLogo)
        Me.GBoxSettings.Controls.Add(Me.ButPrinter)
        Me.GBoxSettings.Controls.Add(Me.txtTaxID)
        Me.GBoxSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxSettings.Location = New System.Drawing.Point(199, 97)
        Me.GBoxSettings.Name = "GBoxSettings"
        Me.GBoxSettings.Size = New System.Drawing.Size(805, 438)
        Me.GBoxSettings.TabIndex = 39
        Me.GBoxSettings.TabStop = False
        Me.GBoxSettings.Tag = "123"
        Me.GBoxSettings.Text = "GBoxSettings"
        '
        'txtTel
        '
        Me.txtTel.ForeColor = System.Drawing.Color.Aqua
        Me.txtTel.Location = New System.Drawing.Point(444, 56)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(222, 17)
        Me.txtTel.TabIndex = 39
        Me.txtTel.Tag = ""
        Me.txtTel.Text = "txtTel"
        '
        'btnAdressdaten
        '
        Me.btnAdressdaten.BackColor = System.Drawing.Color.Silver
        Me.btnAdressdaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdressdaten.Location = New System.Drawing.Point(445, 72)
        Me.btnAdressdaten.Name = "btnAdressdaten"
        Me.btnAdressdaten.Size = New System.Drawing.Size(149, 22)
        Me.btnAdressdaten.TabIndex = 38
        Me.btnAdressdaten.Tag = ""
        Me.btnAdressdaten.Text = "btnAdressdaten"
        Me.btnAdressdaten.UseVisualStyleBackColor = False
        Me.btnAdressdaten.Visible = False
        '
        'lblRegTel
        '
        Me.lblRegTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegTel.Location = New System.Drawing.Point(341, 56)
        Me.lblRegTel.Name = "lblRegTel"
        Me.lblRegTel.Size = New System.Drawing.Size(105, 17)
        Me.lblRegTel.TabIndex = 37
        Me.lblRegTel.Tag = ""
        Me.lblRegTel.Text = "lblRegTel"
        '
        'TxtCurr
        '
        Me.TxtCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurr.Location = New System.Drawing.Point(527, 106)
        Me.TxtCurr.MaxLength = 3
        Me.TxtCurr.Name = "TxtCurr"
        Me.TxtCurr.Size = New System.Drawing.Size(35, 20)
        Me.TxtCurr.TabIndex = 36
        Me.TxtCurr.Text = "$"
        Me.TxtCurr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCurr
        '
        Me.lblCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurr.Location = New System.Drawing.Point(387, 102)
        Me.lblCurr.Name = "lblCurr"
        Me.lblCurr.Size = New System.Drawing.Size(136, 30)
        Me.lblCurr.TabIndex = 35
        Me.lblCurr.Text = "lblCurr"
        Me.lblCurr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButAccounts
        '
        Me.ButAccounts.BackColor = System.Drawing.Color.Silver
        Me.ButAccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAccounts.Location = New System.Drawing.Point(668, 133)
        Me.ButAccounts.Name = "ButAccounts"
        Me.ButAccounts.Size = New System.Drawing.Size(131, 35)
        Me.ButAccounts.TabIndex = 33
        Me.ButAccounts.Text = "ButAccounts"
        Me.ButAccounts.UseVisualStyleBackColor = False
        '
        'ButPrintSprache
        '
        Me.ButPrintSprache.BackColor = System.Drawing.Color.Silver
        Me.ButPrintSprache.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrintSprache.Location = New System.Drawing.Point(668, 93)
        Me.ButPrintSprache.Name = "ButPrintSprache"
        Me.ButPrintSprache.Size = New System.Drawing.Size(131, 35)
        Me.ButPrintSprache.TabIndex = 32
        Me.ButPrintSprache.Text = "ButPrintSprache"
        Me.ButPrintSprache.UseVisualStyleBackColor = False
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Silver
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSave.Location = New System.Drawing.Point(668, 396)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(131, 35)
        Me.ButSave.TabIndex = 34
        Me.ButSave.Tag = ""
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'GBoutside
        '
        Me.GBoutside.Controls.Add(Me.Label14)
        Me.GBoutside.Controls.Add(Me.Label15)
        Me.GBoutside.Controls.Add(Me.Label16)
        Me.GBoutside.Controls.Add(Me.TxtPerrcOutside)
        Me.GBoutside.Controls.Add(Me.TxtOutside)
        Me.GBoutside.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoutside.Location = New System.Drawing.Point(575, 327)
        Me.GBoutside.Name = "GBoutside"
        Me.GBoutside.Size = New System.Drawing.Size(224, 49)
        Me.GBoutside.TabIndex = 31
        Me.GBoutside.TabStop = False
        Me.GBoutside.Tag = ""
        Me.GBoutside.Text = "GBoutside"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(199, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "%"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 20)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "10001 ="
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(145, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 20)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "+"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPerrcOutside
        '
        Me.TxtPerrcOutside.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPerrcOutside.Location = New System.Drawing.Point(158, 16)
        Me.TxtPerrcOutside.MaxLength = 3
        Me.TxtPerrcOutside.Name = "TxtPerrcOutside"
        Me.TxtPerrcOutside.Size = New System.Drawing.Size(35, 20)
        Me.TxtPerrcOutside.TabIndex = 24
        Me.TxtPerrcOutside.Text = "100"
        Me.TxtPerrcOutside.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtOutside
        '
        Me.TxtOutside.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOutside.Location = New System.Drawing.Point(64, 16)
        Me.TxtOutside.MaxLength = 10
        Me.TxtOutside.Name = "TxtOutside"
        Me.TxtOutside.Size = New System.Drawing.Size(75, 20)
        Me.TxtOutside.TabIndex = 28
        Me.TxtOutside.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GBfine
        '
        Me.GBfine.Controls.Add(Me.txtFine2)
        Me.GBfine.Controls.Add(Me.lblFine2)
        Me.GBfine.Controls.Add(Me.txtFine1)
        Me.GBfine.Controls.Add(Me.lblFine1)
        Me.GBfine.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBfine.Location = New System.Drawing.Point(306, 384)
        Me.GBfine.Name = "GBfine"
        Me.GBfine.Size = New System.Drawing.Size(252, 49)
        Me.GBfine.TabIndex = 30
        Me.GBfine.TabStop = False
        Me.GBfine.Text = "GBfine"
        '
        'txtFine2
        '
        Me.txtFine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFine2.Location = New System.Drawing.Point(190, 19)
        Me.txtFine2.MaxLength = 33
        Me.txtFine2.Name = "txtFine2"
        Me.txtFine2.Size = New System.Drawing.Size(52, 20)
        Me.txtFine2.TabIndex = 29
        Me.txtFine2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFine2
        '
        Me.lblFine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFine2.Location = New System.Drawing.Point(127, 16)
        Me.lblFine2.Name = "lblFine2"
        Me.lblFine2.Size = New System.Drawing.Size(59, 20)
        Me.lblFine2.TabIndex = 15
        Me.lblFine2.Text = "lblFine2"
        Me.lblFine2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFine1
        '
        Me.txtFine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFine1.Location = New System.Drawing.Point(73, 20)
        Me.txtFine1.MaxLength = 33
        Me.txtFine1.Name = "txtFine1"
        Me.txtFine1.Size = New System.Drawing.Size(52, 20)
        Me.txtFine1.TabIndex = 28
        Me.txtFine1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFine1
        '
        Me.lblFine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFine1.Location = New System.Drawing.Point(12, 17)
        Me.lblFine1.Name = "lblFine1"
        Me.lblFine1.Size = New System.Drawing.Size(56, 20)
        Me.lblFine1.TabIndex = 12
        Me.lblFine1.Text = "lblFine1"
        Me.lblFine1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBladyDrink
        '
        Me.GBladyDrink.Controls.Add(Me.lblD2)
        Me.GBladyDrink.Controls.Add(Me.CBladyPlus)
        Me.GBladyDrink.Controls.Add(Me.TxtD2)
        Me.GBladyDrink.Controls.Add(Me.TxtD1)
        Me.GBladyDrink.Controls.Add(Me.lblD1)
        Me.GBladyDrink.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBladyDrink.Location = New System.Drawing.Point(16, 384)
        Me.GBladyDrink.Name = "GBladyDrink"
        Me.GBladyDrink.Size = New System.Drawing.Size(284, 49)
        Me.GBladyDrink.TabIndex = 29
        Me.GBladyDrink.TabStop = False
        Me.GBladyDrink.Text = "GBladyDrink"
        '
        'lblD2
        '
        Me.lblD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2.Location = New System.Drawing.Point(137, 16)
        Me.lblD2.Name = "lblD2"
        Me.lblD2.Size = New System.Drawing.Size(78, 20)
        Me.lblD2.TabIndex = 15
        Me.lblD2.Text = "lblD2"
        Me.lblD2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBladyPlus
        '
        Me.CBladyPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBladyPlus.Location = New System.Drawing.Point(137, -4)
        Me.CBladyPlus.Name = "CBladyPlus"
        Me.CBladyPlus.Size = New System.Drawing.Size(62, 20)
        Me.CBladyPlus.TabIndex = 25
        Me.CBladyPlus.Text = "plus"
        Me.CBladyPlus.UseVisualStyleBackColor = True
        '
        'TxtD2
        '
        Me.TxtD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtD2.Location = New System.Drawing.Point(224, 19)
        Me.TxtD2.MaxLength = 33
        Me.TxtD2.Name = "TxtD2"
        Me.TxtD2.Size = New System.Drawing.Size(52, 20)
        Me.TxtD2.TabIndex = 27
        Me.TxtD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtD1
        '
        Me.TxtD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtD1.Location = New System.Drawing.Point(80, 20)
        Me.TxtD1.MaxLength = 33
        Me.TxtD1.Name = "TxtD1"
        Me.TxtD1.Size = New System.Drawing.Size(52, 20)
        Me.TxtD1.TabIndex = 26
        Me.TxtD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblD1
        '
        Me.lblD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1.Location = New System.Drawing.Point(2, 17)
        Me.lblD1.Name = "lblD1"
        Me.lblD1.Size = New System.Drawing.Size(74, 20)
        Me.lblD1.TabIndex = 12
        Me.lblD1.Text = "lblD1"
        Me.lblD1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBpromotion
        '
        Me.GBpromotion.Controls.Add(Me.lblCurrr)
        Me.GBpromotion.Controls.Add(Me.TxtPromOver)
        Me.GBpromotion.Controls.Add(Me.lblOver)
        Me.GBpromotion.Controls.Add(Me.CBaskProm)
        Me.GBpromotion.Controls.Add(Me.lblOr3)
        Me.GBpromotion.Controls.Add(Me.TxtPromPerc3)
        Me.GBpromotion.Controls.Add(Me.TxtPromPerc2)
        Me.GBpromotion.Controls.Add(Me.lblOr2)
        Me.GBpromotion.Controls.Add(Me.CBpromotion)
        Me.GBpromotion.Controls.Add(Me.TxtPromPerc1)
        Me.GBpromotion.Controls.Add(Me.lblOr1)
        Me.GBpromotion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBpromotion.Location = New System.Drawing.Point(575, 196)
        Me.GBpromotion.Name = "GBpromotion"
        Me.GBpromotion.Size = New System.Drawing.Size(224, 122)
        Me.GBpromotion.TabIndex = 28
        Me.GBpromotion.TabStop = False
        Me.GBpromotion.Tag = ""
        Me.GBpromotion.Text = "GBpromotion"
        '
        'lblCurrr
        '
        Me.lblCurrr.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrr.Location = New System.Drawing.Point(195, 95)
        Me.lblCurrr.Name = "lblCurrr"
        Me.lblCurrr.Size = New System.Drawing.Size(22, 20)
        Me.lblCurrr.TabIndex = 34
        Me.lblCurrr.Text = "$"
        Me.lblCurrr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPromOver
        '
        Me.TxtPromOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPromOver.Location = New System.Drawing.Point(133, 95)
        Me.TxtPromOver.MaxLength = 15
        Me.TxtPromOver.Name = "TxtPromOver"
        Me.TxtPromOver.Size = New System.Drawing.Size(60, 20)
        Me.TxtPromOver.TabIndex = 22
        Me.TxtPromOver.Text = "0"
        Me.TxtPromOver.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOver
        '
        Me.lblOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOver.Location = New System.Drawing.Point(6, 95)
        Me.lblOver.Name = "lblOver"
        Me.lblOver.Size = New System.Drawing.Size(122, 20)
        Me.lblOver.TabIndex = 32
        Me.lblOver.Text = "% by bill over (>=)"
        Me.lblOver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBaskProm
        '
        Me.CBaskProm.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBaskProm.Location = New System.Drawing.Point(91, 67)
        Me.CBaskProm.Name = "CBaskProm"
        Me.CBaskProm.Size = New System.Drawing.Size(91, 25)
        Me.CBaskProm.TabIndex = 21
        Me.CBaskProm.Text = "CBaskProm"
        Me.CBaskProm.UseVisualStyleBackColor = True
        '
        'lblOr3
        '
        Me.lblOr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOr3.Location = New System.Drawing.Point(43, 67)
        Me.lblOr3.Name = "lblOr3"
        Me.lblOr3.Size = New System.Drawing.Size(42, 25)
        Me.lblOr3.TabIndex = 30
        Me.lblOr3.Text = "or"
        Me.lblOr3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPromPerc3
        '
        Me.TxtPromPerc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPromPerc3.Location = New System.Drawing.Point(178, 43)
        Me.TxtPromPerc3.MaxLength = 3
        Me.TxtPromPerc3.Name = "TxtPromPerc3"
        Me.TxtPromPerc3.Size = New System.Drawing.Size(35, 20)
        Me.TxtPromPerc3.TabIndex = 20
        Me.TxtPromPerc3.Text = "0"
        Me.TxtPromPerc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPromPerc2
        '
        Me.TxtPromPerc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPromPerc2.Location = New System.Drawing.Point(93, 43)
        Me.TxtPromPerc2.MaxLength = 3
        Me.TxtPromPerc2.Name = "TxtPromPerc2"
        Me.TxtPromPerc2.Size = New System.Drawing.Size(35, 20)
        Me.TxtPromPerc2.TabIndex = 19
        Me.TxtPromPerc2.Text = "0"
        Me.TxtPromPerc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOr2
        '
        Me.lblOr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOr2.Location = New System.Drawing.Point(132, 43)
        Me.lblOr2.Name = "lblOr2"
        Me.lblOr2.Size = New System.Drawing.Size(44, 20)
        Me.lblOr2.TabIndex = 27
        Me.lblOr2.Text = "or"
        Me.lblOr2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBpromotion
        '
        Me.CBpromotion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBpromotion.Location = New System.Drawing.Point(55, 19)
        Me.CBpromotion.Name = "CBpromotion"
        Me.CBpromotion.Size = New System.Drawing.Size(91, 25)
        Me.CBpromotion.TabIndex = 17
        Me.CBpromotion.Text = "CBpromotion"
        Me.CBpromotion.UseVisualStyleBackColor = True
        '
        'TxtPromPerc1
        '
        Me.TxtPromPerc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPromPerc1.Location = New System.Drawing.Point(9, 43)
        Me.TxtPromPerc1.MaxLength = 3
        Me.TxtPromPerc1.Name = "TxtPromPerc1"
        Me.TxtPromPerc1.Size = New System.Drawing.Size(35, 20)
        Me.TxtPromPerc1.TabIndex = 18
        Me.TxtPromPerc1.Text = "0"
        Me.TxtPromPerc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOr1
        '
        Me.lblOr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOr1.Location = New System.Drawing.Point(50, 43)
        Me.lblOr1.Name = "lblOr1"
        Me.lblOr1.Size = New System.Drawing.Size(37, 20)
        Me.lblOr1.TabIndex = 9
        Me.lblOr1.Text = "or"
        Me.lblOr1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GBorderfoot
        '
        Me.GBorderfoot.Controls.Add(Me.txtOrderFoot2)
        Me.GBorderfoot.Controls.Add(Me.txtOrderFoot1)
        Me.GBorderfoot.Controls.Add(Me.lblOrderFoot2)
        Me.GBorderfoot.Controls.Add(Me.lblOrderFoot1)
        Me.GBorderfoot.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBorderfoot.Location = New System.Drawing.Point(16, 305)
        Me.GBorderfoot.Name = "GBorderfoot"
        Me.GBorderfoot.Size = New System.Drawing.Size(542, 73)
        Me.GBorderfoot.TabIndex = 27
        Me.GBorderfoot.TabStop = False
        Me.GBorderfoot.Text = "GBorderfoot"
        '
        'txtOrderFoot2
        '
        Me.txtOrderFoot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderFoot2.Location = New System.Drawing.Point(127, 43)
        Me.txtOrderFoot2.MaxLength = 33
        Me.txtOrderFoot2.Name = "txtOrderFoot2"
        Me.txtOrderFoot2.Size = New System.Drawing.Size(408, 20)
        Me.txtOrderFoot2.TabIndex = 15
        Me.txtOrderFoot2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOrderFoot1
        '
        Me.txtOrderFoot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderFoot1.Location = New System.Drawing.Point(127, 18)
        Me.txtOrderFoot1.MaxLength = 33
        Me.txtOrderFoot1.Name = "txtOrderFoot1"
        Me.txtOrderFoot1.Size = New System.Drawing.Size(408, 20)
        Me.txtOrderFoot1.TabIndex = 14
        Me.txtOrderFoot1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOrderFoot2
        '
        Me.lblOrderFoot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderFoot2.Location = New System.Drawing.Point(8, 37)
        Me.lblOrderFoot2.Name = "lblOrderFoot2"
        Me.lblOrderFoot2.Size = New System.Drawing.Size(115, 20)
        Me.lblOrderFoot2.TabIndex = 13
        Me.lblOrderFoot2.Text = "lblOrderFoot2"
        Me.lblOrderFoot2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrderFoot1
        '
        Me.lblOrderFoot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderFoot1.Location = New System.Drawing.Point(7, 17)
        Me.lblOrderFoot1.Name = "lblOrderFoot1"
        Me.lblOrderFoot1.Size = New System.Drawing.Size(115, 20)
        Me.lblOrderFoot1.TabIndex = 12
        Me.lblOrderFoot1.Text = "lblOrderFoot1"
        Me.lblOrderFoot1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBrechnung
        '
        Me.GBrechnung.Controls.Add(Me.txtRechFoot2)
        Me.GBrechnung.Controls.Add(Me.txtRechFoot1)
        Me.GBrechnung.Controls.Add(Me.lblRFoot2)
        Me.GBrechnung.Controls.Add(Me.lblRFoot1)
        Me.GBrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBrechnung.Location = New System.Drawing.Point(16, 227)
        Me.GBrechnung.Name = "GBrechnung"
        Me.GBrechnung.Size = New System.Drawing.Size(542, 73)
        Me.GBrechnung.TabIndex = 26
        Me.GBrechnung.TabStop = False
        Me.GBrechnung.Text = "GBrechnung"
        '
        'txtRechFoot2
        '
        Me.txtRechFoot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRechFoot2.Location = New System.Drawing.Point(127, 43)
        Me.txtRechFoot2.MaxLength = 33
        Me.txtRechFoot2.Name = "txtRechFoot2"
        Me.txtRechFoot2.Size = New System.Drawing.Size(408, 20)
        Me.txtRechFoot2.TabIndex = 15
        Me.txtRechFoot2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRechFoot1
        '
        Me.txtRechFoot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRechFoot1.Location = New System.Drawing.Point(127, 18)
        Me.txtRechFoot1.MaxLength = 33
        Me.txtRechFoot1.Name = "txtRechFoot1"
        Me.txtRechFoot1.Size = New System.Drawing.Size(408, 20)
        Me.txtRechFoot1.TabIndex = 14
        Me.txtRechFoot1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRFoot2
        '
        Me.lblRFoot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFoot2.Location = New System.Drawing.Point(8, 37)
        Me.lblRFoot2.Name = "lblRFoot2"
        Me.lblRFoot2.Size = New System.Drawing.Size(115, 20)
        Me.lblRFoot2.TabIndex = 13
        Me.lblRFoot2.Text = "lblRFoot2"
        Me.lblRFoot2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFoot1
        '
        Me.lblRFoot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFoot1.Location = New System.Drawing.Point(7, 17)
        Me.lblRFoot1.Name = "lblRFoot1"
        Me.lblRFoot1.Size = New System.Drawing.Size(115, 20)
        Me.lblRFoot1.TabIndex = 12
        Me.lblRFoot1.Text = "lblRFoot1"
        Me.lblRFoot1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GBchangday)
        Me.GroupBox2.Controls.Add(Me.CheckPayLeo)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(407, 133)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(151, 90)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = ""
        '
        'GBchangday
        '
        Me.GBchangday.Controls.Add(Me.MTBchangDay)
        Me.GBchangday.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBchangday.Location = New System.Drawing.Point(8, 11)
        Me.GBchangday.Name = "GBchangday"
        Me.GBchangday.Size = New System.Drawing.Size(133, 42)
        Me.GBchangday.TabIndex = 27
        Me.GBchangday.TabStop = False
        Me.GBchangday.Text = "Change Day/Hour"
        '
        'MTBchangDay
        '
        Me.MTBchangDay.Culture = New System.Globalization.CultureInfo("th-TH")
        Me.MTBchangDay.Location = New System.Drawing.Point(43, 16)
        Me.MTBchangDay.Mask = "90:00"
        Me.MTBchangDay.Name = "MTBchangDay"
        Me.MTBchangDay.Size = New System.Drawing.Size(49, 18)
        Me.MTBchangDay.TabIndex = 15
        Me.MTBchangDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckPayLeo
        '
        Me.CheckPayLeo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPayLeo.Location = New System.Drawing.Point(6, 59)
        Me.CheckPayLeo.Name = "CheckPayLeo"
        Me.CheckPayLeo.Size = New System.Drawing.Size(137, 25)
        Me.CheckPayLeo.TabIndex = 16
        Me.CheckPayLeo.Text = "Pay at once (Disco)"
        Me.CheckPayLeo.UseVisualStyleBackColor = True
        '
        'opPrDayEK
        '
        Me.opPrDayEK.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opPrDayEK.Location = New System.Drawing.Point(192, 196)
        Me.opPrDayEK.Name = "opPrDayEK"
        Me.opPrDayEK.Size = New System.Drawing.Size(190, 25)
        Me.opPrDayEK.TabIndex = 13
        Me.opPrDayEK.Text = "opPrDayEK"
        Me.opPrDayEK.UseVisualStyleBackColor = True
        '
        'opKdZaehler
        '
        Me.opKdZaehler.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opKdZaehler.Location = New System.Drawing.Point(192, 172)
        Me.opKdZaehler.Name = "opKdZaehler"
        Me.opKdZaehler.Size = New System.Drawing.Size(190, 25)
        Me.opKdZaehler.TabIndex = 12
        Me.opKdZaehler.Text = "opKdZaehler"
        Me.opKdZaehler.UseVisualStyleBackColor = True
        '
        'OpBwkst
        '
        Me.OpBwkst.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpBwkst.Location = New System.Drawing.Point(192, 148)
        Me.OpBwkst.Name = "OpBwkst"
        Me.OpBwkst.Size = New System.Drawing.Size(190, 25)
        Me.OpBwkst.TabIndex = 11
        Me.OpBwkst.Text = "OpBwkst"
        Me.OpBwkst.UseVisualStyleBackColor = True
        '
        'TxtKurT
        '
        Me.TxtKurT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKurT.Location = New System.Drawing.Point(325, 130)
        Me.TxtKurT.MaxLength = 6
        Me.TxtKurT.Name = "TxtKurT"
        Me.TxtKurT.Size = New System.Drawing.Size(27, 20)
        Me.TxtKurT.TabIndex = 10
        Me.TxtKurT.Text = "0"
        Me.TxtKurT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtService
        '
        Me.TxtService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtService.Location = New System.Drawing.Point(325, 107)
        Me.TxtService.MaxLength = 6
        Me.TxtService.Name = "TxtService"
        Me.TxtService.Size = New System.Drawing.Size(27, 20)
        Me.TxtService.TabIndex = 9
        Me.TxtService.Text = "0"
        Me.TxtService.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(352, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 20)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "%"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(352, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 20)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "%"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblKurTax
        '
        Me.LblKurTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblKurTax.Location = New System.Drawing.Point(201, 125)
        Me.LblKurTax.Name = "LblKurTax"
        Me.LblKurTax.Size = New System.Drawing.Size(118, 25)
        Me.LblKurTax.TabIndex = 18
        Me.LblKurTax.Tag = ""
        Me.LblKurTax.Text = "LblKurTax"
        Me.LblKurTax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblService
        '
        Me.lblService.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblService.Location = New System.Drawing.Point(201, 102)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(118, 25)
        Me.lblService.TabIndex = 17
        Me.lblService.Tag = ""
        Me.lblService.Text = "lblService"
        Me.lblService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxMWSt
        '
        Me.GBoxMWSt.Controls.Add(Me.Label11)
        Me.GBoxMWSt.Controls.Add(Me.Label10)
        Me.GBoxMWSt.Controls.Add(Me.Label9)
        Me.GBoxMWSt.Controls.Add(Me.Label8)
        Me.GBoxMWSt.Controls.Add(Me.Label7)
        Me.GBoxMWSt.Controls.Add(Me.Label6)
        Me.GBoxMWSt.Controls.Add(Me.Label5)
        Me.GBoxMWSt.Controls.Add(Me.Label4)
        Me.GBoxMWSt.Controls.Add(Me.Label3)
        Me.GBoxMWSt.Controls.Add(Me.Label2)
        Me.GBoxMWSt.Controls.Add(Me.txtVat5)
        Me.GBoxMWSt.Controls.Add(Me.txtVat3)
        Me.GBoxMWSt.Controls.Add(Me.txtVat6)
        Me.GBoxMWSt.Controls.Add(Me.txtVat4)
        Me.GBoxMWSt.Controls.Add(Me.txtVat2)
        Me.GBoxMWSt.Controls.Add(Me.txtVat1)
        Me.GBoxMWSt.Controls.Add(Me.RadioBohne)
        Me.GBoxMWSt.Controls.Add(Me.RadioBexcl)
        Me.GBoxMWSt.Controls.Add(Me.RadioBincl)
        Me.GBoxMWSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxMWSt.Location = New System.Drawing.Point(15, 96)
        Me.GBoxMWSt.Name = "GBoxMWSt"
        Me.GBoxMWSt.Size = New System.Drawing.Size(149, 122)
        Me.GBoxMWSt.TabIndex = 16
        Me.GBoxMWSt.TabStop = False
        Me.GBoxMWSt.Tag = ""
        Me.GBoxMWSt.Text = "GBoxMWSt"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(122, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 20)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(123, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "%"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(122, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "%"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(123, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(50, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "%   6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(50, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "%   4"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(81, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(81, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVat5
        '
        Me.txtVat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat5.Location = New System.Drawing.Point(23, 95)
        Me.txtVat5.MaxLength = 6
        Me.txtVat5.Name = "txtVat5"
        Me.txtVat5.Size = New System.Drawing.Size(27, 20)
        Me.txtVat5.TabIndex = 8
        Me.txtVat5.Text = "0"
        Me.txtVat5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVat3
        '
        Me.txtVat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat3.Location = New System.Drawing.Point(23, 69)
        Me.txtVat3.MaxLength = 6
        Me.txtVat3.Name = "txtVat3"
        Me.txtVat3.Size = New System.Drawing.Size(27, 20)
        Me.txtVat3.TabIndex = 7
        Me.txtVat3.Text = "0"
        Me.txtVat3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVat6
        '
        Me.txtVat6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat6.Location = New System.Drawing.Point(95, 95)
        Me.txtVat6.MaxLength = 6
        Me.txtVat6.Name = "txtVat6"
        Me.txtVat6.Size = New System.Drawing.Size(27, 20)
        Me.txtVat6.TabIndex = 6
        Me.txtVat6.Text = "0"
        Me.txtVat6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVat4
        '
        Me.txtVat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat4.Location = New System.Drawing.Point(95, 69)
        Me.txtVat4.MaxLength = 6
        Me.txtVat4.Name = "txtVat4"
        Me.txtVat4.Size = New System.Drawing.Size(27, 20)
        Me.txtVat4.TabIndex = 5
        Me.txtVat4.Text = "0"
        Me.txtVat4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVat2
        '
        Me.txtVat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat2.Location = New System.Drawing.Point(96, 40)
        Me.txtVat2.MaxLength = 6
        Me.txtVat2.Name = "txtVat2"
        Me.txtVat2.Size = New System.Drawing.Size(27, 20)
        Me.txtVat2.TabIndex = 4
        Me.txtVat2.Text = "0"
        Me.txtVat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVat1
        '
        Me.txtVat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat1.Location = New System.Drawing.Point(96, 15)
        Me.txtVat1.MaxLength = 6
        Me.txtVat1.Name = "txtVat1"
        Me.txtVat1.Size = New System.Drawing.Size(27, 20)
        Me.txtVat1.TabIndex = 3
        Me.txtVat1.Text = "0"
        Me.txtVat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RadioBohne
        '
        Me.RadioBohne.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBohne.Location = New System.Drawing.Point(4, 48)
        Me.RadioBohne.Name = "RadioBohne"
        Me.RadioBohne.Size = New System.Drawing.Size(75, 20)
        Me.RadioBohne.TabIndex = 2
        Me.RadioBohne.TabStop = True
        Me.RadioBohne.Text = "RadioBohne"
        Me.RadioBohne.UseVisualStyleBackColor = True
        '
        'RadioBexcl
        '
        Me.RadioBexcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBexcl.Location = New System.Drawing.Point(4, 29)
        Me.RadioBexcl.Name = "RadioBexcl"
        Me.RadioBexcl.Size = New System.Drawing.Size(75, 20)
        Me.RadioBexcl.TabIndex = 1
        Me.RadioBexcl.TabStop = True
        Me.RadioBexcl.Text = "RadioBexcl"
        Me.RadioBexcl.UseVisualStyleBackColor = True
        '
        'RadioBincl
        '
        Me.RadioBincl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBincl.Location = New System.Drawing.Point(4, 13)
        Me.RadioBincl.Name = "RadioBincl"
        Me.RadioBincl.Size = New System.Drawing.Size(67, 15)
        Me.RadioBincl.TabIndex = 0
        Me.RadioBincl.TabStop = True
        Me.RadioBincl.Tag = "incl"
        Me.RadioBincl.Text = "RadioBincl"
        Me.RadioBincl.UseVisualStyleBackColor = True
        '
        'txtOrt
        '
        Me.txtOrt.ForeColor = System.Drawing.Color.Aqua
        Me.txtOrt.Location = New System.Drawing.Point(113, 73)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(323, 17)
        Me.txtOrt.TabIndex = 15
        Me.txtOrt.Tag = ""
        Me.txtOrt.Text = "txtPLZort"
        '
        'txtMail
        '
        Me.txtMail.ForeColor = System.Drawing.Color.Aqua
        Me.txtMail.Location = New System.Drawing.Point(444, 22)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(222, 17)
        Me.txtMail.TabIndex = 12
        Me.txtMail.Tag = ""
        Me.txtMail.Text = "txtMail"
        '
        'txtStreet
        '
        Me.txtStreet.ForeColor = System.Drawing.Color.Aqua
        Me.txtStreet.Location = New System.Drawing.Point(113, 56)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(494, 17)
        Me.txtStreet.TabIndex = 11
        Me.txtStreet.Tag = ""
        Me.txtStreet.Text = "txtStreet"
        '
        'LblTaxID
        '
        Me.LblTaxID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxID.Location = New System.Drawing.Point(341, 39)
        Me.LblTaxID.Name = "LblTaxID"
        Me.LblTaxID.Size = New System.Drawing.Size(105, 17)
        Me.LblTaxID.TabIndex = 10
        Me.LblTaxID.Tag = ""
        Me.LblTaxID.Text = "LblTaxID"
        '
        'LblMail
        '
        Me.LblMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMail.Location = New System.Drawing.Point(341, 22)
        Me.LblMail.Name = "LblMail"
        Me.LblMail.Size = New System.Drawing.Size(97, 17)
        Me.LblMail.TabIndex = 9
        Me.LblMail.Tag = ""
        Me.LblMail.Text = "LblMail"
        '
        'LblOrt
        '
        Me.LblOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrt.Location = New System.Drawing.Point(10, 73)
        Me.LblOrt.Name = "LblOrt"
        Me.LblOrt.Size = New System.Drawing.Size(109, 17)
        Me.LblOrt.TabIndex = 8
        Me.LblOrt.Tag = ""
        Me.LblOrt.Text = "LblOrt"
        '
        'lblstreet
        '
        Me.lblstreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstreet.Location = New System.Drawing.Point(10, 56)
        Me.lblstreet.Name = "lblstreet"
        Me.lblstreet.Size = New System.Drawing.Size(82, 17)
        Me.lblstreet.TabIndex = 6
        Me.lblstreet.Tag = ""
        Me.lblstreet.Text = "lblstreet"
        '
        'txtName2
        '
        Me.txtName2.ForeColor = System.Drawing.Color.Aqua
        Me.txtName2.Location = New System.Drawing.Point(113, 39)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(222, 17)
        Me.txtName2.TabIndex = 5
        Me.txtName2.Tag = ""
        Me.txtName2.Text = "txtName2"
        '
        'txtName1
        '
        Me.txtName1.ForeColor = System.Drawing.Color.Aqua
        Me.txtName1.Location = New System.Drawing.Point(113, 22)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(222, 17)
        Me.txtName1.TabIndex = 4
        Me.txtName1.Tag = ""
        Me.txtName1.Text = "txtName1"
        '
        'lblname2
        '
        Me.lblname2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname2.Location = New System.Drawing.Point(10, 39)
        Me.lblname2.Name = "lblname2"
        Me.lblname2.Size = New System.Drawing.Size(82, 17)
        Me.lblname2.TabIndex = 3
        Me.lblname2.Tag = ""
        Me.lblname2.Text = "lblname2"
        '
        'lblname1
        '
        Me.lblname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname1.Location = New System.Drawing.Point(10, 22)
        Me.lblname1.Name = "lblname1"
        Me.lblname1.Size = New System.Drawing.Size(82, 17)
        Me.lblname1.TabIndex = 2
        Me.lblname1.Tag = ""
        Me.lblname1.Text = "lblname1"
        '
        'ButLogo
        '
        Me.ButLogo.BackColor = System.Drawing.Color.Silver
        Me.ButLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButLogo.Location = New System.Drawing.Point(668, 53)
        Me.ButLogo.Name = "ButLogo"
        Me.ButLogo.Size = New System.Drawing.Size(131, 35)
        Me.ButLogo.TabIndex = 31
        Me.ButLogo.Text = "Logo"
        Me.ButLogo.UseVisualStyleBackColor = False
        '
        'ButPrinter
        '
        Me.ButPrinter.BackColor = System.Drawing.Color.Silver
        Me.ButPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrinter.Location = New System.Drawing.Point(668, 13)
        Me.ButPrinter.Name = "ButPrinter"
        Me.ButPrinter.Size = New System.Drawing.Size(131, 35)
        Me.ButPrinter.TabIndex = 30
        Me.ButPrinter.Tag = ""
        Me.ButPrinter.Text = "ButPrinter"
        Me.ButPrinter.UseVisualStyleBackColor = False
        '
        'txtTaxID
        '
        Me.txtTaxID.ForeColor = System.Drawing.Color.Aqua
        Me.txtTaxID.Location = New System.Drawing.Point(444, 39)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(222, 17)
        Me.txtTaxID.TabIndex = 13
        Me.txtTaxID.Tag = ""
        Me.txtTaxID.Text = "txtTaxID"
        '
        'lblPlace
        '
        Me.lblPlace.Location = New System.Drawing.Point(196, 93)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(42, 14)
        Me.lblPlace.TabIndex = 40
        Me.lblPlace.Text = "lblPlace"
        Me.lblPlace.Visible = False
        '
        'GBoxUser
        '
        Me.GBoxUser.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxUser.BackColor = System.Drawing.Color.Transparent
        Me.GBoxUser.Controls.Add(Me.ButUsDelete)
        Me.GBoxUser.Controls.Add(Me.ButUsEdit)
        Me.GBoxUser.Controls.Add(Me.ButUsNew)
        Me.GBoxUser.Controls.Add(Me.DGVuser)
        Me.GBoxUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxUser.Location = New System.Drawing.Point(230, 599)
        Me.GBoxUser.Name = "GBoxUser"
        Me.GBoxUser.Size = New System.Drawing.Size(809, 438)
        Me.GBoxUser.TabIndex = 40
        Me.GBoxUser.TabStop = False
        Me.GBoxUser.Tag = "l160"
        Me.GBoxUser.Text = "GBoxUser"
        '
        'ButUsDelete
        '
        Me.ButUsDelete.BackColor = System.Drawing.Color.Silver
        Me.ButUsDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUsDelete.Location = New System.Drawing.Point(278, 389)
        Me.ButUsDelete.Name = "ButUsDelete"
        Me.ButUsDelete.Size = New System.Drawing.Size(131, 35)
        Me.ButUsDelete.TabIndex = 3
        Me.ButUsDelete.Text = "ButUsDelete"
        Me.ButUsDelete.UseVisualStyleBackColor = False
        '
        'ButUsEdit
        '
        Me.ButUsEdit.BackColor = System.Drawing.Color.Silver
        Me.ButUsEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUsEdit.Location = New System.Drawing.Point(469, 389)
        Me.ButUsEdit.Name = "ButUsEdit"
        Me.ButUsEdit.Size = New System.Drawing.Size(131, 35)
        Me.ButUsEdit.TabIndex = 2
        Me.ButUsEdit.Text = "ButUsEdit"
        Me.ButUsEdit.UseVisualStyleBackColor = False
        '
        'ButUsNew
        '
        Me.ButUsNew.BackColor = System.Drawing.Color.Silver
        Me.ButUsNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButUsNew.Location = New System.Drawing.Point(663, 389)
        Me.ButUsNew.Name = "ButUsNew"
        Me.ButUsNew.Size = New System.Drawing.Size(131, 35)
        Me.ButUsNew.TabIndex = 1
        Me.ButUsNew.Text = "ButUsNew"
        Me.ButUsNew.UseVisualStyleBackColor = False
        '
        'DGVuser
        '
        Me.DGVuser.AllowUserToAddRows = False
        Me.DGVuser.AllowUserToDeleteRows = False
        Me.DGVuser.AllowUserToResizeColumns = False
        Me.DGVuser.AllowUserToResizeRows = False
        Me.DGVuser.BackgroundColor = System.Drawing.Color.White
        Me.DGVuser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVuser.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVuser.Location = New System.Drawing.Point(19, 21)
        Me.DGVuser.MultiSelect = False
        Me.DGVuser.Name = "DGVuser"
        Me.DGVuser.ReadOnly = True
        Me.DGVuser.RowHeadersVisible = False
        Me.DGVuser.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVuser.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVuser.Size = New System.Drawing.Size(775, 353)
        Me.DGVuser.TabIndex = 0
        '
        'GBTable
        '
        Me.GBTable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBTable.BackColor = System.Drawing.Color.Transparent
        Me.GBTable.Controls.Add(Me.Label17)
        Me.GBTable.Controls.Add(Me.PictureBox1)
        Me.GBTable.Controls.Add(Me.ButTableEdit)
        Me.GBTable.Controls.Add(Me.ButTableDel)
        Me.GBTable.Controls.Add(Me.DGVtable)
        Me.GBTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBTable.Location = New System.Drawing.Point(214, 616)
        Me.GBTable.Name = "GBTable"
        Me.GBTable.Size = New System.Drawing.Size(805, 438)
        Me.GBTable.TabIndex = 41
        Me.GBTable.TabStop = False
        Me.GBTable.Tag = "k004"
        Me.GBTable.Text = "GBTable"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(602, 287)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 43
        Me.Label17.Tag = "sort"
        Me.Label17.Text = "Label17"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(602, 306)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(186, 101)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 42
        Me.PictureBox1.TabStop = False
        '
        'ButTableEdit
        '
        Me.ButTableEdit.BackColor = System.Drawing.Color.Silver
        Me.ButTableEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTableEdit.Location = New System.Drawing.Point(622, 79)
        Me.ButTableEdit.Name = "ButTableEdit"
        Me.ButTableEdit.Size = New System.Drawing.Size(131, 35)
        Me.ButTableEdit.TabIndex = 41
        Me.ButTableEdit.Tag = ""
        Me.ButTableEdit.Text = "ButTableEdit"
        Me.ButTableEdit.UseVisualStyleBackColor = False
        '
        'ButTableDel
        '
        Me.ButTableDel.BackColor = System.Drawing.Color.Silver
        Me.ButTableDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTableDel.Location = New System.Drawing.Point(622, 29)
        Me.ButTableDel.Name = "ButTableDel"
        Me.ButTableDel.Size = New System.Drawing.Size(131, 35)
        Me.ButTableDel.TabIndex = 40
        Me.ButTableDel.Tag = ""
        Me.ButTableDel.Text = "ButTableDel"
        Me.ButTableDel.UseVisualStyleBackColor = False
        '
        'DGVtable
        '
        Me.DGVtable.AllowUserToAddRows = False
        Me.DGVtable.AllowUserToDeleteRows = False
        Me.DGVtable.AllowUserToOrderColumns = True
        Me.DGVtable.AllowUserToResizeColumns = False
        Me.DGVtable.AllowUserToResizeRows = False
        Me.DGVtable.BackgroundColor = System.Drawing.Color.White
        Me.DGVtable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVtable.Location = New System.Drawing.Point(30, 29)
        Me.DGVtable.MultiSelect = False
        Me.DGVtable.Name = "DGVtable"
        Me.DGVtable.ReadOnly = True
        Me.DGVtable.RowHeadersVisible = False
        Me.DGVtable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtable.Size = New System.Drawing.Size(521, 392)
        Me.DGVtable.TabIndex = 0
        '
        'GBoxTab1
        '
        Me.GBoxTab1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab1.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab1.Controls.Add(Me.lblEx2)
        Me.GBoxTab1.Controls.Add(Me.lblEx1)
        Me.GBoxTab1.Controls.Add(Me.ButTab1Delete)
        Me.GBoxTab1.Controls.Add(Me.ButTab1Edit)
        Me.GBoxTab1.Controls.Add(Me.ButTab1New)
        Me.GBoxTab1.Controls.Add(Me.DGVtab1)
        Me.GBoxTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab1.Location = New System.Drawing.Point(196, 631)
        Me.GBoxTab1.Name = "GBoxTab1"
        Me.GBoxTab1.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab1.TabIndex = 42
        Me.GBoxTab1.TabStop = False
        Me.GBoxTab1.Tag = ""
        Me.GBoxTab1.Text = "GBoxTab1"
        '
        'lblEx2
        '
        Me.lblEx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEx2.Location = New System.Drawing.Point(659, 388)
        Me.lblEx2.Name = "lblEx2"
        Me.lblEx2.Size = New System.Drawing.Size(135, 35)
        Me.lblEx2.TabIndex = 5
        Me.lblEx2.Text = "lblEx2"
        '
        'lblEx1
        '
        Me.lblEx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEx1.Location = New System.Drawing.Point(659, 360)
        Me.lblEx1.Name = "lblEx1"
        Me.lblEx1.Size = New System.Drawing.Size(131, 28)
        Me.lblEx1.TabIndex = 4
        Me.lblEx1.Text = "lblEx1"
        '
        'ButTab1Delete
        '
        Me.ButTab1Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab1Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab1Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab1Delete.Name = "ButTab1Delete"
        Me.ButTab1Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab1Delete.TabIndex = 3
        Me.ButTab1Delete.Tag = ""
        Me.ButTab1Delete.Text = "ButTab1Delete"
        Me.ButTab1Delete.UseVisualStyleBackColor = False
        '
        'ButTab1Edit
        '
        Me.ButTab1Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab1Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab1Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab1Edit.Name = "ButTab1Edit"
        Me.ButTab1Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab1Edit.TabIndex = 2
        Me.ButTab1Edit.Tag = ""
        Me.ButTab1Edit.Text = "ButTab1Edit"
        Me.ButTab1Edit.UseVisualStyleBackColor = False
        '
        'ButTab1New
        '
        Me.ButTab1New.BackColor = System.Drawing.Color.Silver
        Me.ButTab1New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab1New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab1New.Name = "ButTab1New"
        Me.ButTab1New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab1New.TabIndex = 1
        Me.ButTab1New.Tag = ""
        Me.ButTab1New.Text = "ButTab1New"
        Me.ButTab1New.UseVisualStyleBackColor = False
        '
        'DGVtab1
        '
        Me.DGVtab1.AllowUserToAddRows = False
        Me.DGVtab1.AllowUserToDeleteRows = False
        Me.DGVtab1.AllowUserToResizeColumns = False
        Me.DGVtab1.AllowUserToResizeRows = False
        Me.DGVtab1.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab1.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab1.MultiSelect = False
        Me.DGVtab1.Name = "DGVtab1"
        Me.DGVtab1.ReadOnly = True
        Me.DGVtab1.RowHeadersVisible = False
        Me.DGVtab1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab1.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab1.TabIndex = 0
        '
        'GBoxTab2
        '
        Me.GBoxTab2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab2.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab2.Controls.Add(Me.Label18)
        Me.GBoxTab2.Controls.Add(Me.Label19)
        Me.GBoxTab2.Controls.Add(Me.ButTab2Delete)
        Me.GBoxTab2.Controls.Add(Me.ButTab2Edit)
        Me.GBoxTab2.Controls.Add(Me.ButTab2New)
        Me.GBoxTab2.Controls.Add(Me.DGVtab2)
        Me.GBoxTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab2.Location = New System.Drawing.Point(173, 649)
        Me.GBoxTab2.Name = "GBoxTab2"
        Me.GBoxTab2.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab2.TabIndex = 43
        Me.GBoxTab2.TabStop = False
        Me.GBoxTab2.Tag = ""
        Me.GBoxTab2.Text = "GBoxTab2"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(659, 388)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(135, 35)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(659, 360)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(131, 28)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Label19"
        '
        'ButTab2Delete
        '
        Me.ButTab2Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab2Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab2Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab2Delete.Name = "ButTab2Delete"
        Me.ButTab2Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab2Delete.TabIndex = 9
        Me.ButTab2Delete.Tag = ""
        Me.ButTab2Delete.Text = "ButTab2Delete"
        Me.ButTab2Delete.UseVisualStyleBackColor = False
        '
        'ButTab2Edit
        '
        Me.ButTab2Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab2Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab2Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab2Edit.Name = "ButTab2Edit"
        Me.ButTab2Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab2Edit.TabIndex = 8
        Me.ButTab2Edit.Tag = ""
        Me.ButTab2Edit.Text = "ButTab2Edit"
        Me.ButTab2Edit.UseVisualStyleBackColor = False
        '
        'ButTab2New
        '
        Me.ButTab2New.BackColor = System.Drawing.Color.Silver
        Me.ButTab2New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab2New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab2New.Name = "ButTab2New"
        Me.ButTab2New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab2New.TabIndex = 7
        Me.ButTab2New.Tag = ""
        Me.ButTab2New.Text = "ButTab2New"
        Me.ButTab2New.UseVisualStyleBackColor = False
        '
        'DGVtab2
        '
        Me.DGVtab2.AllowUserToAddRows = False
        Me.DGVtab2.AllowUserToDeleteRows = False
        Me.DGVtab2.AllowUserToResizeColumns = False
        Me.DGVtab2.AllowUserToResizeRows = False
        Me.DGVtab2.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab2.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab2.MultiSelect = False
        Me.DGVtab2.Name = "DGVtab2"
        Me.DGVtab2.ReadOnly = True
        Me.DGVtab2.RowHeadersVisible = False
        Me.DGVtab2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab2.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab2.TabIndex = 6
        '
        'GBoxTab3
        '
        Me.GBoxTab3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab3.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab3.Controls.Add(Me.Label20)
        Me.GBoxTab3.Controls.Add(Me.Label21)
        Me.GBoxTab3.Controls.Add(Me.ButTab3Delete)
        Me.GBoxTab3.Controls.Add(Me.ButTab3Edit)
        Me.GBoxTab3.Controls.Add(Me.ButTab3New)
        Me.GBoxTab3.Controls.Add(Me.DGVtab3)
        Me.GBoxTab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab3.Location = New System.Drawing.Point(150, 662)
        Me.GBoxTab3.Name = "GBoxTab3"
        Me.GBoxTab3.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab3.TabIndex = 44
        Me.GBoxTab3.TabStop = False
        Me.GBoxTab3.Tag = ""
        Me.GBoxTab3.Text = "GBoxTab3"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(659, 388)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 35)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(659, 360)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(131, 28)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Label21"
        '
        'ButTab3Delete
        '
        Me.ButTab3Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab3Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab3Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab3Delete.Name = "ButTab3Delete"
        Me.ButTab3Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab3Delete.TabIndex = 9
        Me.ButTab3Delete.Tag = ""
        Me.ButTab3Delete.Text = "ButTab3Delete"
        Me.ButTab3Delete.UseVisualStyleBackColor = False
        '
        'ButTab3Edit
        '
        Me.ButTab3Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab3Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab3Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab3Edit.Name = "ButTab3Edit"
        Me.ButTab3Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab3Edit.TabIndex = 8
        Me.ButTab3Edit.Tag = ""
        Me.ButTab3Edit.Text = "ButTab3Edit"
        Me.ButTab3Edit.UseVisualStyleBackColor = False
        '
        'ButTab3New
        '
        Me.ButTab3New.BackColor = System.Drawing.Color.Silver
        Me.ButTab3New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab3New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab3New.Name = "ButTab3New"
        Me.ButTab3New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab3New.TabIndex = 7
        Me.ButTab3New.Tag = ""
        Me.ButTab3New.Text = "ButTab3New"
        Me.ButTab3New.UseVisualStyleBackColor = False
        '
        'DGVtab3
        '
        Me.DGVtab3.AllowUserToAddRows = False
        Me.DGVtab3.AllowUserToDeleteRows = False
        Me.DGVtab3.AllowUserToResizeColumns = False
        Me.DGVtab3.AllowUserToResizeRows = False
        Me.DGVtab3.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab3.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab3.MultiSelect = False
        Me.DGVtab3.Name = "DGVtab3"
        Me.DGVtab3.ReadOnly = True
        Me.DGVtab3.RowHeadersVisible = False
        Me.DGVtab3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab3.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab3.TabIndex = 6
        '
        'GBoxTab4
        '
        Me.GBoxTab4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab4.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab4.Controls.Add(Me.Label22)
        Me.GBoxTab4.Controls.Add(Me.Label23)
        Me.GBoxTab4.Controls.Add(Me.ButTab4Delete)
        Me.GBoxTab4.Controls.Add(Me.ButTab4Edit)
        Me.GBoxTab4.Controls.Add(Me.ButTab4New)
        Me.GBoxTab4.Controls.Add(Me.DGVtab4)
        Me.GBoxTab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab4.Location = New System.Drawing.Point(130, 677)
        Me.GBoxTab4.Name = "GBoxTab4"
        Me.GBoxTab4.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab4.TabIndex = 44
        Me.GBoxTab4.TabStop = False
        Me.GBoxTab4.Tag = ""
        Me.GBoxTab4.Text = "GBoxTab4"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(659, 388)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(135, 35)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "Label22"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(659, 360)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(131, 28)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Label23"
        '
        'ButTab4Delete
        '
        Me.ButTab4Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab4Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab4Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab4Delete.Name = "ButTab4Delete"
        Me.ButTab4Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab4Delete.TabIndex = 15
        Me.ButTab4Delete.Tag = ""
        Me.ButTab4Delete.Text = "ButTab4Delete"
        Me.ButTab4Delete.UseVisualStyleBackColor = False
        '
        'ButTab4Edit
        '
        Me.ButTab4Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab4Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab4Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab4Edit.Name = "ButTab4Edit"
        Me.ButTab4Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab4Edit.TabIndex = 14
        Me.ButTab4Edit.Tag = ""
        Me.ButTab4Edit.Text = "ButTab4Edit"
        Me.ButTab4Edit.UseVisualStyleBackColor = False
        '
        'ButTab4New
        '
        Me.ButTab4New.BackColor = System.Drawing.Color.Silver
        Me.ButTab4New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab4New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab4New.Name = "ButTab4New"
        Me.ButTab4New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab4New.TabIndex = 13
        Me.ButTab4New.Tag = ""
        Me.ButTab4New.Text = "ButTab4New"
        Me.ButTab4New.UseVisualStyleBackColor = False
        '
        'DGVtab4
        '
        Me.DGVtab4.AllowUserToAddRows = False
        Me.DGVtab4.AllowUserToDeleteRows = False
        Me.DGVtab4.AllowUserToResizeColumns = False
        Me.DGVtab4.AllowUserToResizeRows = False
        Me.DGVtab4.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab4.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab4.MultiSelect = False
        Me.DGVtab4.Name = "DGVtab4"
        Me.DGVtab4.ReadOnly = True
        Me.DGVtab4.RowHeadersVisible = False
        Me.DGVtab4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab4.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab4.TabIndex = 12
        '
        'GBoxTab5
        '
        Me.GBoxTab5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab5.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab5.Controls.Add(Me.Label24)
        Me.GBoxTab5.Controls.Add(Me.Label25)
        Me.GBoxTab5.Controls.Add(Me.ButTab5Delete)
        Me.GBoxTab5.Controls.Add(Me.ButTab5Edit)
        Me.GBoxTab5.Controls.Add(Me.ButTab5New)
        Me.GBoxTab5.Controls.Add(Me.DGVtab5)
        Me.GBoxTab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab5.Location = New System.Drawing.Point(111, 692)
        Me.GBoxTab5.Name = "GBoxTab5"
        Me.GBoxTab5.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab5.TabIndex = 45
        Me.GBoxTab5.TabStop = False
        Me.GBoxTab5.Tag = ""
        Me.GBoxTab5.Text = "GBoxTab5"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(659, 388)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(135, 35)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Label24"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(659, 360)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(131, 28)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Label25"
        '
        'ButTab5Delete
        '
        Me.ButTab5Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab5Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab5Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab5Delete.Name = "ButTab5Delete"
        Me.ButTab5Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab5Delete.TabIndex = 15
        Me.ButTab5Delete.Tag = ""
        Me.ButTab5Delete.Text = "ButTab5Delete"
        Me.ButTab5Delete.UseVisualStyleBackColor = False
        '
        'ButTab5Edit
        '
        Me.ButTab5Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab5Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab5Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab5Edit.Name = "ButTab5Edit"
        Me.ButTab5Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab5Edit.TabIndex = 14
        Me.ButTab5Edit.Tag = ""
        Me.ButTab5Edit.Text = "ButTab5Edit"
        Me.ButTab5Edit.UseVisualStyleBackColor = False
        '
        'ButTab5New
        '
        Me.ButTab5New.BackColor = System.Drawing.Color.Silver
        Me.ButTab5New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab5New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab5New.Name = "ButTab5New"
        Me.ButTab5New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab5New.TabIndex = 13
        Me.ButTab5New.Tag = ""
        Me.ButTab5New.Text = "ButTab5New"
        Me.ButTab5New.UseVisualStyleBackColor = False
        '
        'DGVtab5
        '
        Me.DGVtab5.AllowUserToAddRows = False
        Me.DGVtab5.AllowUserToDeleteRows = False
        Me.DGVtab5.AllowUserToResizeColumns = False
        Me.DGVtab5.AllowUserToResizeRows = False
        Me.DGVtab5.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab5.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab5.MultiSelect = False
        Me.DGVtab5.Name = "DGVtab5"
        Me.DGVtab5.ReadOnly = True
        Me.DGVtab5.RowHeadersVisible = False
        Me.DGVtab5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab5.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab5.TabIndex = 12
        '
        'GBoxTab6
        '
        Me.GBoxTab6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxTab6.BackColor = System.Drawing.Color.Transparent
        Me.GBoxTab6.Controls.Add(Me.Label26)
        Me.GBoxTab6.Controls.Add(Me.Label27)
        Me.GBoxTab6.Controls.Add(Me.ButTab6Delete)
        Me.GBoxTab6.Controls.Add(Me.ButTab6Edit)
        Me.GBoxTab6.Controls.Add(Me.ButTab6New)
        Me.GBoxTab6.Controls.Add(Me.DGVtab6)
        Me.GBoxTab6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxTab6.Location = New System.Drawing.Point(91, 707)
        Me.GBoxTab6.Name = "GBoxTab6"
        Me.GBoxTab6.Size = New System.Drawing.Size(805, 438)
        Me.GBoxTab6.TabIndex = 44
        Me.GBoxTab6.TabStop = False
        Me.GBoxTab6.Tag = ""
        Me.GBoxTab6.Text = "GBoxTab6"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(659, 388)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(135, 35)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "Label26"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(659, 360)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(131, 28)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Label27"
        '
        'ButTab6Delete
        '
        Me.ButTab6Delete.BackColor = System.Drawing.Color.Silver
        Me.ButTab6Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab6Delete.Location = New System.Drawing.Point(662, 106)
        Me.ButTab6Delete.Name = "ButTab6Delete"
        Me.ButTab6Delete.Size = New System.Drawing.Size(131, 35)
        Me.ButTab6Delete.TabIndex = 15
        Me.ButTab6Delete.Tag = ""
        Me.ButTab6Delete.Text = "ButTab6Delete"
        Me.ButTab6Delete.UseVisualStyleBackColor = False
        '
        'ButTab6Edit
        '
        Me.ButTab6Edit.BackColor = System.Drawing.Color.Silver
        Me.ButTab6Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab6Edit.Location = New System.Drawing.Point(662, 61)
        Me.ButTab6Edit.Name = "ButTab6Edit"
        Me.ButTab6Edit.Size = New System.Drawing.Size(131, 35)
        Me.ButTab6Edit.TabIndex = 14
        Me.ButTab6Edit.Tag = ""
        Me.ButTab6Edit.Text = "ButTab6Edit"
        Me.ButTab6Edit.UseVisualStyleBackColor = False
        '
        'ButTab6New
        '
        Me.ButTab6New.BackColor = System.Drawing.Color.Silver
        Me.ButTab6New.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab6New.Location = New System.Drawing.Point(662, 16)
        Me.ButTab6New.Name = "ButTab6New"
        Me.ButTab6New.Size = New System.Drawing.Size(131, 35)
        Me.ButTab6New.TabIndex = 13
        Me.ButTab6New.Tag = ""
        Me.ButTab6New.Text = "ButTab6New"
        Me.ButTab6New.UseVisualStyleBackColor = False
        '
        'DGVtab6
        '
        Me.DGVtab6.AllowUserToAddRows = False
        Me.DGVtab6.AllowUserToDeleteRows = False
        Me.DGVtab6.AllowUserToResizeColumns = False
        Me.DGVtab6.AllowUserToResizeRows = False
        Me.DGVtab6.BackgroundColor = System.Drawing.Color.White
        Me.DGVtab6.Location = New System.Drawing.Point(10, 18)
        Me.DGVtab6.MultiSelect = False
        Me.DGVtab6.Name = "DGVtab6"
        Me.DGVtab6.ReadOnly = True
        Me.DGVtab6.RowHeadersVisible = False
        Me.DGVtab6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVtab6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVtab6.Size = New System.Drawing.Size(648, 405)
        Me.DGVtab6.TabIndex = 12
        '
        'GBoxLadyBoy
        '
        Me.GBoxLadyBoy.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxLadyBoy.BackColor = System.Drawing.Color.Transparent
        Me.GBoxLadyBoy.Controls.Add(Me.ButDPcancel)
        Me.GBoxLadyBoy.Controls.Add(Me.lblnewDP)
        Me.GBoxLadyBoy.Controls.Add(Me.GroupBox3)
        Me.GBoxLadyBoy.Controls.Add(Me.ButDPdelete)
        Me.GBoxLadyBoy.Controls.Add(Me.ButDPEdit)
        Me.GBoxLadyBoy.Controls.Add(Me.ButDPNew)
        Me.GBoxLadyBoy.Controls.Add(Me.DGVDrinkPers)
        Me.GBoxLadyBoy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxLadyBoy.Location = New System.Drawing.Point(79, 720)
        Me.GBoxLadyBoy.Name = "GBoxLadyBoy"
        Me.GBoxLadyBoy.Size = New System.Drawing.Size(805, 438)
        Me.GBoxLadyBoy.TabIndex = 44
        Me.GBoxLadyBoy.TabStop = False
        Me.GBoxLadyBoy.Tag = ""
        Me.GBoxLadyBoy.Text = "GBoxLadyBoy"
        '
        'ButDPcancel
        '
        Me.ButDPcancel.BackColor = System.Drawing.Color.Silver
        Me.ButDPcancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDPcancel.Location = New System.Drawing.Point(663, 336)
        Me.ButDPcancel.Name = "ButDPcancel"
        Me.ButDPcancel.Size = New System.Drawing.Size(131, 35)
        Me.ButDPcancel.TabIndex = 10
        Me.ButDPcancel.Tag = ""
        Me.ButDPcancel.Text = "ButDPcancel"
        Me.ButDPcancel.UseVisualStyleBackColor = False
        Me.ButDPcancel.Visible = False
        '
        'lblnewDP
        '
        Me.lblnewDP.AutoSize = True
        Me.lblnewDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnewDP.Location = New System.Drawing.Point(726, 185)
        Me.lblnewDP.Name = "lblnewDP"
        Me.lblnewDP.Size = New System.Drawing.Size(52, 13)
        Me.lblnewDP.TabIndex = 9
        Me.lblnewDP.Text = "lblnewDP"
        Me.lblnewDP.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Red
        Me.GroupBox3.Controls.Add(Me.CBprint)
        Me.GroupBox3.Controls.Add(Me.ButDPsave)
        Me.GroupBox3.Controls.Add(Me.CBtime)
        Me.GroupBox3.Controls.Add(Me.CBoffDuty)
        Me.GroupBox3.Controls.Add(Me.txtSprache2)
        Me.GroupBox3.Controls.Add(Me.txtSprache1)
        Me.GroupBox3.Controls.Add(Me.TxtIDdp)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(6, 377)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(794, 52)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        Me.GroupBox3.Visible = False
        '
        'CBprint
        '
        Me.CBprint.AutoSize = True
        Me.CBprint.Location = New System.Drawing.Point(593, 20)
        Me.CBprint.Name = "CBprint"
        Me.CBprint.Size = New System.Drawing.Size(15, 14)
        Me.CBprint.TabIndex = 6
        Me.CBprint.UseVisualStyleBackColor = True
        '
        'ButDPsave
        '
        Me.ButDPsave.BackColor = System.Drawing.Color.Silver
        Me.ButDPsave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDPsave.ForeColor = System.Drawing.Color.Black
        Me.ButDPsave.Location = New System.Drawing.Point(657, 12)
        Me.ButDPsave.Name = "ButDPsave"
        Me.ButDPsave.Size = New System.Drawing.Size(131, 35)
        Me.ButDPsave.TabIndex = 5
        Me.ButDPsave.Tag = ""
        Me.ButDPsave.Text = "ButDPsave"
        Me.ButDPsave.UseVisualStyleBackColor = False
        '
        'CBtime
        '
        Me.CBtime.AutoSize = True
        Me.CBtime.Location = New System.Drawing.Point(505, 20)
        Me.CBtime.Name = "CBtime"
        Me.CBtime.Size = New System.Drawing.Size(15, 14)
        Me.CBtime.TabIndex = 4
        Me.CBtime.UseVisualStyleBackColor = True
        '
        'CBoffDuty
        '
        Me.CBoffDuty.AutoSize = True
        Me.CBoffDuty.Location = New System.Drawing.Point(424, 20)
        Me.CBoffDuty.Name = "CBoffDuty"
        Me.CBoffDuty.Size = New System.Drawing.Size(15, 14)
        Me.CBoffDuty.TabIndex = 3
        Me.CBoffDuty.UseVisualStyleBackColor = True
        '
        'txtSprache2
        '
        Me.txtSprache2.Location = New System.Drawing.Point(248, 18)
        Me.txtSprache2.Name = "txtSprache2"
        Me.txtSprache2.Size = New System.Drawing.Size(124, 20)
        Me.txtSprache2.TabIndex = 2
        '
        'txtSprache1
        '
        Me.txtSprache1.Location = New System.Drawing.Point(73, 18)
        Me.txtSprache1.Name = "txtSprache1"
        Me.txtSprache1.Size = New System.Drawing.Size(124, 20)
        Me.txtSprache1.TabIndex = 1
        '
        'TxtIDdp
        '
        Me.TxtIDdp.Location = New System.Drawing.Point(9, 18)
        Me.TxtIDdp.Name = "TxtIDdp"
        Me.TxtIDdp.Size = New System.Drawing.Size(45, 20)
        Me.TxtIDdp.TabIndex = 0
        '
        'ButDPdelete
        '
        Me.ButDPdelete.BackColor = System.Drawing.Color.Silver
        Me.ButDPdelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDPdelete.Location = New System.Drawing.Point(663, 106)
        Me.ButDPdelete.Name = "ButDPdelete"
        Me.ButDPdelete.Size = New System.Drawing.Size(131, 35)
        Me.ButDPdelete.TabIndex = 7
        Me.ButDPdelete.Tag = ""
        Me.ButDPdelete.Text = "ButDPdelete"
        Me.ButDPdelete.UseVisualStyleBackColor = False
        '
        'ButDPEdit
        '
        Me.ButDPEdit.BackColor = System.Drawing.Color.Silver
        Me.ButDPEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDPEdit.Location = New System.Drawing.Point(663, 61)
        Me.ButDPEdit.Name = "ButDPEdit"
        Me.ButDPEdit.Size = New System.Drawing.Size(131, 35)
        Me.ButDPEdit.TabIndex = 6
        Me.ButDPEdit.Tag = ""
        Me.ButDPEdit.Text = "ButDPEdit"
        Me.ButDPEdit.UseVisualStyleBackColor = False
        '
        'ButDPNew
        '
        Me.ButDPNew.BackColor = System.Drawing.Color.Silver
        Me.ButDPNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDPNew.Location = New System.Drawing.Point(663, 16)
        Me.ButDPNew.Name = "ButDPNew"
        Me.ButDPNew.Size = New System.Drawing.Size(131, 35)
        Me.ButDPNew.TabIndex = 5
        Me.ButDPNew.Tag = ""
        Me.ButDPNew.Text = "ButDPNew"
        Me.ButDPNew.UseVisualStyleBackColor = False
        '
        'DGVDrinkPers
        '
        Me.DGVDrinkPers.AllowUserToAddRows = False
        Me.DGVDrinkPers.AllowUserToDeleteRows = False
        Me.DGVDrinkPers.AllowUserToResizeColumns = False
        Me.DGVDrinkPers.AllowUserToResizeRows = False
        Me.DGVDrinkPers.BackgroundColor = System.Drawing.Color.White
        Me.DGVDrinkPers.Location = New System.Drawing.Point(11, 16)
        Me.DGVDrinkPers.MultiSelect = False
        Me.DGVDrinkPers.Name = "DGVDrinkPers"
        Me.DGVDrinkPers.ReadOnly = True
        Me.DGVDrinkPers.RowHeadersVisible = False
        Me.DGVDrinkPers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVDrinkPers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVDrinkPers.Size = New System.Drawing.Size(648, 413)
        Me.DGVDrinkPers.TabIndex = 4
        '
        'GBoxHappy
        '
        Me.GBoxHappy.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxHappy.BackColor = System.Drawing.Color.Transparent
        Me.GBoxHappy.Controls.Add(Me.GPHHdaytime)
        Me.GBoxHappy.Controls.Add(Me.ButHHcance)
        Me.GBoxHappy.Controls.Add(Me.lblNewHH)
        Me.GBoxHappy.Controls.Add(Me.GroupBox4)
        Me.GBoxHappy.Controls.Add(Me.ButHHdelete)
        Me.GBoxHappy.Controls.Add(Me.ButHHedit)
        Me.GBoxHappy.Controls.Add(Me.ButHHnew)
        Me.GBoxHappy.Controls.Add(Me.DGVhappyHour)
        Me.GBoxHappy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxHappy.Location = New System.Drawing.Point(52, 738)
        Me.GBoxHappy.Name = "GBoxHappy"
        Me.GBoxHappy.Size = New System.Drawing.Size(805, 438)
        Me.GBoxHappy.TabIndex = 45
        Me.GBoxHappy.TabStop = False
        Me.GBoxHappy.Tag = "happy"
        Me.GBoxHappy.Text = "GBoxHappy"
        '
        'GPHHdaytime
        '
        Me.GPHHdaytime.Controls.Add(Me.MTBbis)
        Me.GPHHdaytime.Controls.Add(Me.MTBvon)
        Me.GPHHdaytime.Controls.Add(Me.lblBis)
        Me.GPHHdaytime.Controls.Add(Me.lblvon)
        Me.GPHHdaytime.Controls.Add(Me.ButHHtimeSave)
        Me.GPHHdaytime.Controls.Add(Me.CBsamstag)
        Me.GPHHdaytime.Controls.Add(Me.CBsonntag)
        Me.GPHHdaytime.Controls.Add(Me.CBfreitag)
        Me.GPHHdaytime.Controls.Add(Me.CBdonnerstag)
        Me.GPHHdaytime.Controls.Add(Me.CBmittwoch)
        Me.GPHHdaytime.Controls.Add(Me.CBdienstag)
        Me.GPHHdaytime.Controls.Add(Me.CBmonday)
        Me.GPHHdaytime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPHHdaytime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GPHHdaytime.Location = New System.Drawing.Point(10, 16)
        Me.GPHHdaytime.Name = "GPHHdaytime"
        Me.GPHHdaytime.Size = New System.Drawing.Size(790, 64)
        Me.GPHHdaytime.TabIndex = 18
        Me.GPHHdaytime.TabStop = False
        Me.GPHHdaytime.Text = "GPHHdaytime"
        '
        'MTBbis
        '
        Me.MTBbis.Culture = New System.Globalization.CultureInfo("th-TH")
        Me.MTBbis.Location = New System.Drawing.Point(585, 37)
        Me.MTBbis.Mask = "90:00"
        Me.MTBbis.Name = "MTBbis"
        Me.MTBbis.Size = New System.Drawing.Size(49, 20)
        Me.MTBbis.TabIndex = 8
        Me.MTBbis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MTBbis.ValidatingType = GetType(Date)
        '
        'MTBvon
        '
        Me.MTBvon.Culture = New System.Globalization.CultureInfo("th-TH")
        Me.MTBvon.Location = New System.Drawing.Point(466, 37)
        Me.MTBvon.Mask = "90:00"
        Me.MTBvon.Name = "MTBvon"
        Me.MTBvon.Size = New System.Drawing.Size(49, 20)
        Me.MTBvon.TabIndex = 7
        Me.MTBvon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MTBvon.ValidatingType = GetType(Date)
        '
        'lblBis
        '
        Me.lblBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBis.Location = New System.Drawing.Point(527, 40)
        Me.lblBis.Name = "lblBis"
        Me.lblBis.Size = New System.Drawing.Size(50, 16)
        Me.lblBis.TabIndex = 16
        Me.lblBis.Text = "lblBis"
        Me.lblBis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblvon
        '
        Me.lblvon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvon.Location = New System.Drawing.Point(407, 40)
        Me.lblvon.Name = "lblvon"
        Me.lblvon.Size = New System.Drawing.Size(53, 17)
        Me.lblvon.TabIndex = 14
        Me.lblvon.Text = "lblvon"
        Me.lblvon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButHHtimeSave
        '
        Me.ButHHtimeSave.BackColor = System.Drawing.Color.Silver
        Me.ButHHtimeSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHtimeSave.Location = New System.Drawing.Point(652, 18)
        Me.ButHHtimeSave.Name = "ButHHtimeSave"
        Me.ButHHtimeSave.Size = New System.Drawing.Size(131, 35)
        Me.ButHHtimeSave.TabIndex = 9
        Me.ButHHtimeSave.Tag = ""
        Me.ButHHtimeSave.Text = "ButHHtimeSave"
        Me.ButHHtimeSave.UseVisualStyleBackColor = False
        '
        'CBsamstag
        '
        Me.CBsamstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBsamstag.Location = New System.Drawing.Point(275, 37)
        Me.CBsamstag.Name = "CBsamstag"
        Me.CBsamstag.Size = New System.Drawing.Size(127, 19)
        Me.CBsamstag.TabIndex = 6
        Me.CBsamstag.Text = "CBsamstag"
        Me.CBsamstag.UseVisualStyleBackColor = True
        '
        'CBsonntag
        '
        Me.CBsonntag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBsonntag.Location = New System.Drawing.Point(10, 18)
        Me.CBsonntag.Name = "CBsonntag"
        Me.CBsonntag.Size = New System.Drawing.Size(127, 19)
        Me.CBsonntag.TabIndex = 0
        Me.CBsonntag.Text = "CBsonntag"
        Me.CBsonntag.UseVisualStyleBackColor = True
        '
        'CBfreitag
        '
        Me.CBfreitag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBfreitag.Location = New System.Drawing.Point(143, 37)
        Me.CBfreitag.Name = "CBfreitag"
        Me.CBfreitag.Size = New System.Drawing.Size(127, 19)
        Me.CBfreitag.TabIndex = 5
        Me.CBfreitag.Text = "CBfreitag"
        Me.CBfreitag.UseVisualStyleBackColor = True
        '
        'CBdonnerstag
        '
        Me.CBdonnerstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBdonnerstag.Location = New System.Drawing.Point(10, 37)
        Me.CBdonnerstag.Name = "CBdonnerstag"
        Me.CBdonnerstag.Size = New System.Drawing.Size(127, 19)
        Me.CBdonnerstag.TabIndex = 4
        Me.CBdonnerstag.Text = "CBdonnerstag"
        Me.CBdonnerstag.UseVisualStyleBackColor = True
        '
        'CBmittwoch
        '
        Me.CBmittwoch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBmittwoch.Location = New System.Drawing.Point(410, 18)
        Me.CBmittwoch.Name = "CBmittwoch"
        Me.CBmittwoch.Size = New System.Drawing.Size(127, 19)
        Me.CBmittwoch.TabIndex = 3
        Me.CBmittwoch.Text = "CBmittwoch"
        Me.CBmittwoch.UseVisualStyleBackColor = True
        '
        'CBdienstag
        '
        Me.CBdienstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBdienstag.Location = New System.Drawing.Point(275, 18)
        Me.CBdienstag.Name = "CBdienstag"
        Me.CBdienstag.Size = New System.Drawing.Size(127, 19)
        Me.CBdienstag.TabIndex = 2
        Me.CBdienstag.Text = "CBdienstag"
        Me.CBdienstag.UseVisualStyleBackColor = True
        '
        'CBmonday
        '
        Me.CBmonday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBmonday.Location = New System.Drawing.Point(143, 18)
        Me.CBmonday.Name = "CBmonday"
        Me.CBmonday.Size = New System.Drawing.Size(127, 19)
        Me.CBmonday.TabIndex = 1
        Me.CBmonday.Text = "CBmonday"
        Me.CBmonday.UseVisualStyleBackColor = True
        '
        'ButHHcance
        '
        Me.ButHHcance.BackColor = System.Drawing.Color.Silver
        Me.ButHHcance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHcance.Location = New System.Drawing.Point(662, 333)
        Me.ButHHcance.Name = "ButHHcance"
        Me.ButHHcance.Size = New System.Drawing.Size(131, 35)
        Me.ButHHcance.TabIndex = 17
        Me.ButHHcance.Tag = ""
        Me.ButHHcance.Text = "ButHHcance"
        Me.ButHHcance.UseVisualStyleBackColor = False
        Me.ButHHcance.Visible = False
        '
        'lblNewHH
        '
        Me.lblNewHH.AutoSize = True
        Me.lblNewHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewHH.Location = New System.Drawing.Point(735, 316)
        Me.lblNewHH.Name = "lblNewHH"
        Me.lblNewHH.Size = New System.Drawing.Size(55, 13)
        Me.lblNewHH.TabIndex = 16
        Me.lblNewHH.Text = "lblNewHH"
        Me.lblNewHH.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Red
        Me.GroupBox4.Controls.Add(Me.lblHHText)
        Me.GroupBox4.Controls.Add(Me.ButHHsave)
        Me.GroupBox4.Controls.Add(Me.txtHHprice)
        Me.GroupBox4.Controls.Add(Me.txtIdHH)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(5, 381)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(794, 52)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Visible = False
        '
        'lblHHText
        '
        Me.lblHHText.AutoSize = True
        Me.lblHHText.Location = New System.Drawing.Point(127, 19)
        Me.lblHHText.Name = "lblHHText"
        Me.lblHHText.Size = New System.Drawing.Size(54, 13)
        Me.lblHHText.TabIndex = 6
        Me.lblHHText.Text = "lblHHText"
        '
        'ButHHsave
        '
        Me.ButHHsave.BackColor = System.Drawing.Color.Silver
        Me.ButHHsave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHsave.ForeColor = System.Drawing.Color.Black
        Me.ButHHsave.Location = New System.Drawing.Point(654, 12)
        Me.ButHHsave.Name = "ButHHsave"
        Me.ButHHsave.Size = New System.Drawing.Size(131, 35)
        Me.ButHHsave.TabIndex = 5
        Me.ButHHsave.Tag = ""
        Me.ButHHsave.Text = "ButHHsave"
        Me.ButHHsave.UseVisualStyleBackColor = False
        '
        'txtHHprice
        '
        Me.txtHHprice.Location = New System.Drawing.Point(521, 18)
        Me.txtHHprice.Name = "txtHHprice"
        Me.txtHHprice.Size = New System.Drawing.Size(107, 20)
        Me.txtHHprice.TabIndex = 2
        Me.txtHHprice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIdHH
        '
        Me.txtIdHH.Location = New System.Drawing.Point(32, 18)
        Me.txtIdHH.MaxLength = 4
        Me.txtIdHH.Name = "txtIdHH"
        Me.txtIdHH.Size = New System.Drawing.Size(45, 20)
        Me.txtIdHH.TabIndex = 0
        '
        'ButHHdelete
        '
        Me.ButHHdelete.BackColor = System.Drawing.Color.Silver
        Me.ButHHdelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHdelete.Location = New System.Drawing.Point(662, 182)
        Me.ButHHdelete.Name = "ButHHdelete"
        Me.ButHHdelete.Size = New System.Drawing.Size(131, 35)
        Me.ButHHdelete.TabIndex = 14
        Me.ButHHdelete.Tag = ""
        Me.ButHHdelete.Text = "ButHHdelete"
        Me.ButHHdelete.UseVisualStyleBackColor = False
        '
        'ButHHedit
        '
        Me.ButHHedit.BackColor = System.Drawing.Color.Silver
        Me.ButHHedit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHedit.Location = New System.Drawing.Point(662, 137)
        Me.ButHHedit.Name = "ButHHedit"
        Me.ButHHedit.Size = New System.Drawing.Size(131, 35)
        Me.ButHHedit.TabIndex = 13
        Me.ButHHedit.Tag = ""
        Me.ButHHedit.Text = "ButHHedit"
        Me.ButHHedit.UseVisualStyleBackColor = False
        '
        'ButHHnew
        '
        Me.ButHHnew.BackColor = System.Drawing.Color.Silver
        Me.ButHHnew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHHnew.Location = New System.Drawing.Point(662, 92)
        Me.ButHHnew.Name = "ButHHnew"
        Me.ButHHnew.Size = New System.Drawing.Size(131, 35)
        Me.ButHHnew.TabIndex = 12
        Me.ButHHnew.Tag = ""
        Me.ButHHnew.Text = "ButHHnew"
        Me.ButHHnew.UseVisualStyleBackColor = False
        '
        'DGVhappyHour
        '
        Me.DGVhappyHour.AllowUserToAddRows = False
        Me.DGVhappyHour.AllowUserToDeleteRows = False
        Me.DGVhappyHour.AllowUserToResizeColumns = False
        Me.DGVhappyHour.AllowUserToResizeRows = False
        Me.DGVhappyHour.BackgroundColor = System.Drawing.Color.White
        Me.DGVhappyHour.Location = New System.Drawing.Point(10, 85)
        Me.DGVhappyHour.MultiSelect = False
        Me.DGVhappyHour.Name = "DGVhappyHour"
        Me.DGVhappyHour.ReadOnly = True
        Me.DGVhappyHour.RowHeadersVisible = False
        Me.DGVhappyHour.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVhappyHour.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVhappyHour.Size = New System.Drawing.Size(648, 347)
        Me.DGVhappyHour.TabIndex = 11
        '
        'GBoxReport
        '
        Me.GBoxReport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxReport.BackColor = System.Drawing.Color.Transparent
        Me.GBoxReport.Controls.Add(Me.ButPetty21)
        Me.GBoxReport.Controls.Add(Me.ButperMonth06)
        Me.GBoxReport.Controls.Add(Me.GBprintMenu)
        Me.GBoxReport.Controls.Add(Me.ButReprintb20)
        Me.GBoxReport.Controls.Add(Me.ButSalNoBill19)
        Me.GBoxReport.Controls.Add(Me.ButStaffTime15)
        Me.GBoxReport.Controls.Add(Me.ButTimeFrame12)
        Me.GBoxReport.Controls.Add(Me.Butpertable11)
        Me.GBoxReport.Controls.Add(Me.ButperStaff10)
        Me.GBoxReport.Controls.Add(Me.ButAccounting09)
        Me.GBoxReport.Controls.Add(Me.Butperacc08)
        Me.GBoxReport.Controls.Add(Me.Butpermenu07)
        Me.GBoxReport.Controls.Add(Me.ButKundenzaehler16)
        Me.GBoxReport.Controls.Add(Me.ButperDayAcc05)
        Me.GBoxReport.Controls.Add(Me.ButperDay04)
        Me.GBoxReport.Controls.Add(Me.ButBillNr03)
        Me.GBoxReport.Controls.Add(Me.ButPetcash02)
        Me.GBoxReport.Controls.Add(Me.ButDailyIncome01)
        Me.GBoxReport.Controls.Add(Me.ButLadyDrinks14)
        Me.GBoxReport.Controls.Add(Me.GBreportTime)
        Me.GBoxReport.Controls.Add(Me.ButDailyOverview13)
        Me.GBoxReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxReport.Location = New System.Drawing.Point(40, 753)
        Me.GBoxReport.Name = "GBoxReport"
        Me.GBoxReport.Size = New System.Drawing.Size(805, 438)
        Me.GBoxReport.TabIndex = 45
        Me.GBoxReport.TabStop = False
        Me.GBoxReport.Tag = "k003"
        Me.GBoxReport.Text = "GBoxReport"
        '
        'ButPetty21
        '
        Me.ButPetty21.BackColor = System.Drawing.Color.Silver
        Me.ButPetty21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPetty21.Location = New System.Drawing.Point(404, 280)
        Me.ButPetty21.Name = "ButPetty21"
        Me.ButPetty21.Size = New System.Drawing.Size(154, 42)
        Me.ButPetty21.TabIndex = 64
        Me.ButPetty21.Text = "ButPetty21"
        Me.ButPetty21.UseVisualStyleBackColor = False
        '
        'ButperMonth06
        '
        Me.ButperMonth06.BackColor = System.Drawing.Color.Silver
        Me.ButperMonth06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButperMonth06.Location = New System.Drawing.Point(22, 380)
        Me.ButperMonth06.Name = "ButperMonth06"
        Me.ButperMonth06.Size = New System.Drawing.Size(154, 42)
        Me.ButperMonth06.TabIndex = 53
        Me.ButperMonth06.Text = "ButperMonth06"
        Me.ButperMonth06.UseVisualStyleBackColor = False
        '
        'GBprintMenu
        '
        Me.GBprintMenu.Controls.Add(Me.ButHappyH)
        Me.GBprintMenu.Controls.Add(Me.ButTab06)
        Me.GBprintMenu.Controls.Add(Me.ButTab05)
        Me.GBprintMenu.Controls.Add(Me.ButTab04)
        Me.GBprintMenu.Controls.Add(Me.ButTab03)
        Me.GBprintMenu.Controls.Add(Me.ButTab02)
        Me.GBprintMenu.Controls.Add(Me.ButTab01)
        Me.GBprintMenu.Controls.Add(Me.GroupBox6)
        Me.GBprintMenu.Controls.Add(Me.GroupBox5)
        Me.GBprintMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBprintMenu.ForeColor = System.Drawing.Color.White
        Me.GBprintMenu.Location = New System.Drawing.Point(581, 17)
        Me.GBprintMenu.Name = "GBprintMenu"
        Me.GBprintMenu.Size = New System.Drawing.Size(212, 305)
        Me.GBprintMenu.TabIndex = 63
        Me.GBprintMenu.TabStop = False
        Me.GBprintMenu.Text = "GBprintMenu"
        '
        'ButHappyH
        '
        Me.ButHappyH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButHappyH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButHappyH.ForeColor = System.Drawing.Color.Black
        Me.ButHappyH.Location = New System.Drawing.Point(38, 263)
        Me.ButHappyH.Name = "ButHappyH"
        Me.ButHappyH.Size = New System.Drawing.Size(134, 25)
        Me.ButHappyH.TabIndex = 10
        Me.ButHappyH.Text = "ButHappyH"
        Me.ButHappyH.UseVisualStyleBackColor = False
        '
        'ButTab06
        '
        Me.ButTab06.BackColor = System.Drawing.SystemColors.Control
        Me.ButTab06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab06.ForeColor = System.Drawing.Color.Black
        Me.ButTab06.Location = New System.Drawing.Point(38, 232)
        Me.ButTab06.Name = "ButTab06"
        Me.ButTab06.Size = New System.Drawing.Size(134, 25)
        Me.ButTab06.TabIndex = 9
        Me.ButTab06.Text = "ButTab06"
        Me.ButTab06.UseVisualStyleBackColor = False
        '
        'ButTab05
        '
        Me.ButTab05.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab05.ForeColor = System.Drawing.Color.Black
        Me.ButTab05.Location = New System.Drawing.Point(38, 201)
        Me.ButTab05.Name = "ButTab05"
        Me.ButTab05.Size = New System.Drawing.Size(134, 25)
        Me.ButTab05.TabIndex = 8
        Me.ButTab05.Text = "ButTab05"
        Me.ButTab05.UseVisualStyleBackColor = False
        '
        'ButTab04
        '
        Me.ButTab04.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab04.ForeColor = System.Drawing.Color.Black
        Me.ButTab04.Location = New System.Drawing.Point(38, 170)
        Me.ButTab04.Name = "ButTab04"
        Me.ButTab04.Size = New System.Drawing.Size(134, 25)
        Me.ButTab04.TabIndex = 7
        Me.ButTab04.Text = "ButTab04"
        Me.ButTab04.UseVisualStyleBackColor = False
        '
        'ButTab03
        '
        Me.ButTab03.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab03.ForeColor = System.Drawing.Color.Black
        Me.ButTab03.Location = New System.Drawing.Point(38, 139)
        Me.ButTab03.Name = "ButTab03"
        Me.ButTab03.Size = New System.Drawing.Size(134, 25)
        Me.ButTab03.TabIndex = 6
        Me.ButTab03.Text = "ButTab03"
        Me.ButTab03.UseVisualStyleBackColor = False
        '
        'ButTab02
        '
        Me.ButTab02.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab02.ForeColor = System.Drawing.Color.Black
        Me.ButTab02.Location = New System.Drawing.Point(38, 108)
        Me.ButTab02.Name = "ButTab02"
        Me.ButTab02.Size = New System.Drawing.Size(134, 25)
        Me.ButTab02.TabIndex = 5
        Me.ButTab02.Text = "ButTab02"
        Me.ButTab02.UseVisualStyleBackColor = False
        '
        'ButTab01
        '
        Me.ButTab01.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButTab01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTab01.ForeColor = System.Drawing.Color.Black
        Me.ButTab01.Location = New System.Drawing.Point(38, 77)
        Me.ButTab01.Name = "ButTab01"
        Me.ButTab01.Size = New System.Drawing.Size(134, 25)
        Me.ButTab01.TabIndex = 4
        Me.ButTab01.Text = "ButTab01"
        Me.ButTab01.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RBaaZZ)
        Me.GroupBox6.Controls.Add(Me.RB0199)
        Me.GroupBox6.Location = New System.Drawing.Point(107, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(100, 58)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        '
        'RBaaZZ
        '
        Me.RBaaZZ.AutoSize = True
        Me.RBaaZZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBaaZZ.Location = New System.Drawing.Point(15, 37)
        Me.RBaaZZ.Name = "RBaaZZ"
        Me.RBaaZZ.Size = New System.Drawing.Size(51, 17)
        Me.RBaaZZ.TabIndex = 1
        Me.RBaaZZ.Text = "A > Z"
        Me.RBaaZZ.UseVisualStyleBackColor = True
        '
        'RB0199
        '
        Me.RB0199.AutoSize = True
        Me.RB0199.Checked = True
        Me.RB0199.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB0199.Location = New System.Drawing.Point(15, 14)
        Me.RB0199.Name = "RB0199"
        Me.RB0199.Size = New System.Drawing.Size(61, 17)
        Me.RB0199.TabIndex = 0
        Me.RB0199.TabStop = True
        Me.RB0199.Text = "01 > 99"
        Me.RB0199.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RB2Langu)
        Me.GroupBox5.Controls.Add(Me.RB1Langu)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(100, 58)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'RB2Langu
        '
        Me.RB2Langu.AutoSize = True
        Me.RB2Langu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2Langu.Location = New System.Drawing.Point(5, 37)
        Me.RB2Langu.Name = "RB2Langu"
        Me.RB2Langu.Size = New System.Drawing.Size(76, 17)
        Me.RB2Langu.TabIndex = 1
        Me.RB2Langu.Text = "RB2Langu"
        Me.RB2Langu.UseVisualStyleBackColor = True
        '
        'RB1Langu
        '
        Me.RB1Langu.AutoSize = True
        Me.RB1Langu.Checked = True
        Me.RB1Langu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1Langu.Location = New System.Drawing.Point(5, 14)
        Me.RB1Langu.Name = "RB1Langu"
        Me.RB1Langu.Size = New System.Drawing.Size(76, 17)
        Me.RB1Langu.TabIndex = 0
        Me.RB1Langu.TabStop = True
        Me.RB1Langu.Text = "RB1Langu"
        Me.RB1Langu.UseVisualStyleBackColor = True
        '
        'ButReprintb20
        '
        Me.ButReprintb20.BackColor = System.Drawing.Color.Silver
        Me.ButReprintb20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButReprintb20.Location = New System.Drawing.Point(404, 380)
        Me.ButReprintb20.Name = "ButReprintb20"
        Me.ButReprintb20.Size = New System.Drawing.Size(154, 42)
        Me.ButReprintb20.TabIndex = 66
        Me.ButReprintb20.Text = "ButReprintb20"
        Me.ButReprintb20.UseVisualStyleBackColor = False
        '
        'ButSalNoBill19
        '
        Me.ButSalNoBill19.BackColor = System.Drawing.Color.Silver
        Me.ButSalNoBill19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSalNoBill19.Location = New System.Drawing.Point(404, 330)
        Me.ButSalNoBill19.Name = "ButSalNoBill19"
        Me.ButSalNoBill19.Size = New System.Drawing.Size(154, 42)
        Me.ButSalNoBill19.TabIndex = 65
        Me.ButSalNoBill19.Text = "ButSalNoBill19"
        Me.ButSalNoBill19.UseVisualStyleBackColor = False
        '
        'ButStaffTime15
        '
        Me.ButStaffTime15.BackColor = System.Drawing.Color.Silver
        Me.ButStaffTime15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButStaffTime15.Location = New System.Drawing.Point(404, 180)
        Me.ButStaffTime15.Name = "ButStaffTime15"
        Me.ButStaffTime15.Size = New System.Drawing.Size(154, 42)
        Me.ButStaffTime15.TabIndex = 62
        Me.ButStaffTime15.Text = "ButStaffTime15"
        Me.ButStaffTime15.UseVisualStyleBackColor = False
        '
        'ButTimeFrame12
        '
        Me.ButTimeFrame12.BackColor = System.Drawing.Color.Silver
        Me.ButTimeFrame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTimeFrame12.Location = New System.Drawing.Point(213, 380)
        Me.ButTimeFrame12.Name = "ButTimeFrame12"
        Me.ButTimeFrame12.Size = New System.Drawing.Size(154, 42)
        Me.ButTimeFrame12.TabIndex = 59
        Me.ButTimeFrame12.Text = "ButTimeFrame12"
        Me.ButTimeFrame12.UseVisualStyleBackColor = False
        '
        'Butpertable11
        '
        Me.Butpertable11.BackColor = System.Drawing.Color.Silver
        Me.Butpertable11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butpertable11.Location = New System.Drawing.Point(213, 330)
        Me.Butpertable11.Name = "Butpertable11"
        Me.Butpertable11.Size = New System.Drawing.Size(154, 42)
        Me.Butpertable11.TabIndex = 58
        Me.Butpertable11.Text = "Butpertable11"
        Me.Butpertable11.UseVisualStyleBackColor = False
        '
        'ButperStaff10
        '
        Me.ButperStaff10.BackColor = System.Drawing.Color.Silver
        Me.ButperStaff10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButperStaff10.Location = New System.Drawing.Point(213, 280)
        Me.ButperStaff10.Name = "ButperStaff10"
        Me.ButperStaff10.Size = New System.Drawing.Size(154, 42)
        Me.ButperStaff10.TabIndex = 57
        Me.ButperStaff10.Text = "ButperStaff10"
        Me.ButperStaff10.UseVisualStyleBackColor = False
        '
        'ButAccounting09
        '
        Me.ButAccounting09.BackColor = System.Drawing.Color.Silver
        Me.ButAccounting09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAccounting09.Location = New System.Drawing.Point(213, 230)
        Me.ButAccounting09.Name = "ButAccounting09"
        Me.ButAccounting09.Size = New System.Drawing.Size(154, 42)
        Me.ButAccounting09.TabIndex = 56
        Me.ButAccounting09.Text = "ButAccounting09"
        Me.ButAccounting09.UseVisualStyleBackColor = False
        '
        'Butperacc08
        '
        Me.Butperacc08.BackColor = System.Drawing.Color.Silver
        Me.Butperacc08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butperacc08.Location = New System.Drawing.Point(213, 180)
        Me.Butperacc08.Name = "Butperacc08"
        Me.Butperacc08.Size = New System.Drawing.Size(154, 42)
        Me.Butperacc08.TabIndex = 55
        Me.Butperacc08.Text = "Butperacc08"
        Me.Butperacc08.UseVisualStyleBackColor = False
        '
        'Butpermenu07
        '
        Me.Butpermenu07.BackColor = System.Drawing.Color.Silver
        Me.Butpermenu07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butpermenu07.Location = New System.Drawing.Point(213, 130)
        Me.Butpermenu07.Name = "Butpermenu07"
        Me.Butpermenu07.Size = New System.Drawing.Size(154, 42)
        Me.Butpermenu07.TabIndex = 54
        Me.Butpermenu07.Text = "Butpermenu07"
        Me.Butpermenu07.UseVisualStyleBackColor = False
        '
        'ButKundenzaehler16
        '
        Me.ButKundenzaehler16.BackColor = System.Drawing.Color.Silver
        Me.ButKundenzaehler16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButKundenzaehler16.Location = New System.Drawing.Point(404, 230)
        Me.ButKundenzaehler16.Name = "ButKundenzaehler16"
        Me.ButKundenzaehler16.Size = New System.Drawing.Size(154, 42)
        Me.ButKundenzaehler16.TabIndex = 63
        Me.ButKundenzaehler16.Text = "ButKundenzaehler16"
        Me.ButKundenzaehler16.UseVisualStyleBackColor = False
        '
        'ButperDayAcc05
        '
        Me.ButperDayAcc05.BackColor = System.Drawing.Color.Silver
        Me.ButperDayAcc05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButperDayAcc05.Location = New System.Drawing.Point(22, 330)
        Me.ButperDayAcc05.Name = "ButperDayAcc05"
        Me.ButperDayAcc05.Size = New System.Drawing.Size(154, 42)
        Me.ButperDayAcc05.TabIndex = 52
        Me.ButperDayAcc05.Text = "ButperDayAcc05"
        Me.ButperDayAcc05.UseVisualStyleBackColor = False
        '
        'ButperDay04
        '
        Me.ButperDay04.BackColor = System.Drawing.Color.Silver
        Me.ButperDay04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButperDay04.Location = New System.Drawing.Point(22, 280)
        Me.ButperDay04.Name = "ButperDay04"
        Me.ButperDay04.Size = New System.Drawing.Size(154, 42)
        Me.ButperDay04.TabIndex = 51
        Me.ButperDay04.Text = "ButperDay04"
        Me.ButperDay04.UseVisualStyleBackColor = False
        '
        'ButBillNr03
        '
        Me.ButBillNr03.BackColor = System.Drawing.Color.Silver
        Me.ButBillNr03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBillNr03.Location = New System.Drawing.Point(22, 230)
        Me.ButBillNr03.Name = "ButBillNr03"
        Me.ButBillNr03.Size = New System.Drawing.Size(154, 42)
        Me.ButBillNr03.TabIndex = 50
        Me.ButBillNr03.Text = "ButBillNr03"
        Me.ButBillNr03.UseVisualStyleBackColor = False
        '
        'ButPetcash02
        '
        Me.ButPetcash02.BackColor = System.Drawing.Color.Silver
        Me.ButPetcash02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPetcash02.Location = New System.Drawing.Point(22, 180)
        Me.ButPetcash02.Name = "ButPetcash02"
        Me.ButPetcash02.Size = New System.Drawing.Size(154, 42)
        Me.ButPetcash02.TabIndex = 49
        Me.ButPetcash02.Text = "ButPetcash02"
        Me.ButPetcash02.UseVisualStyleBackColor = False
        '
        'ButDailyIncome01
        '
        Me.ButDailyIncome01.BackColor = System.Drawing.Color.Silver
        Me.ButDailyIncome01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDailyIncome01.Location = New System.Drawing.Point(22, 130)
        Me.ButDailyIncome01.Name = "ButDailyIncome01"
        Me.ButDailyIncome01.Size = New System.Drawing.Size(154, 42)
        Me.ButDailyIncome01.TabIndex = 48
        Me.ButDailyIncome01.Text = "ButDailyIncome01"
        Me.ButDailyIncome01.UseVisualStyleBackColor = False
        '
        'ButLadyDrinks14
        '
        Me.ButLadyDrinks14.BackColor = System.Drawing.Color.Silver
        Me.ButLadyDrinks14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButLadyDrinks14.Location = New System.Drawing.Point(404, 80)
        Me.ButLadyDrinks14.Name = "ButLadyDrinks14"
        Me.ButLadyDrinks14.Size = New System.Drawing.Size(154, 42)
        Me.ButLadyDrinks14.TabIndex = 60
        Me.ButLadyDrinks14.Text = "ButLadyDrinks14"
        Me.ButLadyDrinks14.UseVisualStyleBackColor = False
        Me.ButLadyDrinks14.Visible = False
        '
        'GBreportTime
        '
        Me.GBreportTime.Controls.Add(Me.lblDBort)
        Me.GBreportTime.Controls.Add(Me.lblTo)
        Me.GBreportTime.Controls.Add(Me.lblfrom)
        Me.GBreportTime.Controls.Add(Me.DateTimePicker2)
        Me.GBreportTime.Controls.Add(Me.DateTimePicker1)
        Me.GBreportTime.Controls.Add(Me.lblDateRange)
        Me.GBreportTime.Controls.Add(Me.RBlastQuarter)
        Me.GBreportTime.Controls.Add(Me.RBLastMonth)
        Me.GBreportTime.Controls.Add(Me.RBThisMonth)
        Me.GBreportTime.Controls.Add(Me.RB1day)
        Me.GBreportTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBreportTime.ForeColor = System.Drawing.Color.White
        Me.GBreportTime.Location = New System.Drawing.Point(17, 17)
        Me.GBreportTime.Name = "GBreportTime"
        Me.GBreportTime.Size = New System.Drawing.Size(360, 105)
        Me.GBreportTime.TabIndex = 1
        Me.GBreportTime.TabStop = False
        Me.GBreportTime.Text = "GBreportTime"
        '
        'lblDBort
        '
        Me.lblDBort.BackColor = System.Drawing.Color.Transparent
        Me.lblDBort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBort.ForeColor = System.Drawing.Color.Yellow
        Me.lblDBort.Location = New System.Drawing.Point(69, 11)
        Me.lblDBort.Name = "lblDBort"
        Me.lblDBort.Size = New System.Drawing.Size(276, 15)
        Me.lblDBort.TabIndex = 47
        Me.lblDBort.Text = "DB"
        Me.lblDBort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTo
        '
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(177, 75)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(69, 16)
        Me.lblTo.TabIndex = 8
        Me.lblTo.Text = "lblTo"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblfrom
        '
        Me.lblfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfrom.Location = New System.Drawing.Point(177, 49)
        Me.lblfrom.Name = "lblfrom"
        Me.lblfrom.Size = New System.Drawing.Size(69, 16)
        Me.lblfrom.TabIndex = 7
        Me.lblfrom.Text = "lblfrom"
        Me.lblfrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(252, 75)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(93, 21)
        Me.DateTimePicker2.TabIndex = 6
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(252, 48)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(93, 21)
        Me.DateTimePicker1.TabIndex = 5
        '
        'lblDateRange
        '
        Me.lblDateRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateRange.Location = New System.Drawing.Point(126, 27)
        Me.lblDateRange.Name = "lblDateRange"
        Me.lblDateRange.Size = New System.Drawing.Size(219, 16)
        Me.lblDateRange.TabIndex = 4
        Me.lblDateRange.Text = "lblDateRange"
        Me.lblDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RBlastQuarter
        '
        Me.RBlastQuarter.AutoSize = True
        Me.RBlastQuarter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBlastQuarter.Location = New System.Drawing.Point(21, 82)
        Me.RBlastQuarter.Name = "RBlastQuarter"
        Me.RBlastQuarter.Size = New System.Drawing.Size(102, 19)
        Me.RBlastQuarter.TabIndex = 3
        Me.RBlastQuarter.Text = "RBlastQuarter"
        Me.RBlastQuarter.UseVisualStyleBackColor = True
        '
        'RBLastMonth
        '
        Me.RBLastMonth.AutoSize = True
        Me.RBLastMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBLastMonth.Location = New System.Drawing.Point(21, 59)
        Me.RBLastMonth.Name = "RBLastMonth"
        Me.RBLastMonth.Size = New System.Drawing.Size(100, 19)
        Me.RBLastMonth.TabIndex = 2
        Me.RBLastMonth.Text = "RBLastMonth"
        Me.RBLastMonth.UseVisualStyleBackColor = True
        '
        'RBThisMonth
        '
        Me.RBThisMonth.AutoSize = True
        Me.RBThisMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBThisMonth.Location = New System.Drawing.Point(21, 37)
        Me.RBThisMonth.Name = "RBThisMonth"
        Me.RBThisMonth.Size = New System.Drawing.Size(100, 19)
        Me.RBThisMonth.TabIndex = 1
        Me.RBThisMonth.Text = "RBThisMonth"
        Me.RBThisMonth.UseVisualStyleBackColor = True
        '
        'RB1day
        '
        Me.RB1day.AutoSize = True
        Me.RB1day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1day.Location = New System.Drawing.Point(21, 16)
        Me.RB1day.Name = "RB1day"
        Me.RB1day.Size = New System.Drawing.Size(68, 19)
        Me.RB1day.TabIndex = 0
        Me.RB1day.Text = "RB1day"
        Me.RB1day.UseVisualStyleBackColor = True
        '
        'ButDailyOverview13
        '
        Me.ButDailyOverview13.BackColor = System.Drawing.Color.Silver
        Me.ButDailyOverview13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDailyOverview13.Location = New System.Drawing.Point(404, 130)
        Me.ButDailyOverview13.Name = "ButDailyOverview13"
        Me.ButDailyOverview13.Size = New System.Drawing.Size(154, 42)
        Me.ButDailyOverview13.TabIndex = 61
        Me.ButDailyOverview13.Text = "ButDailyOverview13"
        Me.ButDailyOverview13.UseVisualStyleBackColor = False
        '
        'GBoxBackup
        '
        Me.GBoxBackup.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GBoxBackup.BackColor = System.Drawing.Color.Transparent
        Me.GBoxBackup.Controls.Add(Me.lblProgBar1)
        Me.GBoxBackup.Controls.Add(Me.ProgressBar1)
        Me.GBoxBackup.Controls.Add(Me.GBdelete)
        Me.GBoxBackup.Controls.Add(Me.lblWait)
        Me.GBoxBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxBackup.Location = New System.Drawing.Point(21, 768)
        Me.GBoxBackup.Name = "GBoxBackup"
        Me.GBoxBackup.Size = New System.Drawing.Size(805, 438)
        Me.GBoxBackup.TabIndex = 45
        Me.GBoxBackup.TabStop = False
        Me.GBoxBackup.Tag = "l009"
        Me.GBoxBackup.Text = "GBoxBackup"
        '
        'lblProgBar1
        '
        Me.lblProgBar1.AutoSize = True
        Me.lblProgBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgBar1.Location = New System.Drawing.Point(113, 154)
        Me.lblProgBar1.Name = "lblProgBar1"
        Me.lblProgBar1.Size = New System.Drawing.Size(61, 13)
        Me.lblProgBar1.TabIndex = 3
        Me.lblProgBar1.Text = "lblProgBar1"
        Me.lblProgBar1.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(113, 171)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(550, 14)
        Me.ProgressBar1.TabIndex = 2
        Me.ProgressBar1.Visible = False
        '
        'GBdelete
        '
        Me.GBdelete.Controls.Add(Me.ButAccess)
        Me.GBdelete.Controls.Add(Me.ButNo)
        Me.GBdelete.Controls.Add(Me.ButJes)
        Me.GBdelete.Controls.Add(Me.lblTimeRec)
        Me.GBdelete.Controls.Add(Me.lblOpBill)
        Me.GBdelete.Location = New System.Drawing.Point(55, 195)
        Me.GBdelete.Name = "GBdelete"
        Me.GBdelete.Size = New System.Drawing.Size(707, 167)
        Me.GBdelete.TabIndex = 1
        Me.GBdelete.TabStop = False
        '
        'ButAccess
        '
        Me.ButAccess.BackColor = System.Drawing.Color.DarkSalmon
        Me.ButAccess.Location = New System.Drawing.Point(265, 112)
        Me.ButAccess.Name = "ButAccess"
        Me.ButAccess.Size = New System.Drawing.Size(176, 34)
        Me.ButAccess.TabIndex = 6
        Me.ButAccess.Text = "Access.mdb"
        Me.ButAccess.UseVisualStyleBackColor = False
        Me.ButAccess.Visible = False
        '
        'ButNo
        '
        Me.ButNo.BackColor = System.Drawing.Color.DarkGray
        Me.ButNo.Location = New System.Drawing.Point(494, 44)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(176, 34)
        Me.ButNo.TabIndex = 3
        Me.ButNo.Text = "ButNo"
        Me.ButNo.UseVisualStyleBackColor = False
        Me.ButNo.Visible = False
        '
        'ButJes
        '
        Me.ButJes.BackColor = System.Drawing.Color.DarkGray
        Me.ButJes.Location = New System.Drawing.Point(37, 44)
        Me.ButJes.Name = "ButJes"
        Me.ButJes.Size = New System.Drawing.Size(176, 34)
        Me.ButJes.TabIndex = 2
        Me.ButJes.Text = "ButJes"
        Me.ButJes.UseVisualStyleBackColor = False
        Me.ButJes.Visible = False
        '
        'lblTimeRec
        '
        Me.lblTimeRec.ForeColor = System.Drawing.Color.White
        Me.lblTimeRec.Location = New System.Drawing.Point(16, 77)
        Me.lblTimeRec.Name = "lblTimeRec"
        Me.lblTimeRec.Size = New System.Drawing.Size(674, 25)
        Me.lblTimeRec.TabIndex = 1
        Me.lblTimeRec.Text = "lblTimeRec"
        '
        'lblOpBill
        '
        Me.lblOpBill.ForeColor = System.Drawing.Color.White
        Me.lblOpBill.Location = New System.Drawing.Point(15, 36)
        Me.lblOpBill.Name = "lblOpBill"
        Me.lblOpBill.Size = New System.Drawing.Size(674, 25)
        Me.lblOpBill.TabIndex = 0
        Me.lblOpBill.Text = "lblOpBill"
        '
        'lblWait
        '
        Me.lblWait.BackColor = System.Drawing.Color.Red
        Me.lblWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.ForeColor = System.Drawing.Color.White
        Me.lblWait.Location = New System.Drawing.Point(113, 89)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(550, 60)
        Me.lblWait.TabIndex = 0
        Me.lblWait.Text = "lblWait"
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWait.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.keyboard
        Me.PictureBox6.Location = New System.Drawing.Point(836, 51)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(60, 40)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 46
        Me.PictureBox6.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnHelp.Location = New System.Drawing.Point(760, 57)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(71, 25)
        Me.btnHelp.TabIndex = 47
        Me.btnHelp.Text = "btnHelp"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'lblDatabase
        '
        Me.lblDatabase.BackColor = System.Drawing.Color.Transparent
        Me.lblDatabase.Location = New System.Drawing.Point(185, 37)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(669, 17)
        Me.lblDatabase.TabIndex = 48
        Me.lblDatabase.Text = "lblDatabase"
        Me.lblDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm05AdminMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1012, 544)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GBoxBackup)
        Me.Controls.Add(Me.GBoxReport)
        Me.Controls.Add(Me.GBoxHappy)
        Me.Controls.Add(Me.GBoxLadyBoy)
        Me.Controls.Add(Me.GBoxTab6)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.ButLadys)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButEnde)
        Me.Controls.Add(Me.ButBackup)
        Me.Controls.Add(Me.ButLogOff)
        Me.Controls.Add(Me.ButReport)
        Me.Controls.Add(Me.ButHappy)
        Me.Controls.Add(Me.ButTable)
        Me.Controls.Add(Me.ButtUser)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LblAdmin)
        Me.Controls.Add(Me.ButSetting)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.GBoxTab5)
        Me.Controls.Add(Me.GBoxTab4)
        Me.Controls.Add(Me.GBoxTab3)
        Me.Controls.Add(Me.GBoxTab2)
        Me.Controls.Add(Me.GBoxTab1)
        Me.Controls.Add(Me.GBTable)
        Me.Controls.Add(Me.GBoxUser)
        Me.Controls.Add(Me.GBoxSettings)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Name = "frm05AdminMain"
        Me.Text = "TALDATEC-Software AdminMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxSettings.ResumeLayout(False)
        Me.GBoxSettings.PerformLayout()
        Me.GBoutside.ResumeLayout(False)
        Me.GBoutside.PerformLayout()
        Me.GBfine.ResumeLayout(False)
        Me.GBfine.PerformLayout()
        Me.GBladyDrink.ResumeLayout(False)
        Me.GBladyDrink.PerformLayout()
        Me.GBpromotion.ResumeLayout(False)
        Me.GBpromotion.PerformLayout()
        Me.GBorderfoot.ResumeLayout(False)
        Me.GBorderfoot.PerformLayout()
        Me.GBrechnung.ResumeLayout(False)
        Me.GBrechnung.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GBchangday.ResumeLayout(False)
        Me.GBchangday.PerformLayout()
        Me.GBoxMWSt.ResumeLayout(False)
        Me.GBoxMWSt.PerformLayout()
        Me.GBoxUser.ResumeLayout(False)
        CType(Me.DGVuser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBTable.ResumeLayout(False)
        Me.GBTable.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVtable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab1.ResumeLayout(False)
        CType(Me.DGVtab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab2.ResumeLayout(False)
        CType(Me.DGVtab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab3.ResumeLayout(False)
        CType(Me.DGVtab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab4.ResumeLayout(False)
        CType(Me.DGVtab4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab5.ResumeLayout(False)
        CType(Me.DGVtab5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxTab6.ResumeLayout(False)
        CType(Me.DGVtab6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxLadyBoy.ResumeLayout(False)
        Me.GBoxLadyBoy.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGVDrinkPers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxHappy.ResumeLayout(False)
        Me.GBoxHappy.PerformLayout()
        Me.GPHHdaytime.ResumeLayout(False)
        Me.GPHHdaytime.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGVhappyHour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxReport.ResumeLayout(False)
        Me.GBprintMenu.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GBreportTime.ResumeLayout(False)
        Me.GBreportTime.PerformLayout()
        Me.GBoxBackup.ResumeLayout(False)
        Me.GBoxBackup.PerformLayout()
        Me.GBdelete.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
