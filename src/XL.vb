Imports System.ComponentModel

Imports System.Threading ' For the thread.Sleep function
Imports ds30Loader
Imports System.Timers
Imports System.Math
Imports System.IO.Ports
Imports System.Runtime.InteropServices


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class XL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the designer's non-visual components, such as the timer. It is Nothing until the
    ''' components are created, so nothing may use it before that.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As MainMenu
    Friend WithEvents cbHVDC As CheckBox
    Friend WithEvents pbManual As PictureBox
    Friend WithEvents pbWiFi As PictureBox
    Friend WithEvents lPassPhrase As Label
    Friend WithEvents lSSID As Label

    ''' <summary>
    ''' Class-level Dim fields are Private and start at 0, so the programming and config state
    ''' machines begin in state 0 until code sets them.
    ''' </summary>
    Dim z1 As Integer ' flag for programming 1st part of the firmware
    Dim z2 As Integer ' flag for more firmware
    Dim c1 As Integer ' config state
    Dim c2 As Integer ' config substate
    Dim mainChan As Integer    ' which chan to program - tied to the one button now
    Dim auxChan As Integer
    Dim lowrate As Integer  ' special case flag to throttle the ODO requests at load pct < 33%

    Dim updateTO As Integer   ' update time out counter for comm starts
    Dim WanChanged As Boolean  ' flag for a metering option change
    ''' <summary>
    ''' Holds 0 until a firmware version is read, so a version comparison made before then sees 0.
    ''' </summary>
    Dim fwVersion As Single ' this device's firmware

    ''' <summary>
    ''' These strings are Nothing until assigned, so string members called on them before then
    ''' throw.
    ''' </summary>
    Dim loggerAddr1 As String
    Dim loggerAddr2 As String

End Class
