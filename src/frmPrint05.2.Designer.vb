<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint05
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GBaccounts = New System.Windows.Forms.GroupBox()
        Me.ButRefresh = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.ButClearAll = New System.Windows.Forms.Button()
        Me.CB8081 = New System.Windows.Forms.CheckBox()
        Me.CB8080 = New System.Windows.Forms.CheckBox()
        Me.CB8075 = New System.Windows.Forms.CheckBox()
        Me.CB8070 = New System.Windows.Forms.CheckBox()
        Me.CB8065 = New System.Windows.Forms.CheckBox()
        Me.CB8060 = New System.Windows.Forms.CheckBox()
        Me.CB8055 = New System.Windows.Forms.CheckBox()
        Me.CB8050 = New System.Windows.Forms.CheckBox()
        Me.CB8045 = New System.Windows.Forms.CheckBox()
        Me.CB8040 = New System.Windows.Forms.CheckBox()
        Me.CB8035 = New System.Windows.Forms.CheckBox()
        Me.CB8030 = New System.Windows.Forms.CheckBox()
        Me.CB8025 = New System.Windows.Forms.CheckBox()
        Me.CB8020 = New System.Windows.Forms.CheckBox()
        Me.CB8015 = New System.Windows.Forms.CheckBox()
        Me.CB8010 = New System.Windows.Forms.CheckBox()
        Me.CB8005 = New System.Windows.Forms.CheckBox()
        Me.CB8000 = New System.Windows.Forms.CheckBox()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.GBaccounts.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBaccounts
        '
        Me.GBaccounts.Controls.Add(Me.ButRefresh)
        Me.GBaccounts.Controls.Add(Me.GroupBox1)
        Me.GBaccounts.Controls.Add(Me.ButClearAll)
        Me.GBaccounts.Controls.Add(Me.CB8081)
        Me.GBaccounts.Controls.Add(Me.CB8080)
        Me.GBaccounts.Controls.Add(Me.CB8075)
        Me.GBaccounts.Controls.Add(Me.CB8070)
        Me.GBaccounts.Controls.Add(Me.CB8065)
        Me.GBaccounts.Controls.Add(Me.CB8060)
        Me.GBaccounts.Controls.Add(Me.CB8055)
        Me.GBaccounts.Controls.Add(Me.CB8050)
        Me.GBaccounts.Controls.Add(Me.CB8045)
        Me.GBaccounts.Controls.Add(Me.CB8040)
        Me.GBaccounts.Controls.Add(Me.CB8035)
        Me.GBaccounts.Controls.Add(Me.CB8030)
        Me.GBaccounts.Controls.Add(Me.CB8025)
        Me.GBaccounts.Controls.Add(Me.CB8020)
        Me.GBaccounts.Controls.Add(Me.CB8015)
        Me.GBaccounts.Controls.Add(Me.CB8010)
        Me.GBaccounts.Controls.Add(Me.CB8005)
        Me.GBaccounts.Controls.Add(Me.CB8000)
        Me.GBaccounts.Location = New System.Drawing.Point(1084, 12)
        Me.GBaccounts.Name = "GBaccounts"
        Me.GBaccounts.Size = New System.Drawing.Size(161, 720)
        Me.GBaccounts.TabIndex = 1
        Me.GBaccounts.TabStop = False
        Me.GBaccounts.Text = "Accounts"
        '
        'ButRefresh
        '
        Me.ButRefresh.Location = New System.Drawing.Point(23, 687)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(120, 24)
        Me.ButRefresh.TabIndex = 20
        Me.ButRefresh.Text = "ButRefresh"
        Me.ButRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl7)
        Me.GroupBox1.Controls.Add(Me.lbl6)
        Me.GroupBox1.Controls.Add(Me.lbl5)
        Me.GroupBox1.Controls.Add(Me.lbl4)
        Me.GroupBox1.Controls.Add(Me.lbl3)
        Me.GroupBox1.Controls.Add(Me.lbl2)
        Me.GroupBox1.Controls.Add(Me.lbl1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 441)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(147, 209)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'lbl7
        '
        Me.lbl7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl7.ForeColor = System.Drawing.Color.White
        Me.lbl7.Location = New System.Drawing.Point(26, 177)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(98, 18)
        Me.lbl7.TabIndex = 6
        Me.lbl7.Text = "lbl7"
        Me.lbl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl6
        '
        Me.lbl6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl6.ForeColor = System.Drawing.Color.White
        Me.lbl6.Location = New System.Drawing.Point(26, 152)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(98, 18)
        Me.lbl6.TabIndex = 5
        Me.lbl6.Text = "lbl6"
        Me.lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl5
        '
        Me.lbl5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl5.ForeColor = System.Drawing.Color.White
        Me.lbl5.Location = New System.Drawing.Point(26, 127)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(98, 18)
        Me.lbl5.TabIndex = 4
        Me.lbl5.Text = "lbl5"
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl4
        '
        Me.lbl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl4.ForeColor = System.Drawing.Color.White
        Me.lbl4.Location = New System.Drawing.Point(26, 102)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(98, 18)
        Me.lbl4.TabIndex = 3
        Me.lbl4.Text = "lbl4"
        Me.lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3
        '
        Me.lbl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl3.ForeColor = System.Drawing.Color.White
        Me.lbl3.Location = New System.Drawing.Point(26, 77)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(98, 18)
        Me.lbl3.TabIndex = 2
        Me.lbl3.Text = "lbl3"
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2
        '
        Me.lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl2.ForeColor = System.Drawing.Color.White
        Me.lbl2.Location = New System.Drawing.Point(26, 52)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(98, 18)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "lbl2"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl1
        '
        Me.lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl1.ForeColor = System.Drawing.Color.White
        Me.lbl1.Location = New System.Drawing.Point(26, 27)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(98, 18)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "lbl1"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButClearAll
        '
        Me.ButClearAll.Location = New System.Drawing.Point(23, 656)
        Me.ButClearAll.Name = "ButClearAll"
        Me.ButClearAll.Size = New System.Drawing.Size(120, 24)
        Me.ButClearAll.TabIndex = 18
        Me.ButClearAll.Text = "ButClearAll"
        Me.ButClearAll.UseVisualStyleBackColor = True
        '
        'CB8081
        '
        Me.CB8081.AutoSize = True
        Me.CB8081.Location = New System.Drawing.Point(17, 414)
        Me.CB8081.Name = "CB8081"
        Me.CB8081.Size = New System.Drawing.Size(64, 17)
        Me.CB8081.TabIndex = 17
        Me.CB8081.Text = "CB8081"
        Me.CB8081.UseVisualStyleBackColor = True
        Me.CB8081.Visible = False
        '
        'CB8080
        '
        Me.CB8080.AutoSize = True
        Me.CB8080.Location = New System.Drawing.Point(17, 391)
        Me.CB8080.Name = "CB8080"
        Me.CB8080.Size = New System.Drawing.Size(64, 17)
        Me.CB8080.TabIndex = 16
        Me.CB8080.Text = "CB8080"
        Me.CB8080.UseVisualStyleBackColor = True
        Me.CB8080.Visible = False
        '
        'CB8075
        '
        Me.CB8075.AutoSize = True
        Me.CB8075.Location = New System.Drawing.Point(17, 368)
        Me.CB8075.Name = "CB8075"
        Me.CB8075.Size = New System.Drawing.Size(64, 17)
        Me.CB8075.TabIndex = 15
        Me.CB8075.Text = "CB8075"
        Me.CB8075.UseVisualStyleBackColor = True
        '
        'CB8070
        '
        Me.CB8070.AutoSize = True
        Me.CB8070.Location = New System.Drawing.Point(17, 345)
        Me.CB8070.Name = "CB8070"
        Me.CB8070.Size = New System.Drawing.Size(64, 17)
        Me.CB8070.TabIndex = 14
        Me.CB8070.Text = "CB8070"
        Me.CB8070.UseVisualStyleBackColor = True
        '
        'CB8065
        '
        Me.CB8065.AutoSize = True
        Me.CB8065.Location = New System.Drawing.Point(17, 322)
        Me.CB8065.Name = "CB8065"
        Me.CB8065.Size = New System.Drawing.Size(64, 17)
        Me.CB8065.TabIndex = 13
        Me.CB8065.Text = "CB8065"
        Me.CB8065.UseVisualStyleBackColor = True
        '
        'CB8060
        '
        Me.CB8060.AutoSize = True
        Me.CB8060.Location = New System.Drawing.Point(17, 299)
        Me.CB8060.Name = "CB8060"
        Me.CB8060.Size = New System.Drawing.Size(64, 17)
        Me.CB8060.TabIndex = 12
        Me.CB8060.Text = "CB8060"
        Me.CB8060.UseVisualStyleBackColor = True
        '
        'CB8055
        '
        Me.CB8055.AutoSize = True
        Me.CB8055.Location = New System.Drawing.Point(17, 276)
        Me.CB8055.Name = "CB8055"
        Me.CB8055.Size = New System.Drawing.Size(64, 17)
        Me.CB8055.TabIndex = 11
        Me.CB8055.Text = "CB8055"
        Me.CB8055.UseVisualStyleBackColor = True
        '
        'CB8050
        '
        Me.CB8050.AutoSize = True
        Me.CB8050.Location = New System.Drawing.Point(17, 253)
        Me.CB8050.Name = "CB8050"
        Me.CB8050.Size = New System.Drawing.Size(64, 17)
        Me.CB8050.TabIndex = 10
        Me.CB8050.Text = "CB8050"
        Me.CB8050.UseVisualStyleBackColor = True
        '
        'CB8045
        '
        Me.CB8045.AutoSize = True
        Me.CB8045.Location = New System.Drawing.Point(17, 230)
        Me.CB8045.Name = "CB8045"
        Me.CB8045.Size = New System.Drawing.Size(64, 17)
        Me.CB8045.TabIndex = 9
        Me.CB8045.Text = "CB8045"
        Me.CB8045.UseVisualStyleBackColor = True
        '
        'CB8040
        '
        Me.CB8040.AutoSize = True
        Me.CB8040.Location = New System.Drawing.Point(17, 207)
        Me.CB8040.Name = "CB8040"
        Me.CB8040.Size = New System.Drawing.Size(64, 17)
        Me.CB8040.TabIndex = 8
        Me.CB8040.Text = "CB8040"
        Me.CB8040.UseVisualStyleBackColor = True
        '
        'CB8035
        '
        Me.CB8035.AutoSize = True
        Me.CB8035.Location = New System.Drawing.Point(17, 184)
        Me.CB8035.Name = "CB8035"
        Me.CB8035.Size = New System.Drawing.Size(64, 17)
        Me.CB8035.TabIndex = 7
        Me.CB8035.Text = "CB8035"
        Me.CB8035.UseVisualStyleBackColor = True
        '
        'CB8030
        '
        Me.CB8030.AutoSize = True
        Me.CB8030.Location = New System.Drawing.Point(17, 161)
        Me.CB8030.Name = "CB8030"
        Me.CB8030.Size = New System.Drawing.Size(64, 17)
        Me.CB8030.TabIndex = 6
        Me.CB8030.Text = "CB8030"
        Me.CB8030.UseVisualStyleBackColor = True
        '
        'CB8025
        '
        Me.CB8025.AutoSize = True
        Me.CB8025.Location = New System.Drawing.Point(17, 138)
        Me.CB8025.Name = "CB8025"
        Me.CB8025.Size = New System.Drawing.Size(64, 17)
        Me.CB8025.TabIndex = 5
        Me.CB8025.Text = "CB8025"
        Me.CB8025.UseVisualStyleBackColor = True
        '
        'CB8020
        '
        Me.CB8020.AutoSize = True
        Me.CB8020.Location = New System.Drawing.Point(17, 115)
        Me.CB8020.Name = "CB8020"
        Me.CB8020.Size = New System.Drawing.Size(64, 17)
        Me.CB8020.TabIndex = 4
        Me.CB8020.Text = "CB8020"
        Me.CB8020.UseVisualStyleBackColor = True
        '
        'CB8015
        '
        Me.CB8015.AutoSize = True
        Me.CB8015.Location = New System.Drawing.Point(17, 92)
        Me.CB8015.Name = "CB8015"
        Me.CB8015.Size = New System.Drawing.Size(64, 17)
        Me.CB8015.TabIndex = 3
        Me.CB8015.Text = "CB8015"
        Me.CB8015.UseVisualStyleBackColor = True
        '
        'CB8010
        '
        Me.CB8010.AutoSize = True
        Me.CB8010.Location = New System.Drawing.Point(17, 69)
        Me.CB8010.Name = "CB8010"
        Me.CB8010.Size = New System.Drawing.Size(64, 17)
        Me.CB8010.TabIndex = 2
        Me.CB8010.Text = "CB8010"
        Me.CB8010.UseVisualStyleBackColor = True
        '
        'CB8005
        '
        Me.CB8005.AutoSize = True
        Me.CB8005.Location = New System.Drawing.Point(17, 46)
        Me.CB8005.Name = "CB8005"
        Me.CB8005.Size = New System.Drawing.Size(64, 17)
        Me.CB8005.TabIndex = 1
        Me.CB8005.Text = "CB8005"
        Me.CB8005.UseVisualStyleBackColor = True
        '
        'CB8000
        '
        Me.CB8000.AutoSize = True
        Me.CB8000.Location = New System.Drawing.Point(17, 23)
        Me.CB8000.Name = "CB8000"
        Me.CB8000.Size = New System.Drawing.Size(64, 17)
        Me.CB8000.TabIndex = 0
        Me.CB8000.Text = "CB8000"
        Me.CB8000.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(1101, 746)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(138, 41)
        Me.ButClose.TabIndex = 2
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 799.0R
        Me.ReSize1.InitialHostContainerWidth = 1257.0R
        Me.ReSize1.Tag = Nothing
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(1078, 799)
        Me.ReportViewer1.TabIndex = 3
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        '
        'frmPrint05
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1257, 799)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.GBaccounts)
        Me.Name = "frmPrint05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Print05"
        Me.GBaccounts.ResumeLayout(False)
        Me.GBaccounts.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
