Public Class ConnectionTests

    <Fact>
    Public Sub ConnectDiscoversTheLiftsAndDownloadsTheirPasswords()
        Hub.Connect(2)
        ' Every value is read before Disconnect, so it reflects the connected state.
        Dim result = Ui.Run(Function() New Object() {Ui.Form().liftPresenceArray.ToArray(), Ui.Form().ArrayOfPasswords(0), Ui.Form().ArrayOfPasswords(1), Ui.Form().ArrayOfPasswords(3)})
        Hub.Disconnect()
        Assert.Equal(New Byte() {1, 1, 0, 0}, CType(result(0), Byte()))
        ' LiftData.txt: client 333444 at offsets 77-80, user 111222 at offsets 73-76, for each lift.
        Assert.Equal("333444", result(1))
        Assert.Equal("111222", result(2))
        Assert.Equal("111222", result(3))
    End Sub

    <Fact>
    Public Sub LoginWithALiftPasswordOpensScada()
        Hub.ConnectToScada(1)
        ' A successful login is seen as the connection form being hidden.
        Assert.False(Ui.Run(Function() Ui.Form().Visible))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndClearedAfterTheBoxClosesItself()
        Hub.Connect(1)
        Hub.Login("999999")
        ' The box closes itself after about 2 s; then the box is cleared and Login stays open.
        Assert.True(Ui.WaitFor(Function() Hub.Forms().Login.PasswordText.Text = "", 10))
        Assert.True(Ui.Run(Function() Hub.Forms().Login.Visible And Not Hub.Forms().SCADA.Visible))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub DisconnectShowsNotConnectedAndFreesTheControls()
        Hub.ConnectToScada(1)
        Ui.Run(Sub() Hub.Forms().SCADA.ConnectionToolStripMenuItem.PerformClick())
        Ui.Run(Sub() Ui.Form().btnDisconnect.PerformClick())
        Dim state = Ui.Run(Function() New Object() {Ui.Form().ToolStripStatusLabel2.Text.Trim(), Ui.Form().btnConnect.Enabled, Ui.Form().grpConnection.Enabled, Ui.Form().Visible, Hub.Forms().SCADA.Visible})
        ' The expected values are the status text, Connect enabled, the connection group enabled,
        ' the form shown and SCADA hidden.
        Assert.Equal(New Object() {"Not Connected", True, True, True, False}, state)
        ' The UDP port is closed: it can be bound again.
        Using u As New Net.Sockets.UdpClient(31304)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectOnAPortInUseShowsWhyItFailed()
        ' This frees the form's own hold on 31304, so the only holder is the socket below.
        Hub.Disconnect()
        ' Another program holds the reply port for itself.
        Using busy As New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Dgram, Net.Sockets.ProtocolType.Udp) With {.ExclusiveAddressUse = True}
            ' ExclusiveAddressUse makes the probe bind below fail, so `why` holds the platform's
            ' exact message, which the form must show unchanged.
            busy.Bind(New Net.IPEndPoint(Net.IPAddress.Any, 31304))
            Dim why As String = Nothing
            Try
                Using again As New Net.Sockets.UdpClient(31304)
                End Using
            Catch ex As Net.Sockets.SocketException
                why = ex.Message
            End Try
            Assert.NotNull(why)
            Dim state = Ui.Run(Function()
                                   Dim f = Ui.Form()
                                   f.btnEthernetCheck.Checked = True
                                   f.Combo_IDs.Text = "127.0.0.1"
                                   f.btnConnect.PerformClick()
                                   Return New Object() {f.ToolStripStatusLabel2.Text.Trim(), f.btnConnect.Enabled}
                               End Function)
            Assert.Equal(New Object() {why, True}, state)
        End Using
    End Sub

    <Fact>
    Public Sub CrcErrorReportsCountUpAndResetClearsThem()
        Hub.Disconnect()
        Dim counts = Ui.Run(Function()
                                Dim f = Ui.Form()
                                ' HUB code mode and lift 1 marked present are set up before the
                                ' frame is handled.
                                f.FC = ConnectionForm.HUBCode
                                f.liftPresenceArray(0) = 1
                                Dim seen As New List(Of String)
                                For i = 1 To 2
                                    f.receivedFrameBuffer = New Byte() {&H9, &H66, &H2D, &H6, &HF5, &H7E}
                                    f.CheckFrameReceived()
                                    seen.Add(f.counter.Text)
                                Next
                                f.Button1.PerformClick()
                                seen.Add(f.counter.Text)
                                ' Lift 1 is marked absent again so later tests see no lift left
                                ' behind.
                                f.liftPresenceArray(0) = 0
                                Return seen
                            End Function)
        Assert.Equal(New String() {"1", "2", "0"}, counts)
    End Sub

    <Fact>
    Public Sub LiftsMenuAsksForLoginUntilLoggedInThenOpensScadaDirectly()
        Hub.Connect(1)
        ' Login is cancelled first, so the menu item alone must bring it back.
        Ui.Run(Sub() Hub.Forms().Login.Cancelbtn.PerformClick())
        Ui.Run(Sub() Ui.Form().LiftsToolStripMenuItem3.PerformClick())
        Assert.True(Ui.Run(Function() Hub.Forms().Login.Visible And Not Hub.Forms().SCADA.Visible))
        Hub.Login("111222")
        Assert.True(Ui.WaitFor(Function() Hub.Forms().SCADA.Visible))
        ' Once logged in, the menu must open SCADA without asking again.
        Ui.Run(Sub() Hub.Forms().SCADA.ConnectionToolStripMenuItem.PerformClick())
        Ui.Run(Sub() Ui.Form().LiftsToolStripMenuItem3.PerformClick())
        Assert.True(Ui.Run(Function() Hub.Forms().SCADA.Visible And Not Ui.Form().Visible And Not Hub.Forms().Login.Visible))
        Hub.Disconnect()
    End Sub
End Class
