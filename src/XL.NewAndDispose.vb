Imports System.Data.Common
Imports ds30Loader

Partial Class XL
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit Dispose; from a finalizer the components may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs last, and in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.

#Region "update"
    Public updatelist As New Collections.Specialized.NameValueCollection

    Private tt As New ToolTip
    Private tt2 As New ToolTip

#End Region

End Class
