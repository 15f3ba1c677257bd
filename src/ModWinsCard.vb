' Declares the PC/SC (WinSCard) constants, the native entry points and the two interop structures
' that a caller needs to talk to smart card readers. SCardEstablishContext yields a context that
' SCardListReaders, SCardConnect and SCardGetStatusChange take. SCardConnect yields a card handle
' that SCardTransmit, SCardControl, SCardStatus and SCardDisconnect take, and SCardReleaseContext
' ends the session. LoadListControl puts the reader list returned by SCardListReaders into a
' ComboBox. GetScardErrMsg turns any non-zero return code into text.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class ModWinsCard

    ''' <summary>
    ''' Every Declare below returns this value on success. Any other return is one of the error
    ''' codes further down, which GetScardErrMsg maps to text.
    ''' </summary>
    Public Const SCARD_S_SUCCESS As Integer = &H0
    ''' <summary>
    ''' This is the longest ATR a card may return. SCARD_READERSTATE reserves 36 bytes for it, and
    ''' the ATR length fields report how many bytes are valid.
    ''' </summary>
    Public Const SCARD_ATR_LENGTH As Integer = 33

    ''' <summary>
    ''' These are consecutive card type codes from 0 to 24. Only their values are fixed here.
    ''' </summary>
    Public Const CT_MCU = 0
    Public Const CT_IIC_Auto = 1
    Public Const CT_IIC_1K = 2
    Public Const CT_IIC_2K = 3
    Public Const CT_IIC_4K = 4
    Public Const CT_IIC_8K = 5
    Public Const CT_IIC_16K = 6
    Public Const CT_IIC_32K = 7
    Public Const CT_IIC_64K = 8
    Public Const CT_IIC_128K = 9
    Public Const CT_IIC_256K = 10
    Public Const CT_IIC_512K = 11
    Public Const CT_IIC_1024K = 12
    Public Const CT_AT88SC153 = 13
    Public Const CT_AT88SC1608 = 14
    Public Const CT_SLE4418 = 15
    Public Const CT_SLE4428 = 16
    Public Const CT_SLE4432 = 17
    Public Const CT_SLE4442 = 18
    Public Const CT_SLE4406 = 19
    Public Const CT_SLE4436 = 20
    Public Const CT_SLE5536 = 21
    Public Const CT_MCUT0 = 22
    Public Const CT_MCUT1 = 23
    Public Const CT_MCU_Auto = 24


    ''' <summary>
    ''' Scope values for the dwScope argument of SCardEstablishContext.
    ''' </summary>
    Public Const SCARD_SCOPE_USER As Integer = 0
    Public Const SCARD_SCOPE_TERMINAL As Integer = 1
    Public Const SCARD_SCOPE_SYSTEM As Integer = 2

    ''' <summary>
    ''' State bits are flags, so they are combined with Or and tested with And. For example, a card
    ''' that is present and in use reports &amp;H20 Or &amp;H100 = &amp;H120.
    ''' </summary>
    Public Const SCARD_STATE_UNAWARE As Integer = &H0
    Public Const SCARD_STATE_IGNORE As Integer = &H1
    Public Const SCARD_STATE_CHANGED As Integer = &H2
    Public Const SCARD_STATE_UNKNOWN As Integer = &H4
    Public Const SCARD_STATE_UNAVAILABLE = &H8
    Public Const SCARD_STATE_EMPTY As Integer = &H10
    Public Const SCARD_STATE_PRESENT As Integer = &H20
    Public Const SCARD_STATE_ATRMATCH As Integer = &H40
    Public Const SCARD_STATE_EXCLUSIVE As Integer = &H80
    Public Const SCARD_STATE_INUSE As Integer = &H100
    Public Const SCARD_STATE_MUTE As Integer = &H200
    Public Const SCARD_STATE_UNPOWERED As Integer = &H400

    ''' <summary>
    ''' Share modes for dwShareMode of SCardConnect. DIRECT opens the reader without needing a card,
    ''' for use with SCardControl.
    ''' </summary>
    Public Const SCARD_SHARE_EXCLUSIVE As Integer = 1
    Public Const SCARD_SHARE_SHARED As Integer = 2
    Public Const SCARD_SHARE_DIRECT As Integer = 3

    ''' <summary>
    ''' Dispositions for SCardDisconnect and SCardEndTransaction. They decide what happens to the
    ''' card when the handle or transaction ends.
    ''' </summary>
    Public Const SCARD_LEAVE_CARD As Integer = 0
    Public Const SCARD_RESET_CARD As Integer = 1
    Public Const SCARD_UNPOWER_CARD As Integer = 2
    Public Const SCARD_EJECT_CARD As Integer = 3

    ''' <summary>
    ''' Each control code is FILE_DEVICE_SMARTCARD plus a function number shifted left by 2. For
    ''' example, &amp;H310000 + (&amp;H802 &lt;&lt; 2) = &amp;H312008.
    ''' </summary>
    Public Const FILE_DEVICE_SMARTCARD As Long = &H310000
    Public Const IOCTL_SMARTCARD_DIRECT As Long = &H312008
    Public Const IOCTL_SMARTCARD_SELECT_SLOT As Long = &H31200C
    Public Const IOCTL_SMARTCARD_DRAW_LCDBMP As Long = &H312010
    Public Const IOCTL_SMARTCARD_DISPLAY_LCD As Long = &H312014
    Public Const IOCTL_SMARTCARD_CLR_LCD As Long = &H312018
    Public Const IOCTL_SMARTCARD_READ_KEYPAD As Long = &H31201C
    Public Const IOCTL_SMARTCARD_READ_RTC As Long = &H312024
    Public Const IOCTL_SMARTCARD_SET_RTC As Long = &H312028
    Public Const IOCTL_SMARTCARD_SET_OPTION As Long = &H31202C
    Public Const IOCTL_SMARTCARD_SET_LED As Long = &H312030
    Public Const IOCTL_SMARTCARD_LOAD_KEY As Long = &H312038
    Public Const IOCTL_SMARTCARD_READ_EEPROM As Long = &H312044
    Public Const IOCTL_SMARTCARD_WRITE_EEPROM As Long = &H312048
    Public Const IOCTL_SMARTCARD_GET_VERSION As Long = &H31204C

    ''' <summary>
    ''' These reuse values defined above. GET_READER_INFO equals SELECT_SLOT, and SET_CARD_TYPE
    ''' equals SET_LED, so the reader receives the same code whichever name is passed.
    ''' </summary>
    Public Const IOCTL_SMARTCARD_GET_READER_INFO As Long = &H31200C
    Public Const IOCTL_SMARTCARD_SET_CARD_TYPE As Long = &H312030

    Public Const IOCTL_SMARTCARD_ACR128_ESCAPE_COMMAND As Long = &H31207C

