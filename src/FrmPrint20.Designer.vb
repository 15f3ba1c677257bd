<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrint20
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
        Me.components = New System.ComponentModel.Container
        Me.DGVbills = New System.Windows.Forms.DataGridView
        Me.ButReopen = New System.Windows.Forms.Button
        Me.ButDelete = New System.Windows.Forms.Button
        Me.ButClose = New System.Windows.Forms.Button
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.PPC1 = New System.Windows.Forms.PrintPreviewControl
        Me.ButPrint = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        CType(Me.DGVbills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVbills
        '
        Me.DGVbills.AllowUserToAddRows = False
        Me.DGVbills.AllowUserToDeleteRows = False
        Me.DGVbills.AllowUserToResizeRows = False
        Me.DGVbills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVbills.ColumnHeadersVisible = False
        Me.DGVbills.Location = New System.Drawing.Point(424, 89)
        Me.DGVbills.MultiSelect = False
        Me.DGVbills.Name = "DGVbills"
        Me.DGVbills.ReadOnly = True
        Me.DGVbills.RowHeadersVisible = False
        Me.DGVbills.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVbills.Size = New System.Drawing.Size(186, 530)
        Me.DGVbills.TabIndex = 0
        '
        'ButReopen
        '
        Me.ButReopen.Location = New System.Drawing.Point(424, 639)
        Me.ButReopen.Name = "ButReopen"
        Me.ButReopen.Size = New System.Drawing.Size(186, 37)
        Me.ButReopen.TabIndex = 1
        Me.ButReopen.Text = "ButReopen"
        Me.ButReopen.UseVisualStyleBackColor = True
        '
        'ButDelete
        '
        Me.ButDelete.Location = New System.Drawing.Point(424, 682)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(186, 37)
        Me.ButDelete.TabIndex = 2
        Me.ButDelete.Text = "ButDelete"
        Me.ButDelete.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(424, 815)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(186, 37)
        Me.ButClose.TabIndex = 3
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 861
        Me.ReSize1.InitialHostContainerWidth = 665
        Me.ReSize1.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(375, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 63)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PPC1
        '
        Me.PPC1.AutoZoom = False
        Me.PPC1.Location = New System.Drawing.Point(2, 36)
        Me.PPC1.Name = "PPC1"
        Me.PPC1.Size = New System.Drawing.Size(387, 816)
        Me.PPC1.TabIndex = 6
        Me.PPC1.Zoom = 1
        '
        'ButPrint
        '
        Me.ButPrint.Location = New System.Drawing.Point(223, 3)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(107, 27)
        Me.ButPrint.TabIndex = 7
        Me.ButPrint.Text = "ButPrint"
        Me.ButPrint.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(211, 21)
        Me.ComboBox1.TabIndex = 8
        '
        'FrmPrint20
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(665, 861)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.PPC1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.ButReopen)
        Me.Controls.Add(Me.DGVbills)
        Me.Name = "FrmPrint20"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Print20"
        Me.TopMost = True
        CType(Me.DGVbills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVbills As System.Windows.Forms.DataGridView
    Friend WithEvents ButReopen As System.Windows.Forms.Button
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PPC1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
