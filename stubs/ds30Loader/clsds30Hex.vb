' Stands in for the ds30 Loader engine's HEX file reader (clsds30Hex) and its parse settings,
' with only the members ManageFirmware.vb and firmware.vb use.
'
' Image rules: each data record (00) puts its bytes at base + record address + n. An extended
' linear address record (04) sets base to its value * 10000h, an extended segment address record
' (02) sets base to its value * 10h; base starts at 0. A later byte at the same address replaces
' an earlier one. The end record (01) ends the file; start address records (03, 05) are skipped.
' A missing file, a line not of the form ":" + hex pairs, a wrong byte count, a bad checksum,
' another record type or no end record gives parseOk False.

Public Class clsds30ParseSettings
    Public device As clsds30Device
    Public addChecksum As Boolean
    Public allowBlOverwrite As Boolean
    Public dontWriteEmptyPages As Boolean
    Public noGotoBl As Boolean
    Public noGotoUserApp As Boolean
    Public writeConfigs As Boolean
    Public blPlacementP As Integer
    Public blSizeP As Integer
End Class

Public Class clsds30Hex
    Private ReadOnly path As String
    ' Address -> byte, in address order; filled by ParseHexFile.
    Friend ReadOnly image As New SortedDictionary(Of Long, Byte)

    Public Sub New(ByVal path As String)
        Me.path = path
    End Sub

    Public Sub ParseHexFile(ByVal settings As clsds30ParseSettings, ByVal flag As Boolean, ByVal index As Integer, ByRef parseOk As Boolean)
        parseOk = False
        image.Clear()
        Dim lines() As String
        Try
            lines = IO.File.ReadAllLines(path)
        Catch ex As Exception
            Return
        End Try

        Dim base As Long = 0
        For Each line As String In lines
            Dim l As String = line.Trim()
            If l = "" Then Continue For
            If l(0) <> ":"c OrElse l.Length < 11 OrElse l.Length Mod 2 = 0 OrElse Not l.Substring(1).All(AddressOf Uri.IsHexDigit) Then Return
            Dim rec(l.Length \ 2 - 1) As Byte
            For k As Integer = 0 To rec.Length - 1
                rec(k) = Convert.ToByte(l.Substring(1 + 2 * k, 2), 16)
            Next
            If rec(0) + 5 <> rec.Length OrElse rec.Sum(Function(b) CInt(b)) Mod 256 <> 0 Then Return

            Select Case rec(3)
                Case 0
                    Dim addr As Long = base + rec(1) * 256 + rec(2)
                    For k As Integer = 0 To rec(0) - 1
                        image(addr + k) = rec(4 + k)
                    Next
                Case 1
                    parseOk = True
                    Return
                Case 2, 4
                    If rec(0) <> 2 Then Return
                    base = CLng(rec(4) * 256 + rec(5)) * If(rec(3) = 4, &H10000, &H10)
                Case 3, 5
                Case Else
                    Return
            End Select
        Next
    End Sub
End Class