#Region "Error Codes"

    ''' <summary>
    ''' The &amp;H80100000 literal is an Integer and therefore negative. Each sum, such as
    ''' &amp;H80100000 + &amp;H2, stays a negative Integer equal to what the Declares return.
    ''' </summary>
    Public Const SCARD_F_INTERNAL_ERROR As Integer = (&H80100000 + &H1)
    Public Const SCARD_E_CANCELLED As Integer = (&H80100000 + &H2)
    Public Const SCARD_E_INVALID_HANDLE As Integer = (&H80100000 + &H3)
    Public Const SCARD_E_INVALID_PARAMETER As Integer = (&H80100000 + &H4)
    Public Const SCARD_E_INVALID_TARGET As Integer = (&H80100000 + &H5)
    Public Const SCARD_E_NO_MEMORY As Integer = (&H80100000 + &H6)
    Public Const SCARD_F_WAITED_TOO_Integer As Integer = (&H80100000 + &H7)
    Public Const SCARD_E_INSUFFICIENT_BUFFER As Integer = (&H80100000 + &H8)
    Public Const SCARD_E_UNKNOWN_READER As Integer = (&H80100000 + &H9)
    Public Const SCARD_E_TIMEOUT As Integer = (&H80100000 + &HA)
    Public Const SCARD_E_SHARING_VIOLATION As Integer = (&H80100000 + &HB)
    Public Const SCARD_E_NO_SMARTCARD As Integer = (&H80100000 + &HC)
    Public Const SCARD_E_UNKNOWN_CARD As Integer = (&H80100000 + &HD)
    Public Const SCARD_E_CANT_DISPOSE As Integer = (&H80100000 + &HE)
    Public Const SCARD_E_PROTO_MISMATCH As Integer = (&H80100000 + &HF)
    Public Const SCARD_E_NOT_READY As Integer = (&H80100000 + &H10)
    Public Const SCARD_E_INVALID_VALUE As Integer = (&H80100000 + &H11)
    Public Const SCARD_E_SYSTEM_CANCELLED As Integer = (&H80100000 + &H12)
    ''' <summary>
    ''' This offset is out of sequence, but that does not matter because GetScardErrMsg compares
    ''' codes by value.
    ''' </summary>
    Public Const SCARD_E_NO_READERS_AVAILABLE As Integer = (&H80100000 + &H2E)
    Public Const SCARD_F_COMM_ERROR As Integer = (&H80100000 + &H13)
    Public Const SCARD_F_UNKNOWN_ERROR As Integer = (&H80100000 + &H14)
    Public Const SCARD_E_INVALID_ATR As Integer = (&H80100000 + &H15)
    Public Const SCARD_E_NOT_TRANSACTED As Integer = (&H80100000 + &H16)
    Public Const SCARD_E_READER_UNAVAILABLE As Integer = (&H80100000 + &H17)

    Public Const SCARD_P_SHUTDOWN As Integer = (&H80100000 + &H18)
    Public Const SCARD_E_PCI_TOO_SMALL As Integer = (&H80100000 + &H19)
    Public Const SCARD_E_READER_UNSUPPORTED As Integer = (&H80100000 + &H1A)
    Public Const SCARD_E_DUPLICATE_READER As Integer = (&H80100000 + &H1B)
    Public Const SCARD_E_CARD_UNSUPPORTED As Integer = (&H80100000 + &H1C)
    Public Const SCARD_E_NO_SERVICE As Integer = (&H80100000 + &H1D)
    Public Const SCARD_E_SERVICE_STOPPED As Integer = (&H80100000 + &H1E)

    Public Const SCARD_E_DIR_NOT_FOUND As Integer = (&H80100000 + &H23)

    Public Const SCARD_W_UNSUPPORTED_CARD As Integer = (&H80100000 + &H65)
    Public Const SCARD_W_UNRESPONSIVE_CARD As Integer = (&H80100000 + &H66)
    Public Const SCARD_W_UNPOWERED_CARD As Integer = (&H80100000 + &H67)
    Public Const SCARD_W_RESET_CARD As Integer = (&H80100000 + &H68)
    Public Const SCARD_W_REMOVED_CARD As Integer = (&H80100000 + &H69)
