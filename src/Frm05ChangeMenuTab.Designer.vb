<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05ChangeMenuTab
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
        Me.GBtab = New System.Windows.Forms.GroupBox()
        Me.TxtTab = New System.Windows.Forms.TextBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButTab1 = New System.Windows.Forms.Button()
        Me.ButTab2 = New System.Windows.Forms.Button()
        Me.ButTab3 = New System.Windows.Forms.Button()
        Me.ButTab4 = New System.Windows.Forms.Button()
        Me.ButTab5 = New System.Windows.Forms.Button()
        Me.ButTab6 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabNr = New System.Windows.Forms.Label()
        Me.GBtab.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBtab
        '
        Me.GBtab.BackColor = System.Drawing.Color.Red
        Me.GBtab.Controls.Add(Me.TxtTab)
        Me.GBtab.Controls.Add(Me.ButCancel)
        Me.GBtab.Controls.Add(Me.ButSave)
        Me.GBtab.ForeColor = System.Drawing.Color.White
        Me.GBtab.Location = New System.Drawing.Point(0, 249)
        Me.GBtab.Name = "GBtab"
        Me.GBtab.Size = New System.Drawing.Size(287, 68)
        Me.GBtab.TabIndex = 39
        Me.GBtab.TabStop = False
        Me.GBtab.Visible = False
        '
        'TxtTab
        '
        Me.TxtTab.Location = New System.Drawing.Point(12, 23)
        Me.TxtTab.MaxLength = 20
        Me.TxtTab.Name = "TxtTab"
        Me.TxtTab.Size = New System.Drawing.Size(155, 20)
        Me.TxtTab.TabIndex = 39
        '
        'ButCancel
        '
        Me.ButCancel.BackColor = System.Drawing.Color.Silver
        Me.ButCancel.ForeColor = System.Drawing.Color.Black
        Me.ButCancel.Location = New System.Drawing.Point(176, 38)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(105, 22)
        Me.ButCancel.TabIndex = 38
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = False
        '
        'ButSave
        '
        Me.ButSave.BackColor = System.Drawing.Color.Silver
        Me.ButSave.ForeColor = System.Drawing.Color.Black
        Me.ButSave.Location = New System.Drawing.Point(176, 14)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(105, 22)
        Me.ButSave.TabIndex = 37
        Me.ButSave.Text = "ButSave"
        Me.ButSave.UseVisualStyleBackColor = False
        '
        'ButTab1
        '
        Me.ButTab1.Location = New System.Drawing.Point(61, 3)
        Me.ButTab1.Name = "ButTab1"
        Me.ButTab1.Size = New System.Drawing.Size(171, 35)
        Me.ButTab1.TabIndex = 40
        Me.ButTab1.Text = "ButTab1"
        Me.ButTab1.UseVisualStyleBackColor = True
        '
        'ButTab2
        '
        Me.ButTab2.Location = New System.Drawing.Point(61, 44)
        Me.ButTab2.Name = "ButTab2"
        Me.ButTab2.Size = New System.Drawing.Size(171, 35)
        Me.ButTab2.TabIndex = 42
        Me.ButTab2.Text = "ButTab2"
        Me.ButTab2.UseVisualStyleBackColor = True
        '
        'ButTab3
        '
        Me.ButTab3.Location = New System.Drawing.Point(61, 85)
        Me.ButTab3.Name = "ButTab3"
        Me.ButTab3.Size = New System.Drawing.Size(171, 35)
        Me.ButTab3.TabIndex = 43
        Me.ButTab3.Text = "ButTab3"
        Me.ButTab3.UseVisualStyleBackColor = True
        '
        'ButTab4
        '
        Me.ButTab4.Location = New System.Drawing.Point(61, 126)
        Me.ButTab4.Name = "ButTab4"
        Me.ButTab4.Size = New System.Drawing.Size(171, 35)
        Me.ButTab4.TabIndex = 44
        Me.ButTab4.Text = "ButTab4"
        Me.ButTab4.UseVisualStyleBackColor = True
        '
        'ButTab5
        '
        Me.ButTab5.Location = New System.Drawing.Point(61, 167)
        Me.ButTab5.Name = "ButTab5"
        Me.ButTab5.Size = New System.Drawing.Size(171, 35)
        Me.ButTab5.TabIndex = 45
        Me.ButTab5.Text = "ButTab5"
        Me.ButTab5.UseVisualStyleBackColor = True
        '
        'ButTab6
        '
        Me.ButTab6.Location = New System.Drawing.Point(61, 208)
        Me.ButTab6.Name = "ButTab6"
        Me.ButTab6.Size = New System.Drawing.Size(171, 35)
        Me.ButTab6.TabIndex = 46
        Me.ButTab6.Text = "ButTab6"
        Me.ButTab6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Silver
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(75, 266)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 36)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TabNr
        '
        Me.TabNr.AutoSize = True
        Me.TabNr.Location = New System.Drawing.Point(11, 197)
        Me.TabNr.Name = "TabNr"
        Me.TabNr.Size = New System.Drawing.Size(37, 13)
        Me.TabNr.TabIndex = 48
        Me.TabNr.Text = "TabNr"
        Me.TabNr.Visible = False
        '
        'Frm05ChangeMenuTab
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(292, 317)
        Me.Controls.Add(Me.TabNr)
        Me.Controls.Add(Me.ButTab6)
        Me.Controls.Add(Me.ButTab5)
        Me.Controls.Add(Me.ButTab4)
        Me.Controls.Add(Me.ButTab3)
        Me.Controls.Add(Me.ButTab2)
        Me.Controls.Add(Me.ButTab1)
        Me.Controls.Add(Me.GBtab)
        Me.Controls.Add(Me.Button2)
        Me.Name = "Frm05ChangeMenuTab"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software MenuTab"
        Me.GBtab.ResumeLayout(False)
        Me.GBtab.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBtab As System.Windows.Forms.GroupBox
    Friend WithEvents TxtTab As System.Windows.Forms.TextBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButTab1 As System.Windows.Forms.Button
    Friend WithEvents ButTab2 As System.Windows.Forms.Button
    Friend WithEvents ButTab6 As System.Windows.Forms.Button
    Friend WithEvents ButTab5 As System.Windows.Forms.Button
    Friend WithEvents ButTab4 As System.Windows.Forms.Button
    Friend WithEvents ButTab3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabNr As System.Windows.Forms.Label
End Class
