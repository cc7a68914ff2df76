''' <summary>
''' Reads an Intel HEX file, lays its data records into an in-memory flash image and computes a CRC
''' over the used range.
''' </summary>
Public Class CHexManager
    'Flash memory definitions/constants
    ' Begin Flash definitions
    Private Const KB As Int32 = 1024
    Private Const MB As Int32 = (KB * KB)

    ''' <summary>
    ''' VB bounds are inclusive, so this holds 5242881 bytes. Index 0 corresponds to
    ''' APPLICATION_START.
    ''' </summary>
    Private VirtualFlash(5242880) As Byte   ' VirtualFlash holds entire PIC flash space and is not an image of the original program flash. 
    Private ascii(1000) As Byte

    Private Const BOOT_SECTOR_BEGIN As UInt64 = &H9FC00000UL                            ' bootloader address
    Private Const APPLICATION_START As UInt64 = &H9D000000UL                           ' Start our application start address
    'hex record data 
    Private Const DATA_RECORD = 0
    Private Const END_OF_FILE_RECORD = 1
    Private Const EXT_SEG_ADRS_RECORD = 2
    Private Const EXT_LIN_ADRS_RECORD = 4

    'Hex file VARIABLES
    Private HexFilePath As String
    Private HexFilePtr As IO.StreamReader
    Public HexTotalLines As Int32
    Public HexCurrLineNo As Int32

    ''' <summary>
    ''' For example, 0x9D000100 becomes offset 0x100. An address below APPLICATION_START makes the
    ''' subtraction overflow.
    ''' </summary>
    Public Function PA_TO_VFA(ByVal x As UInt32) As UInteger
        Return CUInt(x - APPLICATION_START)

    End Function
    ''' <summary>
    ''' For example, 0x1D000100 becomes 0x9D000100.
    ''' </summary>
    Public Function PA_TO_KVA0(ByVal x As UInt64) As UInt64
        Return x Or &H80000000UL
    End Function

    ''' <summary>
    ''' Counting the lines leaves the reader at end of file. ResetHexFilePointer must run before
    ''' records are read.
    ''' </summary>
    Public Function LoadHexFile(ByVal path As String) As Boolean
        HexFilePath = path
        Try
            CloseHexFile()
            HexFilePtr = New IO.StreamReader(HexFilePath)

        Catch
            Return False
        End Try
        HexTotalLines = 0
        Do While Not HexFilePtr.EndOfStream
            HexFilePtr.ReadLine()
            HexTotalLines += 1

        Loop
        Return True
    End Function

    ''' <summary>
    ''' Returns the byte count decoded after the ':'. It returns 0 at end of file or on a line
    ''' without ':', which ends the VerifyFlash loop.
    ''' </summary>
    Public Function GetNextHexRecord(ByRef HexRec() As Byte, ByVal offset As Int64, ByVal BuffLen As Integer) As UInt16
        Dim len As Int32 = 0
        Dim line As String
        If (Not HexFilePtr.EndOfStream) Then
            line = HexFilePtr.ReadLine()

            If line.Substring(0, 1) <> ":" Then ' simplest error check
                Return 0
            End If
            len = ConvertAsciiToHex(line.Substring(1), HexRec, offset)
            HexCurrLineNo += 1
        End If
        Return len

    End Function

    Public Sub CloseHexFile()
        If HexFilePtr IsNot Nothing Then HexFilePtr.Close()
    End Sub

    Public Function ResetHexFilePointer() As Boolean
        Try
            HexFilePtr.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            ' StreamReader keeps its own buffer. Without the discard, reads after the Seek would
            ' return stale data.
            HexFilePtr.DiscardBufferedData()
            HexCurrLineNo = 0
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each pair of hex digits becomes one byte, written from offset. "10010000" yields 4 bytes.
    ''' </summary>
    Public Function ConvertAsciiToHex(ByRef VdAscii As String, ByRef VdHexRec() As Byte, ByVal offset As Int32) As Int32
        Dim i As Int32
        Dim j As Int32

        j = offset
        For i = 0 To VdAscii.Length - 1 Step 2
            VdHexRec(j) = Convert.ToByte(VdAscii.Substring(i, 2), 16)
            j += 1
        Next
        Return CInt(VdAscii.Length / 2)

    End Function

    Public Sub VerifyFlash(ByRef StartAdress As Int32, ByRef ProgLen As Int32, ByRef crc As UInt16)
        Dim HexRecLen As UInt16
        Dim HexRec(255) As Byte
        Dim HexRecord As T_HEX_RECORD = New T_HEX_RECORD
        Dim VFA As Int32
        Dim VA As UInt64

        For VFA = 0 To UBound(VirtualFlash)
            ' Bytes the hex file never writes stay 0xFF, the erased-flash value, and are included
            ' in the CRC as such.
            VirtualFlash(VFA) = &HFF
        Next
        ResetHexFilePointer()
        'PIC32 related
        HexRecord.MaxAddress = &H0
        HexRecord.MinAddress = &HFFFFFFFFUL
        HexRecLen = GetNextHexRecord(HexRec, 0, &HFF)
        While (HexRecLen > 0)
            ' Record layout: [0] length, [1..2] address, [3] type, [4..] data followed by the
            ' checksum byte.
            HexRecord.RecDataLen = HexRec(0)
            HexRecord.RecType = HexRec(3)
            For i As Int32 = 4 To UBound(HexRec)
                HexRecord.Data(i - 4) = HexRec(i)
            Next
            Select Case HexRecord.RecType
                'PIC32 related
                Case DATA_RECORD
                    'Get the hex record address field
                    HexRecord.Address = ((((CInt(HexRec(1)) << 8) And &HFF00) Or (HexRec(2) And &HFF)) And &HFFFF)
                    'Add the hex record address field with the negative extended record value

                    HexRecord.Address = HexRecord.Address + HexRecord.ExtLinAddress + HexRecord.ExtSegAddress
                    'PIC32 related
                    'Check if the address is within the user space (0x1D000000 - 0x1D03FFFF)
                    ' reduced range to just flash, not sure that this  makes sense
                    VA = PA_TO_KVA0(HexRecord.Address)
                    ' Records at or above the boot sector are left out of the image and the range.
                    If VA < BOOT_SECTOR_BEGIN Then
                        'Record the max address ever occured in this hex file
                        If HexRecord.MaxAddress < (VA + HexRecord.RecDataLen) Then
                            HexRecord.MaxAddress = VA + HexRecord.RecDataLen
                        End If
                        'Recored the min address ever occured in this hex file
                        If HexRecord.MinAddress > VA Then
                            HexRecord.MinAddress = VA
                        End If
                        VFA = PA_TO_VFA(VA)
                        For j As Int32 = 0 To HexRecord.RecDataLen - 1
                            VirtualFlash(VFA + j) = HexRecord.Data(j)
                        Next
                    End If

                ' Segment and linear bases clear each other, so only the most recent one applies.
                Case EXT_SEG_ADRS_RECORD
                    'PIC32 related
                    HexRecord.ExtSegAddress = (((CUInt(HexRecord.Data(0)) << 12) Or (CUInt(HexRecord.Data(1)) << 4)) And &HFFFFFFFFUL)
                    HexRecord.ExtLinAddress = 0
                Case EXT_LIN_ADRS_RECORD
                    'PIC32 related
                    HexRecord.ExtLinAddress = (((CUInt(HexRecord.Data(0)) << 24) Or (CUInt(HexRecord.Data(1)) << 16)) And &HFFFFFFFFUL)
                    HexRecord.ExtSegAddress = 0
                ' End-of-file and any other record type reset both bases.
                Case Else
                    HexRecord.ExtSegAddress = 0
                    HexRecord.ExtLinAddress = 0
            End Select
            ' old x86 related
            HexRecLen = GetNextHexRecord(HexRec, 0, &HFF)


        End While
        'PIC32 related
        'Record the min and max addresses that is aligned with 32-bit boundaries
        HexRecord.MinAddress -= HexRecord.MinAddress Mod &H4
        ' For example, MinAddress 0x9D000102 drops to 0x9D000100, and MaxAddress 0x9D000106 rises
        ' to 0x9D000108.
        HexRecord.MaxAddress += (&H4 - HexRecord.MaxAddress Mod &H4) Mod &H4
        'Return the length of the program memory
        ProgLen = (HexRecord.MaxAddress - HexRecord.MinAddress)
        'Return the min address, so it will be program gpamStartAddress
        StartAdress = BitConverter.ToInt32(BitConverter.GetBytes(CUInt(HexRecord.MinAddress)), 0)
        VFA = PA_TO_VFA(HexRecord.MinAddress)
        ' The CRC covers ProgLen bytes starting at MinAddress's offset in the image.
        crc = CalculateCrc(VirtualFlash, VFA, ProgLen)

    End Sub


End Class
