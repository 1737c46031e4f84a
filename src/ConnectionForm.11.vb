' Shows a message box that closes itself: a background thread waits, then sends an Enter key press
' if the box still has no answer.
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices

Partial Public Class ConnectionForm
    Inherits System.Windows.Forms.Form


    Sub ShowAutomaticMsgBox(ByVal message As String, ByVal style As MsgBoxStyle, ByVal title As String)
        'abort other msgbox
        msgBoxCloser.Abort()
        'create new abort
        msgBoxCloser = New Threading.Thread(AddressOf closeMsgbox)
        'start new abort
        msgBoxCloser.Start(2)


        'show msgbox
        MsgBoxResult = Nothing
        ' MsgBox blocks until the user answers or the simulated Enter arrives.
        MsgBoxResult = MsgBox(message, style, title)

        SCADA.MyGroupBox1.Refresh()
        SCADA.MyGroupBox2.Refresh()
        SCADA.MyGroupBox3.Refresh()
        SCADA.MyGroupBox4.Refresh()

    End Sub
    Private Sub closeMsgbox(ByVal delay)
        'sleep
        System.Threading.Thread.Sleep(CInt(delay) * 1000)
        'push enter
        If MsgBoxResult = Nothing Then
            ' Key down then key up makes one full Enter press.
            keybd_event(Keys.Return, 0, KEYEVENTF_KEYDOWN, 0)
            keybd_event(Keys.Return, 0, KEYEVENTF_KEYUP, 0)
        End If
    End Sub

    Public Delegate Sub PrepareToCheck()

End Class