#End Region

    ''' <summary>
    ''' Protocols form a bitmask for dwPrefProtocol. T0 Or T1 = 3 accepts either, and ActiveProtocol
    ''' returns the one chosen.
    ''' </summary>
    Public Const SCARD_PROTOCOL_UNDEFINED As Integer = 0
    Public Const SCARD_PROTOCOL_T0 As Integer = &H1
    Public Const SCARD_PROTOCOL_T1 As Integer = &H2
    Public Const SCARD_PROTOCOL_RAW As Integer = &H10000
    Public Const SCARD_PROTOCOL_DEFAULT = &H80000000

    ''' <summary>
    ''' These are plain ordinal card states, not flags, so compare them with = rather than And.
    ''' </summary>
    Public Const SCARD_UNKNOWN As Integer = 0
    Public Const SCARD_ABSENT As Integer = 1
    Public Const SCARD_PRESENT As Integer = 2
    Public Const SCARD_SWALLOWED As Integer = 3
    Public Const SCARD_POWERED As Integer = 4
    Public Const SCARD_NEGOTIABLE As Integer = 5
    Public Const SCARD_SPECIFIC As Integer = 6

#Region "Functions"


    ''' <summary>
    ''' The reserved arguments are passed as 0. The handle written to phContext must be released
    ''' with SCardReleaseContext once every connection using it is closed.
    ''' </summary>
    Declare Function SCardEstablishContext Lib "Winscard.dll" Alias "SCardEstablishContext" (ByVal dwScope As Integer, ByVal pvReserved1 As Integer, ByVal pvReserved2 As Integer, ByRef phContext As Integer) As Integer
    Declare Function SCardReleaseContext Lib "Winscard.dll" (ByVal hContext As Integer) As Integer
    ''' <summary>
    ''' The A aliases use ANSI strings. VBByRefStr marshals the string as a writable buffer and
    ''' copies it back, so the reader name must match a name from SCardListReaders exactly.
    ''' </summary>
    Declare Function SCardConnect Lib "Winscard.dll" Alias "SCardConnectA" (ByVal hContext As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef szReaderName As String, ByVal dwShareMode As Integer, ByVal dwPrefProtocol As Integer, ByRef hCard As Integer, ByRef ActiveProtocol As Integer) As Integer
    Declare Function SCardDisconnect Lib "Winscard.dll" (ByVal hCard As Integer, ByVal Disposition As Integer) As Integer
    Declare Function SCardListReaderGroups Lib "Winscard.dll" Alias "SCardListReaderGroupsA" (ByVal hContext As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef mzGroups As String, ByRef pcchGroups As Integer) As Integer
    Declare Function SCardBeginTransaction Lib "Winscard.dll" (ByVal hCard As Integer) As Integer
    Declare Function SCardEndTransaction Lib "Winscard.dll" (ByVal hCard As Integer, ByVal Disposition As Integer) As Integer
    ''' <summary>
    ''' Array arguments are declared ByRef As Byte, so the caller passes the first element, such as
    ''' atr(0). The native code then writes up to ATRLen bytes into the consecutive elements and
    ''' updates ATRLen with the count written.
    ''' </summary>
    Declare Function SCardState Lib "Winscard.dll" (ByVal hCard As Integer, ByRef State As Integer, ByRef Protocol As Integer, ByRef ATR As Byte, ByRef ATRLen As Integer) As Integer
    Declare Function SCardStatus Lib "Winscard.dll" Alias "SCardStatusA" (ByVal hCard As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef szReaderName As String, ByRef pcchReaderLen As Integer, ByRef State As Integer, ByRef Protocol As Integer, ByRef ATR As Byte, ByRef ATRLen As Integer) As Integer
    ''' <summary>
    ''' pioSendRequest carries the active protocol from SCardConnect and cbPciLength = 8, which is
    ''' the size of two Integers. RecvBuffLen goes in as the capacity of RecvBuff and comes back as
    ''' the number of bytes received.
    ''' </summary>
    Declare Function SCardTransmit Lib "Winscard.dll" (ByVal hCard As Integer, ByRef pioSendRequest As SCARD_IO_REQUEST, ByRef SendBuff As Byte, ByVal SendBuffLen As Integer, ByRef pioRecvRequest As SCARD_IO_REQUEST, ByRef RecvBuff As Byte, ByRef RecvBuffLen As Integer) As Integer
    ''' <summary>
    ''' ReaderList receives a multi-string in which names are separated by null characters and the
    ''' list ends with a double null. LoadListControl relies on that layout.
    ''' </summary>
    Declare Function SCardListReaders Lib "Winscard.dll" Alias "SCardListReadersA" (ByVal hContext As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef mzGroup As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef ReaderList As String, ByRef pcchReaders As Integer) As Integer
    ''' <summary>
    ''' Only one structure is passed ByRef, so ReaderCount should be 1. TimeOut is in milliseconds.
    ''' On return, RdrEventState holds the new flags, which the caller copies into RdrCurrState
    ''' before waiting again.
    ''' </summary>
    Declare Function SCardGetStatusChange Lib "Winscard.dll" Alias "SCardGetStatusChangeA" (ByVal hContext As Integer, ByVal TimeOut As Integer, ByRef ReaderState As SCARD_READERSTATE, ByVal ReaderCount As Integer) As Integer
    ''' <summary>
    ''' dwControlCode takes the IOCTL constants above. pcbBytesReturned reports how much of the
    ''' output buffer was filled.
    ''' </summary>
    Declare Function SCardControl Lib "Winscard.dll" (ByVal hCard As Integer, ByVal dwControlCode As Integer, ByRef pvInBuffer As Byte, ByVal cbInBufferSize As Integer, ByRef pvOutBuffer As Byte, ByVal cbOutBufferSize As Integer, ByRef pcbBytesReturned As Integer) As Integer

