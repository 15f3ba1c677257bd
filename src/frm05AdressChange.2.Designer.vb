<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm05AdressChange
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
        Me.LblTaxID = New System.Windows.Forms.Label()
        Me.LblMail = New System.Windows.Forms.Label()
        Me.LblOrt = New System.Windows.Forms.Label()
        Me.lblstreet = New System.Windows.Forms.Label()
        Me.lblname2 = New System.Windows.Forms.Label()
        Me.lblname1 = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.lblRegTel = New System.Windows.Forms.Label()
        Me.txtTaxID = New System.Windows.Forms.TextBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTaxID
        '
        Me.LblTaxID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxID.Location = New System.Drawing.Point(385, 38)
        Me.LblTaxID.Name = "LblTaxID"
        Me.LblTaxID.Size = New System.Drawing.Size(117, 17)
        Me.LblTaxID.TabIndex = 47
        Me.LblTaxID.Tag = ""
        Me.LblTaxID.Text = "LblTaxID"
        '
        'LblMail
        '
        Me.LblMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMail.Location = New System.Drawing.Point(385, 12)
        Me.LblMail.Name = "LblMail"
        Me.LblMail.Size = New System.Drawing.Size(117, 17)
        Me.LblMail.TabIndex = 46
        Me.LblMail.Tag = ""
        Me.LblMail.Text = "LblMail"
        '
        'LblOrt
        '
        Me.LblOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrt.Location = New System.Drawing.Point(12, 115)
        Me.LblOrt.Name = "LblOrt"
        Me.LblOrt.Size = New System.Drawing.Size(109, 17)
        Me.LblOrt.TabIndex = 45
        Me.LblOrt.Tag = ""
        Me.LblOrt.Text = "LblOrt"
        '
        'lblstreet
        '
        Me.lblstreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstreet.Location = New System.Drawing.Point(12, 62)
        Me.lblstreet.Name = "lblstreet"
        Me.lblstreet.Size = New System.Drawing.Size(116, 17)
        Me.lblstreet.TabIndex = 44
        Me.lblstreet.Tag = ""
        Me.lblstreet.Text = "lblstreet"
        '
        'lblname2
        '
        Me.lblname2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname2.Location = New System.Drawing.Point(12, 38)
        Me.lblname2.Name = "lblname2"
        Me.lblname2.Size = New System.Drawing.Size(82, 17)
        Me.lblname2.TabIndex = 41
        Me.lblname2.Tag = ""
        Me.lblname2.Text = "lblname2"
        '
        'lblname1
        '
        Me.lblname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname1.Location = New System.Drawing.Point(12, 10)
        Me.lblname1.Name = "lblname1"
        Me.lblname1.Size = New System.Drawing.Size(116, 19)
        Me.lblname1.TabIndex = 40
        Me.lblname1.Tag = ""
        Me.lblname1.Text = "lblname1"
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 141.0R
        Me.ReSize1.InitialHostContainerWidth = 781.0R
        Me.ReSize1.Tag = Nothing
        '
        'txtName1
        '
        Me.txtName1.Enabled = False
        Me.txtName1.Location = New System.Drawing.Point(134, 9)
        Me.txtName1.MaxLength = 30
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(245, 20)
        Me.txtName1.TabIndex = 54
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(134, 35)
        Me.txtName2.MaxLength = 30
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(245, 20)
        Me.txtName2.TabIndex = 55
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(134, 61)
        Me.txtStreet.MaxLength = 30
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(245, 20)
        Me.txtStreet.TabIndex = 56
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(134, 86)
        Me.txtPLZ.MaxLength = 10
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(94, 20)
        Me.txtPLZ.TabIndex = 57
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(134, 112)
        Me.txtOrt.MaxLength = 25
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(205, 20)
        Me.txtOrt.TabIndex = 58
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(508, 11)
        Me.txtMail.MaxLength = 40
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(261, 20)
        Me.txtMail.TabIndex = 60
        '
        'lblPLZ
        '
        Me.lblPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLZ.Location = New System.Drawing.Point(12, 89)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(109, 17)
        Me.lblPLZ.TabIndex = 61
        Me.lblPLZ.Tag = ""
        Me.lblPLZ.Text = "lblPLZ"
        '
        'lblRegTel
        '
        Me.lblRegTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegTel.Location = New System.Drawing.Point(385, 64)
        Me.lblRegTel.Name = "lblRegTel"
        Me.lblRegTel.Size = New System.Drawing.Size(117, 17)
        Me.lblRegTel.TabIndex = 62
        Me.lblRegTel.Tag = ""
        Me.lblRegTel.Text = "lblRegTel"
        '
        'txtTaxID
        '
        Me.txtTaxID.Location = New System.Drawing.Point(508, 38)
        Me.txtTaxID.MaxLength = 30
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(245, 20)
        Me.txtTaxID.TabIndex = 63
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(508, 64)
        Me.txtTel.MaxLength = 30
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(245, 20)
        Me.txtTel.TabIndex = 64
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnCancel.Location = New System.Drawing.Point(426, 106)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(154, 26)
        Me.btnCancel.TabIndex = 67
        Me.btnCancel.Text = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSave.Location = New System.Drawing.Point(615, 106)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(154, 26)
        Me.btnSave.TabIndex = 66
        Me.btnSave.Text = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frm05AdressChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(781, 141)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.txtTaxID)
        Me.Controls.Add(Me.lblRegTel)
        Me.Controls.Add(Me.lblPLZ)
        Me.Controls.Add(Me.txtMail)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.LblTaxID)
        Me.Controls.Add(Me.LblMail)
        Me.Controls.Add(Me.LblOrt)
        Me.Controls.Add(Me.lblstreet)
        Me.Controls.Add(Me.lblname2)
        Me.Controls.Add(Me.lblname1)
        Me.Name = "frm05AdressChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm05AdressChange"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
