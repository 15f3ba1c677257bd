' Declares the form's five data grids, a group box with labels, OK and cancel buttons, buttons
' named x0 to x9, and the form-level counters and flags its methods share.
Imports LarcomAndYoung.Windows.Forms
Imports System.Data.SQLite
Imports Microsoft.Reporting.WinForms
Imports System.Threading
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm03Order
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the grids WithEvents lets event handlers bind to them through Handles clauses, and
    ''' those handlers move along when a field is reassigned.
    ''' </summary>
    Friend WithEvents DGVtab3 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVtab4 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVtab7 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVtab6 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVtab5 As System.Windows.Forms.DataGridView
    Friend WithEvents ButX As System.Windows.Forms.Button
    Friend WithEvents GroupBoxMal As System.Windows.Forms.GroupBox
    Friend WithEvents ButRueck As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblAnz As System.Windows.Forms.Label
    Friend WithEvents LblNr As System.Windows.Forms.Label
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents ButXok As System.Windows.Forms.Button
    Friend WithEvents ButXcancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The ten buttons x0 to x9 are also WithEvents, so one handler can list several of them in a
    ''' single Handles clause.
    ''' </summary>
    Friend WithEvents x0 As System.Windows.Forms.Button
    Friend WithEvents x9 As System.Windows.Forms.Button
    Friend WithEvents x8 As System.Windows.Forms.Button
    Friend WithEvents x7 As System.Windows.Forms.Button
    Friend WithEvents x6 As System.Windows.Forms.Button
    Friend WithEvents x5 As System.Windows.Forms.Button
    Friend WithEvents x4 As System.Windows.Forms.Button
    Friend WithEvents x3 As System.Windows.Forms.Button
    Friend WithEvents x2 As System.Windows.Forms.Button
    Friend WithEvents x1 As System.Windows.Forms.Button

    'normale Variablen
    Dim clearSelect As Boolean
    ''' <summary>
    ''' A class-level Dim is Private, and these Booleans read as False until code sets them.
    ''' </summary>
    Dim orderChange As Boolean

    ''' <summary>
    ''' Integer fields start at 0, so reading one before it is assigned yields zero.
    ''' </summary>
    Dim Nummer As Integer
    Dim KA As Integer


    Dim StartStop As Integer

    Dim AnzOrder As Integer
    Dim AlteOrderDelete As Integer
    Dim DelLfdNr As Integer
    ''' <summary>
    ''' DelsellNr is a Double while DelLfdNr is an Integer, so assigning DelLfdNr to it widens the
    ''' value without loss.
    ''' </summary>
    Dim DelsellNr As Double
    Dim MEx1 As Boolean
    Dim DEx1 As Boolean
    Dim Ex2 As Boolean
    Dim Zeichen As Integer
End Class
