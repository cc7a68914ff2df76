' Holds one hex record's length, address, type, data bytes and checksum, plus address bounds, as
' plain public fields.
Option Strict On
Option Explicit On

Public Class T_HEX_RECORD
    Public RecDataLen As Byte
    Public Address As ULong
    Public MaxAddress As ULong
    Public MinAddress As ULong
    Public RecType As Byte
    ''' <summary>
    ''' Bounds 0 to 300 give 301 bytes, enough for any RecDataLen up to 255.
    ''' </summary>
    Public Data(300) As Byte
    Public CheckSum As Byte
    Public ExtSegAddress As ULong ' bzw. Hi Address
    Public ExtLinAddress As ULong  ' bzw. Hi Address
End Class
