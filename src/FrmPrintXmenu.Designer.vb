<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintXmenu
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
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBrollenprinter = New System.Windows.Forms.RadioButton()
        Me.RBnormal = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.PPC1 = New System.Windows.Forms.PrintPreviewControl()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButPrint = New System.Windows.Forms.Button()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(674, 794)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(156, 43)
        Me.ButClose.TabIndex = 8
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(670, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 103)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBrollenprinter)
        Me.GroupBox1.Controls.Add(Me.RBnormal)
        Me.GroupBox1.Location = New System.Drawing.Point(675, 179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(163, 87)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'RBrollenprinter
        '
        Me.RBrollenprinter.AutoSize = True
        Me.RBrollenprinter.Location = New System.Drawing.Point(14, 51)
        Me.RBrollenprinter.Name = "RBrollenprinter"
        Me.RBrollenprinter.Size = New System.Drawing.Size(94, 17)
        Me.RBrollenprinter.TabIndex = 1
        Me.RBrollenprinter.Text = "RBrollenprinter"
        Me.RBrollenprinter.UseVisualStyleBackColor = True
        '
        'RBnormal
        '
        Me.RBnormal.AutoSize = True
        Me.RBnormal.Location = New System.Drawing.Point(14, 19)
        Me.RBnormal.Name = "RBnormal"
        Me.RBnormal.Size = New System.Drawing.Size(71, 17)
        Me.RBnormal.TabIndex = 0
        Me.RBnormal.Text = "RBnormal"
        Me.RBnormal.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(670, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 34)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'PPC1
        '
        Me.PPC1.AutoZoom = False
        Me.PPC1.Location = New System.Drawing.Point(102, 39)
        Me.PPC1.Name = "PPC1"
        Me.PPC1.Size = New System.Drawing.Size(328, 816)
        Me.PPC1.TabIndex = 11
        Me.PPC1.Visible = False
        Me.PPC1.Zoom = 1.0R
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(102, 10)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(211, 21)
        Me.ComboBox1.TabIndex = 12
        Me.ComboBox1.Visible = False
        '
        'ButPrint
        '
        Me.ButPrint.Location = New System.Drawing.Point(323, 6)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(107, 27)
        Me.ButPrint.TabIndex = 13
        Me.ButPrint.Text = "ButPrint"
        Me.ButPrint.UseVisualStyleBackColor = True
        Me.ButPrint.Visible = False
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(664, 862)
        Me.ReportViewer1.TabIndex = 9
        '
        'FrmPrintXmenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(850, 863)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.PPC1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "FrmPrintXmenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software PrintXmenu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBrollenprinter As System.Windows.Forms.RadioButton
    Friend WithEvents RBnormal As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents PPC1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
End Class
