' Stands in for the ds30 Loader engine (clsds30Loader and the classes around it), with only the
' members ManageFirmware.vb and firmware.vb use.
'
' WriteDevice talks to the device over settings.portObject (the program's open port) with the
' exchange of ManageFirmware's own .fmx upload:
'  1. the bytes of resetCommandSequence ("0d;2a;0d"), one at a time, discarding input after each;
'     then resetTime ms and the input is discarded again;
'  2. C1 is sent every polltime ms until the device answers 41 ('A'), for at most helloTimeout ms;
'     the next byte, within timeout ms, must be 4B ('K'); then 100 ms pause;
'  3. each packet is written in one Write and answered by one byte within timeout ms: 4B sends the
'     next packet, another non-zero byte resends it (7 sends at most), 00 or no answer is failure.
' ok is True only when every packet got its 4B.
'
' Packet layout (the .fmx upload leaves it open; this is the choice, and an .fmx data line carries
' the same bytes as space-separated hex): each packet is one Intel HEX record in binary,
'   [byte count][address high][address low][record type][data...][checksum]
' with the checksum making all its bytes sum to 0 modulo 256. The image goes out in address order
' as type 00 records of at most 16 bytes of consecutive addresses, never crossing a 64 KiB
' boundary; a type 04 record (2 data bytes, address bits 31..16, high first) goes before the first
' data record whose upper address differs from the last one sent (0 at the start); the last
' packet is the end record 00 00 00 01 FF.
'
' Events raised, in order (as ManageFirmware's handler reads them): busyInfo (data1 False) at the
' start; after the 'K', writeFlashProgress with data1 0 and data2 100 (the bar's range); after each
' acknowledged packet writeEepromProgress with data1 = percent of packets done (the handler takes
' it as the bar's value); writeFlashReady when every packet is acknowledged.

Public Class clsds30Base
    Public Shared debugMode As Boolean
End Class

Public Class clsds30Device
End Class

Public Class clsds30DeviceDb
    Public Shared Function DeviceGet(ByVal name As String) As clsds30Device
        If name = "pic18FJ67J10" Or name = "pic18FJ67J94" Then Return New clsds30Device
        Return Nothing
    End Function
End Class

Public Class clsds30EventArgs
    Public Enum StatusType
        debug
        busyInfo
        writeFlashProgress
        writeFlashReady
        writeEepromProgress
        writeEepromReady
        deviceUnlockedWithErrors
        progressStart
        progressUpdate
        progressDone
    End Enum

    Public status As StatusType
    Public data1 As Object
    Public data2 As Object

    Friend Sub New(ByVal status As StatusType, ByVal data1 As Object, ByVal data2 As Object)
        Me.status = status
        Me.data1 = data1
        Me.data2 = data2
    End Sub
End Class

Public Class clsds30Events
    Public Shared Event ds30Event(ByVal obj As Object, ByVal e As clsds30EventArgs)

    Friend Shared Sub Raise(ByVal status As clsds30EventArgs.StatusType, ByVal data1 As Object, ByVal data2 As Object)
        RaiseEvent ds30Event(Nothing, New clsds30EventArgs(status, data1, data2))
    End Sub
End Class

Public Class clsds30Settings
    Public writeFlash As Boolean
    Public customBl As Boolean
    Public customBlPlacementP As Integer
    Public customBlSizeP As Integer
    Public dontWriteEmptyPages As Boolean
    Public helloTimeout As Integer
    Public polltime As Integer
    Public timeout As Integer
    Public portOpenDelay As Integer
    Public resetRts As Boolean
    Public resetDtr As Boolean
    Public resetTime As Integer
    Public resetCommand As Boolean
    Public resetCommandSequence As String
    Public resetBaudRate As Integer
    Public activateDtr As Boolean
    Public activateRts As Boolean
    Public portObject As IO.Ports.SerialPort
End Class

