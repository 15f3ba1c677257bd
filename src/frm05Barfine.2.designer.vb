<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm05Barfine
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
        Me.ButSave = New System.Windows.Forms.Button()
        Me.lblframe = New System.Windows.Forms.Label()
        Me.lblFine1 = New System.Windows.Forms.Label()
        Me.lblFine2 = New System.Windows.Forms.Label()
        Me.TBframe = New System.Windows.Forms.TextBox()
        Me.TBfine1 = New System.Windows.Forms.TextBox()
        Me.TBfine2 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButSave.Location = New System.Drawing.Point(154, 51)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(142, 29)
        Me.ButSave.TabIndex = 0
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'lblframe
        '
        Me.lblframe.AutoSize = True
        Me.lblframe.Location = New System.Drawing.Point(12, 9)
        Me.lblframe.Name = "lblframe"
        Me.lblframe.Size = New System.Drawing.Size(43, 13)
        Me.lblframe.TabIndex = 1
        Me.lblframe.Text = "lblframe"
        '
        'lblFine1
        '
        Me.lblFine1.AutoSize = True
        Me.lblFine1.Location = New System.Drawing.Point(112, 9)
        Me.lblFine1.Name = "lblFine1"
        Me.lblFine1.Size = New System.Drawing.Size(43, 13)
        Me.lblFine1.TabIndex = 2
        Me.lblFine1.Text = "lblFine1"
        '
        'lblFine2
        '
        Me.lblFine2.AutoSize = True
        Me.lblFine2.Location = New System.Drawing.Point(209, 9)
        Me.lblFine2.Name = "lblFine2"
        Me.lblFine2.Size = New System.Drawing.Size(43, 13)
        Me.lblFine2.TabIndex = 3
        Me.lblFine2.Text = "lblFine2"
        '
        'TBframe
        '
        Me.TBframe.Location = New System.Drawing.Point(15, 25)
        Me.TBframe.MaxLength = 10
        Me.TBframe.Name = "TBframe"
        Me.TBframe.Size = New System.Drawing.Size(84, 20)
        Me.TBframe.TabIndex = 4
        '
        'TBfine1
        '
        Me.TBfine1.Location = New System.Drawing.Point(115, 25)
        Me.TBfine1.MaxLength = 6
        Me.TBfine1.Name = "TBfine1"
        Me.TBfine1.Size = New System.Drawing.Size(84, 20)
        Me.TBfine1.TabIndex = 5
        '
        'TBfine2
        '
        Me.TBfine2.Location = New System.Drawing.Point(212, 25)
        Me.TBfine2.MaxLength = 6
        Me.TBfine2.Name = "TBfine2"
        Me.TBfine2.Size = New System.Drawing.Size(84, 20)
        Me.TBfine2.TabIndex = 6
        '
        'frm05Barfine
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(306, 92)
        Me.Controls.Add(Me.TBfine2)
        Me.Controls.Add(Me.TBfine1)
        Me.Controls.Add(Me.TBframe)
        Me.Controls.Add(Me.lblFine2)
        Me.Controls.Add(Me.lblFine1)
        Me.Controls.Add(Me.lblframe)
        Me.Controls.Add(Me.ButSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frm05Barfine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Fine"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
