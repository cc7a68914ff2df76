' Lets the user pick a matching entry from bt.radios and bind it, or clear the binding, for the
' command number the caller passes in. On load, entries whose text contains one of five name
' substrings are listed by name, and knownDevices records each one's index in bt.radios. Bind uses
' that index to find the full entry, shows its name in the caller's text box and sends its address
' with bt.doSet. Unbind sends a single space instead.
Imports System.IO.BinaryReader
Imports System.IO.StreamReader
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Collections

Imports System.Net.Sockets
Imports System.Security.Cryptography

Public Class dxBind


    ''' <summary>
    ''' Item n holds the bt.radios index of list box row n; both are added in the same loop to keep
    ''' them in step.
    ''' </summary>
    Dim knownDevices As New ArrayList
    Dim targetTb As TextBox
    Dim targetcmd As Integer

    Public Sub New(ByRef t As TextBox, ByVal cmd As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        targetTb = t
        targetcmd = cmd

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub dxBind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim path As String
        ListBox1.Items.Clear()
        Application.DoEvents()
        knownDevices.Clear()
        For i = 0 To bt.radios.Count - 1
            path = CStr(bt.radios.Item(i))
            If path.Contains("HiBeam") Or path.Contains("TrafficLite") Or path.Contains("Melratec") Or path.Contains("MaxOut") Or path.Contains("AirWay") Then
                ListBox1.Items.Add(utility_functions.GetBTName(path))
                knownDevices.Add(i)
            End If
        Next

    End Sub


    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()

    End Sub


    Private Sub pbBind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBind.Click
        Dim path As String

        If ListBox1.SelectedIndex >= 0 Then

            path = CStr(bt.radios.Item(CInt(knownDevices.Item(ListBox1.SelectedIndex))))
            targetTb.Text = utility_functions.GetBTName(path)
            utility_functions.Wait(100)
            bt.doSet(targetcmd, utility_functions.GetBTAddress(path))
            utility_functions.Wait(100)
            ' Sent after the address, with a 100 ms pause between the calls; Unbind repeats the
            ' same step.
            bt.doSet("102", 1)

            Me.Close()
        End If

    End Sub

    Private Sub pbUnbind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbUnbind.Click
        targetTb.Text = "Unbound"
        bt.doSet(targetcmd, " ")
        utility_functions.Wait(100)
        bt.doSet("102", 1)
        Me.Close()

    End Sub

End Class
