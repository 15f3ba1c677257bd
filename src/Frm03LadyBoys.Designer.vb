<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm03LadyBoys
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblText = New System.Windows.Forms.Label()
        Me.DGVlb = New System.Windows.Forms.DataGridView()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Butcancel = New System.Windows.Forms.Button()
        CType(Me.DGVlb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblText
        '
        Me.LblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.ForeColor = System.Drawing.Color.White
        Me.LblText.Location = New System.Drawing.Point(17, 12)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(672, 34)
        Me.LblText.TabIndex = 0
        Me.LblText.Text = "LblText"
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
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVlb.DefaultCellStyle = DataGridViewCellStyle17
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
        'Butcancel
        '
        Me.Butcancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Butcancel.Location = New System.Drawing.Point(768, 12)
        Me.Butcancel.Name = "Butcancel"
        Me.Butcancel.Size = New System.Drawing.Size(126, 33)
        Me.Butcancel.TabIndex = 2
        Me.Butcancel.Text = "Butcancel"
        Me.Butcancel.UseVisualStyleBackColor = False
        '
        'Frm03LadyBoys
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(900, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.Butcancel)
        Me.Controls.Add(Me.DGVlb)
        Me.Controls.Add(Me.LblText)
        Me.Name = "Frm03LadyBoys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm03LadyBoys"
        Me.TopMost = True
        CType(Me.DGVlb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents DGVlb As System.Windows.Forms.DataGridView
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents Butcancel As System.Windows.Forms.Button
End Class
