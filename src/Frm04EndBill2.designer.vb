<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm04EndBill2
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
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm04EndBill2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblGesamt = New System.Windows.Forms.Label()
        Me.TxtPreis = New System.Windows.Forms.Label()
        Me.LblPreis = New System.Windows.Forms.Label()
        Me.TxtBillNr = New System.Windows.Forms.Label()
        Me.LblbillNr = New System.Windows.Forms.Label()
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
        Me.GroupBox1.Controls.Add(Me.LblGesamt)
        Me.GroupBox1.Controls.Add(Me.TxtPreis)
        Me.GroupBox1.Controls.Add(Me.LblPreis)
        Me.GroupBox1.Controls.Add(Me.TxtBillNr)
        Me.GroupBox1.Controls.Add(Me.LblbillNr)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(17, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(261, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'LblGesamt
        '
        Me.LblGesamt.AutoSize = True
        Me.LblGesamt.Location = New System.Drawing.Point(102, 82)
        Me.LblGesamt.Name = "LblGesamt"
        Me.LblGesamt.Size = New System.Drawing.Size(78, 16)
        Me.LblGesamt.TabIndex = 4
        Me.LblGesamt.Text = "LblGesamt"
        Me.LblGesamt.Visible = False
        '
        'TxtPreis
        '
        Me.TxtPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPreis.Location = New System.Drawing.Point(135, 63)
        Me.TxtPreis.Name = "TxtPreis"
        Me.TxtPreis.Size = New System.Drawing.Size(111, 24)
        Me.TxtPreis.TabIndex = 3
        Me.TxtPreis.Text = "TxtPreis"
        Me.TxtPreis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPreis
        '
        Me.LblPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPreis.Location = New System.Drawing.Point(16, 63)
        Me.LblPreis.Name = "LblPreis"
        Me.LblPreis.Size = New System.Drawing.Size(129, 24)
        Me.LblPreis.TabIndex = 2
        Me.LblPreis.Text = "LblPreis"
        Me.LblPreis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBillNr
        '
        Me.TxtBillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBillNr.Location = New System.Drawing.Point(117, 28)
        Me.TxtBillNr.Name = "TxtBillNr"
        Me.TxtBillNr.Size = New System.Drawing.Size(129, 24)
        Me.TxtBillNr.TabIndex = 1
        Me.TxtBillNr.Text = "TxtBillNr"
        Me.TxtBillNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblbillNr
        '
        Me.LblbillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblbillNr.Location = New System.Drawing.Point(16, 28)
        Me.LblbillNr.Name = "LblbillNr"
        Me.LblbillNr.Size = New System.Drawing.Size(129, 24)
        Me.LblbillNr.TabIndex = 0
        Me.LblbillNr.Text = "LblbillNr"
        Me.LblbillNr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Frm04EndBill2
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
        Me.Name = "Frm04EndBill2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALDATEC-Software EndBill2"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButCash As System.Windows.Forms.Button
    Friend WithEvents ButVisa As System.Windows.Forms.Button
    Friend WithEvents ButMaster As System.Windows.Forms.Button
    Friend WithEvents ButAmex As System.Windows.Forms.Button
    Friend WithEvents ButBarter As System.Windows.Forms.Button
    Friend WithEvents ButCity As System.Windows.Forms.Button
    Friend WithEvents ButCredit As System.Windows.Forms.Button
    Friend WithEvents ButCheque As System.Windows.Forms.Button
    Friend WithEvents ButOther As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents TxtPreis As System.Windows.Forms.Label
    Friend WithEvents LblPreis As System.Windows.Forms.Label
    Friend WithEvents TxtBillNr As System.Windows.Forms.Label
    Friend WithEvents LblbillNr As System.Windows.Forms.Label
    Friend WithEvents LblGesamt As System.Windows.Forms.Label
End Class
