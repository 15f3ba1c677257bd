<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm05Logo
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
        Me.LblSice = New System.Windows.Forms.Label()
        Me.PbLogo = New System.Windows.Forms.PictureBox()
        Me.ButDelete = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ButSearch = New System.Windows.Forms.Button()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        CType(Me.PbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblSice
        '
        Me.LblSice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSice.Location = New System.Drawing.Point(13, 5)
        Me.LblSice.Name = "LblSice"
        Me.LblSice.Size = New System.Drawing.Size(469, 20)
        Me.LblSice.TabIndex = 0
        Me.LblSice.Text = "LblSice"
        '
        'PbLogo
        '
        Me.PbLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbLogo.Location = New System.Drawing.Point(11, 34)
        Me.PbLogo.Name = "PbLogo"
        Me.PbLogo.Size = New System.Drawing.Size(321, 114)
        Me.PbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbLogo.TabIndex = 1
        Me.PbLogo.TabStop = False
        '
        'ButDelete
        '
        Me.ButDelete.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButDelete.ForeColor = System.Drawing.Color.Black
        Me.ButDelete.Location = New System.Drawing.Point(348, 75)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(134, 30)
        Me.ButDelete.TabIndex = 6
        Me.ButDelete.Tag = "b005"
        Me.ButDelete.Text = "ButDelete"
        Me.ButDelete.UseVisualStyleBackColor = False
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClose.ForeColor = System.Drawing.Color.Black
        Me.ButClose.Location = New System.Drawing.Point(348, 113)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(134, 30)
        Me.ButClose.TabIndex = 7
        Me.ButClose.Tag = "j002"
        Me.ButClose.Text = "ButClose"
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'ButSearch
        '
        Me.ButSearch.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSearch.ForeColor = System.Drawing.Color.Black
        Me.ButSearch.Location = New System.Drawing.Point(348, 37)
        Me.ButSearch.Name = "ButSearch"
        Me.ButSearch.Size = New System.Drawing.Size(134, 30)
        Me.ButSearch.TabIndex = 8
        Me.ButSearch.Tag = "b006"
        Me.ButSearch.Text = "ButSearch"
        Me.ButSearch.UseVisualStyleBackColor = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 157.0R
        Me.ReSize1.InitialHostContainerWidth = 494.0R
        Me.ReSize1.Tag = Nothing
        '
        'Frm05Logo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(494, 157)
        Me.Controls.Add(Me.ButSearch)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.PbLogo)
        Me.Controls.Add(Me.LblSice)
        Me.Name = "Frm05Logo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TALDATEC-Software Logo"
        CType(Me.PbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblSice As System.Windows.Forms.Label
    Friend WithEvents PbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButSearch As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
End Class
