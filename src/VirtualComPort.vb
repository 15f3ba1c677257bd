Imports System.IO.Ports
Imports System.Threading
Imports System.Management

''' <summary>
''' Addimat Waiter Lock Card
''' FW 2.1    09/11/2015
''' 
''' Communication between Computer and Microcontroller via Virual Comport(Serial)
''' a) Standard Mode - Just Reading Available Data on Serial Port
''' b) Possibility to send ENQ and wait for answer
''' </summary>
''' <summary>
''' A hidden NativeWindow receives WM_DEVICECHANGE and watches for the waiter lock being unplugged.
''' The port is Shared, so every instance watches and closes the same SerialPort.
''' </summary>
Public Class VirtualComPort
    Inherits NativeWindow

    Public Const UsbDeviceName As String = "Addimat USB 2 Waiter Lock (serial)"

    Public Const Addimat_UsbDeviceName As String = "Addimat USB 2 Waiter Lock (serial)"
    ''' <summary>
    ''' This is matched as a substring of the WMI PNPDeviceID of each serial port.
    ''' </summary>
    Public Const Addimat_VID_PID As String = "VID_04D8&PID_FDD3"

    ' messages
    Private Const WM_DEVICECHANGE As Integer = &H219
    ''' <summary>
    ''' This message does not say which device changed, so every serial port is checked again.
    ''' </summary>
    Private Const DBT_DEVNODES_CHANGED As Integer = &H7

    Public Delegate Sub DisconnectedEventHandler(ByVal port As String)
    Public Delegate Sub ReadEventHandler(ByVal mode As TransmitMode, ByVal data As String)

    Public Event PortReadEvent As ReadEventHandler
    Public Event PortDisconnectedEvent As DisconnectedEventHandler

    ''' <summary>
    ''' We have to check if the Lock reader is accessible
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared gComPort As SerialPort

    Private gDeviceRemoved As Boolean = False

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Every message is still passed to the base window after this check.
        If m.Msg = WM_DEVICECHANGE Then HandleDeviceChange(m)
        MyBase.WndProc(m)
    End Sub

    Private Sub HandleDeviceChange(ByRef m As Message)
        ' check if the Lock is disconnected or plugged in
        If gComPort Is Nothing Then Exit Sub
        If gComPort.PortName Is Nothing Then Exit Sub
        If gComPort.PortName.Length = 0 Then Exit Sub

        ' Nothing happens while the lock's port is still listed. Otherwise an open port is closed and
        ' the event is raised with its name, even if Close threw.
        If CInt(m.WParam) = DBT_DEVNODES_CHANGED Then
            ' Parse the Ports
            Dim ports As String = GetConnectedWaiterLockPorts()
            'Find the Device which means it wasn't removed
            If (";" & ports).Contains(";" & gComPort.PortName & ";") Then

            ElseIf gComPort.IsOpen Then
                Try
                    gComPort.Close()
                    Thread.Sleep(200)
                Catch ex As Exception
                    Debug.WriteLine("Dev Handler Changed: Error on Closing Com Port " & ex.Message)
                End Try

                RaiseEvent PortDisconnectedEvent(gComPort.PortName)
            End If
        End If
    End Sub

#Region "Start/Quit"
    ''' <summary>
    ''' The window only gets messages if it is created on a thread that runs a message loop. The
    ''' handler then runs on that thread.
    ''' </summary>
    Public Sub New()
        ' Creates a new hidden window
        MyBase.CreateHandle(New CreateParams With {.Caption = ""})
    End Sub

    Protected Overloads Overrides Sub Finalize()
        MyBase.DestroyHandle()
        MyBase.Finalize()
    End Sub

#End Region