Public Class clsds30Loader
    ' Writes always run on the caller's thread.
    Public Shared separateThread As Boolean

    ' Nothing to load here; errorOccurred stays False.
    Public Shared Sub Initialize(ByVal binPath As String, ByVal index As Integer, ByRef errorOccurred As Boolean)
        errorOccurred = False
    End Sub

    Public Shared Sub WriteDevice(ByVal device As clsds30Device, ByVal hex As clsds30Hex, ByVal settings As clsds30Settings, ByVal index As Integer, ByRef ok As Boolean)
        ok = False
        Dim port As IO.Ports.SerialPort = settings.portObject
        Dim oldTimeout As Integer = port.ReadTimeout
        Try
            clsds30Events.Raise(clsds30EventArgs.StatusType.busyInfo, False, Nothing)
            If settings.resetCommand Then
                For Each b As String In settings.resetCommandSequence.Split(";"c)
                    port.Write(New Byte() {Convert.ToByte(b, 16)}, 0, 1)
                    port.DiscardInBuffer()
                    Threading.Thread.Sleep(1)
                Next
            End If
            Threading.Thread.Sleep(settings.resetTime)
            port.DiscardInBuffer()

            Dim c As Integer
            Dim hello As Stopwatch = Stopwatch.StartNew()
            Do
                port.Write(New Byte() {&HC1}, 0, 1)
                c = Rcv(port, settings.polltime)
            Loop Until c = &H41 OrElse hello.ElapsedMilliseconds >= settings.helloTimeout
            If c <> &H41 OrElse Rcv(port, settings.timeout) <> &H4B Then Return
            Threading.Thread.Sleep(100)

            Dim packets As List(Of Byte()) = MakePackets(hex)
            clsds30Events.Raise(clsds30EventArgs.StatusType.writeFlashProgress, 0, 100)
            For n As Integer = 0 To packets.Count - 1
                Dim sends As Integer = 0
                Do
                    sends += 1
                    port.Write(packets(n), 0, packets(n).Length)
                    c = Rcv(port, settings.timeout)
                Loop Until c = 0 OrElse c = &H4B OrElse sends = 7
                If c <> &H4B Then Return
                clsds30Events.Raise(clsds30EventArgs.StatusType.writeEepromProgress, (n + 1) * 100 \ packets.Count, Nothing)
            Next
            ok = True
            clsds30Events.Raise(clsds30EventArgs.StatusType.writeFlashReady, Nothing, Nothing)
        Finally
            port.ReadTimeout = oldTimeout
        End Try
    End Sub

    ' One byte within timeout ms, or 0 when none comes or the port fails.
    Private Shared Function Rcv(ByVal port As IO.Ports.SerialPort, ByVal timeout As Integer) As Integer
        port.ReadTimeout = timeout
        Try
            Return port.ReadByte()
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Shared Function MakePackets(ByVal hex As clsds30Hex) As List(Of Byte())
        Dim packets As New List(Of Byte())
        Dim run As New List(Of Byte)
        Dim start As Long
        Dim upper As Long = 0
        For Each kv As KeyValuePair(Of Long, Byte) In hex.image
            If run.Count > 0 AndAlso (kv.Key <> start + run.Count OrElse run.Count = 16 OrElse (kv.Key And &HFFFF) = 0) Then
                packets.Add(Record(start And &HFFFF, 0, run))
                run.Clear()
            End If
            If run.Count = 0 Then
                start = kv.Key
                If start >> 16 <> upper Then
                    upper = start >> 16
                    packets.Add(Record(0, 4, {CByte(upper >> 8), CByte(upper And &HFF)}))
                End If
            End If
            run.Add(kv.Value)
        Next
        If run.Count > 0 Then packets.Add(Record(start And &HFFFF, 0, run))
        packets.Add(Record(0, 1, New Byte() {}))
        Return packets
    End Function

    Private Shared Function Record(ByVal address As Long, ByVal type As Byte, ByVal data As IList(Of Byte)) As Byte()
        Dim r As New List(Of Byte) From {CByte(data.Count), CByte(address >> 8), CByte(address And &HFF), type}
        r.AddRange(data)
        r.Add(CByte((256 - r.Sum(Function(b) CInt(b)) Mod 256) Mod 256))
        Return r.ToArray()
    End Function
End Class
