Partial Class Frm03Order
    Inherits System.Windows.Forms.Form


    Friend WithEvents ButAcc02 As System.Windows.Forms.Button
    Friend WithEvents ButAcc01 As System.Windows.Forms.Button
    Friend WithEvents ButAcc00 As System.Windows.Forms.Button
    Friend WithEvents ButtoCancel As System.Windows.Forms.Button
    Friend WithEvents GBnotinmenu As System.Windows.Forms.GroupBox
    Friend WithEvents TxtPrice As System.Windows.Forms.Label
    Friend WithEvents LblCurr As System.Windows.Forms.Label
    Friend WithEvents ButtKomma As System.Windows.Forms.Button
    Friend WithEvents LblNiMTxt As System.Windows.Forms.Label
    Friend WithEvents LblNrNiM As System.Windows.Forms.Label
    Friend WithEvents LblPrice As System.Windows.Forms.Label
    Friend WithEvents ButtAdd As System.Windows.Forms.Button
    Friend WithEvents ButtCanc As System.Windows.Forms.Button
    Friend WithEvents Butt0 As System.Windows.Forms.Button
    Friend WithEvents Butt9 As System.Windows.Forms.Button
    Friend WithEvents Butt8 As System.Windows.Forms.Button
    Friend WithEvents Butt7 As System.Windows.Forms.Button
    Friend WithEvents Butt6 As System.Windows.Forms.Button
    Friend WithEvents Butt5 As System.Windows.Forms.Button
    Friend WithEvents Butt4 As System.Windows.Forms.Button
    Friend WithEvents Butt3 As System.Windows.Forms.Button
    Friend WithEvents Butt2 As System.Windows.Forms.Button
    Friend WithEvents Butt1 As System.Windows.Forms.Button
    Friend WithEvents LblX As System.Windows.Forms.Label
    Friend WithEvents GbBar As System.Windows.Forms.GroupBox
    Friend WithEvents ButLD2 As System.Windows.Forms.Button
    Friend WithEvents ButFin1 As System.Windows.Forms.Button
    Friend WithEvents ButFin2 As System.Windows.Forms.Button
    Friend WithEvents ButLD1 As System.Windows.Forms.Button
    Friend WithEvents ButPerDrink As System.Windows.Forms.Button
    Friend WithEvents PBchangeScreen As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab1 As System.Windows.Forms.TabPage
    Friend WithEvents DGVtab1 As System.Windows.Forms.DataGridView
    Friend WithEvents Tab2 As System.Windows.Forms.TabPage
    Friend WithEvents Tab3 As System.Windows.Forms.TabPage
    Friend WithEvents Tab4 As System.Windows.Forms.TabPage
    Friend WithEvents Tab5 As System.Windows.Forms.TabPage
    Friend WithEvents Tab6 As System.Windows.Forms.TabPage
    Friend WithEvents LblAddDate As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxK1 As System.Windows.Forms.GroupBox
    Friend WithEvents K1W As System.Windows.Forms.Button
    Friend WithEvents K1S As System.Windows.Forms.Button
    Friend WithEvents GroupBoxK2 As System.Windows.Forms.GroupBox
    Friend WithEvents K2W As System.Windows.Forms.Button
    Friend WithEvents K2S As System.Windows.Forms.Button
    Friend WithEvents GroupBoxK3 As System.Windows.Forms.GroupBox
    Friend WithEvents K3W As System.Windows.Forms.Button
    Friend WithEvents K3S As System.Windows.Forms.Button
    Friend WithEvents GroupBoxBar As System.Windows.Forms.GroupBox
    Friend WithEvents BarW As System.Windows.Forms.Button
    Friend WithEvents BarS As System.Windows.Forms.Button
    Friend WithEvents ButCancelWS As System.Windows.Forms.Button
    Friend WithEvents LblWaitStart As System.Windows.Forms.Label
    Friend WithEvents LblLangu As System.Windows.Forms.Label
    Friend WithEvents LblChangeScreen As System.Windows.Forms.Label
    Friend WithEvents DGVtab2 As System.Windows.Forms.DataGridView

End Class
