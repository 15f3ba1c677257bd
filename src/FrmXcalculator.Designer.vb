<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmXcalculator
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.BtClose = New System.Windows.Forms.Button()
        Me.BtOK = New System.Windows.Forms.Button()
        Me.BtKomma = New System.Windows.Forms.Button()
        Me.LblWhat = New System.Windows.Forms.Label()
        Me.LblBez = New System.Windows.Forms.Label()
        Me.LblZahl = New System.Windows.Forms.Label()
        Me.BtClear = New System.Windows.Forms.Button()
        Me.BtBWK = New System.Windows.Forms.Button()
        Me.BtRgNum = New System.Windows.Forms.Button()
        Me.DGVbillNr1 = New System.Windows.Forms.DataGridView()
        CType(Me.DGVbillNr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 103)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 70)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(93, 103)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 70)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(179, 103)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 70)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(9, 179)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 70)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(93, 179)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 70)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(179, 179)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 70)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(7, 255)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 70)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(93, 255)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 70)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(179, 255)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 70)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(44, 331)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(70, 70)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "0"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'BtClose
        '
        Me.BtClose.BackColor = System.Drawing.Color.Red
        Me.BtClose.ForeColor = System.Drawing.Color.White
        Me.BtClose.Location = New System.Drawing.Point(14, 407)
        Me.BtClose.Name = "BtClose"
        Me.BtClose.Size = New System.Drawing.Size(90, 55)
        Me.BtClose.TabIndex = 10
        Me.BtClose.Tag = "j002"
        Me.BtClose.Text = "BtClose"
        Me.BtClose.UseVisualStyleBackColor = False
        '
        'BtOK
        '
        Me.BtOK.BackColor = System.Drawing.Color.Lime
        Me.BtOK.Location = New System.Drawing.Point(155, 407)
        Me.BtOK.Name = "BtOK"
        Me.BtOK.Size = New System.Drawing.Size(90, 55)
        Me.BtOK.TabIndex = 11
        Me.BtOK.Tag = ""
        Me.BtOK.Text = "BtOK"
        Me.BtOK.UseVisualStyleBackColor = False
        '
        'BtKomma
        '
        Me.BtKomma.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtKomma.Location = New System.Drawing.Point(134, 331)
        Me.BtKomma.Name = "BtKomma"
        Me.BtKomma.Size = New System.Drawing.Size(70, 70)
        Me.BtKomma.TabIndex = 12
        Me.BtKomma.Text = ","
        Me.BtKomma.UseVisualStyleBackColor = True
        '
        'LblWhat
        '
        Me.LblWhat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWhat.Location = New System.Drawing.Point(1, 4)
        Me.LblWhat.Name = "LblWhat"
        Me.LblWhat.Size = New System.Drawing.Size(259, 33)
        Me.LblWhat.TabIndex = 13
        Me.LblWhat.Text = "LblWhat"
        Me.LblWhat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBez
        '
        Me.LblBez.AutoSize = True
        Me.LblBez.Location = New System.Drawing.Point(213, 355)
        Me.LblBez.Name = "LblBez"
        Me.LblBez.Size = New System.Drawing.Size(35, 13)
        Me.LblBez.TabIndex = 14
        Me.LblBez.Text = "LblBez"
        Me.LblBez.Visible = False
        '
        'LblZahl
        '
        Me.LblZahl.BackColor = System.Drawing.Color.Black
        Me.LblZahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblZahl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblZahl.Location = New System.Drawing.Point(46, 43)
        Me.LblZahl.Name = "LblZahl"
        Me.LblZahl.Size = New System.Drawing.Size(164, 48)
        Me.LblZahl.TabIndex = 15
        Me.LblZahl.Text = "LblZahl"
        Me.LblZahl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtClear
        '
        Me.BtClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtClear.ForeColor = System.Drawing.Color.Red
        Me.BtClear.Location = New System.Drawing.Point(216, 43)
        Me.BtClear.Name = "BtClear"
        Me.BtClear.Size = New System.Drawing.Size(35, 48)
        Me.BtClear.TabIndex = 16
        Me.BtClear.Text = "X"
        Me.BtClear.UseVisualStyleBackColor = True
        '
        'BtBWK
        '
        Me.BtBWK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtBWK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtBWK.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.BtBWK.Location = New System.Drawing.Point(12, 470)
        Me.BtBWK.Name = "BtBWK"
        Me.BtBWK.Size = New System.Drawing.Size(233, 55)
        Me.BtBWK.TabIndex = 17
        Me.BtBWK.Tag = ""
        Me.BtBWK.Text = "BtBWK"
        Me.BtBWK.UseVisualStyleBackColor = False
        Me.BtBWK.Visible = False
        '
        'BtRgNum
        '
        Me.BtRgNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtRgNum.ForeColor = System.Drawing.Color.Red
        Me.BtRgNum.Location = New System.Drawing.Point(5, 43)
        Me.BtRgNum.Name = "BtRgNum"
        Me.BtRgNum.Size = New System.Drawing.Size(35, 48)
        Me.BtRgNum.TabIndex = 18
        Me.BtRgNum.Text = "V"
        Me.BtRgNum.UseVisualStyleBackColor = True
        '
        'DGVbillNr1
        '
        Me.DGVbillNr1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVbillNr1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVbillNr1.ColumnHeadersVisible = False
        Me.DGVbillNr1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DGVbillNr1.GridColor = System.Drawing.Color.White
        Me.DGVbillNr1.Location = New System.Drawing.Point(306, 103)
        Me.DGVbillNr1.MultiSelect = False
        Me.DGVbillNr1.Name = "DGVbillNr1"
        Me.DGVbillNr1.ReadOnly = True
        Me.DGVbillNr1.RowHeadersVisible = False
        Me.DGVbillNr1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVbillNr1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVbillNr1.RowTemplate.Height = 35
        Me.DGVbillNr1.RowTemplate.ReadOnly = True
        Me.DGVbillNr1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbillNr1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVbillNr1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVbillNr1.Size = New System.Drawing.Size(164, 368)
        Me.DGVbillNr1.TabIndex = 20
        Me.DGVbillNr1.Visible = False
        '
        'FrmXcalculator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(260, 462)
        Me.ControlBox = False
        Me.Controls.Add(Me.DGVbillNr1)
        Me.Controls.Add(Me.BtRgNum)
        Me.Controls.Add(Me.BtBWK)
        Me.Controls.Add(Me.BtClear)
        Me.Controls.Add(Me.LblZahl)
        Me.Controls.Add(Me.LblBez)
        Me.Controls.Add(Me.LblWhat)
        Me.Controls.Add(Me.BtKomma)
        Me.Controls.Add(Me.BtOK)
        Me.Controls.Add(Me.BtClose)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmXcalculator"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmXcalculator"
        Me.TopMost = True
        CType(Me.DGVbillNr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtKomma As System.Windows.Forms.Button
    Friend WithEvents BtOK As System.Windows.Forms.Button
    Friend WithEvents BtClose As System.Windows.Forms.Button
    Friend WithEvents LblBez As System.Windows.Forms.Label
    Friend WithEvents LblWhat As System.Windows.Forms.Label
    Friend WithEvents BtClear As System.Windows.Forms.Button
    Friend WithEvents LblZahl As System.Windows.Forms.Label
    Friend WithEvents BtBWK As System.Windows.Forms.Button
    Friend WithEvents BtRgNum As System.Windows.Forms.Button
    Friend WithEvents DGVbillNr1 As System.Windows.Forms.DataGridView
End Class
