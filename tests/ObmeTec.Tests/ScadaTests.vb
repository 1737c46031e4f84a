Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The SCADA screen against the HUB stand-in: the program's own controls are clicked
''' and the screen is read as the program draws it from the stand-in's status frames.
''' </summary>
Public Class ScadaTests

    ''' <summary>The program's SCADA screen (the forms' default instances belong to the UI thread).</summary>
    Private Shared Function S() As SCADA
        Return Ui.Run(Function() Hub.Forms().SCADA)
    End Function

    <Fact>
    Public Sub LiveViewFollowsTheLiftFloorByFloorToACarCall()
        Hub.Stop()                                       ' a fresh lift, idle at floor 0
        Hub.ConnectToScada(1)
        Dim f = Ui.Form()
        ' This uses the default 20 s wait for status frames to show the lift idle at floor 0 with
        ' its door closed.
        Assert.True(Ui.WaitFor(Function() f.liftStatus(0).Text = "Normal" And f.DoorStatus(0).Text = "Closed" And f.FloorNumbre(0).FloorNumber = 0))
        Assert.Equal(New Size(324, 382), Ui.Run(Function() f.MyGroupboxArray(0).Size))     ' big layout for one lift
        ' Every floor the digits show, and the floor and door text at each door change.
        Dim floors As New List(Of Integer), doors As New List(Of String)
        Dim onFloor As EventHandler = Sub(o, e)
                                          ' A floor is recorded only when it differs from the last
                                          ' one, so repeated events on one floor add nothing. One
                                          ' event per floor therefore gives 0 through 5.
                                          If floors.Count = 0 OrElse floors.Last() <> f.FloorNumbre(0).FloorNumber Then floors.Add(f.FloorNumbre(0).FloorNumber)
                                      End Sub
        ' Each change of the door text is paired with the lift's floor at that moment, so a door
        ' opening and closing at floor 5 yields two entries.
        Dim onDoor As EventHandler = Sub(o, e) doors.Add(f.Elevator(0).CurrentFloor & " " & f.DoorStatus(0).Text)
        ' The handlers are attached on the UI thread, where the events fire. The lists are
        ' therefore only appended there, and WaitFor reads them there too.
        Ui.Run(Sub()
                   AddHandler f.FloorNumbre(0).myEventNumber, onFloor
                   AddHandler f.DoorStatus(0).TextChanged, onDoor
               End Sub)
        Ui.Click(S().C1Call5)
        Dim done = Ui.WaitFor(Function() doors.Count >= 2, 15)
        ' The handlers are removed before the asserts, so later frames cannot change the lists
        ' while they are compared and no handler outlives the test.
        Ui.Run(Sub()
                   RemoveHandler f.FloorNumbre(0).myEventNumber, onFloor
                   RemoveHandler f.DoorStatus(0).TextChanged, onDoor
               End Sub)
        Assert.True(done, "door did not open and close: " & String.Join(", ", doors))
        Assert.Equal(New Integer() {0, 1, 2, 3, 4, 5}, floors)
        Assert.Equal(New String() {"5 Opened", "5 Closed"}, doors)
        Assert.Equal("Normal", Ui.Run(Function() f.liftStatus(0).Text))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub FourLiftsAreShownSideBySideInTheSmallLayout()
        Hub.ConnectToScada(4)
        Dim f = Ui.Form()
        Assert.True(Ui.WaitFor(Function() Enumerable.Range(0, 4).All(Function(i) f.liftStatus(i).Text = "Normal")))
        ' Hidden boxes become Rectangle.Empty, so a hidden lift fails the size check instead of
        ' being skipped.
        Dim boxes = Ui.Run(Function() f.MyGroupboxArray.Select(Function(b) If(b.Visible, b.Bounds, Rectangle.Empty)).ToArray())
        ' Disconnecting before the asserts leaves the link closed even when an assert fails.
        Hub.Disconnect()
        Assert.All(boxes, Sub(b) Assert.Equal(New Size(254, 251), b.Size))
        For i = 1 To 3
            ' Each box must start at or to the right of the previous box's right edge, which means
            ' side by side with no overlap.
            Assert.True(boxes(i).Left >= boxes(i - 1).Right, "lift " & (i + 1) & " overlaps lift " & i)
        Next
    End Sub

    <Fact>
    Public Sub CarCallIsSentAfterAPauseServedAndLocksTheMenusUntilAcknowledged()
        Hub.Stop()
        Hub.ConnectToScada(1)
        Dim f = Ui.Form()
        ' The count is taken before the click, so the check below measures only this call and
        ' ignores earlier traffic.
        Dim sent = Hub.Count("lift 1 <- 21")
        Ui.Click(S().C1Call5)
        Dim clicked = Date.Now
        ' The lamp lights at once, before any request is sent.
        Assert.True(Ui.Run(Function() S().C1Call5.Image Is f.lampOn))
        ' Parameters and View Faults stay locked from the click until the stand-in acknowledges the call.
        Dim lockedAllAlong = True
        ' This is sampled every 100 ms. While RegistringCalls(0) holds, both menu items must be
        ' disabled at every sample, and the wait ends as soon as the flag clears.
        Assert.True(Ui.WaitFor(Function()
                                   If Not f.RegistringCalls(0) Then Return True
                                   lockedAllAlong = lockedAllAlong And Not S().ParametersToolStripMenuItem.Enabled And Not S().ViewFaultsToolStripMenuItem.Enabled
                                   Return False
                               End Function, 10))
        Assert.InRange((Date.Now - clicked).TotalSeconds, 1.3, 5)    ' 12 ticks of 130 ms
        Assert.True(lockedAllAlong)
        Assert.Equal(sent + 1, Hub.Count("lift 1 <- 21"))                  ' one 0x21 request
        ' Both menus are enabled again once the call is acknowledged.
        Assert.True(Ui.Run(Function() S().ParametersToolStripMenuItem.Enabled And S().ViewFaultsToolStripMenuItem.Enabled))
        Assert.True(Ui.WaitFor(Function() f.Elevator(0).CurrentFloor = 5, 10))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub HallCallIsRegisteredThroughEveryLiftAndServed()
        Hub.Stop()
        Hub.ConnectToScada(2)
        Dim f = Ui.Form()
        ' Per-lift counts are taken so that each lift's increase can be checked separately.
        Dim sent = {Hub.Count("lift 1 <- 21"), Hub.Count("lift 2 <- 21")}
        Ui.Click(S().H1Call3)                            ' down call at floor 3
        Assert.True(Ui.WaitFor(Function() Not f.RegistringCalls(0) And Not f.RegistringCalls(1), 10))
        ' Exactly one request goes to each lift, so the hall call reaches both lifts rather than
        ' only one.
        Assert.Equal({sent(0) + 1, sent(1) + 1}, {Hub.Count("lift 1 <- 21"), Hub.Count("lift 2 <- 21")})
        Assert.True(Ui.Run(Function() S().ViewFaultsToolStripMenuItem.Enabled))
        ' Either lift may answer the call, so arrival of either one at floor 3 is accepted.
        Assert.True(Ui.WaitFor(Function() f.Elevator(0).CurrentFloor = 3 Or f.Elevator(1).CurrentFloor = 3, 10))
        ' The lamp goes back to the DnHallOff image once the call is served.
        Assert.True(Ui.WaitFor(Function() S().H1Call3.Image Is f.DnHallOff, 10))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub RequestButtonsToggleTheirRequestAndTheScreenFollows()
        ' The lift data with an automatic door (p31 = 1): the door reservation button shows only for such doors.
        Dim data = Path.Combine(Path.GetTempPath(), "LiftData-automatic-door.txt")
        ' The (?m) option anchors ^ at every line start, so only the line beginning "31 = 0"
        ' changes. The copy goes to the temp folder and leaves the shipped file as it is.
        File.WriteAllText(data, Regex.Replace(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LiftData.txt")), "(?m)^31 = 0", "31 = 1"))
        ' Connect and Login are used here instead of ConnectToScada so that the lift is started
        ' with this data file.
        Hub.Connect(1, "--data " & data)
        Hub.Login("111222")
        Assert.True(Ui.WaitFor(Function() S().Visible), "no SCADA after Login")
        Dim f = Ui.Form()
        Dim shown = Function() f.liftStatus(0).Text & ", " & f.DoorStatus(0).Text
        ' Each tuple holds a button, the text shown while its request is set, and the index of its
        ' set image in ReqHubBtnImagesNameArray. The cleared image is at the next index, so the
        ' reservation button uses 2 and 3.
        For Each b In {Tuple.Create(S().OOSButton1, "Out Of Serv, Closed", 0), Tuple.Create(S().ReservationButton1, "Reservation, Closed", 2),
                       Tuple.Create(S().DoorReservation1, "Normal, Closed /RSV", 4)}
            ' Each button is clicked twice, setting and then clearing its request, and the screen
            ' and image must follow both times.
            Ui.Click(b.Item1)
            Assert.True(Ui.WaitFor(Function() shown() = b.Item2, 10), b.Item2 & " not shown")
            Assert.True(Ui.Run(Function() b.Item1.Image Is f.ReqHubBtnImagesNameArray(b.Item3)))
            Ui.Click(b.Item1)
            Assert.True(Ui.WaitFor(Function() shown() = "Normal, Closed", 10), b.Item2 & " not cleared")
            Assert.True(Ui.Run(Function() b.Item1.Image Is f.ReqHubBtnImagesNameArray(b.Item3 + 1)))
        Next
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub HomingRequestShowsHomingUntilTheLiftIsDownAgain()
        Hub.Stop()
        Hub.ConnectToScada(1)
        Dim f = Ui.Form()
        ' The lift is sent to floor 3 first, so homing has a trip to make and Homing1 becomes
        ' enabled.
        Ui.Click(S().C1Call3)
        Assert.True(Ui.WaitFor(Function() f.Elevator(0).CurrentFloor = 3 And S().Homing1.Enabled, 10))
        Dim states As New List(Of String)
        Dim onState As EventHandler = Sub(o, e) states.Add(f.Elevator(0).CurrentFloor & " " & f.liftStatus(0).Text)
        Ui.Run(Sub() AddHandler f.liftStatus(0).TextChanged, onState)
        Dim sent = Hub.Count("lift 1 <- 23")
        Ui.Click(S().Homing1)
        ' Two status changes are expected: Homing while still at floor 3, then Normal at floor 0.
        Dim done = Ui.WaitFor(Function() states.Count >= 2, 10)
        Ui.Run(Sub() RemoveHandler f.liftStatus(0).TextChanged, onState)
        Assert.True(done, "states seen: " & String.Join(", ", states))
        Assert.Equal(New String() {"3 Homing", "0 Normal"}, states)
        Assert.Equal(sent + 1, Hub.Count("lift 1 <- 23"))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub ConnectionMenuGoesBackToTheConnectionScreenWhileTheLinkRuns()
        Hub.ConnectToScada(1)
        ' PerformClick works here because this is a menu item, so Ui.Click is not needed.
        Ui.Run(Sub() S().ConnectionToolStripMenuItem.PerformClick())
        Dim f = Ui.Form()
        ' The connection screen is shown and SCADA hidden, with Connect disabled and Disconnect
        ' enabled, which means the link stays up.
        Assert.Equal(New Object() {True, False, False, True}, Ui.Run(Function() New Object() {f.Visible, S().Visible, f.btnConnect.Enabled, f.btnDisconnect.Enabled}))
        Dim polls = Hub.Count("lift 1 <- 20")
        ' The poll count must still grow within 5 s after the switch.
        Assert.True(Ui.WaitFor(Function() Hub.Count("lift 1 <- 20") > polls, 5), "polling stopped")
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub ConnectionScreenStaysShownWhenTheLiftIsRereadEveryMinute()
        Hub.ConnectToScada(1)
        Ui.Run(Sub() S().ConnectionToolStripMenuItem.PerformClick())
        Dim f = Ui.Form()
        Dim reads = Hub.Count("info package 20")
        ' The count of about 60 s has run out: the periodic re-read of the lift's parameter image is due now.
        Ui.Run(Sub() f.reqInfoRepeat(0) = ConnectionForm.waitTimeForReqInfo)
        ' A further info package request must arrive and SubFC(0) must reach &H20. The test waits
        ' up to 15 s for both.
        Assert.True(Ui.WaitFor(Function() Hub.Count("info package 20") > reads And f.SubFC(0) = &H20, 15))
        ' The re-read must not bring the SCADA screen back over the connection screen.
        Assert.Equal(New Object() {True, False}, Ui.Run(Function() New Object() {f.Visible, S().Visible}))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub ALiftIsRereadWhenItsLearningRunEndsWhileAnotherLiftRunsNormally()
        Hub.ConnectToScada(2)
        Dim f = Ui.Form()
        ' The first toggle starts learning on lift 1, and the second one below ends it.
        Hub.ToggleLearning(1)
        Assert.True(Ui.WaitFor(Function() f.liftStatus(0).Text = "Learning" And f.liftStatus(1).Text = "Normal", 10))
        ' The count is taken while lift 1 is still learning, so any increase comes from the end of
        ' the run.
        Dim reads = Hub.Count("lift 1 <- 1F info package 0")
        Hub.ToggleLearning(1)
        Assert.True(Ui.WaitFor(Function() Hub.Count("lift 1 <- 1F info package 0") > reads, 10), "lift 1 was not reread after learning")
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub ALiftThatNoLongerAnswersLeavesTheBusAndItsDisplayIsHidden()
        Hub.ConnectToScada(2)
        Dim f = Ui.Form()
        Assert.True(Ui.Run(Function() f.MyGroupboxArray(1).Visible))
        ' Between two polls the HUB loses lift 2: from then on it answers 0x2B (lift did not answer) for it.
        Assert.True(Ui.WaitFor(Function()
                                   ' The timer is stopped only when no answer is awaited, and in
                                   ' the same UI call, so no poll is in flight when lift 2 is
                                   ' lost.
                                   If f.waitingAnAnswer Then Return False
                                   f.Communication_Timer.Enabled = False
                                   Return True
                               End Function))
        Hub.Start(1)
        ' Broadcasts are counted here and compared at the end, which shows the lift left through
        ' the 0x2B answer and not through a new discovery.
        Dim broadcasts = Hub.Count("broadcast")
        Ui.Run(Sub() f.Communication_Timer.Enabled = True)
        ' BoxText reads the open message box, and the text is compared exactly as the program
        ' writes it.
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() = "evdeLin Board numbered : 2 left the Bus !", 10))
        ' Once the box has closed itself the lift is gone and its display hidden, lift 1 still shown.
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() Is Nothing, 4), "the box did not close itself")
        ' Within 2 s of the box closing, lift 2 must be marked absent and its display hidden.
        Assert.True(Ui.WaitFor(Function() f.liftPresenceArray(1) = 0 And Not f.MyGroupboxArray(1).Visible, 2))
        Assert.True(Ui.Run(Function() f.MyGroupboxArray(0).Visible And f.nbreOfPresentLifts = 1))
        Assert.Equal(broadcasts, Hub.Count("broadcast"))      ' not by an answer timeout and a new discovery
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub AHubResetPausesThenReconnectsTheLifts()
        Hub.ConnectToScada(1)
        Dim f = Ui.Form()
        Hub.ResetHub()
        ' The status label reports the reset, and the lift is marked absent while it lasts.
        Assert.True(Ui.WaitFor(Function() f.ToolStripStatusLabel2.Text.Contains("Hub is resetting") And f.liftPresenceArray(0) = 0, 10))
        ' About 4 s without sending, then a new discovery and download; SCADA shows the lift again.
        Assert.True(Ui.WaitFor(Function() f.liftPresenceArray(0) = 1 And f.SubFC(0) = ConnectionForm.HUB_NormalDataSUBFC And Hub.Forms().SCADA.Visible, 40))
        ' The log must show that a reset was actually sent.
        Assert.True(Hub.Logged("-> 37 reset"))
        Hub.Disconnect()
    End Sub

End Class
