<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm03LadyBoys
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblText = New System.Windows.Forms.Label()
        Me.DGVlb = New System.Windows.Forms.DataGridView()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.butcancel = New System.Windows.Forms.Button()
        CType(Me.DGVlb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.White
        Me.lblText.Location = New System.Drawing.Point(17, 12)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(672, 34)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "lblText"
        '
        'DGVlb
        '
        Me.DGVlb.AllowUserToAddRows = False
        Me.DGVlb.AllowUserToDeleteRows = False
        Me.DGVlb.AllowUserToResizeColumns = False
        Me.DGVlb.AllowUserToResizeRows = False
        Me.DGVlb.BackgroundColor = System.Drawing.Color.Aqua
        Me.DGVlb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVlb.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.DGVlb.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGVlb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVlb.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVlb.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVlb.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVlb.EnableHeadersVisualStyles = False
        Me.DGVlb.GridColor = System.Drawing.Color.DarkGray
        Me.DGVlb.Location = New System.Drawing.Point(11, 54)
        Me.DGVlb.MultiSelect = False
        Me.DGVlb.Name = "DGVlb"
        Me.DGVlb.ReadOnly = True
        Me.DGVlb.RowHeadersVisible = False
        Me.DGVlb.RowTemplate.Height = 50
        Me.DGVlb.RowTemplate.ReadOnly = True
        Me.DGVlb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVlb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVlb.Size = New System.Drawing.Size(883, 495)
        Me.DGVlb.TabIndex = 1
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 561.0R
        Me.ReSize1.InitialHostContainerWidth = 900.0R
        Me.ReSize1.Tag = Nothing
        '
        'butcancel
        '
        Me.butcancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.butcancel.Location = New System.Drawing.Point(768, 12)
        Me.butcancel.Name = "butcancel"
        Me.butcancel.Size = New System.Drawing.Size(126, 33)
        Me.butcancel.TabIndex = 2
        Me.butcancel.Text = "butcancel"
        Me.butcancel.UseVisualStyleBackColor = False
        '
        'frm03LadyBoys
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(900, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.butcancel)
        Me.Controls.Add(Me.DGVlb)
        Me.Controls.Add(Me.lblText)
        Me.Name = "frm03LadyBoys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm03LadyBoys"
        Me.TopMost = True
        CType(Me.DGVlb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
