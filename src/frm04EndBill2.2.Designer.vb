<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm04EndBill2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm04EndBill2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblGesamt = New System.Windows.Forms.Label()
        Me.txtPreis = New System.Windows.Forms.Label()
        Me.lblPreis = New System.Windows.Forms.Label()
        Me.txtBillNr = New System.Windows.Forms.Label()
        Me.lblbillNr = New System.Windows.Forms.Label()
        Me.ButCash = New System.Windows.Forms.Button()
        Me.ButVisa = New System.Windows.Forms.Button()
        Me.ButMaster = New System.Windows.Forms.Button()
        Me.ButAmex = New System.Windows.Forms.Button()
        Me.ButBarter = New System.Windows.Forms.Button()
        Me.ButCity = New System.Windows.Forms.Button()
        Me.ButCredit = New System.Windows.Forms.Button()
        Me.ButCheque = New System.Windows.Forms.Button()
        Me.ButOther = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblGesamt)
        Me.GroupBox1.Controls.Add(Me.txtPreis)
        Me.GroupBox1.Controls.Add(Me.lblPreis)
        Me.GroupBox1.Controls.Add(Me.txtBillNr)
        Me.GroupBox1.Controls.Add(Me.lblbillNr)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(17, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(261, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'lblGesamt
        '
        Me.lblGesamt.AutoSize = True
        Me.lblGesamt.Location = New System.Drawing.Point(102, 82)
        Me.lblGesamt.Name = "lblGesamt"
        Me.lblGesamt.Size = New System.Drawing.Size(78, 16)
        Me.lblGesamt.TabIndex = 4
        Me.lblGesamt.Text = "lblGesamt"
        Me.lblGesamt.Visible = False
        '
        'txtPreis
        '
        Me.txtPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreis.Location = New System.Drawing.Point(135, 63)
        Me.txtPreis.Name = "txtPreis"
        Me.txtPreis.Size = New System.Drawing.Size(111, 24)
        Me.txtPreis.TabIndex = 3
        Me.txtPreis.Text = "txtPreis"
        Me.txtPreis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPreis
        '
        Me.lblPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreis.Location = New System.Drawing.Point(16, 63)
        Me.lblPreis.Name = "lblPreis"
        Me.lblPreis.Size = New System.Drawing.Size(129, 24)
        Me.lblPreis.TabIndex = 2
        Me.lblPreis.Text = "lblPreis"
        Me.lblPreis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillNr
        '
        Me.txtBillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillNr.Location = New System.Drawing.Point(117, 28)
        Me.txtBillNr.Name = "txtBillNr"
        Me.txtBillNr.Size = New System.Drawing.Size(129, 24)
        Me.txtBillNr.TabIndex = 1
        Me.txtBillNr.Text = "txtBillNr"
        Me.txtBillNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblbillNr
        '
        Me.lblbillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbillNr.Location = New System.Drawing.Point(16, 28)
        Me.lblbillNr.Name = "lblbillNr"
        Me.lblbillNr.Size = New System.Drawing.Size(129, 24)
        Me.lblbillNr.TabIndex = 0
        Me.lblbillNr.Text = "lblbillNr"
        Me.lblbillNr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButCash
        '
        Me.ButCash.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCash.Image = CType(resources.GetObject("ButCash.Image"), System.Drawing.Image)
        Me.ButCash.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButCash.Location = New System.Drawing.Point(301, 12)
        Me.ButCash.Name = "ButCash"
        Me.ButCash.Size = New System.Drawing.Size(185, 106)
        Me.ButCash.TabIndex = 1
        Me.ButCash.Text = "Cash"
        Me.ButCash.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButCash.UseVisualStyleBackColor = False
        '
        'ButVisa
        '
        Me.ButVisa.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButVisa.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButVisa.Image = CType(resources.GetObject("ButVisa.Image"), System.Drawing.Image)
        Me.ButVisa.Location = New System.Drawing.Point(12, 126)
        Me.ButVisa.Name = "ButVisa"
        Me.ButVisa.Size = New System.Drawing.Size(185, 106)
        Me.ButVisa.TabIndex = 2
        Me.ButVisa.Text = "Visa"
        Me.ButVisa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButVisa.UseVisualStyleBackColor = False
        '
        'ButMaster
        '
        Me.ButMaster.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButMaster.Image = CType(resources.GetObject("ButMaster.Image"), System.Drawing.Image)
        Me.ButMaster.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButMaster.Location = New System.Drawing.Point(203, 126)
        Me.ButMaster.Name = "ButMaster"
        Me.ButMaster.Size = New System.Drawing.Size(185, 106)
        Me.ButMaster.TabIndex = 3
        Me.ButMaster.Text = "Master Card"
        Me.ButMaster.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButMaster.UseVisualStyleBackColor = False
        '
        'ButAmex
        '
        Me.ButAmex.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButAmex.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAmex.Image = CType(resources.GetObject("ButAmex.Image"), System.Drawing.Image)
        Me.ButAmex.Location = New System.Drawing.Point(394, 126)
        Me.ButAmex.Name = "ButAmex"
        Me.ButAmex.Size = New System.Drawing.Size(185, 106)
        Me.ButAmex.TabIndex = 4
        Me.ButAmex.Text = "American Express"
        Me.ButAmex.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButAmex.UseVisualStyleBackColor = False
        '
        'ButBarter
        '
        Me.ButBarter.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButBarter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButBarter.Image = CType(resources.GetObject("ButBarter.Image"), System.Drawing.Image)
        Me.ButBarter.Location = New System.Drawing.Point(585, 126)
        Me.ButBarter.Name = "ButBarter"
        Me.ButBarter.Size = New System.Drawing.Size(185, 106)
        Me.ButBarter.TabIndex = 5
        Me.ButBarter.Text = "Barter"
        Me.ButBarter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButBarter.UseVisualStyleBackColor = False
        '
        'ButCity
        '
        Me.ButCity.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCity.Image = CType(resources.GetObject("ButCity.Image"), System.Drawing.Image)
        Me.ButCity.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButCity.Location = New System.Drawing.Point(12, 238)
        Me.ButCity.Name = "ButCity"
        Me.ButCity.Size = New System.Drawing.Size(185, 106)
        Me.ButCity.TabIndex = 6
        Me.ButCity.Text = "Cityledger"
        Me.ButCity.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButCity.UseVisualStyleBackColor = False
        '
        'ButCredit
        '
        Me.ButCredit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCredit.Image = CType(resources.GetObject("ButCredit.Image"), System.Drawing.Image)
        Me.ButCredit.Location = New System.Drawing.Point(203, 238)
        Me.ButCredit.Name = "ButCredit"
        Me.ButCredit.Size = New System.Drawing.Size(185, 106)
        Me.ButCredit.TabIndex = 7
        Me.ButCredit.Text = "Credit"
        Me.ButCredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButCredit.UseVisualStyleBackColor = False
        '
        'ButCheque
        '
        Me.ButCheque.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCheque.Image = CType(resources.GetObject("ButCheque.Image"), System.Drawing.Image)
        Me.ButCheque.Location = New System.Drawing.Point(394, 238)
        Me.ButCheque.Name = "ButCheque"
        Me.ButCheque.Size = New System.Drawing.Size(185, 106)
        Me.ButCheque.TabIndex = 8
        Me.ButCheque.Text = "Cheque"
        Me.ButCheque.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButCheque.UseVisualStyleBackColor = False
        '
        'ButOther
        '
        Me.ButOther.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButOther.Image = CType(resources.GetObject("ButOther.Image"), System.Drawing.Image)
        Me.ButOther.Location = New System.Drawing.Point(585, 238)
        Me.ButOther.Name = "ButOther"
        Me.ButOther.Size = New System.Drawing.Size(185, 106)
        Me.ButOther.TabIndex = 9
        Me.ButOther.Text = "Other"
        Me.ButOther.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButOther.UseVisualStyleBackColor = False
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(546, 35)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(224, 59)
        Me.ButCancel.TabIndex = 10
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'frm04EndBill2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(801, 361)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOther)
        Me.Controls.Add(Me.ButCheque)
        Me.Controls.Add(Me.ButCredit)
        Me.Controls.Add(Me.ButCity)
        Me.Controls.Add(Me.ButBarter)
        Me.Controls.Add(Me.ButAmex)
        Me.Controls.Add(Me.ButMaster)
        Me.Controls.Add(Me.ButVisa)
        Me.Controls.Add(Me.ButCash)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm04EndBill2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALDATEC-Software EndBill2"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