#Region "Open/Close of the Lock Interface"
    Public Function OpenComPort(ByVal portName As String, ByRef errorMsg As String) As Boolean
        Try
            ' This uses 115200 baud, 8 data bits, no parity and 1 stop bit. The object is assigned
            ' before Open, so after a failed open gComPort still holds the unopened port and its
            ' name is still watched.
            gComPort = New SerialPort(portName, 115200, Parity.None, 8, StopBits.One)
            gComPort.Open()

            gComPort.ReadTimeout = 2000

            gComPort.DtrEnable = True

            errorMsg = ""
            Return True
        Catch ex As Exception
            Debug.WriteLine("VirtualComPort OpenComPort Exception: " & portName & " " & ex.Message)
            errorMsg = ex.Message
            Return False
        End Try
    End Function

    Public Sub CloseComPort()
        If gComPort Is Nothing Then Exit Sub
        Try
            If gComPort.IsOpen Then
                gComPort.Close()
                Thread.Sleep(200)
                Debug.WriteLine("VirtualComPort CloseComPort: " & gComPort.PortName)
            End If
        Catch ex As Exception
            Debug.WriteLine("VirtualComPort CloseComPort Exception: " & gComPort.PortName & " " & ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Reads all data that is available on the serial comport
    ''' Normally there shouldn't be more than one data in the buffer so we can read it instantly
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StandardModeReading()
        Try

            ' When count is 0 the array is empty and no event is raised.
            Dim count As Integer = gComPort.BytesToRead

            Dim data As Byte() = New Byte(count - 1) {}
            If count > 0 Then
                gComPort.Read(data, 0, count)
                ' ASCII decoding turns any byte above 127 into "?".
                Dim str As String = System.Text.Encoding.ASCII.GetString(data)
                RaiseEvent PortReadEvent(TransmitMode.Standard, str)
            End If

        Catch ex As Exception
            Debug.WriteLine("VirtualComPort StandardMode Exception: " & gComPort.PortName & " " & ex.Message)
            ' The original exception is rethrown as a new one with only its message kept.
            Throw New Exception("VirtualComPort Standard Mode Exception: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Here we send an ENQ to the device and wait for the response
    ''' to avoid any conflict here we just consume the actual buffer and check the response
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PollingModeReading(ByVal enq As TransmitMode)
        Try

            Select Case enq
                ' Write sends the character "1" as a single byte using the port's encoding.
                Case TransmitMode.Polling_ENQ1 : gComPort.Write("1")
                Case TransmitMode.Polling_ENQ9 : gComPort.Write("9")
                ' Any other mode sends nothing and raises no event.
                Case Else : Exit Sub
            End Select


            ' Only bytes that arrive within this fixed 200 ms are read. A later reply stays
            ' buffered until the next read.
            Thread.Sleep(200)
            Dim val As String = ""

            Dim count As Integer = gComPort.BytesToRead
            If count > 0 Then
                Dim data As Byte() = New Byte(count - 1) {}

                gComPort.Read(data, 0, count)
                ' Each byte becomes two uppercase hex digits and a space. For example, bytes 6 and
                ' 26 give "06 1A ".
                For r As Integer = 0 To count - 1
                    Dim res As String = data(r).ToString("X")
                    If res.Length = 1 Then
                        val += "0" + res + " "
                    Else
                        val += res + " "
                    End If
                Next
            End If
            ' This is raised even when nothing arrived, with an empty string.
            RaiseEvent PortReadEvent(enq, val)

        Catch ex As Exception
            Debug.WriteLine("VirtualComPort PollingMode Exception: " & gComPort.PortName & " " & ex.Message)
            Throw New Exception("VirtualComPort Polling Mode Exception: " & ex.Message)
        End Try
    End Sub

#Region "Parse Get the Available ComPortsList"

    Public Enum TransmitMode
        Standard = 0 ' The buffer is read every half second
        Polling_ENQ1 = 1
        Polling_ENQ9 = 2
        ''' <summary>
        ''' RequestData has no case for this value, so it reads nothing.
        ''' </summary>
        Polling_Alternate = 3 ' ENQ is alternating in the devices (temperature reading 1 sec interval, but if the payment transaction will get to the device it wont take more than 1 sec)
    End Enum


    ''' <summary>
    ''' The result is names joined with a trailing ";", for example "COM3;COM7;", or "" when none
    ''' match. It runs one WMI query per port.
    ''' </summary>
    Public Function GetConnectedWaiterLockPorts() As String
        'Get a list of serial port names.

        Dim ret As String = ""
        Dim pnames() As String = IO.Ports.SerialPort.GetPortNames()

        If pnames.Length > 0 Then
            For Each pname As String In pnames
                If IsWaiterLock(pname) Then
                    ret += pname
                    ret += ";"
                End If
            Next
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Any WMI error, including a missing DeviceID, is reported as False.
    ''' </summary>
    Private Function IsWaiterLock(ByVal portName As String) As Boolean
        Try
            Dim usbVid_PID As String = String.Empty
            Using searcher As ManagementObjectSearcher = _
                                 New ManagementObjectSearcher("select * from Win32_SerialPort")
                Using results As ManagementObjectCollection = searcher.Get()
                    For Each queryObj As ManagementObject In results
                        If queryObj("DeviceID").ToString.Equals(portName) Then
                            usbVid_PID = queryObj("PNPDeviceID").ToString()
                            If usbVid_PID.Contains(Addimat_VID_PID) Then Return True
                        End If
                    Next
                End Using
            End Using
            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' This returns False when the port is missing or closed, or when the write throws.
    ''' </summary>
    Private Function SendData(ByVal text As String) As Boolean
        Try
            If gComPort Is Nothing Then Return False
            If Not gComPort.IsOpen Then Return False

            gComPort.Write(text)
            Return True
        Catch ex As Exception
            Debug.WriteLine("VirtualComPort SendData Exception: " & ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' This exits silently when the port is missing or closed. Errors gain a second prefix, such as
    ''' "VirtualComPort GetData Exception: VirtualComPort Standard Mode Exception: ...".
    ''' </summary>
    Public Sub RequestData(ByVal readingMode As TransmitMode)
        Try
            If gComPort Is Nothing Then Exit Sub
            If Not gComPort.IsOpen Then Exit Sub

            ' Work on standard mode
            Select Case readingMode
                Case TransmitMode.Standard : StandardModeReading()
                Case TransmitMode.Polling_ENQ1, _
                    TransmitMode.Polling_ENQ9 : PollingModeReading(readingMode)
            End Select

        Catch ex As Exception
            Throw New Exception("VirtualComPort GetData Exception: " & ex.Message)
        End Try
    End Sub


End Class
