<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrint15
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBdetail = New System.Windows.Forms.RadioButton()
        Me.RBoverview = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBdetail)
        Me.GroupBox1.Controls.Add(Me.RBoverview)
        Me.GroupBox1.Location = New System.Drawing.Point(679, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(158, 122)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'RBdetail
        '
        Me.RBdetail.AutoSize = True
        Me.RBdetail.Location = New System.Drawing.Point(11, 70)
        Me.RBdetail.Name = "RBdetail"
        Me.RBdetail.Size = New System.Drawing.Size(65, 17)
        Me.RBdetail.TabIndex = 1
        Me.RBdetail.TabStop = True
        Me.RBdetail.Text = "RBdetail"
        Me.RBdetail.UseVisualStyleBackColor = True
        '
        'RBoverview
        '
        Me.RBoverview.AutoSize = True
        Me.RBoverview.Location = New System.Drawing.Point(11, 29)
        Me.RBoverview.Name = "RBoverview"
        Me.RBoverview.Size = New System.Drawing.Size(83, 17)
        Me.RBoverview.TabIndex = 0
        Me.RBoverview.TabStop = True
        Me.RBoverview.Text = "RBoverview"
        Me.RBoverview.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(670, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 39)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(679, 809)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(158, 34)
        Me.ButClose.TabIndex = 3
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'LblTime
        '
        Me.LblTime.Location = New System.Drawing.Point(669, 90)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(176, 20)
        Me.LblTime.TabIndex = 4
        Me.LblTime.Text = "LblTime"
        Me.LblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 863.0R
        Me.ReSize1.InitialHostContainerWidth = 850.0R
        Me.ReSize1.Tag = Nothing
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 3)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(664, 859)
        Me.ReportViewer1.TabIndex = 5
        '
        'FrmPrint15
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(850, 863)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.LblTime)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmPrint15"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Print15"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBdetail As System.Windows.Forms.RadioButton
    Friend WithEvents RBoverview As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
End Class
