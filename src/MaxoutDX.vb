' A partial Windows Forms form that declares its designer controls (three load text boxes, labels,
' and a units group box holding two radio buttons) plus private state for an update loop,
' load-cell calibration, firmware version, zone and limit settings, and the display unit. The
' constructor only runs InitializeComponent, and Dispose releases the designer component container
' before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MaxoutDX
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad3 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lu1 As System.Windows.Forms.Label
    Friend WithEvents tbTLLoad1 As System.Windows.Forms.TextBox
    Friend WithEvents gbUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rbmlb As System.Windows.Forms.RadioButton
    Friend WithEvents rbmKg As System.Windows.Forms.RadioButton

    Private updateTO As Integer ' Update loop timeout
    Private updateTimerEnabled As Boolean
    Private updatelist As New System.Collections.Specialized.NameValueCollection
    Private tt2 As New ToolTip

    Private sumOff As Integer = 0
    Private zero As Integer  ' load cell calibration items
    Private cal As Double
    Private fwVersion As Double

    Private fetchCombined As Boolean

    Private currentZone As Integer = 0
    Private currentLLimit As String
    Private currentRLimit As String
    Private currentH1 As Boolean
    Private currentH2 As Boolean

    ''' <summary>
    ''' Starts at -1, which lies outside the range of any zero-based index.
    ''' </summary>
    Private lastInput As Integer = -1
    Private displayUnits As String = "kg"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the components are left alone. The Nothing check covers a
            ' form that holds no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
