' Declares an empty NotInheritable class, so no type can derive from it.
Imports System.Windows.Forms

Public NotInheritable Class XL_Mode_Switch
End Class
