''' <summary>
''' Checks both directions of the HUB broadcast exchange on the connection form: the exact bytes
''' FrameBuild returns for the broadcast request, and the liftPresenceArray that CheckFrameReceived
''' fills from a canned answer. Each body runs through Ui.Run because the form belongs to the UI
''' thread.
''' </summary>
Public Class FrameTests

    <Fact>
    Public Sub BroadcastFrameForEthernetCarriesTheCrcHighByteFirst()
        Dim frame As Byte() = Ui.Run(Function()
                                         Dim f = Ui.Form()
                                         ' Set before building, since the expected bytes below are
                                         ' for this connection type.
                                         f.connectionType = 5
                                         Return f.FrameBuild(9, ConnectionForm.HUBCode, ConnectionForm.HUB_PCReqBroadcastSUBFC)
                                     End Function)
        Assert.Equal(New Byte() {&H9, &H66, &H2C, &H6, &H65, &H7F}, frame)
    End Sub

    <Fact>
    Public Sub BroadcastAnswerMarksThePresentLifts()
        Dim present As Byte() = Ui.Run(Function()
                                           Dim f = Ui.Form()
                                           f.FC = ConnectionForm.HUBCode
                                           ' The broadcast request's codes are set before the
                                           ' canned answer is checked, as if that request had just
                                           ' gone out.
                                           f.SubFC(0) = ConnectionForm.HUB_PCReqBroadcastSUBFC
                                           f.receivedFrameBuffer = New Byte() {&H9, &H66, &H2C, &H7, &H3, &H71, &H65}
                                           f.CheckFrameReceived()
                                           Return f.liftPresenceArray.ToArray()
                                       End Function)
        Assert.Equal(New Byte() {1, 1, 0, 0}, present)
    End Sub
End Class