#End Region

    ''' <summary>
    ''' Integer results widen to Long with their sign kept. For example, -2146435071 still matches
    ''' SCARD_F_INTERNAL_ERROR, so results from the Declares can be passed straight in.
    ''' </summary>
    Public Shared Function GetScardErrMsg(ByVal errCode As Long) As String
        Select Case errCode
            Case SCARD_F_INTERNAL_ERROR : Return "An internal consistency check failed."
            Case SCARD_E_CANCELLED : Return "The action was canceled by an SCardCancel request."
            Case SCARD_E_INVALID_HANDLE : Return "The supplied handle was invalid."
            Case SCARD_E_INVALID_PARAMETER : Return "One or more of the supplied parameters could not be properly interpreted."
            Case SCARD_E_INVALID_TARGET : Return "Registry startup information is missing or invalid."
            Case SCARD_E_NO_MEMORY : Return "Not enough memory available to complete this command."
            Case SCARD_F_WAITED_TOO_Integer : Return "An internal consistency timer has expired."
            Case SCARD_E_INSUFFICIENT_BUFFER : Return "The data buffer for returned data is too small for the returned data."
            Case SCARD_E_UNKNOWN_READER : Return "The specified reader name is not recognized."
            Case SCARD_E_TIMEOUT : Return "The user-specified timeout value has expired."
            Case SCARD_E_SHARING_VIOLATION : Return "The smart card cannot be accessed because of other outstanding connections."
            Case SCARD_E_NO_SMARTCARD : Return "The operation requires a smart card, but no smart card is currently in the device."
            Case SCARD_E_UNKNOWN_CARD : Return "The specified smart card name is not recognized."
            Case SCARD_E_CANT_DISPOSE : Return "The system could not dispose of the media in the requested manner."
            Case SCARD_E_PROTO_MISMATCH : Return "The requested protocols are incompatible with the protocol currently in use with the card."
            Case SCARD_E_NOT_READY : Return "The reader or card is not ready to accept commands."
            Case SCARD_E_INVALID_VALUE : Return "One or more of the supplied parameter values could not be properly interpreted."
            Case SCARD_E_SYSTEM_CANCELLED : Return "The action was canceled by the system, presumably to log off or shut down."
            Case SCARD_E_NO_READERS_AVAILABLE : Return "No smart card reader is available."
            Case SCARD_F_COMM_ERROR : Return "An internal communications error has been detected."
            Case SCARD_F_UNKNOWN_ERROR : Return "An internal error has been detected, but the source is unknown."
            Case SCARD_E_INVALID_ATR : Return "An ATR string obtained from the registry is not a valid ATR string."
            Case SCARD_E_NOT_TRANSACTED : Return "An attempt was made to end a non-existent transaction."
            Case SCARD_E_READER_UNAVAILABLE : Return "The specified reader is not currently available for use."
            Case SCARD_E_PCI_TOO_SMALL : Return "The PCI receive buffer was too small."
            Case SCARD_E_READER_UNSUPPORTED : Return "The reader driver does not meet minimal requirements for support."
            Case SCARD_E_DUPLICATE_READER : Return "The reader driver didn't produce a unique reader name."
            Case SCARD_E_CARD_UNSUPPORTED : Return "The smart card does not meet minimal requirements for support."
            Case SCARD_E_NO_SERVICE : Return "The smart card resource manager is not running."
            Case SCARD_E_SERVICE_STOPPED : Return "The smart card resource manager has shut down."
            Case SCARD_E_DIR_NOT_FOUND : Return "The identified directory does not exist in the smart card.."
            Case SCARD_W_UNSUPPORTED_CARD : Return "The reader cannot communicate with the card, due to ATR string configuration conflicts."
            Case SCARD_W_UNRESPONSIVE_CARD : Return "The smart card is not responding to a reset."
            Case SCARD_W_UNPOWERED_CARD : Return "Power has been removed from the smart card, so that further communication is not possible."
            Case SCARD_W_RESET_CARD : Return "The smart card has been reset, so any shared state information is invalid."
            Case SCARD_W_REMOVED_CARD : Return "The smart card has been removed, so further communication is not possible."
            Case SCARD_S_SUCCESS : Return "No error was encountered."
            ' Unlisted codes are shown in signed decimal. For example, &H80100000 + &H27 yields
            ' "Code: -2146435033" followed by a new line and the description.
            Case Else : Return "Code: " + errCode.ToString + ControlChars.NewLine + "Description: Undocumented error."
        End Select
    End Function

    ''' <summary>
    ''' The Items are cleared first, so each call replaces the previous list. BeginUpdate and
    ''' EndUpdate suppress repainting while the list is filled.
    ''' </summary>
    Public Shared Sub LoadListControl(ByVal ctrl As ComboBox, ByVal readerList As String)
        ctrl.Items.Clear()
        ' Splitting on null turns "R1\0R2\0\0" into "R1", "R2", "", "". The first empty entry
        ' stops the loop, so only two readers are added.
        Dim list As String() = readerList.Split(ControlChars.NullChar)
        ctrl.BeginUpdate()
        For Each item As String In list
            ' Because of Trim, a whitespace-only entry also ends the list. Everything after the
            ' terminator is ignored, and an empty readerList adds nothing.
            If item.Trim <> String.Empty Then
                ctrl.Items.Add(item)
            Else
                Exit For
            End If
        Next
        ctrl.EndUpdate()
    End Sub

