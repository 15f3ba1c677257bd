<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm04Rechner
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
        Me.BtKomma = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblBillNr = New System.Windows.Forms.Label()
        Me.txtBillNr = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblKuZahlt = New System.Windows.Forms.Label()
        Me.txtZahlt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRest = New System.Windows.Forms.Label()
        Me.txtRest = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.lblPreis1 = New System.Windows.Forms.Label()
        Me.ButPrint = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtKomma
        '
        Me.BtKomma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtKomma.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtKomma.Location = New System.Drawing.Point(533, 239)
        Me.BtKomma.Name = "BtKomma"
        Me.BtKomma.Size = New System.Drawing.Size(70, 70)
        Me.BtKomma.TabIndex = 23
        Me.BtKomma.UseVisualStyleBackColor = False
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button0.Location = New System.Drawing.Point(443, 239)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(70, 70)
        Me.Button0.TabIndex = 22
        Me.Button0.Text = "0"
        Me.Button0.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(578, 163)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 70)
        Me.Button9.TabIndex = 21
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(492, 163)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 70)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(406, 163)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 70)
        Me.Button7.TabIndex = 19
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(578, 87)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 70)
        Me.Button6.TabIndex = 18
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(492, 87)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 70)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(408, 87)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 70)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(578, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 70)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(492, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 70)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(406, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 70)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblBillNr
        '
        Me.lblBillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillNr.ForeColor = System.Drawing.Color.White
        Me.lblBillNr.Location = New System.Drawing.Point(12, 11)
        Me.lblBillNr.Name = "lblBillNr"
        Me.lblBillNr.Size = New System.Drawing.Size(176, 31)
        Me.lblBillNr.TabIndex = 24
        Me.lblBillNr.Tag = "billnr"
        Me.lblBillNr.Text = "lblBillNr"
        Me.lblBillNr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillNr
        '
        Me.txtBillNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillNr.ForeColor = System.Drawing.Color.White
        Me.txtBillNr.Location = New System.Drawing.Point(199, 11)
        Me.txtBillNr.Name = "txtBillNr"
        Me.txtBillNr.Size = New System.Drawing.Size(155, 31)
        Me.txtBillNr.TabIndex = 25
        Me.txtBillNr.Text = "txtBillNr"
        Me.txtBillNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.ForeColor = System.Drawing.Color.White
        Me.txtPrice.Location = New System.Drawing.Point(194, 59)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(160, 31)
        Me.txtPrice.TabIndex = 26
        Me.txtPrice.Text = "txtPrice"
        Me.txtPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrice.ForeColor = System.Drawing.Color.White
        Me.lblPrice.Location = New System.Drawing.Point(12, 59)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(176, 31)
        Me.lblPrice.TabIndex = 27
        Me.lblPrice.Tag = "sum"
        Me.lblPrice.Text = "lblPrice"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKuZahlt
        '
        Me.lblKuZahlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKuZahlt.ForeColor = System.Drawing.Color.White
        Me.lblKuZahlt.Location = New System.Drawing.Point(12, 143)
        Me.lblKuZahlt.Name = "lblKuZahlt"
        Me.lblKuZahlt.Size = New System.Drawing.Size(176, 31)
        Me.lblKuZahlt.TabIndex = 28
        Me.lblKuZahlt.Tag = "k020"
        Me.lblKuZahlt.Text = "lblKuZahlt"
        Me.lblKuZahlt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZahlt
        '
        Me.txtZahlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZahlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZahlt.ForeColor = System.Drawing.Color.White
        Me.txtZahlt.Location = New System.Drawing.Point(194, 143)
        Me.txtZahlt.Name = "txtZahlt"
        Me.txtZahlt.Size = New System.Drawing.Size(160, 31)
        Me.txtZahlt.TabIndex = 29
        Me.txtZahlt.Text = "txtZahlt"
        Me.txtZahlt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(360, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 31)
        Me.Label1.TabIndex = 30
        Me.Label1.Tag = ""
        Me.Label1.Text = "X"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRest
        '
        Me.lblRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRest.ForeColor = System.Drawing.Color.White
        Me.lblRest.Location = New System.Drawing.Point(12, 193)
        Me.lblRest.Name = "lblRest"
        Me.lblRest.Size = New System.Drawing.Size(176, 31)
        Me.lblRest.TabIndex = 31
        Me.lblRest.Tag = "rest"
        Me.lblRest.Text = "lblRest"
        Me.lblRest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRest
        '
        Me.txtRest.BackColor = System.Drawing.Color.Red
        Me.txtRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRest.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtRest.Location = New System.Drawing.Point(194, 193)
        Me.txtRest.Name = "txtRest"
        Me.txtRest.Size = New System.Drawing.Size(160, 31)
        Me.txtRest.TabIndex = 32
        Me.txtRest.Text = "txtRest"
        Me.txtRest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClose.Location = New System.Drawing.Point(17, 250)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(185, 55)
        Me.ButClose.TabIndex = 33
        Me.ButClose.Tag = "j002"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'lblPreis1
        '
        Me.lblPreis1.AutoSize = True
        Me.lblPreis1.Location = New System.Drawing.Point(15, 264)
        Me.lblPreis1.Name = "lblPreis1"
        Me.lblPreis1.Size = New System.Drawing.Size(46, 13)
        Me.lblPreis1.TabIndex = 34
        Me.lblPreis1.Text = "lblPreis1"
        Me.lblPreis1.Visible = False
        '
        'ButPrint
        '
        Me.ButPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrint.Location = New System.Drawing.Point(236, 250)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(185, 55)
        Me.ButPrint.TabIndex = 35
        Me.ButPrint.Tag = "R4"
        Me.ButPrint.Text = "ButPrint"
        Me.ButPrint.UseVisualStyleBackColor = False
        Me.ButPrint.Visible = False
        '
        'frm04Rechner
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(663, 326)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.lblPreis1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.txtRest)
        Me.Controls.Add(Me.lblRest)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtZahlt)
        Me.Controls.Add(Me.lblKuZahlt)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.txtBillNr)
        Me.Controls.Add(Me.lblBillNr)
        Me.Controls.Add(Me.BtKomma)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frm04Rechner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Calculator"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
