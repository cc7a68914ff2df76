' Runs a framed request and reply protocol with a device over a serial port that the caller
' supplies. SendCommand builds one packet into TxPacket and arms RetryCount; the thread started by
' the constructor then repeatedly calls handleRX and TransmitTask, which resends the packet until
' a reply with a valid CRC arrives or the retries run out. A valid reply goes to HandleResponse,
' which sets the public status properties and, for flash writes, builds the next packet itself so
' that the whole hex file is sent. Callers poll those properties and GetProgress, and call
' ClosePort to end the thread.
Imports System.Threading

Public Class MZ32_Bootloader
    Private WithEvents sp1 As IO.Ports.SerialPort


    ''' <summary>
    ''' Framing bytes: SOH starts a frame and EOT ends it, and a DLE in front of any of the three
    ''' marks that byte as data.
    ''' </summary>
    Private Const SOH As Integer = 1
    Private Const EOT As Integer = 4
    Private Const DLE As Integer = &H10

    ''' <summary>
    ''' Command codes: each is the first payload byte of a packet and the value that HandleResponse,
    ''' HandleNoResponse and GetProgress select on.
    ''' </summary>
    Private Const MZ32_GET_VERSION As Byte = READ_BOOT_INFO
    Private Const MZ32_ERASE_FLASH As Byte = ERASE_FLASH
    Private Const MZ32_WRITE_FLASH As Byte = PROGRAM_FLASH
    Private Const MZ32_VERIFY_FLASH As Byte = READ_CRC
    Private Const MZ32_CHK_MCLR As Byte = JMP_TO_APP

    ''' <summary>
    ''' Buff holds the unescaped command, payload and CRC. Escaping at most doubles each byte, so
    ''' 1001 bytes become 2002, plus SOH and EOT gives the 2004 bytes of TxPacket.
    ''' </summary>
    Private Buff(1000) As Byte
    Private TxPacket(2003) As Byte
    Private TxPacketLen As UInt16

    ''' <summary>
    ''' RxData holds unescaped reply bytes and keeps them between reads, so one frame can span
    ''' several reads of RxBuff.
    ''' </summary>
    Private RxData(255) As Byte
    Private RxBuff(256) As Byte
    Private RxDataLen As Integer

    Private RetryCount As Integer
    Private ExitThread, threadKilled As Boolean

    Private cthrd As System.Threading.Thread
    'R/W Properties
    Public Property VerStr As String
    ''' <summary>
    ''' HandleResponse sets this to 1 on any verify reply; it does not hold a CRC value.
    ''' </summary>
    Public Property crc As UInt16 = 0
    Public Property flashErased As Boolean = False
    ' flashWritten: every write frame was acknowledged; deviceTimedOut: a command used up its retries.
    Public Property flashWritten As Boolean = False
    Public Property deviceTimedOut As Boolean = False

    ''' <summary>
    ''' BuildRxFrame sets RxFrameValid, and TransmitTask sets NoResponseFromDevice when the last
    ''' retry expires. handleRX consumes and clears both.
    ''' </summary>
    Private RxFrameValid As Boolean
    Private LastSentCommand As Byte
    Private NoResponseFromDevice As Boolean

    Private TxState As Integer
    Private MaxRetry As Integer
    Private TxRetryDelay As Integer
    Dim HexManager As New CHexManager
    ''' <summary>
    ''' When True, the next write command rewinds the hex file first. HandleResponse clears it while
    ''' it chains write packets, so each batch continues where the last one stopped.
    ''' </summary>
    Dim ResetHexFilePtr As Boolean
    Const FIRST_TRY As Integer = 0
    Const RE_TRY As Integer = 1


    Public Sub New(ByRef sport As IO.Ports.SerialPort)
        sp1 = sport
        ' A read blocks for at most 100 ms. readport turns a timeout into 0 bytes read.
        sp1.ReadTimeout = 100
        RxFrameValid = False
        NoResponseFromDevice = False
        TxState = FIRST_TRY
        RxDataLen = 0
        ResetHexFilePtr = True

        'Create a new thread for MZ32 bootloader comms
        ExitThread = False
        threadKilled = True
        ' The thread starts in the constructor and loops until ClosePort sets ExitThread. Threads
        ' are foreground by default, so it keeps the process alive until then.
        cthrd = New Thread(AddressOf commsThread)
        cthrd.Start()

    End Sub

    ''' <summary>
    ''' Each pass handles received bytes before it transmits. A reply that arrives in time therefore
    ''' clears RetryCount before TransmitTask can resend.
    ''' </summary>
    Public Sub commsThread()

        threadKilled = True

        While (ExitThread = False)

            handleRX()
            TransmitTask()

            Thread.Sleep(1)         'now hurries when serial port gives more data

        End While
        threadKilled = True
    End Sub

    Private Sub handleRX()
        Dim intBuffLen As UInt16

        If (Me.sp1.IsOpen) Then
            If (Me.sp1.BytesToRead <> 0) Then
                'read data from I/O port
                intBuffLen = readport(RxBuff, UBound(RxBuff) - 10)

                'build rx frame
                BuildRxFrame(RxBuff, intBuffLen)

                If (RxFrameValid = True) Then
                    ' Retries stop first, and the flag is cleared before HandleResponse runs. A
                    ' write reply can then arm a new packet, and BuildRxFrame can accept the next
                    ' frame.
                    StopTxRetries()
                    RxFrameValid = False

                    'handle response
                    HandleResponse()
                End If
            End If

            'check if response from device timed-out
            If (NoResponseFromDevice = True) Then
                ' Clearing the flag means that each timeout is handled once.
                NoResponseFromDevice = False
                RxFrameValid = False

                'handle time-out
                HandleNoResponse()
            End If
        End If
    End Sub

    ''' <summary>
    ''' MsgBox runs on the comms thread and blocks it, and with it all send and receive, until the
    ''' user closes the box. A timeout of MZ32_CHK_MCLR is ignored.
    ''' </summary>
    Public Sub HandleNoResponse()
        If ((LastSentCommand = MZ32_GET_VERSION) Or (LastSentCommand = MZ32_ERASE_FLASH) Or (LastSentCommand = MZ32_WRITE_FLASH) Or (LastSentCommand = MZ32_VERIFY_FLASH)) Then
            MsgBox("Timeout", MsgBoxStyle.Exclamation, "error")
            deviceTimedOut = True
        End If
    End Sub

    ''' <summary>
    ''' RxData(0) is the command being answered, and bytes 1 and 2 give the version: for example 1
    ''' and 4 give "1.4". For a write reply, SendCommand returns False when the hex manager has no
    ''' more records. The pointer is then set to rewind on the next run, and flashWritten is set.
    ''' </summary>
    Public Sub HandleResponse()
        Dim cmd As Byte = RxData(0)
        Dim Ma As Byte = RxData(1)
        Dim Mi As Byte = RxData(2)

        Select Case (cmd)
            Case MZ32_GET_VERSION
                VerStr = CStr(Ma) & "." & CStr(Mi)
            Case MZ32_ERASE_FLASH
                flashErased = True
            Case MZ32_VERIFY_FLASH
                crc = 1
            Case MZ32_WRITE_FLASH
                ResetHexFilePtr = False
                If (Not SendCommand(MZ32_WRITE_FLASH, MaxRetry, TxRetryDelay)) Then
                    ResetHexFilePtr = True
                    flashWritten = True
                End If
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Removes the byte stuffing from the data. ExpectDLE is static and RxDataLen is a field, so a
    ''' frame that is partly decoded survives until the next call. An unescaped SOH restarts the
    ''' frame, and an unescaped EOT checks its CRC. Once RxFrameValid is True the loop stops, and
    ''' any bytes left in this chunk are dropped.
    ''' </summary>
    Public Sub BuildRxFrame(ByRef buff() As Byte, ByVal buffLen As Integer)
        Static ExpectDLE As Boolean = False
        Dim Index As Integer
        Dim CrcExtracted As UInt16

        Index = 0
        Do While ((buffLen > 0) And (RxFrameValid = False))
            buffLen -= 1
            ' When RxDataLen reaches 254, the partial frame is discarded so that writes stay
            ' within RxData.
            If (RxDataLen >= (UBound(RxData) - 1)) Then
                RxDataLen = 0
            End If

            Select Case (buff(Index))
                Case DLE
                    If (ExpectDLE = False) Then
                        ExpectDLE = True
                    Else
                        RxData(RxDataLen) = buff(Index)
                        RxDataLen += 1
                        ExpectDLE = False
                    End If
                Case SOH
                    If (ExpectDLE = False) Then
                        RxDataLen = 0
                    Else
                        RxData(RxDataLen) = buff(Index)
                        RxDataLen += 1
                        ExpectDLE = False
                    End If
                Case EOT
                    If (ExpectDLE = False) Then

                        'check for crc match
                        If (RxDataLen > 1) Then
                            'extract crc from frame
                            CrcExtracted = RxData(RxDataLen - 1)
                            ' The CRC trails the frame with the low byte first: ..., &H34, &H12
                            ' gives &H1234.
                            CrcExtracted <<= 8
                            CrcExtracted += RxData(RxDataLen - 2)
                            'calculate crc
                            If ((CalculateCrc(RxData, 0, (RxDataLen - 2)) = CrcExtracted) And (RxDataLen > 2)) Then
                                RxFrameValid = True
                            End If
                        End If
                    Else
                        RxData(RxDataLen) = buff(Index)
                        RxDataLen += 1
                        ExpectDLE = False
                    End If
                Case Else
                    RxData(RxDataLen) = buff(Index)
                    RxDataLen += 1
                    ExpectDLE = False
            End Select
            Index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Runs a retry timer in milliseconds, since Now.Ticks counts 100 ns units. For example, with 3
    ''' retries and a 500 ms delay, sends happen at about 0, 500 and 1000 ms. If no reply clears
    ''' RetryCount, NoResponseFromDevice is set after 1500 ms and the state goes back to FIRST_TRY.
    ''' </summary>
    Public Sub TransmitTask()
        Static TimeOut As ULong

        Select Case (TxState)
            Case FIRST_TRY
                If (RetryCount > 0) Then
                    'try sending once
                    writeport(TxPacket, TxPacketLen)
                    RetryCount -= 1
                    TxState = RE_TRY
                    TimeOut = Now.Ticks / 10000 + TxRetryDelay
                End If
            Case RE_TRY
                If (RetryCount > 0) Then
                    'try send command again?
                    If (TimeOut < (Now.Ticks / 10000)) Then
                        TimeOut = Now.Ticks / 10000 + TxRetryDelay

                        'try sending again
                        writeport(TxPacket, TxPacketLen)
                        RetryCount -= 1
                    End If
                ElseIf (TimeOut < (Now.Ticks / 10000)) Then
                    NoResponseFromDevice = True
                    TxState = FIRST_TRY
                End If
        End Select
    End Sub

    Public Sub StopTxRetries()
        ' With RetryCount at 0, neither state sends, and TransmitTask stays idle until SendCommand
        ' arms it again.
        TxState = FIRST_TRY
        RetryCount = 0
    End Sub

    ''' <summary>
    ''' Only builds the packet; the comms thread sends it. Returns False, with nothing armed, for an
    ''' unknown command, a failed rewind or an empty first hex record. The retries were already
    ''' stopped at that point.
    ''' </summary>
    Public Function SendCommand(ByVal cmd As Byte, ByVal Retries As UInt16, ByVal DelayInMs As Integer) As Boolean
        Dim PacketState As UInt16
        Dim IsCrcRequired As Boolean
        Dim index As Integer
        Dim crc As UInt16
        Dim HexLines As UInt16
        Dim Field1 As Int32
        Dim Field2 As Int32

        HexLines = CUInt(10)

        StopTxRetries()
        index = 0
        TxPacketLen = 0

        LastSentCommand = cmd

        Select Case (cmd)
            Case MZ32_GET_VERSION
                Buff(index) = cmd
                index += 1
                VerStr = ""
                MaxRetry = Retries
                TxRetryDelay = DelayInMs
            Case MZ32_ERASE_FLASH
                Buff(index) = cmd
                index += 1
                MaxRetry = Retries
                TxRetryDelay = DelayInMs
            Case MZ32_CHK_MCLR
                Buff(index) = cmd
                index += 1
                ' MZ32_CHK_MCLR is sent once with a 10 ms window, whatever the arguments are.
                MaxRetry = 1
                TxRetryDelay = 10
            Case MZ32_WRITE_FLASH
                Buff(index) = cmd
                index += 1

                If ((ResetHexFilePtr = True) AndAlso (HexManager.ResetHexFilePointer() = False)) Then
                    Return False
                End If

                ' The return value is added to index, so it is taken as the count of bytes
                ' appended. Zero on the first call means nothing is left to write. One packet
                ' carries the first record plus 10 more calls.
                PacketState = HexManager.GetNextHexRecord(Buff, index, UBound(Buff) - 5)
                If (PacketState = 0) Then
                    Return False
                End If
                index += PacketState

                Do While (HexLines > 0)
                    PacketState = HexManager.GetNextHexRecord(Buff, index, UBound(Buff) - 5)
                    index += PacketState
                    HexLines -= 1
                Loop

                MaxRetry = Retries
                TxRetryDelay = DelayInMs

            Case MZ32_VERIFY_FLASH
                Buff(index) = cmd
                index += 1
                ' The payload takes Field1 and Field2 as four bytes each and crc as two, low byte
                ' first. For example, Field1 = &H1000 becomes 00 10 00 00.
                HexManager.VerifyFlash(Field1, Field2, crc)

                Buff(index) = CByte(Field1 And &HFF)
                index += 1
                Buff(index) = CByte((Field1 >> 8) And &HFF)
                index += 1
                Buff(index) = CByte((Field1 >> 16) And &HFF)
                index += 1
                Buff(index) = CByte((Field1 >> 24) And &HFF)
                index += 1

                Buff(index) = CByte(Field2 And &HFF)
                index += 1
                Buff(index) = CByte((Field2 >> 8) And &HFF)
                index += 1
                Buff(index) = CByte((Field2 >> 16) And &HFF)
                index += 1
                Buff(index) = CByte((Field2 >> 24) And &HFF)
                index += 1

                Buff(index) = CByte(crc And &HFF)
                index += 1
                Buff(index) = CByte(crc >> 8)
                index += 1

                MaxRetry = Retries
                TxRetryDelay = DelayInMs

            Case Else
                'invalid command received...
                Return False
        End Select

        ' The local crc is reused here, after its verify value has already been copied into Buff.
        crc = CalculateCrc(Buff, 0, index)

        Buff(index) = CByte(crc And &HFF)
        index += 1
        Buff(index) = CByte(crc >> 8)
        index += 1

        TxPacket(TxPacketLen) = (SOH)
        TxPacketLen += 1
        For frig As Integer = 0 To index - 1

            ' Escaping: a data byte &H01 goes out as &H10 &H01, so the receiver never mistakes it
            ' for a frame boundary.
            If Buff(frig) = EOT Or Buff(frig) = SOH Or Buff(frig) = DLE Then
                TxPacket(TxPacketLen) = DLE
                TxPacketLen += 1
            End If

            TxPacket(TxPacketLen) = Buff(frig)
            TxPacketLen += 1
        Next

        TxPacket(TxPacketLen) = (EOT)
        TxPacketLen += 1
        ' RetryCount is armed last because the comms thread starts sending as soon as it is
        ' non-zero, so the packet must be complete first.
        RetryCount = MaxRetry
        Return True
    End Function


    'this runs in parallel; determines how much of the job is complete
    Public Function GetProgress(ByRef Lower As Integer, ByRef Upper As Integer) As Integer
        ' For single commands, returns the percentage of retries left, for example 2 of 4 gives
        ' 50, which falls as retries are used. It returns 0 when MaxRetry is 0. For writes, it
        ' returns the current hex line as a percentage of the total lines.
        Select Case (LastSentCommand)
            Case MZ32_GET_VERSION, MZ32_ERASE_FLASH, MZ32_VERIFY_FLASH, MZ32_CHK_MCLR
                If (MaxRetry > 0) Then
                    GetProgress = (100 * RetryCount) / MaxRetry
                End If
            Case MZ32_WRITE_FLASH
                GetProgress = (100 * HexManager.HexCurrLineNo) / HexManager.HexTotalLines
        End Select
    End Function

    Public Function CBootLoaderCalculateFlashCRC(ByVal [void] As Object) As UInt16
        Dim field1 As Int32
        Dim field2 As Int32
        Dim crc As UInt16

        ' Runs the same VerifyFlash calculation whose CRC a verify packet carries, and returns
        ' only that CRC.
        HexManager.VerifyFlash(field1, field2, crc)

        Return (crc)
    End Function

    Public Function LoadHexFile(ByRef path As String) As Boolean
        Return (HexManager.LoadHexFile(path))
    End Function

    Function GetPortOpenStatus() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Ends the comms thread so it no longer reads the port, and closes the hex file; the port
    ''' itself stays open.
    ''' </summary>
    Public Sub ClosePort()
        ' Join waits for the current loop pass to finish, including any open timeout message box,
        ' before the hex file is closed. The thread is then no longer reading the file.
        ExitThread = True
        cthrd.Join()
        HexManager.CloseHexFile()
    End Sub

    Public Sub writeport(ByRef b() As Byte, ByVal towrite As Integer)
        Try
            ' Write errors are swallowed, so a failed send looks like silence and ends in the
            ' normal retry timeout.
            sp1.Write(b, 0, towrite)
        Catch
        End Try
    End Sub

    Public Function readport(ByRef b() As Byte, ByVal toread As Integer) As Integer
        Try
            ' Any read error, including the 100 ms timeout, returns 0 bytes, and then handleRX
            ' passes nothing to BuildRxFrame.
            Return sp1.Read(b, 0, toread)
        Catch
            Return 0
        End Try
    End Function


End Class
