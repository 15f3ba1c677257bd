<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm05User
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
        Me.ButUsSave = New System.Windows.Forms.Button()
        Me.ButUsCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.CBprintBill = New System.Windows.Forms.CheckBox()
        Me.CBCashier = New System.Windows.Forms.CheckBox()
        Me.CBadmin = New System.Windows.Forms.CheckBox()
        Me.CBboss = New System.Windows.Forms.CheckBox()
        Me.CBonlyTime = New System.Windows.Forms.CheckBox()
        Me.IstNeu = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GBaddi = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAddiNummer = New System.Windows.Forms.Label()
        Me.TBaddiNr = New System.Windows.Forms.TextBox()
        Me.GBaddi.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButUsSave
        '
        Me.ButUsSave.BackColor = System.Drawing.Color.Silver
        Me.ButUsSave.Location = New System.Drawing.Point(208, 217)
        Me.ButUsSave.Name = "ButUsSave"
        Me.ButUsSave.Size = New System.Drawing.Size(131, 35)
        Me.ButUsSave.TabIndex = 9
        Me.ButUsSave.Tag = "b002"
        Me.ButUsSave.Text = "ButUsSave"
        Me.ButUsSave.UseVisualStyleBackColor = False
        '
        'ButUsCancel
        '
        Me.ButUsCancel.BackColor = System.Drawing.Color.Silver
        Me.ButUsCancel.Location = New System.Drawing.Point(208, 177)
        Me.ButUsCancel.Name = "ButUsCancel"
        Me.ButUsCancel.Size = New System.Drawing.Size(131, 35)
        Me.ButUsCancel.TabIndex = 10
        Me.ButUsCancel.Tag = "b004"
        Me.ButUsCancel.Text = "ButUsCancel"
        Me.ButUsCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(183, 45)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(124, 20)
        Me.txtName1.TabIndex = 1
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(183, 71)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(124, 20)
        Me.txtName2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Name2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Tag = ""
        Me.Label3.Text = "PW"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPW
        '
        Me.txtPW.Location = New System.Drawing.Point(183, 97)
        Me.txtPW.MaxLength = 6
        Me.txtPW.Name = "txtPW"
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW.Size = New System.Drawing.Size(41, 20)
        Me.txtPW.TabIndex = 3
        '
        'CBprintBill
        '
        Me.CBprintBill.Location = New System.Drawing.Point(26, 158)
        Me.CBprintBill.Name = "CBprintBill"
        Me.CBprintBill.Size = New System.Drawing.Size(176, 17)
        Me.CBprintBill.TabIndex = 4
        Me.CBprintBill.Tag = "prbill"
        Me.CBprintBill.Text = "CBprintBill"
        Me.CBprintBill.UseVisualStyleBackColor = True
        '
        'CBCashier
        '
        Me.CBCashier.Location = New System.Drawing.Point(26, 178)
        Me.CBCashier.Name = "CBCashier"
        Me.CBCashier.Size = New System.Drawing.Size(176, 17)
        Me.CBCashier.TabIndex = 5
        Me.CBCashier.Tag = "r011"
        Me.CBCashier.Text = "CBCashier"
        Me.CBCashier.UseVisualStyleBackColor = True
        '
        'CBadmin
        '
        Me.CBadmin.Location = New System.Drawing.Point(26, 199)
        Me.CBadmin.Name = "CBadmin"
        Me.CBadmin.Size = New System.Drawing.Size(176, 17)
        Me.CBadmin.TabIndex = 6
        Me.CBadmin.Tag = "a001"
        Me.CBadmin.Text = "CBadmin"
        Me.CBadmin.UseVisualStyleBackColor = True
        '
        'CBboss
        '
        Me.CBboss.Location = New System.Drawing.Point(26, 219)
        Me.CBboss.Name = "CBboss"
        Me.CBboss.Size = New System.Drawing.Size(176, 17)
        Me.CBboss.TabIndex = 7
        Me.CBboss.Tag = "boss"
        Me.CBboss.Text = "CBboss"
        Me.CBboss.UseVisualStyleBackColor = True
        '
        'CBonlyTime
        '
        Me.CBonlyTime.ForeColor = System.Drawing.Color.Blue
        Me.CBonlyTime.Location = New System.Drawing.Point(26, 251)
        Me.CBonlyTime.Name = "CBonlyTime"
        Me.CBonlyTime.Size = New System.Drawing.Size(176, 17)
        Me.CBonlyTime.TabIndex = 8
        Me.CBonlyTime.Tag = "TKonlyTimeSt"
        Me.CBonlyTime.Text = "CBonlyTime"
        Me.CBonlyTime.UseVisualStyleBackColor = True
        '
        'IstNeu
        '
        Me.IstNeu.AutoSize = True
        Me.IstNeu.Location = New System.Drawing.Point(301, 97)
        Me.IstNeu.Name = "IstNeu"
        Me.IstNeu.Size = New System.Drawing.Size(38, 13)
        Me.IstNeu.TabIndex = 15
        Me.IstNeu.Text = "IstNeu"
        Me.IstNeu.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(183, 19)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(41, 20)
        Me.txtID.TabIndex = 0
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "ID"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GBaddi
        '
        Me.GBaddi.Controls.Add(Me.PictureBox2)
        Me.GBaddi.Controls.Add(Me.PictureBox1)
        Me.GBaddi.Controls.Add(Me.lblAddiNummer)
        Me.GBaddi.Controls.Add(Me.TBaddiNr)
        Me.GBaddi.Location = New System.Drawing.Point(123, 119)
        Me.GBaddi.Name = "GBaddi"
        Me.GBaddi.Size = New System.Drawing.Size(230, 41)
        Me.GBaddi.TabIndex = 17
        Me.GBaddi.TabStop = False
        Me.GBaddi.Text = "Addimat Key"
        Me.GBaddi.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.abbrechen
        Me.PictureBox2.Location = New System.Drawing.Point(206, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Lupe
        Me.PictureBox1.Location = New System.Drawing.Point(36, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lblAddiNummer
        '
        Me.lblAddiNummer.Location = New System.Drawing.Point(57, 15)
        Me.lblAddiNummer.Name = "lblAddiNummer"
        Me.lblAddiNummer.Size = New System.Drawing.Size(143, 20)
        Me.lblAddiNummer.TabIndex = 1
        Me.lblAddiNummer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TBaddiNr
        '
        Me.TBaddiNr.Location = New System.Drawing.Point(6, 15)
        Me.TBaddiNr.Name = "TBaddiNr"
        Me.TBaddiNr.Size = New System.Drawing.Size(24, 20)
        Me.TBaddiNr.TabIndex = 0
        '
        'frm05User
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(365, 279)
        Me.Controls.Add(Me.GBaddi)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.IstNeu)
        Me.Controls.Add(Me.CBonlyTime)
        Me.Controls.Add(Me.CBboss)
        Me.Controls.Add(Me.CBadmin)
        Me.Controls.Add(Me.CBCashier)
        Me.Controls.Add(Me.CBprintBill)
        Me.Controls.Add(Me.txtPW)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButUsCancel)
        Me.Controls.Add(Me.ButUsSave)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm05User"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software User"
        Me.GBaddi.ResumeLayout(False)
        Me.GBaddi.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
