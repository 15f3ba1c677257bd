<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05Tisch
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
        Me.ButTableSave = New System.Windows.Forms.Button()
        Me.ButTableCanc = New System.Windows.Forms.Button()
        Me.TxtTable = New System.Windows.Forms.TextBox()
        Me.LblID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButTableSave
        '
        Me.ButTableSave.BackColor = System.Drawing.Color.Silver
        Me.ButTableSave.Location = New System.Drawing.Point(12, 104)
        Me.ButTableSave.Name = "ButTableSave"
        Me.ButTableSave.Size = New System.Drawing.Size(131, 35)
        Me.ButTableSave.TabIndex = 1
        Me.ButTableSave.Tag = "b002"
        Me.ButTableSave.Text = "ButTableSave"
        Me.ButTableSave.UseVisualStyleBackColor = False
        '
        'ButTableCanc
        '
        Me.ButTableCanc.BackColor = System.Drawing.Color.Silver
        Me.ButTableCanc.Location = New System.Drawing.Point(163, 104)
        Me.ButTableCanc.Name = "ButTableCanc"
        Me.ButTableCanc.Size = New System.Drawing.Size(131, 35)
        Me.ButTableCanc.TabIndex = 2
        Me.ButTableCanc.Tag = "b004"
        Me.ButTableCanc.Text = "ButTableCanc"
        Me.ButTableCanc.UseVisualStyleBackColor = False
        '
        'TxtTable
        '
        Me.TxtTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTable.Location = New System.Drawing.Point(144, 49)
        Me.TxtTable.MaxLength = 7
        Me.TxtTable.Name = "TxtTable"
        Me.TxtTable.Size = New System.Drawing.Size(129, 26)
        Me.TxtTable.TabIndex = 0
        Me.TxtTable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblID
        '
        Me.LblID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblID.Location = New System.Drawing.Point(38, 49)
        Me.LblID.Name = "LblID"
        Me.LblID.Size = New System.Drawing.Size(74, 26)
        Me.LblID.TabIndex = 44
        Me.LblID.Text = "LblID"
        Me.LblID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(38, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 19)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(118, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 19)
        Me.Label2.TabIndex = 46
        Me.Label2.Tag = "k004"
        Me.Label2.Text = "ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frm05Tisch
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(307, 151)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblID)
        Me.Controls.Add(Me.TxtTable)
        Me.Controls.Add(Me.ButTableCanc)
        Me.Controls.Add(Me.ButTableSave)
        Me.KeyPreview = True
        Me.Name = "Frm05Tisch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Table"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents TxtTable As System.Windows.Forms.TextBox
    Friend WithEvents ButTableCanc As System.Windows.Forms.Button
    Friend WithEvents ButTableSave As System.Windows.Forms.Button
End Class
