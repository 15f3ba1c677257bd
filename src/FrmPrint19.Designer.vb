<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrint19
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBValue = New System.Windows.Forms.RadioButton()
        Me.RBTable = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBValue)
        Me.GroupBox1.Controls.Add(Me.RBTable)
        Me.GroupBox1.Location = New System.Drawing.Point(683, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(143, 87)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'RBValue
        '
        Me.RBValue.AutoSize = True
        Me.RBValue.Location = New System.Drawing.Point(14, 51)
        Me.RBValue.Name = "RBValue"
        Me.RBValue.Size = New System.Drawing.Size(67, 17)
        Me.RBValue.TabIndex = 1
        Me.RBValue.Text = "RBValue"
        Me.RBValue.UseVisualStyleBackColor = True
        '
        'RBTable
        '
        Me.RBTable.AutoSize = True
        Me.RBTable.Location = New System.Drawing.Point(14, 19)
        Me.RBTable.Name = "RBTable"
        Me.RBTable.Size = New System.Drawing.Size(67, 17)
        Me.RBTable.TabIndex = 0
        Me.RBTable.Text = "RBTable"
        Me.RBTable.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(670, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 34)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(682, 808)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(156, 43)
        Me.ButClose.TabIndex = 5
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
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
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(664, 862)
        Me.ReportViewer1.TabIndex = 6
        '
        'FrmPrint19
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(850, 863)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmPrint19"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Print19"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBValue As System.Windows.Forms.RadioButton
    Friend WithEvents RBTable As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
End Class
