<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm01SelPersonTime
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblUeberschrift = New System.Windows.Forms.Label()
        Me.LblPresent = New System.Windows.Forms.Label()
        Me.BtCancel = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblHallo = New System.Windows.Forms.Label()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.LblName = New System.Windows.Forms.Label()
        Me.TimerUnload = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(881, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(110, 102)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'LblUeberschrift
        '
        Me.LblUeberschrift.BackColor = System.Drawing.Color.Black
        Me.LblUeberschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUeberschrift.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblUeberschrift.Location = New System.Drawing.Point(11, 0)
        Me.LblUeberschrift.Name = "LblUeberschrift"
        Me.LblUeberschrift.Size = New System.Drawing.Size(697, 45)
        Me.LblUeberschrift.TabIndex = 16
        Me.LblUeberschrift.Tag = "TKSelTimeRec"
        Me.LblUeberschrift.Text = "LblUeberschrift"
        Me.LblUeberschrift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPresent
        '
        Me.LblPresent.BackColor = System.Drawing.Color.Black
        Me.LblPresent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPresent.ForeColor = System.Drawing.Color.Red
        Me.LblPresent.Location = New System.Drawing.Point(680, 15)
        Me.LblPresent.Name = "LblPresent"
        Me.LblPresent.Size = New System.Drawing.Size(183, 21)
        Me.LblPresent.TabIndex = 17
        Me.LblPresent.Tag = "TKRot"
        Me.LblPresent.Text = "LblPresent"
        Me.LblPresent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtCancel
        '
        Me.BtCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtCancel.Location = New System.Drawing.Point(871, 484)
        Me.BtCancel.Name = "BtCancel"
        Me.BtCancel.Size = New System.Drawing.Size(133, 41)
        Me.BtCancel.TabIndex = 1
        Me.BtCancel.Tag = "j002"
        Me.BtCancel.Text = "BtCancel"
        Me.BtCancel.UseVisualStyleBackColor = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 537.0R
        Me.ReSize1.InitialHostContainerWidth = 1008.0R
        Me.ReSize1.Tag = Nothing
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersVisible = False
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.Location = New System.Drawing.Point(12, 37)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(847, 488)
        Me.DGV1.TabIndex = 19
        Me.DGV1.TabStop = False
        '
        'Column1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'LblHallo
        '
        Me.LblHallo.BackColor = System.Drawing.Color.Black
        Me.LblHallo.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHallo.ForeColor = System.Drawing.Color.White
        Me.LblHallo.Location = New System.Drawing.Point(162, 186)
        Me.LblHallo.Name = "LblHallo"
        Me.LblHallo.Size = New System.Drawing.Size(576, 44)
        Me.LblHallo.TabIndex = 20
        Me.LblHallo.Text = "LblHallo"
        Me.LblHallo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblHallo.Visible = False
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.Black
        Me.LblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime.ForeColor = System.Drawing.Color.White
        Me.LblTime.Location = New System.Drawing.Point(162, 313)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(576, 44)
        Me.LblTime.TabIndex = 21
        Me.LblTime.Text = "LblTime"
        Me.LblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblTime.Visible = False
        '
        'LblName
        '
        Me.LblName.BackColor = System.Drawing.Color.Black
        Me.LblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.ForeColor = System.Drawing.Color.White
        Me.LblName.Location = New System.Drawing.Point(279, 246)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(337, 44)
        Me.LblName.TabIndex = 22
        Me.LblName.Text = "LblName"
        Me.LblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblName.Visible = False
        '
        'TimerUnload
        '
        Me.TimerUnload.Interval = 5000
        '
        'Frm01SelPersonTime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1008, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.LblTime)
        Me.Controls.Add(Me.LblHallo)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtCancel)
        Me.Controls.Add(Me.LblPresent)
        Me.Controls.Add(Me.LblUeberschrift)
        Me.Controls.Add(Me.PictureBox2)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm01SelPersonTime"
        Me.Text = "Frm01SelPersonTime"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblUeberschrift As System.Windows.Forms.Label
    Friend WithEvents LblPresent As System.Windows.Forms.Label
    Friend WithEvents BtCancel As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents LblHallo As System.Windows.Forms.Label
    Friend WithEvents TimerUnload As System.Windows.Forms.Timer
End Class
