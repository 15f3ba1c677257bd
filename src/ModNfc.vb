''' <summary>
''' NFC card login through a PC/SC reader (ModWinsCard). NFCname holds the reader's name, "" where
''' no PC/SC library or reader can be reached; NFCid holds the UID of the card on the reader, "nA"
''' when there is none.
''' </summary>
Module ModNfc
    Public NFCname, NFCid As String
    Private hContext As Integer

    ''' <summary>
    ''' Establishes the PC/SC context once and takes the first reader's name.
    ''' </summary>
    Public Sub PrConnect()
        NFCname = ""
        Try
            If hContext = 0 Then
                If ModWinsCard.SCardEstablishContext(ModWinsCard.SCARD_SCOPE_USER, 0, 0, hContext) <> ModWinsCard.SCARD_S_SUCCESS Then
                    hContext = 0
                    Exit Sub
                End If
            End If
            Dim Size As Integer = 1024
            Dim ReaderList As String = New String(" "c, Size)
            If ModWinsCard.SCardListReaders(hContext, Nothing, ReaderList, Size) = ModWinsCard.SCARD_S_SUCCESS Then
                NFCname = ReaderList.Split(ControlChars.NullChar)(0)
            End If
        Catch ex As Exception
            ' No Winscard library here: the screens go on without NFC.
            NFCname = ""
        End Try
    End Sub

    ''' <summary>
    ''' Reads the UID of the card on the reader with the GET DATA command (FF CA 00 00 00).
    ''' </summary>
    Public Sub RunData()
        NFCid = "nA"
        If Len(NFCname) = 0 Then Exit Sub
        Try
            Dim hCard, Protocol As Integer
            If ModWinsCard.SCardConnect(hContext, String.Copy(NFCname), ModWinsCard.SCARD_SHARE_SHARED, ModWinsCard.SCARD_PROTOCOL_T0 Or ModWinsCard.SCARD_PROTOCOL_T1, hCard, Protocol) <> ModWinsCard.SCARD_S_SUCCESS Then Exit Sub
            Dim Request As New SCARD_IO_REQUEST With {.dwProtocol = Protocol, .cbPciLength = 8}
            Dim SendBuff() As Byte = {&HFF, &HCA, 0, 0, 0}
            Dim RecvBuff(257) As Byte
            Dim RecvLen As Integer = RecvBuff.Length
            If ModWinsCard.SCardTransmit(hCard, Request, SendBuff(0), SendBuff.Length, Request, RecvBuff(0), RecvLen) = ModWinsCard.SCARD_S_SUCCESS _
                AndAlso RecvLen > 2 AndAlso RecvBuff(RecvLen - 2) = &H90 AndAlso RecvBuff(RecvLen - 1) = 0 Then
                NFCid = BitConverter.ToString(RecvBuff, 0, RecvLen - 2).Replace("-", "")
            End If
            ModWinsCard.SCardDisconnect(hCard, ModWinsCard.SCARD_LEAVE_CARD)
        Catch ex As Exception
            NFCid = "nA"
        End Try
    End Sub
End Module