End Class

''' <summary>
''' The PC/SC protocol control information passed to SCardTransmit: the protocol in use and the
''' length of this structure.
''' </summary>
Public Structure SCARD_IO_REQUEST
    ''' <summary>
    ''' Set this to the ActiveProtocol returned by SCardConnect, because the transmit request must
    ''' match the protocol in use.
    ''' </summary>
    Public dwProtocol As Integer
    ''' <summary>
    ''' This is the byte size of the structure, 8, which is two 32-bit Integers.
    ''' </summary>
    Public cbPciLength As Integer
End Structure

''' <summary>
''' One reader's state for SCardGetStatusChange: its name, the caller's data, the state known to
''' the caller and the one reported back, and the card's ATR.
''' </summary>
Public Structure SCARD_READERSTATE
    ''' <summary>
    ''' Use the exact reader name from SCardListReaders, because the native call looks the reader up
    ''' by this string.
    ''' </summary>
    Public RdrName As String
    Public UserData As Integer
    ''' <summary>
    ''' Setting this to SCARD_STATE_UNAWARE makes SCardGetStatusChange return the current state at
    ''' once instead of waiting for a change.
    ''' </summary>
    Public RdrCurrState As Integer
    ''' <summary>
    ''' This is filled in by the native call. When it differs from RdrCurrState, the
    ''' SCARD_STATE_CHANGED bit is set.
    ''' </summary>
    Public RdrEventState As Integer
    Public ATRLength As Integer
    ''' <summary>
    ''' The ATR is marshalled inline as exactly 36 bytes, and ATRLength says how many of them hold
    ''' the ATR.
    ''' </summary>
    <MarshalAs(UnmanagedType.ByValArray, SizeConst:=36)> Public ATRValue() As Byte
End Structure
