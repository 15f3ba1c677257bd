<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05Barfine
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
        Me.ButSave = New System.Windows.Forms.Button()
        Me.Lblframe = New System.Windows.Forms.Label()
        Me.LblFine1 = New System.Windows.Forms.Label()
        Me.LblFine2 = New System.Windows.Forms.Label()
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
        'Lblframe
        '
        Me.Lblframe.AutoSize = True
        Me.Lblframe.Location = New System.Drawing.Point(12, 9)
        Me.Lblframe.Name = "Lblframe"
        Me.Lblframe.Size = New System.Drawing.Size(43, 13)
        Me.Lblframe.TabIndex = 1
        Me.Lblframe.Text = "Lblframe"
        '
        'LblFine1
        '
        Me.LblFine1.AutoSize = True
        Me.LblFine1.Location = New System.Drawing.Point(112, 9)
        Me.LblFine1.Name = "LblFine1"
        Me.LblFine1.Size = New System.Drawing.Size(43, 13)
        Me.LblFine1.TabIndex = 2
        Me.LblFine1.Text = "LblFine1"
        '
        'LblFine2
        '
        Me.LblFine2.AutoSize = True
        Me.LblFine2.Location = New System.Drawing.Point(209, 9)
        Me.LblFine2.Name = "LblFine2"
        Me.LblFine2.Size = New System.Drawing.Size(43, 13)
        Me.LblFine2.TabIndex = 3
        Me.LblFine2.Text = "LblFine2"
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
        'Frm05Barfine
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(306, 92)
        Me.Controls.Add(Me.TBfine2)
        Me.Controls.Add(Me.TBfine1)
        Me.Controls.Add(Me.TBframe)
        Me.Controls.Add(Me.LblFine2)
        Me.Controls.Add(Me.LblFine1)
        Me.Controls.Add(Me.Lblframe)
        Me.Controls.Add(Me.ButSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "Frm05Barfine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Fine"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents Lblframe As System.Windows.Forms.Label
    Friend WithEvents LblFine1 As System.Windows.Forms.Label
    Friend WithEvents LblFine2 As System.Windows.Forms.Label
    Friend WithEvents TBframe As System.Windows.Forms.TextBox
    Friend WithEvents TBfine1 As System.Windows.Forms.TextBox
    Friend WithEvents TBfine2 As System.Windows.Forms.TextBox
End Class
