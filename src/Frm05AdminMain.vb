' Declares the controls and form-level fields of a designer-generated partial form class, so the
' layout code and the event handlers in other parts of the same class share these members
' directly.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm05AdminMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so methods elsewhere in the class can attach to its
    ''' events through Handles clauses, and assigning a new instance to the field moves those
    ''' handlers to it automatically.
    ''' </summary>
    Friend WithEvents ButTab04 As System.Windows.Forms.Button
    Friend WithEvents ButTab03 As System.Windows.Forms.Button
    Friend WithEvents ButTab02 As System.Windows.Forms.Button
    Friend WithEvents ButTab01 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RBaaZZ As System.Windows.Forms.RadioButton
    Friend WithEvents RB0199 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RB2Langu As System.Windows.Forms.RadioButton
    Friend WithEvents RB1Langu As System.Windows.Forms.RadioButton
    Friend WithEvents ButHappyH As System.Windows.Forms.Button
    Friend WithEvents ButTab06 As System.Windows.Forms.Button
    Friend WithEvents ButperMonth06 As System.Windows.Forms.Button
    Friend WithEvents LblDBort As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents CBprint As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCurr As System.Windows.Forms.TextBox
    Friend WithEvents LblCurr As System.Windows.Forms.Label
    Friend WithEvents ButPetty21 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can read and change
    ''' these controls without marshaling, but a long-running handler freezes the form until it
    ''' returns.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ButAccess As System.Windows.Forms.Button
    Friend WithEvents BtnAdressdaten As System.Windows.Forms.Button
    Friend WithEvents LblRegTel As System.Windows.Forms.Label
    Friend WithEvents TxtOrt As System.Windows.Forms.Label
    Friend WithEvents TxtMail As System.Windows.Forms.Label
    Friend WithEvents TxtStreet As System.Windows.Forms.Label
    Friend WithEvents LblTaxID As System.Windows.Forms.Label
    Friend WithEvents LblMail As System.Windows.Forms.Label
    Friend WithEvents LblOrt As System.Windows.Forms.Label
    Friend WithEvents Lblstreet As System.Windows.Forms.Label
    Friend WithEvents TxtName2 As System.Windows.Forms.Label
    Friend WithEvents TxtName1 As System.Windows.Forms.Label
    Friend WithEvents Lblname2 As System.Windows.Forms.Label
    Friend WithEvents Lblname1 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxID As System.Windows.Forms.Label
    Friend WithEvents TxtTel As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents LblDatabase As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButMWST17 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Dim at class level makes these private instance fields that keep their values between events
    ''' and are shared by every method of this partial class; strings start as Nothing and integers
    ''' as zero until some code assigns them.
    ''' </summary>
    Dim httpBef As String
    Dim CD As String
    Dim DGVTabNr As Integer  'Nummer der DataGridView (TAB1...6          1...6)
    Dim Rhigh As Integer
    Dim TischNr As Integer
    Dim strErst As String
    Dim strLast As String
    Dim BAckupph As String

End Class
