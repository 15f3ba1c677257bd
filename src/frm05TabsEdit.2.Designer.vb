<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm05TabsEdit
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
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.TxtName1 = New System.Windows.Forms.TextBox()
        Me.LblName1 = New System.Windows.Forms.Label()
        Me.TxtName2 = New System.Windows.Forms.TextBox()
        Me.LblName2 = New System.Windows.Forms.Label()
        Me.TxtIn = New System.Windows.Forms.TextBox()
        Me.LblIn = New System.Windows.Forms.Label()
        Me.TxtOut = New System.Windows.Forms.TextBox()
        Me.LblOut = New System.Windows.Forms.Label()
        Me.GBvoucher = New System.Windows.Forms.GroupBox()
        Me.RBnotPrint = New System.Windows.Forms.RadioButton()
        Me.RBkit3 = New System.Windows.Forms.RadioButton()
        Me.RBkit2 = New System.Windows.Forms.RadioButton()
        Me.RBkit1 = New System.Windows.Forms.RadioButton()
        Me.RBbar = New System.Windows.Forms.RadioButton()
        Me.GBVat = New System.Windows.Forms.GroupBox()
        Me.RBvat6 = New System.Windows.Forms.RadioButton()
        Me.RBvat5 = New System.Windows.Forms.RadioButton()
        Me.RBvat3 = New System.Windows.Forms.RadioButton()
        Me.RBvat2 = New System.Windows.Forms.RadioButton()
        Me.RBvat1 = New System.Windows.Forms.RadioButton()
        Me.RBvat4 = New System.Windows.Forms.RadioButton()
        Me.TxtAccount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.CBAddDate = New System.Windows.Forms.CheckBox()
        Me.CBEx1 = New System.Windows.Forms.CheckBox()
        Me.ButExtr = New System.Windows.Forms.Button()
        Me.DGVExtr1 = New System.Windows.Forms.DataGridView()
        Me.DGVExtr2 = New System.Windows.Forms.DataGridView()
        Me.CBEx2 = New System.Windows.Forms.CheckBox()
        Me.ButExtr2 = New System.Windows.Forms.Button()
        Me.lblTab = New System.Windows.Forms.Label()
        Me.lblNew = New System.Windows.Forms.Label()
        Me.lblAccNr = New System.Windows.Forms.Label()
        Me.lblAltID = New System.Windows.Forms.Label()
        Me.DGVAcc = New System.Windows.Forms.DataGridView()
        Me.GBvoucher.SuspendLayout()
        Me.GBVat.SuspendLayout()
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVExtr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAcc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(123, 12)
        Me.txtID.MaxLength = 4
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(52, 20)
        Me.txtID.TabIndex = 0
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(9, 15)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(105, 20)
        Me.lblID.TabIndex = 18
        Me.lblID.Tag = "l026"
        Me.lblID.Text = "lblID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtName1
        '
        Me.TxtName1.Location = New System.Drawing.Point(123, 42)
        Me.TxtName1.MaxLength = 33
        Me.TxtName1.Name = "TxtName1"
        Me.TxtName1.Size = New System.Drawing.Size(195, 20)
        Me.TxtName1.TabIndex = 1
        '
        'LblName1
        '
        Me.LblName1.Location = New System.Drawing.Point(9, 45)
        Me.LblName1.Name = "LblName1"
        Me.LblName1.Size = New System.Drawing.Size(105, 20)
        Me.LblName1.TabIndex = 20
        Me.LblName1.Tag = "k007"
        Me.LblName1.Text = "LblName1"
        Me.LblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtName2
        '
        Me.TxtName2.Location = New System.Drawing.Point(123, 68)
        Me.TxtName2.MaxLength = 33
        Me.TxtName2.Name = "TxtName2"
        Me.TxtName2.Size = New System.Drawing.Size(195, 20)
        Me.TxtName2.TabIndex = 2
        '
        'LblName2
        '
        Me.LblName2.Location = New System.Drawing.Point(9, 71)
        Me.LblName2.Name = "LblName2"
        Me.LblName2.Size = New System.Drawing.Size(105, 20)
        Me.LblName2.TabIndex = 22
        Me.LblName2.Tag = "k006"
        Me.LblName2.Text = "LblName2"
        Me.LblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtIn
        '
        Me.TxtIn.Location = New System.Drawing.Point(123, 99)
        Me.TxtIn.MaxLength = 10
        Me.TxtIn.Name = "TxtIn"
        Me.TxtIn.Size = New System.Drawing.Size(52, 20)
        Me.TxtIn.TabIndex = 3
        Me.TxtIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIn
        '
        Me.LblIn.Location = New System.Drawing.Point(9, 102)
        Me.LblIn.Name = "LblIn"
        Me.LblIn.Size = New System.Drawing.Size(105, 20)
        Me.LblIn.TabIndex = 24
        Me.LblIn.Tag = "k008"
        Me.LblIn.Text = "LblIn"
        Me.LblIn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtOut
        '
        Me.TxtOut.Location = New System.Drawing.Point(266, 99)
        Me.TxtOut.MaxLength = 10
        Me.TxtOut.Name = "TxtOut"
        Me.TxtOut.Size = New System.Drawing.Size(52, 20)
        Me.TxtOut.TabIndex = 4
        Me.TxtOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblOut
        '
        Me.LblOut.Location = New System.Drawing.Point(181, 102)
        Me.LblOut.Name = "LblOut"
        Me.LblOut.Size = New System.Drawing.Size(76, 20)
        Me.LblOut.TabIndex = 26
        Me.LblOut.Tag = "k009"
        Me.LblOut.Text = "LblOut"
        Me.LblOut.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GBvoucher
        '
        Me.GBvoucher.Controls.Add(Me.RBnotPrint)
        Me.GBvoucher.Controls.Add(Me.RBkit3)
        Me.GBvoucher.Controls.Add(Me.RBkit2)
        Me.GBvoucher.Controls.Add(Me.RBkit1)
        Me.GBvoucher.Controls.Add(Me.RBbar)
        Me.GBvoucher.Location = New System.Drawing.Point(15, 131)
        Me.GBvoucher.Name = "GBvoucher"
        Me.GBvoucher.Size = New System.Drawing.Size(159, 156)
        Me.GBvoucher.TabIndex = 5
        Me.GBvoucher.TabStop = False
        Me.GBvoucher.Text = "GBvoucher"
        '
        'RBnotPrint
        '
        Me.RBnotPrint.Location = New System.Drawing.Point(13, 105)
        Me.RBnotPrint.Name = "RBnotPrint"
        Me.RBnotPrint.Size = New System.Drawing.Size(133, 26)
        Me.RBnotPrint.TabIndex = 10
        Me.RBnotPrint.TabStop = True
        Me.RBnotPrint.Text = "RBnotPrint"
        Me.RBnotPrint.UseVisualStyleBackColor = True
        '
        'RBkit3
        '
        Me.RBkit3.Location = New System.Drawing.Point(13, 61)
        Me.RBkit3.Name = "RBkit3"
        Me.RBkit3.Size = New System.Drawing.Size(133, 26)
        Me.RBkit3.TabIndex = 8
        Me.RBkit3.TabStop = True
        Me.RBkit3.Text = "RBkit3"
        Me.RBkit3.UseVisualStyleBackColor = True
        '
        'RBkit2
        '
        Me.RBkit2.Location = New System.Drawing.Point(13, 39)
        Me.RBkit2.Name = "RBkit2"
        Me.RBkit2.Size = New System.Drawing.Size(133, 26)
        Me.RBkit2.TabIndex = 7
        Me.RBkit2.TabStop = True
        Me.RBkit2.Text = "RBkit2"
        Me.RBkit2.UseVisualStyleBackColor = True
        '
        'RBkit1
        '
        Me.RBkit1.Location = New System.Drawing.Point(13, 17)
        Me.RBkit1.Name = "RBkit1"
        Me.RBkit1.Size = New System.Drawing.Size(133, 26)
        Me.RBkit1.TabIndex = 6
        Me.RBkit1.TabStop = True
        Me.RBkit1.Text = "RBkit1"
        Me.RBkit1.UseVisualStyleBackColor = True
        '
        'RBbar
        '
        Me.RBbar.Location = New System.Drawing.Point(13, 83)
        Me.RBbar.Name = "RBbar"
        Me.RBbar.Size = New System.Drawing.Size(133, 26)
        Me.RBbar.TabIndex = 9
        Me.RBbar.TabStop = True
        Me.RBbar.Text = "RBbar"
        Me.RBbar.UseVisualStyleBackColor = True
        '
        'GBVat
        '
        Me.GBVat.Controls.Add(Me.RBvat6)
        Me.GBVat.Controls.Add(Me.RBvat5)
        Me.GBVat.Controls.Add(Me.RBvat3)
        Me.GBVat.Controls.Add(Me.RBvat2)
        Me.GBVat.Controls.Add(Me.RBvat1)
        Me.GBVat.Controls.Add(Me.RBvat4)
        Me.GBVat.Location = New System.Drawing.Point(184, 130)
        Me.GBVat.Name = "GBVat"
        Me.GBVat.Size = New System.Drawing.Size(134, 156)
        Me.GBVat.TabIndex = 10
        Me.GBVat.TabStop = False
        Me.GBVat.Text = "GBVat"
        '
        'RBvat6
        '
        Me.RBvat6.Location = New System.Drawing.Point(26, 125)
        Me.RBvat6.Name = "RBvat6"
        Me.RBvat6.Size = New System.Drawing.Size(78, 26)
        Me.RBvat6.TabIndex = 16
        Me.RBvat6.TabStop = True
        Me.RBvat6.Text = "RBvat6"
        Me.RBvat6.UseVisualStyleBackColor = True
        '
        'RBvat5
        '
        Me.RBvat5.Location = New System.Drawing.Point(26, 103)
        Me.RBvat5.Name = "RBvat5"
        Me.RBvat5.Size = New System.Drawing.Size(78, 26)
        Me.RBvat5.TabIndex = 15
        Me.RBvat5.TabStop = True
        Me.RBvat5.Text = "RBvat5"
        Me.RBvat5.UseVisualStyleBackColor = True
        '
        'RBvat3
        '
        Me.RBvat3.Location = New System.Drawing.Point(26, 58)
        Me.RBvat3.Name = "RBvat3"
        Me.RBvat3.Size = New System.Drawing.Size(78, 26)
        Me.RBvat3.TabIndex = 13
        Me.RBvat3.TabStop = True
        Me.RBvat3.Text = "RBvat3"
        Me.RBvat3.UseVisualStyleBackColor = True
        '
        'RBvat2
        '
        Me.RBvat2.Location = New System.Drawing.Point(26, 36)
        Me.RBvat2.Name = "RBvat2"
        Me.RBvat2.Size = New System.Drawing.Size(78, 26)
        Me.RBvat2.TabIndex = 12
        Me.RBvat2.TabStop = True
        Me.RBvat2.Text = "RBvat2"
        Me.RBvat2.UseVisualStyleBackColor = True
        '
        'RBvat1
        '
        Me.RBvat1.Location = New System.Drawing.Point(26, 14)
        Me.RBvat1.Name = "RBvat1"
        Me.RBvat1.Size = New System.Drawing.Size(78, 26)
        Me.RBvat1.TabIndex = 11
        Me.RBvat1.TabStop = True
        Me.RBvat1.Text = "RBvat1"
        Me.RBvat1.UseVisualStyleBackColor = True
        '
        'RBvat4
        '
        Me.RBvat4.Location = New System.Drawing.Point(26, 80)
        Me.RBvat4.Name = "RBvat4"
        Me.RBvat4.Size = New System.Drawing.Size(78, 26)
        Me.RBvat4.TabIndex = 14
        Me.RBvat4.TabStop = True
        Me.RBvat4.Text = "RBvat4"
        Me.RBvat4.UseVisualStyleBackColor = True
        '
        'TxtAccount
        '
        Me.TxtAccount.Location = New System.Drawing.Point(123, 293)
        Me.TxtAccount.MaxLength = 0
        Me.TxtAccount.Name = "TxtAccount"
        Me.TxtAccount.Size = New System.Drawing.Size(195, 20)
        Me.TxtAccount.TabIndex = 17
        Me.TxtAccount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 296)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 20)
        Me.Label1.TabIndex = 30
        Me.Label1.Tag = "l110"
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.Color.Silver
        Me.ButCancel.Location = New System.Drawing.Point(187, 341)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(131, 35)
        Me.ButCancel.TabIndex = 22
        Me.ButCancel.Tag = "b004"
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Silver
        Me.ButSave.Location = New System.Drawing.Point(15, 341)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(131, 35)
        Me.ButSave.TabIndex = 5
        Me.ButSave.Tag = "b002"
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'CBAddDate
        '
        Me.CBAddDate.AutoSize = True
        Me.CBAddDate.Location = New System.Drawing.Point(110, 319)
        Me.CBAddDate.Name = "CBAddDate"
        Me.CBAddDate.Size = New System.Drawing.Size(82, 17)
        Me.CBAddDate.TabIndex = 18
        Me.CBAddDate.Tag = "AddDate"
        Me.CBAddDate.Text = "CBAddDate"
        Me.CBAddDate.UseVisualStyleBackColor = True
        '
        'CBEx1
        '
        Me.CBEx1.AutoSize = True
        Me.CBEx1.Location = New System.Drawing.Point(340, 7)
        Me.CBEx1.Name = "CBEx1"
        Me.CBEx1.Size = New System.Drawing.Size(58, 17)
        Me.CBEx1.TabIndex = 19
        Me.CBEx1.Tag = "Ex1"
        Me.CBEx1.Text = "CBEx1"
        Me.CBEx1.UseVisualStyleBackColor = True
        '
        'ButExtr
        '
        Me.ButExtr.BackColor = System.Drawing.Color.Silver
        Me.ButExtr.Location = New System.Drawing.Point(340, 25)
        Me.ButExtr.Name = "ButExtr"
        Me.ButExtr.Size = New System.Drawing.Size(131, 21)
        Me.ButExtr.TabIndex = 35
        Me.ButExtr.Tag = "b003"
        Me.ButExtr.Text = "ButExtr"
        Me.ButExtr.UseVisualStyleBackColor = False
        '
        'DGVExtr1
        '
        Me.DGVExtr1.AllowUserToAddRows = False
        Me.DGVExtr1.AllowUserToDeleteRows = False
        Me.DGVExtr1.AllowUserToResizeColumns = False
        Me.DGVExtr1.AllowUserToResizeRows = False
        Me.DGVExtr1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVExtr1.ColumnHeadersVisible = False
        Me.DGVExtr1.Location = New System.Drawing.Point(340, 48)
        Me.DGVExtr1.MultiSelect = False
        Me.DGVExtr1.Name = "DGVExtr1"
        Me.DGVExtr1.ReadOnly = True
        Me.DGVExtr1.RowHeadersVisible = False
        Me.DGVExtr1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVExtr1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVExtr1.Size = New System.Drawing.Size(156, 162)
        Me.DGVExtr1.TabIndex = 38
        Me.DGVExtr1.TabStop = False
        '
        'DGVExtr2
        '
        Me.DGVExtr2.AllowUserToAddRows = False
        Me.DGVExtr2.AllowUserToDeleteRows = False
        Me.DGVExtr2.AllowUserToResizeColumns = False
        Me.DGVExtr2.AllowUserToResizeRows = False
        Me.DGVExtr2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGVExtr2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVExtr2.ColumnHeadersVisible = False
        Me.DGVExtr2.Location = New System.Drawing.Point(341, 252)
        Me.DGVExtr2.MultiSelect = False
        Me.DGVExtr2.Name = "DGVExtr2"
        Me.DGVExtr2.ReadOnly = True
        Me.DGVExtr2.RowHeadersVisible = False
        Me.DGVExtr2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGVExtr2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVExtr2.Size = New System.Drawing.Size(156, 126)
        Me.DGVExtr2.TabIndex = 39
        Me.DGVExtr2.TabStop = False
        '
        'CBEx2
        '
        Me.CBEx2.AutoSize = True
        Me.CBEx2.Location = New System.Drawing.Point(340, 212)
        Me.CBEx2.Name = "CBEx2"
        Me.CBEx2.Size = New System.Drawing.Size(58, 17)
        Me.CBEx2.TabIndex = 20
        Me.CBEx2.Tag = "Ex2"
        Me.CBEx2.Text = "CBEx2"
        Me.CBEx2.UseVisualStyleBackColor = True
        '
        'ButExtr2
        '
        Me.ButExtr2.BackColor = System.Drawing.Color.Silver
        Me.ButExtr2.Location = New System.Drawing.Point(340, 230)
        Me.ButExtr2.Name = "ButExtr2"
        Me.ButExtr2.Size = New System.Drawing.Size(131, 21)
        Me.ButExtr2.TabIndex = 37
        Me.ButExtr2.Tag = "b003"
        Me.ButExtr2.Text = "ButExtr2"
        Me.ButExtr2.UseVisualStyleBackColor = False
        '
        'lblTab
        '
        Me.lblTab.AutoSize = True
        Me.lblTab.Location = New System.Drawing.Point(181, -1)
        Me.lblTab.Name = "lblTab"
        Me.lblTab.Size = New System.Drawing.Size(36, 13)
        Me.lblTab.TabIndex = 41
        Me.lblTab.Text = "lblTab"
        Me.lblTab.Visible = False
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.Location = New System.Drawing.Point(223, -1)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(39, 13)
        Me.lblNew.TabIndex = 42
        Me.lblNew.Text = "lblNew"
        Me.lblNew.Visible = False
        '
        'lblAccNr
        '
        Me.lblAccNr.AutoSize = True
        Me.lblAccNr.Location = New System.Drawing.Point(274, 322)
        Me.lblAccNr.Name = "lblAccNr"
        Me.lblAccNr.Size = New System.Drawing.Size(13, 13)
        Me.lblAccNr.TabIndex = 43
        Me.lblAccNr.Text = "0"
        '
        'lblAltID
        '
        Me.lblAltID.AutoSize = True
        Me.lblAltID.Location = New System.Drawing.Point(268, -1)
        Me.lblAltID.Name = "lblAltID"
        Me.lblAltID.Size = New System.Drawing.Size(40, 13)
        Me.lblAltID.TabIndex = 44
        Me.lblAltID.Text = "lblAltID"
        Me.lblAltID.Visible = False
        '
        'DGVAcc
        '
        Me.DGVAcc.AllowUserToAddRows = False
        Me.DGVAcc.AllowUserToDeleteRows = False
        Me.DGVAcc.AllowUserToResizeColumns = False
        Me.DGVAcc.AllowUserToResizeRows = False
        Me.DGVAcc.BackgroundColor = System.Drawing.Color.White
        Me.DGVAcc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAcc.ColumnHeadersVisible = False
        Me.DGVAcc.Location = New System.Drawing.Point(95, 354)
        Me.DGVAcc.MultiSelect = False
        Me.DGVAcc.Name = "DGVAcc"
        Me.DGVAcc.ReadOnly = True
        Me.DGVAcc.RowHeadersVisible = False
        Me.DGVAcc.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGVAcc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAcc.Size = New System.Drawing.Size(180, 328)
        Me.DGVAcc.TabIndex = 45
        Me.DGVAcc.TabStop = False
        Me.DGVAcc.Visible = False
        '
        'frm05TabsEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(507, 384)
        Me.Controls.Add(Me.DGVAcc)
        Me.Controls.Add(Me.lblAltID)
        Me.Controls.Add(Me.lblAccNr)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.lblTab)
        Me.Controls.Add(Me.DGVExtr2)
        Me.Controls.Add(Me.DGVExtr1)
        Me.Controls.Add(Me.ButExtr2)
        Me.Controls.Add(Me.CBEx2)
        Me.Controls.Add(Me.ButExtr)
        Me.Controls.Add(Me.CBEx1)
        Me.Controls.Add(Me.CBAddDate)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.TxtAccount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GBVat)
        Me.Controls.Add(Me.GBvoucher)
        Me.Controls.Add(Me.TxtOut)
        Me.Controls.Add(Me.LblOut)
        Me.Controls.Add(Me.TxtIn)
        Me.Controls.Add(Me.LblIn)
        Me.Controls.Add(Me.TxtName2)
        Me.Controls.Add(Me.LblName2)
        Me.Controls.Add(Me.TxtName1)
        Me.Controls.Add(Me.LblName1)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.lblID)
        Me.KeyPreview = True
        Me.Name = "frm05TabsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Edit"
        Me.GBvoucher.ResumeLayout(False)
        Me.GBVat.ResumeLayout(False)
        CType(Me.DGVExtr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVExtr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAcc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
