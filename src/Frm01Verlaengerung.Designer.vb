<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm01Verlaengerung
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
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButFreischalten = New System.Windows.Forms.Button
        Me.ButPay = New System.Windows.Forms.Button
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TBcode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButCancel.Location = New System.Drawing.Point(478, 217)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(148, 39)
        Me.ButCancel.TabIndex = 0
        Me.ButCancel.Tag = "b004"
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'ButFreischalten
        '
        Me.ButFreischalten.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButFreischalten.Location = New System.Drawing.Point(313, 217)
        Me.ButFreischalten.Name = "ButFreischalten"
        Me.ButFreischalten.Size = New System.Drawing.Size(148, 39)
        Me.ButFreischalten.TabIndex = 1
        Me.ButFreischalten.Tag = "v10"
        Me.ButFreischalten.Text = "ButFreischalten"
        Me.ButFreischalten.UseVisualStyleBackColor = False
        '
        'ButPay
        '
        Me.ButPay.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButPay.Location = New System.Drawing.Point(140, 217)
        Me.ButPay.Name = "ButPay"
        Me.ButPay.Size = New System.Drawing.Size(148, 39)
        Me.ButPay.TabIndex = 2
        Me.ButPay.Tag = "v9"
        Me.ButPay.Text = "ButPay"
        Me.ButPay.UseVisualStyleBackColor = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.keyboard
        Me.PictureBox6.Location = New System.Drawing.Point(26, 216)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(92, 40)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 47
        Me.PictureBox6.TabStop = False
        '
        'TBcode
        '
        Me.TBcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBcode.Location = New System.Drawing.Point(162, 141)
        Me.TBcode.Name = "TBcode"
        Me.TBcode.Size = New System.Drawing.Size(322, 26)
        Me.TBcode.TabIndex = 48
        Me.TBcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-1, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(656, 20)
        Me.Label1.TabIndex = 49
        Me.Label1.Tag = "v11"
        Me.Label1.Text = "code hier eingeben"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(-1, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(656, 36)
        Me.Label2.TabIndex = 50
        Me.Label2.Tag = "v12"
        Me.Label2.Text = "Zahlen Sie"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(-1, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(656, 36)
        Me.Label3.TabIndex = 51
        Me.Label3.Tag = "v13"
        Me.Label3.Text = "Erhalten Sie"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(-1, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(656, 36)
        Me.Label4.TabIndex = 52
        Me.Label4.Tag = ""
        Me.Label4.Text = "http://www.vendor.example"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm01Verlaengerung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkRed
        Me.ClientSize = New System.Drawing.Size(656, 285)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBcode)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.ButPay)
        Me.Controls.Add(Me.ButFreischalten)
        Me.Controls.Add(Me.ButCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "Frm01Verlaengerung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm01Verlaengerung"
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButFreischalten As System.Windows.Forms.Button
    Friend WithEvents ButPay As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents TBcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
