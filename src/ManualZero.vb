''' <summary>
''' Dialog that b_Zero_Click fills with the stored zero, then reads back after OK.
''' </summary>
Public Class ManualZero

End Class
