Imports System.Diagnostics
Imports System.Threading

''' <summary>
''' The HUB stand-in (stubs/HubStandIn) on loopback, and the steps a user takes to reach it.
''' </summary>
Module Hub
    Private proc As Process
    Private lifts As Integer
    Private started As String
    Private ReadOnly log As New List(Of String)
    ' The test host can end without ProcessExit: a stand-in left by an earlier run is ended through this file.
    Private ReadOnly pidFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HubStandIn.pid")

    Sub New()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() [Stop]()
    End Sub

    ''' <summary>Starts the stand-in with n lifts (and options, e.g. "--inspection 1") unless it already runs so.</summary>
    Public Sub Start(ByVal n As Integer, Optional ByVal options As String = "")
        If proc IsNot Nothing AndAlso Not proc.HasExited AndAlso lifts = n AndAlso started = options Then Return
        [Stop]()
        If IO.File.Exists(pidFile) Then
            Try
                Dim left = Process.GetProcessById(CInt(IO.File.ReadAllText(pidFile)))
                If left.ProcessName.StartsWith("mono") Then left.Kill() : left.WaitForExit()
            Catch ex As ArgumentException
            End Try
        End If
        Dim ready As New ManualResetEvent(False)
        Dim info As New ProcessStartInfo("mono", "HubStandIn.exe --lifts " & n & " " & options) With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory,
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True}
        proc = Process.Start(info)
        IO.File.WriteAllText(pidFile, proc.Id.ToString())
        AddHandler proc.OutputDataReceived, Sub(s, e)
                                                SyncLock log
                                                    log.Add(e.Data)
                                                End SyncLock
                                                ready.Set()
                                            End Sub
        proc.BeginOutputReadLine()
        Assert.True(ready.WaitOne(20000), "HUB stand-in did not start")
        lifts = n
        started = options
    End Sub

    Public Sub [Stop]()
        If proc IsNot Nothing AndAlso Not proc.HasExited Then proc.Kill() : proc.WaitForExit()
        proc = Nothing
    End Sub

    ''' <summary>Resets the HUB: it answers the next lift request with the reset frame.</summary>
    Public Sub ResetHub()
        proc.StandardInput.WriteLine("reset")
    End Sub

    ''' <summary>Starts lift n's learning run, or ends it when one runs.</summary>
    Public Sub ToggleLearning(ByVal n As Integer)
        proc.StandardInput.WriteLine("learn " & n)
    End Sub

    ''' <summary>True once the stand-in has logged a line holding text.</summary>
    Public Function Logged(ByVal text As String) As Boolean
        SyncLock log
            Return log.Any(Function(l) l IsNot Nothing AndAlso l.Contains(text))
        End SyncLock
    End Function

    ''' <summary>How many lines holding text the stand-in has logged so far.</summary>
    Public Function Count(ByVal text As String) As Integer
        SyncLock log
            Return log.Where(Function(l) l IsNot Nothing AndAlso l.Contains(text)).Count()
        End SyncLock
    End Function

    Public Function Forms() As My.MyProject.MyForms
        Return My.MyProject.Forms
    End Function

    ''' <summary>Ethernet, 127.0.0.1 in the HUB ID box, Connect; returns when Login shows.</summary>
    Public Sub Connect(ByVal n As Integer, Optional ByVal options As String = "")
        Start(n, options)
        Disconnect()
        Ui.Run(Sub()
                   Dim f = Ui.Form()
                   f.btnEthernetCheck.Checked = True
                   f.Combo_IDs.Text = "127.0.0.1"
                   f.btnConnect.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Forms().Login.Visible, 40), "no Login after Connect")
    End Sub

    ''' <summary>Types the password into Login and presses OK (a wrong one opens a message box).</summary>
    Public Sub Login(ByVal password As String)
        Ui.Post(Sub()
                    Forms().Login.PasswordText.Text = password
                    Forms().Login.OKbtn.PerformClick()
                End Sub)
    End Sub

    ''' <summary>Connects and logs in with the user password: SCADA shows.</summary>
    Public Sub ConnectToScada(ByVal n As Integer)
        Connect(n)
        Login("111222")
        Assert.True(Ui.WaitFor(Function() Forms().SCADA.Visible), "no SCADA after Login")
    End Sub

    ''' <summary>The program's own Disconnect: back to the connection screen, other windows closed.</summary>
    Public Sub Disconnect()
        Ui.Run(Sub() Ui.Form().Disconnect())
    End Sub
End Module
