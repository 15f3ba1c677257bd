Imports System.Data.SQLite
Imports LarcomAndYoung.Tools.Announcer
Imports LarcomAndYoung.Tools.Convertor
Imports Microsoft.Reporting.WinForms


Partial Module ModPrint
#Region "Drucken vom TALDATEC"

    Private PrintForm As Frm20Print

    ''' <summary>
    ''' Created once with the module, so every print job here shares one preview and one page setup
    ''' dialog.
    ''' </summary>
    Private ppdld As New System.Windows.Forms.PrintPreviewDialog
    Private psdlg As New PageSetupDialog

    Private x10 As Int32 = 10
    Private x12 As Int32 = 12
    Private x8 As Int32 = 8
    Private Txtlaenge35 As Int32 = 35
    Private Txtlaenge30 As Int32 = 30
    Private Txtlaenge25 As Int32 = 25
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private m_intCurrentPage As Integer


    Private strTeil1 As String
    Private strTeil2 As String
    Private strTeilZW As String

#End Region

    ''' <summary>
    ''' Opens the cash drawer named in CashDrawer (PriPort PrID 11). On a serial port Com1 to Com3
    ''' the ESC/POS pulse goes straight to the drawer; a drawer behind a printer is kicked by the
    ''' printer's driver at every job, so an empty job is printed there.
    ''' </summary>
    Public Sub OpenDrawer()
        If UCase(CashDrawer) Like "COM#" Then
            Dim Kick() As Byte = {27, 112, 0, 25, 250}
            Using Port As New IO.Ports.SerialPort(CashDrawer, 9600)
                Port.Open()
                Port.Write(Kick, 0, Kick.Length)
            End Using
        Else
            Dim Doc As New System.Drawing.Printing.PrintDocument
            Doc.PrinterSettings.PrinterName = CashDrawer
            Doc.Print()
        End If
    End Sub

End Module
