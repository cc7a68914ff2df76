''' <summary>
''' Dialog that b_Cal_Click fills with the stored cal factor, then reads back after OK.
''' </summary>
Public Class Manual_Cal

End Class
