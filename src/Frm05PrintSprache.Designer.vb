<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05PrintSprache
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.PPC1 = New System.Windows.Forms.PrintPreviewControl()
        Me.LblLayout = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.LblLayout2 = New System.Windows.Forms.Label()
        Me.LblPrintLang = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTsave = New System.Windows.Forms.Button()
        Me.TBtotal = New System.Windows.Forms.TextBox()
        Me.TBinclVat = New System.Windows.Forms.TextBox()
        Me.TBexclVat = New System.Windows.Forms.TextBox()
        Me.TBLocTax = New System.Windows.Forms.TextBox()
        Me.TBDiscount = New System.Windows.Forms.TextBox()
        Me.TBsuBtotal = New System.Windows.Forms.TextBox()
        Me.TBTabelNo = New System.Windows.Forms.TextBox()
        Me.TBTaxID = New System.Windows.Forms.TextBox()
        Me.TBInvRec = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PPC1
        '
        Me.PPC1.AutoZoom = False
        Me.PPC1.Location = New System.Drawing.Point(23, 77)
        Me.PPC1.Name = "PPC1"
        Me.PPC1.Size = New System.Drawing.Size(457, 644)
        Me.PPC1.TabIndex = 0
        Me.PPC1.Zoom = 1.0R
        '
        'LblLayout
        '
        Me.LblLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLayout.Location = New System.Drawing.Point(20, 18)
        Me.LblLayout.Name = "LblLayout"
        Me.LblLayout.Size = New System.Drawing.Size(517, 28)
        Me.LblLayout.TabIndex = 1
        Me.LblLayout.Tag = ""
        Me.LblLayout.Text = "LblLayout"
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(518, 667)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(162, 40)
        Me.ButClose.TabIndex = 2
        Me.ButClose.Tag = "j002"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'LblLayout2
        '
        Me.LblLayout2.AutoSize = True
        Me.LblLayout2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLayout2.Location = New System.Drawing.Point(20, 46)
        Me.LblLayout2.Name = "LblLayout2"
        Me.LblLayout2.Size = New System.Drawing.Size(81, 20)
        Me.LblLayout2.TabIndex = 3
        Me.LblLayout2.Tag = ""
        Me.LblLayout2.Text = "LblLayout2"
        '
        'LblPrintLang
        '
        Me.LblPrintLang.AutoSize = True
        Me.LblPrintLang.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrintLang.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblPrintLang.Location = New System.Drawing.Point(150, 46)
        Me.LblPrintLang.Name = "LblPrintLang"
        Me.LblPrintLang.Size = New System.Drawing.Size(92, 20)
        Me.LblPrintLang.TabIndex = 4
        Me.LblPrintLang.Tag = ""
        Me.LblPrintLang.Text = "LblPrintLang"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTsave)
        Me.GroupBox1.Controls.Add(Me.TBtotal)
        Me.GroupBox1.Controls.Add(Me.TBinclVat)
        Me.GroupBox1.Controls.Add(Me.TBexclVat)
        Me.GroupBox1.Controls.Add(Me.TBLocTax)
        Me.GroupBox1.Controls.Add(Me.TBDiscount)
        Me.GroupBox1.Controls.Add(Me.TBsuBtotal)
        Me.GroupBox1.Controls.Add(Me.TBTabelNo)
        Me.GroupBox1.Controls.Add(Me.TBTaxID)
        Me.GroupBox1.Controls.Add(Me.TBInvRec)
        Me.GroupBox1.Location = New System.Drawing.Point(518, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 440)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'BTsave
        '
        Me.BTsave.Location = New System.Drawing.Point(53, 407)
        Me.BTsave.Name = "BTsave"
        Me.BTsave.Size = New System.Drawing.Size(96, 24)
        Me.BTsave.TabIndex = 9
        Me.BTsave.Text = "BTsave"
        Me.BTsave.UseVisualStyleBackColor = True
        '
        'TBtotal
        '
        Me.TBtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBtotal.Location = New System.Drawing.Point(15, 343)
        Me.TBtotal.Name = "TBtotal"
        Me.TBtotal.Size = New System.Drawing.Size(135, 20)
        Me.TBtotal.TabIndex = 8
        '
        'TBinclVat
        '
        Me.TBinclVat.Location = New System.Drawing.Point(15, 375)
        Me.TBinclVat.Name = "TBinclVat"
        Me.TBinclVat.Size = New System.Drawing.Size(135, 20)
        Me.TBinclVat.TabIndex = 7
        Me.TBinclVat.Visible = False
        '
        'TBexclVat
        '
        Me.TBexclVat.Location = New System.Drawing.Point(15, 312)
        Me.TBexclVat.Name = "TBexclVat"
        Me.TBexclVat.Size = New System.Drawing.Size(135, 20)
        Me.TBexclVat.TabIndex = 6
        '
        'TBLocTax
        '
        Me.TBLocTax.Location = New System.Drawing.Point(15, 269)
        Me.TBLocTax.Name = "TBLocTax"
        Me.TBLocTax.Size = New System.Drawing.Size(135, 20)
        Me.TBLocTax.TabIndex = 5
        '
        'TBDiscount
        '
        Me.TBDiscount.Location = New System.Drawing.Point(15, 232)
        Me.TBDiscount.Name = "TBDiscount"
        Me.TBDiscount.Size = New System.Drawing.Size(135, 20)
        Me.TBDiscount.TabIndex = 4
        '
        'TBsuBtotal
        '
        Me.TBsuBtotal.Location = New System.Drawing.Point(15, 195)
        Me.TBsuBtotal.Name = "TBsuBtotal"
        Me.TBsuBtotal.Size = New System.Drawing.Size(135, 20)
        Me.TBsuBtotal.TabIndex = 3
        '
        'TBTabelNo
        '
        Me.TBTabelNo.Location = New System.Drawing.Point(15, 99)
        Me.TBTabelNo.Name = "TBTabelNo"
        Me.TBTabelNo.Size = New System.Drawing.Size(135, 20)
        Me.TBTabelNo.TabIndex = 2
        '
        'TBTaxID
        '
        Me.TBTaxID.Location = New System.Drawing.Point(15, 73)
        Me.TBTaxID.Name = "TBTaxID"
        Me.TBTaxID.Size = New System.Drawing.Size(135, 20)
        Me.TBTaxID.TabIndex = 1
        '
        'TBInvRec
        '
        Me.TBInvRec.Location = New System.Drawing.Point(15, 21)
        Me.TBInvRec.Name = "TBInvRec"
        Me.TBInvRec.Size = New System.Drawing.Size(135, 20)
        Me.TBInvRec.TabIndex = 0
        '
        'Frm05PrintSprache
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(709, 721)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblPrintLang)
        Me.Controls.Add(Me.LblLayout2)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.LblLayout)
        Me.Controls.Add(Me.PPC1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "Frm05PrintSprache"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software PrLang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PPC1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents LblLayout As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents LblLayout2 As System.Windows.Forms.Label
    Friend WithEvents LblPrintLang As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBInvRec As System.Windows.Forms.TextBox
    Friend WithEvents TBTaxID As System.Windows.Forms.TextBox
    Friend WithEvents TBTabelNo As System.Windows.Forms.TextBox
    Friend WithEvents TBsuBtotal As System.Windows.Forms.TextBox
    Friend WithEvents TBDiscount As System.Windows.Forms.TextBox
    Friend WithEvents TBLocTax As System.Windows.Forms.TextBox
    Friend WithEvents TBexclVat As System.Windows.Forms.TextBox
    Friend WithEvents TBinclVat As System.Windows.Forms.TextBox
    Friend WithEvents TBtotal As System.Windows.Forms.TextBox
    Friend WithEvents BTsave As System.Windows.Forms.Button
End Class
