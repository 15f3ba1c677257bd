<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05ChangeLangu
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonJapan = New System.Windows.Forms.Button()
        Me.ButtonKorea = New System.Windows.Forms.Button()
        Me.ButtonArabic = New System.Windows.Forms.Button()
        Me.ButtonChina = New System.Windows.Forms.Button()
        Me.ButtonHolland = New System.Windows.Forms.Button()
        Me.ButtonSerb = New System.Windows.Forms.Button()
        Me.ButtonRussian = New System.Windows.Forms.Button()
        Me.ButtonTurk = New System.Windows.Forms.Button()
        Me.ButtonThai = New System.Windows.Forms.Button()
        Me.ButtonSweden = New System.Windows.Forms.Button()
        Me.ButtonNorge = New System.Windows.Forms.Button()
        Me.ButtonItali = New System.Windows.Forms.Button()
        Me.ButtonFrance = New System.Windows.Forms.Button()
        Me.ButtonPort = New System.Windows.Forms.Button()
        Me.ButtonSpain = New System.Windows.Forms.Button()
        Me.ButtonDeu = New System.Windows.Forms.Button()
        Me.ButtonEng = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(785, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Language"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonJapan
        '
        Me.ButtonJapan.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonJapan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonJapan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJapan.ForeColor = System.Drawing.Color.Black
        Me.ButtonJapan.Image = My.Resources.Resources.Japan_Yen_
        Me.ButtonJapan.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonJapan.Location = New System.Drawing.Point(600, 342)
        Me.ButtonJapan.Name = "ButtonJapan"
        Me.ButtonJapan.Size = New System.Drawing.Size(132, 70)
        Me.ButtonJapan.TabIndex = 17
        Me.ButtonJapan.Text = "Japan"
        Me.ButtonJapan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonJapan.UseVisualStyleBackColor = False
        '
        'ButtonKorea
        '
        Me.ButtonKorea.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonKorea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonKorea.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKorea.ForeColor = System.Drawing.Color.Black
        Me.ButtonKorea.Image = My.Resources.Resources.SouthKorea_Won_
        Me.ButtonKorea.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonKorea.Location = New System.Drawing.Point(600, 246)
        Me.ButtonKorea.Name = "ButtonKorea"
        Me.ButtonKorea.Size = New System.Drawing.Size(132, 70)
        Me.ButtonKorea.TabIndex = 16
        Me.ButtonKorea.Text = "Korea"
        Me.ButtonKorea.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonKorea.UseVisualStyleBackColor = False
        '
        'ButtonArabic
        '
        Me.ButtonArabic.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonArabic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonArabic.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonArabic.ForeColor = System.Drawing.Color.Black
        Me.ButtonArabic.Image = My.Resources.Resources.saudi_arabien
        Me.ButtonArabic.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonArabic.Location = New System.Drawing.Point(600, 150)
        Me.ButtonArabic.Name = "ButtonArabic"
        Me.ButtonArabic.Size = New System.Drawing.Size(132, 70)
        Me.ButtonArabic.TabIndex = 15
        Me.ButtonArabic.Text = "Arabic"
        Me.ButtonArabic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonArabic.UseVisualStyleBackColor = False
        '
        'ButtonChina
        '
        Me.ButtonChina.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonChina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonChina.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonChina.ForeColor = System.Drawing.Color.Black
        Me.ButtonChina.Image = My.Resources.Resources.china_yuan_
        Me.ButtonChina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonChina.Location = New System.Drawing.Point(631, 60)
        Me.ButtonChina.Name = "ButtonChina"
        Me.ButtonChina.Size = New System.Drawing.Size(132, 70)
        Me.ButtonChina.TabIndex = 14
        Me.ButtonChina.Text = "China"
        Me.ButtonChina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonChina.UseVisualStyleBackColor = False
        '
        'ButtonHolland
        '
        Me.ButtonHolland.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonHolland.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonHolland.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonHolland.ForeColor = System.Drawing.Color.Black
        Me.ButtonHolland.Image = My.Resources.Resources.niederlande
        Me.ButtonHolland.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonHolland.Location = New System.Drawing.Point(474, 60)
        Me.ButtonHolland.Name = "ButtonHolland"
        Me.ButtonHolland.Size = New System.Drawing.Size(132, 70)
        Me.ButtonHolland.TabIndex = 13
        Me.ButtonHolland.Text = "Netherlands"
        Me.ButtonHolland.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonHolland.UseVisualStyleBackColor = False
        '
        'ButtonSerb
        '
        Me.ButtonSerb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonSerb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSerb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSerb.ForeColor = System.Drawing.Color.Black
        Me.ButtonSerb.Image = My.Resources.Resources.Serbian
        Me.ButtonSerb.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSerb.Location = New System.Drawing.Point(429, 342)
        Me.ButtonSerb.Name = "ButtonSerb"
        Me.ButtonSerb.Size = New System.Drawing.Size(132, 70)
        Me.ButtonSerb.TabIndex = 12
        Me.ButtonSerb.Text = "Serbian"
        Me.ButtonSerb.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSerb.UseVisualStyleBackColor = False
        '
        'ButtonRussian
        '
        Me.ButtonRussian.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRussian.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRussian.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRussian.ForeColor = System.Drawing.Color.Black
        Me.ButtonRussian.Image = My.Resources.Resources.Russia_Rubel_
        Me.ButtonRussian.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRussian.Location = New System.Drawing.Point(429, 246)
        Me.ButtonRussian.Name = "ButtonRussian"
        Me.ButtonRussian.Size = New System.Drawing.Size(132, 70)
        Me.ButtonRussian.TabIndex = 11
        Me.ButtonRussian.Text = "Russian"
        Me.ButtonRussian.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonRussian.UseVisualStyleBackColor = False
        '
        'ButtonTurk
        '
        Me.ButtonTurk.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonTurk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonTurk.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTurk.ForeColor = System.Drawing.Color.Black
        Me.ButtonTurk.Image = My.Resources.Resources.Turkey_Lira_
        Me.ButtonTurk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonTurk.Location = New System.Drawing.Point(429, 150)
        Me.ButtonTurk.Name = "ButtonTurk"
        Me.ButtonTurk.Size = New System.Drawing.Size(132, 70)
        Me.ButtonTurk.TabIndex = 10
        Me.ButtonTurk.Text = "Turkey"
        Me.ButtonTurk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonTurk.UseVisualStyleBackColor = False
        '
        'ButtonThai
        '
        Me.ButtonThai.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonThai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonThai.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonThai.ForeColor = System.Drawing.Color.Black
        Me.ButtonThai.Image = My.Resources.Resources.Thailand
        Me.ButtonThai.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonThai.Location = New System.Drawing.Point(311, 60)
        Me.ButtonThai.Name = "ButtonThai"
        Me.ButtonThai.Size = New System.Drawing.Size(132, 70)
        Me.ButtonThai.TabIndex = 9
        Me.ButtonThai.Text = "Thailand"
        Me.ButtonThai.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonThai.UseVisualStyleBackColor = False
        '
        'ButtonSweden
        '
        Me.ButtonSweden.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonSweden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSweden.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSweden.ForeColor = System.Drawing.Color.Black
        Me.ButtonSweden.Image = My.Resources.Resources.Sweden_Krone_
        Me.ButtonSweden.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSweden.Location = New System.Drawing.Point(242, 342)
        Me.ButtonSweden.Name = "ButtonSweden"
        Me.ButtonSweden.Size = New System.Drawing.Size(132, 70)
        Me.ButtonSweden.TabIndex = 8
        Me.ButtonSweden.Text = "Sweden"
        Me.ButtonSweden.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSweden.UseVisualStyleBackColor = False
        '
        'ButtonNorge
        '
        Me.ButtonNorge.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonNorge.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonNorge.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNorge.ForeColor = System.Drawing.Color.Black
        Me.ButtonNorge.Image = My.Resources.Resources.Norway_Krone_
        Me.ButtonNorge.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonNorge.Location = New System.Drawing.Point(242, 246)
        Me.ButtonNorge.Name = "ButtonNorge"
        Me.ButtonNorge.Size = New System.Drawing.Size(132, 70)
        Me.ButtonNorge.TabIndex = 7
        Me.ButtonNorge.Text = "Norway"
        Me.ButtonNorge.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonNorge.UseVisualStyleBackColor = False
        '
        'ButtonItali
        '
        Me.ButtonItali.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonItali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItali.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonItali.ForeColor = System.Drawing.Color.Black
        Me.ButtonItali.Image = My.Resources.Resources.Italy
        Me.ButtonItali.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonItali.Location = New System.Drawing.Point(242, 150)
        Me.ButtonItali.Name = "ButtonItali"
        Me.ButtonItali.Size = New System.Drawing.Size(132, 70)
        Me.ButtonItali.TabIndex = 6
        Me.ButtonItali.Text = "Italy"
        Me.ButtonItali.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonItali.UseVisualStyleBackColor = False
        '
        'ButtonFrance
        '
        Me.ButtonFrance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonFrance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonFrance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFrance.ForeColor = System.Drawing.Color.Black
        Me.ButtonFrance.Image = My.Resources.Resources.France
        Me.ButtonFrance.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonFrance.Location = New System.Drawing.Point(162, 60)
        Me.ButtonFrance.Name = "ButtonFrance"
        Me.ButtonFrance.Size = New System.Drawing.Size(132, 70)
        Me.ButtonFrance.TabIndex = 5
        Me.ButtonFrance.Text = "France"
        Me.ButtonFrance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonFrance.UseVisualStyleBackColor = False
        '
        'ButtonPort
        '
        Me.ButtonPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonPort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPort.ForeColor = System.Drawing.Color.Black
        Me.ButtonPort.Image = My.Resources.Resources.brasilien
        Me.ButtonPort.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPort.Location = New System.Drawing.Point(62, 342)
        Me.ButtonPort.Name = "ButtonPort"
        Me.ButtonPort.Size = New System.Drawing.Size(132, 70)
        Me.ButtonPort.TabIndex = 4
        Me.ButtonPort.Text = "Portugal"
        Me.ButtonPort.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonPort.UseVisualStyleBackColor = False
        '
        'ButtonSpain
        '
        Me.ButtonSpain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonSpain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSpain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpain.ForeColor = System.Drawing.Color.Black
        Me.ButtonSpain.Image = My.Resources.Resources.panama
        Me.ButtonSpain.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSpain.Location = New System.Drawing.Point(62, 246)
        Me.ButtonSpain.Name = "ButtonSpain"
        Me.ButtonSpain.Size = New System.Drawing.Size(132, 70)
        Me.ButtonSpain.TabIndex = 3
        Me.ButtonSpain.Text = "Spain"
        Me.ButtonSpain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSpain.UseVisualStyleBackColor = False
        '
        'ButtonDeu
        '
        Me.ButtonDeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonDeu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeu.ForeColor = System.Drawing.Color.Black
        Me.ButtonDeu.Image = My.Resources.Resources.German
        Me.ButtonDeu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDeu.Location = New System.Drawing.Point(62, 150)
        Me.ButtonDeu.Name = "ButtonDeu"
        Me.ButtonDeu.Size = New System.Drawing.Size(132, 70)
        Me.ButtonDeu.TabIndex = 2
        Me.ButtonDeu.Text = "Germany"
        Me.ButtonDeu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonDeu.UseVisualStyleBackColor = False
        '
        'ButtonEng
        '
        Me.ButtonEng.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonEng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonEng.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEng.ForeColor = System.Drawing.Color.Black
        Me.ButtonEng.Image = My.Resources.Resources.grossbritannien
        Me.ButtonEng.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonEng.Location = New System.Drawing.Point(12, 60)
        Me.ButtonEng.Name = "ButtonEng"
        Me.ButtonEng.Size = New System.Drawing.Size(132, 70)
        Me.ButtonEng.TabIndex = 1
        Me.ButtonEng.Text = "English"
        Me.ButtonEng.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonEng.UseVisualStyleBackColor = False
        '
        'Frm05ChangeLangu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(784, 459)
        Me.Controls.Add(Me.ButtonJapan)
        Me.Controls.Add(Me.ButtonKorea)
        Me.Controls.Add(Me.ButtonArabic)
        Me.Controls.Add(Me.ButtonChina)
        Me.Controls.Add(Me.ButtonHolland)
        Me.Controls.Add(Me.ButtonSerb)
        Me.Controls.Add(Me.ButtonRussian)
        Me.Controls.Add(Me.ButtonTurk)
        Me.Controls.Add(Me.ButtonThai)
        Me.Controls.Add(Me.ButtonSweden)
        Me.Controls.Add(Me.ButtonNorge)
        Me.Controls.Add(Me.ButtonItali)
        Me.Controls.Add(Me.ButtonFrance)
        Me.Controls.Add(Me.ButtonPort)
        Me.Controls.Add(Me.ButtonSpain)
        Me.Controls.Add(Me.ButtonDeu)
        Me.Controls.Add(Me.ButtonEng)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Name = "Frm05ChangeLangu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_01ChangeLangu"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonEng As System.Windows.Forms.Button
    Friend WithEvents ButtonDeu As System.Windows.Forms.Button
    Friend WithEvents ButtonSpain As System.Windows.Forms.Button
    Friend WithEvents ButtonPort As System.Windows.Forms.Button
    Friend WithEvents ButtonFrance As System.Windows.Forms.Button
    Friend WithEvents ButtonItali As System.Windows.Forms.Button
    Friend WithEvents ButtonNorge As System.Windows.Forms.Button
    Friend WithEvents ButtonSweden As System.Windows.Forms.Button
    Friend WithEvents ButtonThai As System.Windows.Forms.Button
    Friend WithEvents ButtonTurk As System.Windows.Forms.Button
    Friend WithEvents ButtonRussian As System.Windows.Forms.Button
    Friend WithEvents ButtonSerb As System.Windows.Forms.Button
    Friend WithEvents ButtonHolland As System.Windows.Forms.Button
    Friend WithEvents ButtonChina As System.Windows.Forms.Button
    Friend WithEvents ButtonJapan As System.Windows.Forms.Button
    Friend WithEvents ButtonKorea As System.Windows.Forms.Button
    Friend WithEvents ButtonArabic As System.Windows.Forms.Button
End Class
