<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05AdressChange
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
        Me.components = New System.ComponentModel.Container()
        Me.LblTaxID = New System.Windows.Forms.Label()
        Me.LblMail = New System.Windows.Forms.Label()
        Me.LblOrt = New System.Windows.Forms.Label()
        Me.Lblstreet = New System.Windows.Forms.Label()
        Me.Lblname2 = New System.Windows.Forms.Label()
        Me.Lblname1 = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.TxtName1 = New System.Windows.Forms.TextBox()
        Me.TxtName2 = New System.Windows.Forms.TextBox()
        Me.TxtStreet = New System.Windows.Forms.TextBox()
        Me.TxtPLZ = New System.Windows.Forms.TextBox()
        Me.TxtOrt = New System.Windows.Forms.TextBox()
        Me.TxtMail = New System.Windows.Forms.TextBox()
        Me.LblPLZ = New System.Windows.Forms.Label()
        Me.LblRegTel = New System.Windows.Forms.Label()
        Me.TxtTaxID = New System.Windows.Forms.TextBox()
        Me.TxtTel = New System.Windows.Forms.TextBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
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
        'Lblstreet
        '
        Me.Lblstreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblstreet.Location = New System.Drawing.Point(12, 62)
        Me.Lblstreet.Name = "Lblstreet"
        Me.Lblstreet.Size = New System.Drawing.Size(116, 17)
        Me.Lblstreet.TabIndex = 44
        Me.Lblstreet.Tag = ""
        Me.Lblstreet.Text = "Lblstreet"
        '
        'Lblname2
        '
        Me.Lblname2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblname2.Location = New System.Drawing.Point(12, 38)
        Me.Lblname2.Name = "Lblname2"
        Me.Lblname2.Size = New System.Drawing.Size(82, 17)
        Me.Lblname2.TabIndex = 41
        Me.Lblname2.Tag = ""
        Me.Lblname2.Text = "Lblname2"
        '
        'Lblname1
        '
        Me.Lblname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblname1.Location = New System.Drawing.Point(12, 10)
        Me.Lblname1.Name = "Lblname1"
        Me.Lblname1.Size = New System.Drawing.Size(116, 19)
        Me.Lblname1.TabIndex = 40
        Me.Lblname1.Tag = ""
        Me.Lblname1.Text = "Lblname1"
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
        'TxtName1
        '
        Me.TxtName1.Enabled = False
        Me.TxtName1.Location = New System.Drawing.Point(134, 9)
        Me.TxtName1.MaxLength = 30
        Me.TxtName1.Name = "TxtName1"
        Me.TxtName1.Size = New System.Drawing.Size(245, 20)
        Me.TxtName1.TabIndex = 54
        '
        'TxtName2
        '
        Me.TxtName2.Location = New System.Drawing.Point(134, 35)
        Me.TxtName2.MaxLength = 30
        Me.TxtName2.Name = "TxtName2"
        Me.TxtName2.Size = New System.Drawing.Size(245, 20)
        Me.TxtName2.TabIndex = 55
        '
        'TxtStreet
        '
        Me.TxtStreet.Location = New System.Drawing.Point(134, 61)
        Me.TxtStreet.MaxLength = 30
        Me.TxtStreet.Name = "TxtStreet"
        Me.TxtStreet.Size = New System.Drawing.Size(245, 20)
        Me.TxtStreet.TabIndex = 56
        '
        'TxtPLZ
        '
        Me.TxtPLZ.Location = New System.Drawing.Point(134, 86)
        Me.TxtPLZ.MaxLength = 10
        Me.TxtPLZ.Name = "TxtPLZ"
        Me.TxtPLZ.Size = New System.Drawing.Size(94, 20)
        Me.TxtPLZ.TabIndex = 57
        '
        'TxtOrt
        '
        Me.TxtOrt.Location = New System.Drawing.Point(134, 112)
        Me.TxtOrt.MaxLength = 25
        Me.TxtOrt.Name = "TxtOrt"
        Me.TxtOrt.Size = New System.Drawing.Size(205, 20)
        Me.TxtOrt.TabIndex = 58
        '
        'TxtMail
        '
        Me.TxtMail.Location = New System.Drawing.Point(508, 11)
        Me.TxtMail.MaxLength = 40
        Me.TxtMail.Name = "TxtMail"
        Me.TxtMail.Size = New System.Drawing.Size(261, 20)
        Me.TxtMail.TabIndex = 60
        '
        'LblPLZ
        '
        Me.LblPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPLZ.Location = New System.Drawing.Point(12, 89)
        Me.LblPLZ.Name = "LblPLZ"
        Me.LblPLZ.Size = New System.Drawing.Size(109, 17)
        Me.LblPLZ.TabIndex = 61
        Me.LblPLZ.Tag = ""
        Me.LblPLZ.Text = "LblPLZ"
        '
        'LblRegTel
        '
        Me.LblRegTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegTel.Location = New System.Drawing.Point(385, 64)
        Me.LblRegTel.Name = "LblRegTel"
        Me.LblRegTel.Size = New System.Drawing.Size(117, 17)
        Me.LblRegTel.TabIndex = 62
        Me.LblRegTel.Tag = ""
        Me.LblRegTel.Text = "LblRegTel"
        '
        'TxtTaxID
        '
        Me.TxtTaxID.Location = New System.Drawing.Point(508, 38)
        Me.TxtTaxID.MaxLength = 30
        Me.TxtTaxID.Name = "TxtTaxID"
        Me.TxtTaxID.Size = New System.Drawing.Size(245, 20)
        Me.TxtTaxID.TabIndex = 63
        '
        'TxtTel
        '
        Me.TxtTel.Location = New System.Drawing.Point(508, 64)
        Me.TxtTel.MaxLength = 30
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(245, 20)
        Me.TxtTel.TabIndex = 64
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnCancel.Location = New System.Drawing.Point(426, 106)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(154, 26)
        Me.BtnCancel.TabIndex = 67
        Me.BtnCancel.Text = "BtnCancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnSave.Location = New System.Drawing.Point(615, 106)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(154, 26)
        Me.BtnSave.TabIndex = 66
        Me.BtnSave.Text = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Frm05AdressChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(781, 141)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.TxtTel)
        Me.Controls.Add(Me.TxtTaxID)
        Me.Controls.Add(Me.LblRegTel)
        Me.Controls.Add(Me.LblPLZ)
        Me.Controls.Add(Me.TxtMail)
        Me.Controls.Add(Me.TxtOrt)
        Me.Controls.Add(Me.TxtPLZ)
        Me.Controls.Add(Me.TxtStreet)
        Me.Controls.Add(Me.TxtName2)
        Me.Controls.Add(Me.TxtName1)
        Me.Controls.Add(Me.LblTaxID)
        Me.Controls.Add(Me.LblMail)
        Me.Controls.Add(Me.LblOrt)
        Me.Controls.Add(Me.Lblstreet)
        Me.Controls.Add(Me.Lblname2)
        Me.Controls.Add(Me.Lblname1)
        Me.Name = "Frm05AdressChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm05AdressChange"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTaxID As System.Windows.Forms.Label
    Friend WithEvents LblMail As System.Windows.Forms.Label
    Friend WithEvents LblOrt As System.Windows.Forms.Label
    Friend WithEvents Lblstreet As System.Windows.Forms.Label
    Friend WithEvents Lblname2 As System.Windows.Forms.Label
    Friend WithEvents Lblname1 As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents LblPLZ As System.Windows.Forms.Label
    Friend WithEvents TxtMail As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrt As System.Windows.Forms.TextBox
    Friend WithEvents TxtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents TxtStreet As System.Windows.Forms.TextBox
    Friend WithEvents TxtName2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtName1 As System.Windows.Forms.TextBox
    Friend WithEvents LblRegTel As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents TxtTel As System.Windows.Forms.TextBox
    Friend WithEvents TxtTaxID As System.Windows.Forms.TextBox
End Class
