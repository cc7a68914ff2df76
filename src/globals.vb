' Holds shared state that any code can reach: a JALNOLORBlue instance, a buffer-size constant, the
' active form name and an init flag.
Imports ds30Loader.EO
Imports ds30Loader.Banner
Imports System.IO.Ports
Imports ds30Loader

Module globals
    Public bt As JALNOLORBlue
    Public Const sbBufSize As Integer = 10000
    Public AppActiveForm As String
    Public ds30InitDone As Boolean = False
End Module
