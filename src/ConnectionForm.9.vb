' Three timer handlers run the link to a hub that serves up to four lifts, over a serial port, a
' modem or UDP. FindPorts_Tick queries WMI for COM ports that match the chosen connection type and
' keeps the port list in step with the ports Windows still reports. COMModem_Line_GSM_Tick moves
' modemStatus through initialization, dialing and hang-up, one step per tick, and changes its own
' interval to set each wait. Once the state reaches ModemDATA it starts Communication_Timer, and
' after hang-up it turns FindPorts back on. Communication_Timer_Tick updates the display, waits
' out a hub reset, and then builds and sends request frames. It shares per-lift arrays such as
' SubFC and liftPresenceArray, and the waitingAnAnswer flag, with the receive side.
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.VisualBasic
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Management
Imports System.Net.Sockets

Partial Public Class ConnectionForm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Each tick rebuilds the port list from scratch, so a port that is unplugged or added shows up
    ''' on the next tick.
    ''' </summary>
    Private Sub FindPorts_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPorts.Tick

        ' Holds ten entries, indexes 0 to 9, and i counts how many are filled.
        ReDim tabCOMPorts(9)
        i = 0

        Select Case connectionType
            Case Conn_RS232, Conn_USB
                ' Win32_PNPEntity lists every Plug and Play device, and serial ports are picked
                ' out by the "(COM" text in their display name.
                objSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_PNPEntity")

                Dim PnPEntity As ManagementBaseObject
                For Each PnPEntity In objSearcher.Get()
                    found = False
                    deviceName = CStr(PnPEntity.Item("Name"))
                    deviceId = CStr(PnPEntity.Item("deviceId"))
                    If (Not (deviceName Is Nothing)) Then
                        If deviceName.Contains("(COM") Then
                            ' USB-attached ports are kept only in USB mode and only when the
                            ' device ID carries the VID_227C text, and all other COM ports are
                            ' kept only in RS232 mode.
                            If deviceId.Contains("USB\") Then
                                If connectionType = Conn_USB And deviceId.Contains("VID_227C") Then
                                    found = True
                                End If
                            Else
                                If connectionType = Conn_RS232 Then
                                    found = True
                                End If
                            End If
                            If found Then
                                ' Keeps the text between the last "(" and the last ")", so "USB
                                ' Serial Device (COM5)" becomes "COM5".
                                deviceName = deviceName.Substring(deviceName.LastIndexOf("(") + 1, deviceName.LastIndexOf(")") - deviceName.LastIndexOf("(") - 1)
                                tabCOMPorts(i) = deviceName
                                i = i + 1
                            End If
                        End If
                    End If
                Next
            Case Conn_LineModem, Conn_GSMModem
                ' Modems are found through Win32_POTSModem, and AttachedTo gives the COM port each
                ' one uses, without any filter on the modem type.
                objSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_POTSModem")
                Dim potsModem As ManagementBaseObject
                For Each potsModem In objSearcher.Get()
                    attachedTo = CStr(potsModem.Item("AttachedTo"))
                    tabCOMPorts(i) = attachedTo
                    i = i + 1
                Next
        End Select

        ' The WMI searcher exists only for serial and modem types, so it is disposed of only in
        ' that case.
        If (connectionType <> Conn_Ethernet) Then
            objSearcher.Dispose()
            ' The loop runs at most twice: Continue While jumps back to the top when every found
            ' port has vanished, so the "Ports Not Found" branch runs, and Exit While ends the
            ' loop.
            While True
                ' Or evaluates both sides, so GetPortNames is called even when i is already 0.
                If (i = 0 Or System.IO.Ports.SerialPort.GetPortNames().Length() = 0) Then
                    btnConnect.Enabled = False
                    lstCOMPorts.Items.Clear()
                    lstCOMPorts.Text = "Ports Not Found"
                    connectionOvalShape.FillColor = Color.Red
                Else
                    tabOfPorts = System.IO.Ports.SerialPort.GetPortNames()
                    ' See if port has been removed
                    For j As Integer = i - 1 To 0 Step -1
                        If Array.IndexOf(tabOfPorts, tabCOMPorts(j)) = -1 Then
                            Serial_Port.PortName = tabCOMPorts(j)
                            ' Closes the gap left by a missing port: for example, with i = 3 and
                            ' entry 1 gone, entry 2 moves to index 1 and i becomes 2.
                            For k As Integer = j To i - 2
                                tabCOMPorts(k) = tabCOMPorts(k + 1)
                            Next k
                            i = i - 1
                            If (i = 0) Then
                                Continue While
                            End If
                        End If
                    Next
                    ' The combo box is refilled only when the count changes, so it is left as it
                    ' is on ticks where the same number of ports is found.
                    If (i <> lstCOMPorts.Items.Count) Then
                        lstCOMPorts.Items.Clear()
                        btnConnect.Enabled = False
                        For k As Integer = 0 To i - 1
                            lstCOMPorts.Items.Add(tabCOMPorts(k))
                        Next k
                        ' Preselects the first port and marks the link as available with a green
                        ' indicator.
                        lstCOMPorts.Text = lstCOMPorts.Items(0)
                        connectionOvalShape.FillColor = Color.Lime
                        btnConnect.Enabled = True
                    End If
                End If
                Exit While
            End While
        End If

    End Sub

    ''' <summary>
    ''' One step of the modem state machine runs per tick, and each step sets the timer interval
    ''' that the next step waits for.
    ''' </summary>
    Private Sub COMModem_Line_GSM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMModem_Line_GSM.Tick

        Select Case modemStatus
            Case ModemInitialization
                btnDisconnect.Enabled = False
                WriteToStatus("Modem initialization in progress")
                istempMessage = False
                ' initByteIndex is raised before use, so Mid, which counts from 1, sends
                ' InitialisingString one character per tick from its first character.
                initByteIndex = initByteIndex + 1
                If (initByteIndex <= nbreOfInitBytes) Then
                    ' A threshold of 1 raises DataReceived for each echoed byte during
                    ' initialization, and a threshold of 2 waits for a two-byte reply after the
                    ' carriage return.
                    Serial_Port.ReceivedBytesThreshold = 1
                    Try
                        Serial_Port.DiscardInBuffer()
                        Serial_Port.Write(Mid(InitialisingString, initByteIndex, 1), 0, 1)
                    Catch ex As Exception
                        WriteToStatus("Connection error")
                        istempMessage = False
                        modemStatus = ModemGoesOnHook
                    End Try
                ElseIf (echo = False) Then
                    Serial_Port.ReceivedBytesThreshold = 2
                    Try
                        Serial_Port.DiscardInBuffer()
                        Serial_Port.Write(vbCr)
                        modemStatus = ModemInitSent
                    Catch ex As Exception
                        WriteToStatus("Connection error")
                        istempMessage = False
                        modemStatus = ModemGoesOnHook
                    End Try
                    initByteIndex = 0
                    COMModem_Line_GSM.Enabled = False
                    ' Gives the modem 5 seconds to answer the init string before the next tick
                    ' runs.
                    COMModem_Line_GSM.Interval = 5000
                    COMModem_Line_GSM.Enabled = True
                ElseIf initByteIndex = (nbreOfInitBytes + 2) Then
                    echo = False
                End If

            Case ModemInitSent ' Initialization of the modem failed
                ' Restarts the character-by-character init from the first character after a 50 ms
                ' pause.
                initByteIndex = 0
                modemStatus = ModemInitialization
                Serial_Port.ReceivedBytesThreshold = 1
                WriteToStatus("Modem initialization failed.Wait...")
                istempMessage = False
                COMModem_Line_GSM.Enabled = False
                COMModem_Line_GSM.Interval = 50
                COMModem_Line_GSM.Enabled = True

            Case ModemNbreDialing ' modem initialized ==> call...
                ' Allows five attempts, each followed by a 2-second wait, and the sixth tick gives
                ' up.
                nbreOfDialAttempts = nbreOfDialAttempts + 1
                If (nbreOfDialAttempts <= 5) Then
                    WriteToStatus("Dial attempts # " + CStr(nbreOfDialAttempts))
                    istempMessage = False
                    Serial_Port.ReceivedBytesThreshold = 2
                    COMModem_Line_GSM.Enabled = False
                    ' The interval is set before the write, so the 2-second wait covers this dial
                    ' even when the write throws.
                    COMModem_Line_GSM.Interval = 2000
                    COMModem_Line_GSM.Enabled = True
                    Try
                        Serial_Port.DiscardInBuffer()
                        Serial_Port.Write(DialString + phoneNbre + vbCr)
                        modemStatus = ModemNbreDialed
                    Catch ex As Exception
                        WriteToStatus("Connection error")
                        istempMessage = False
                        modemStatus = ModemGoesOnHook
                    End Try
                Else
                    WriteToStatus("No answer")
                    istempMessage = False
                    ' Goes straight to the hang-up state and skips the online-escape step, because
                    ' no call was set up.
                    modemStatus = ModemEscapeToCommandModeSent
                End If

            Case ModemDATA 'After the call, a pool of the CD line is made in the function of the communication timer
                ' From here on, Communication_Timer carries the traffic and this timer stops.
                Communication_Timer.Enabled = True
                COMModem_Line_GSM.Enabled = False

            Case ModemEscapeToCommandMode 'Disconnect
                Try
                    Serial_Port.DiscardInBuffer()
                    Serial_Port.Write(OnLineCommandMode)
                    modemStatus = ModemEscapeToCommandModeSent
                Catch ex As Exception
                    WriteToStatus("Connection error")
                    istempMessage = False
                    modemStatus = ModemGoesOnHook
                End Try
                COMModem_Line_GSM.Enabled = False
                COMModem_Line_GSM.Interval = 2000
                COMModem_Line_GSM.Enabled = True
                ' Waits for a two-byte reply to the escape sequence during the 2-second interval.
                Serial_Port.ReceivedBytesThreshold = 2

            Case ModemEscapeToCommandModeSent
                ' ATH0 asks the modem to hang up, and the state is not changed here, so the
                ' command is sent again every 50 ms until modemStatus changes or a write fails.
                COMModem_Line_GSM.Enabled = False
                COMModem_Line_GSM.Interval = 50
                COMModem_Line_GSM.Enabled = True
                Try
                    Serial_Port.DiscardInBuffer()
                    Serial_Port.Write("ATH0" & vbCr)
                Catch ex As Exception
                    WriteToStatus("Connection error")
                    istempMessage = False
                    modemStatus = ModemGoesOnHook
                End Try

            Case ModemGoesOnHook
                btnConnect.Enabled = True
                btnDisconnect.Enabled = False
                Try
                    Serial_Port.DiscardInBuffer()
                    Serial_Port.DiscardOutBuffer()
                    ' CancelAsync only asks for cancellation, so RunWorkerAsync can throw while
                    ' the worker is still busy, and the empty Catch discards that.
                    If BackgroundWorker1.IsBusy = True Then
                        BackgroundWorker1.CancelAsync()
                    End If
                    BackgroundWorker1.RunWorkerAsync()
                Catch ex As Exception
                End Try
                DisconnectDisplay()
                WriteToStatus("Not Connected")
                Refresh()
                istempMessage = False
                LiftsToolStripMenuItem3.Enabled = False
                COMModem_Line_GSM.Enabled = False
                ' Port scanning starts again, so the port list reflects the hardware before the
                ' next connect.
                FindPorts.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Runs on each tick of the data link: it first updates the display, then waits out a hub
    ''' reset, and then sends at most one frame per tick to the hub.
    ''' </summary>
    Private Sub Communication_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Communication_Timer.Tick
        Dim index, LenghtOfFrame As Integer
        Dim buffer() As Byte
        Dim sendFrame As Boolean = False

        ' The flag is cleared before the redraw, so the group boxes are repainted once for each
        ' request.
        If SCADA.refreshMyGroupBoxes Then
            SCADA.refreshMyGroupBoxes = False
            ' Refresh myGroupBoxes to re-draw shadows
            SCADA.MyGroupBox1.Refresh()
            SCADA.MyGroupBox2.Refresh()
            SCADA.MyGroupBox3.Refresh()
            SCADA.MyGroupBox4.Refresh()
        End If

        ' Make arrows blink
        For i As Integer = 0 To 3
            ' Only the lifts marked present in liftPresenceArray (entries 0 to 3) have their
            ' arrows animated.
            If liftPresenceArray(i) = 1 Then
                UpdateArrows(arrows(i))
                arrowsDisplay(i).Arrow = arrows(i)
            End If
        Next i

        If (istempMessage) Then
            ' The countdown does not advance during a hub reset, so a temporary message stays up
            ' until the reset ends.
            If (tempMessageTicks < tempMessageTicksMax) Then
                If (Not hubInResetMode) Then
                    tempMessageTicks = tempMessageTicks + 1
                End If
            Else
                WriteToStatus(statustemp)
                istempMessage = False
            End If
        End If

        ' Displaying messages only.
        tempString = messageToScroll(0)
        ' Rotates the marquee by one character, so "ABC" becomes "BCA", and it needs
        ' messageToScroll to be non-empty.
        messageToScroll = messageToScroll.Substring(1, (messageToScroll.Length - 1)) + tempString
        ApplyToScreen()

        If hubInResetMode Then
            ' Counts ticks until timeToReopenPortMax is reached, and then reopens the serial port
            ' if it is closed and sets the tick to 130 ms.
            If timeToReOpenPort < timeToReopenPortMax Then
                timeToReOpenPort = timeToReOpenPort + 1
            Else
                hubInResetMode = False
                Parameters.MenuStrip1.Enabled = True
                hubIsJustReseted = True
                Communication_Timer.Enabled = False
                Communication_Timer.Interval = 130
                Communication_Timer.Enabled = True
                If Not Serial_Port.IsOpen Then
                    Try
                        Serial_Port.Open()
                        Serial_Port.DiscardInBuffer()
                        Serial_Port.DiscardOutBuffer()
                    Catch ex As Exception
                        serialConnectionCutted = True
                        Disconnect()
                        WriteToStatus(ex.Message)
                        Refresh()
                        istempMessage = False
                    End Try
                End If
            End If
            ' Nothing is sent on any tick while the hub is in reset mode.
            Exit Sub
        End If

        ' Sending.
        If FC = HUBCode Then ' If FC equals the code of the HUB
            index = 0
            ' broadcastRepeat counts ticks on which no present lift is waiting for an info request
            ' and no broadcast is pending, and it is compared with broadCastRepeatMax later to
            ' start a new broadcast.
            If (broadcastRepeat < broadCastRepeatMax And Not hubInResetMode And Not SubFC(0) = HUB_PCReqBroadcastSUBFC) And (Not SubFC(0) = HUB_PCReqInfoSUBFC Or liftPresenceArray(0) = 0) _
                And (Not SubFC(1) = HUB_PCReqInfoSUBFC Or liftPresenceArray(1) = 0) And (Not SubFC(2) = HUB_PCReqInfoSUBFC Or liftPresenceArray(2) = 0) _
                And (Not SubFC(3) = HUB_PCReqInfoSUBFC Or liftPresenceArray(3) = 0) Then
                broadcastRepeat += 1
            End If
            For i As Integer = 0 To 3
                If liftPresenceArray(i) = 1 Then
                    If reqInfoRepeat(i) < waitTimeForReqInfo And Not hubInResetMode Then reqInfoRepeat(i) += 1
                End If
            Next
            If (SubFC(0) = HUB_PCReqBroadcastSUBFC) Then
                ' BroadCastAfterWaitxSec or after a time a fault
                ' To send a new PC_BroadCast request after x sec => Clean-up of table liftPresence
                If timePassedForBroadcastingReq = 0 Then ' Builds first frame for broadcast
                    buffer = FrameBuild(9, FC, SubFC(0))
                    index = frameLength
                    timePassedForBroadcastingReq += 1
                    broadcastRepeat = 0 ' Initialisation of this counter 
                    If (Not repetetiveBroadcast) Then
                        EnabledControlsAfterSendingRegistringCalls()
                        oneLiftAtLeast = False
                    End If
                    sendFrame = True
                ElseIf timePassedForBroadcastingReq < timePassedForBradcastingReqMax And Not hubInResetMode Then
                    timePassedForBroadcastingReq += 1
                Else
                    ' The broadcast is retried twice, reported as trials 2 and 3, and a third
                    ' timeout disconnects.
                    If nbreOfBroadcastingTimes < 2 Then
                        nbreOfBroadcastingTimes += 1
                        WriteToStatus("HUB connection error.Wait...( Trial # " + (nbreOfBroadcastingTimes + 1).ToString + " )")
                        Refresh()
                        istempMessage = False
                        ' Starting from -6, the counter climbs back to 0 over six ticks, and the
                        ' seventh tick sends the broadcast again.
                        timePassedForBroadcastingReq = -6 ' To wait before resending
                        framesRead = 0
                        ' For the first broadcast, and not one started by the periodic refresh, a
                        ' failure brings the user back to this connection form and closes the
                        ' other windows.
                        If (Not repetetiveBroadcast) Then
                            Me.Show()
                            currentForm = ConnectionF
                            MenuStrip1.Enabled = False
                            SCADA.MenuStrip1.Enabled = True
                            EnabledControlsAfterSendingRegistringCalls()
                            Parameters.Hide()
                            nowInParamForm = False
                            SCADA.Hide()
                            Faults.Close()
                            Login.Close()
                            oneLiftAtLeast = False
                        End If
                        For i As Integer = 0 To 3
                            liftPresenceArray(i) = 0
                        Next
                    Else
                        Disconnect()
                    End If
                End If
            ElseIf Not waitingAnAnswer Then
                ' A connection-parameter request is sent on its own, without any per-lift frames.
                If (SubFC(0) = HUB_ReqToSetConnParamSUBFC) Then
                    buffer = FrameBuild(9, FC, SubFC(0))
                    index = frameLength
                    sendFrame = True
                ElseIf ((broadcastRepeat >= broadCastRepeatMax) And (SubFC(0) = HUB_NormalDataSUBFC Or liftPresenceArray(0) = 0) And (SubFC(1) = HUB_NormalDataSUBFC Or liftPresenceArray(1) = 0) _
                    And (SubFC(2) = HUB_NormalDataSUBFC Or liftPresenceArray(2) = 0) _
                    And (SubFC(3) = HUB_NormalDataSUBFC Or liftPresenceArray(3) = 0)) Then ' All the lifts have been refreshed an there is no more waiting commands
                    SubFC(0) = HUB_PCReqBroadcastSUBFC ' Resending the Broadcast Request secs
                    BroadCastAfterWaitxSec = False
                    timePassedForBroadcastingReq = -6 ' To wait before resending
                    repetetiveBroadcast = True
                    nbreOfBroadcastingTimes = 0
                    For j As Integer = 0 To 3
                        savedLiftPresenceArray(j) = liftPresenceArray(j)
                        liftPresenceArray(j) = 0
                    Next
                Else
                    For j As Integer = 0 To 3
                        If liftPresenceArray(j) = 1 Then
                            ' Lift j is addressed as j + 9, so lifts 0 to 3 use addresses 9 to 12.
                            hubX_Adress = j + 9
                            If needReqInfoInParamForm(j) Then ' The time test is used to be certain to have the lift request from the registringCalls Buttons
                                If delayForReqInfoCnt(j) < DelayForReqInfo Then
                                    delayForReqInfoCnt(j) += 1
                                Else
                                    SubFC(j) = HUB_PCReqInfoSUBFC
                                    needReqInfoInParamForm(j) = False
                                    isRepetetiveReqInfo(j) = True
                                    infoPackageNbre(j) = 0
                                    reqInfoRepeat(j) = 0
                                    paramFromLoadParameters = False
                                End If
                            End If
                            ' Each of these requests replaces SubFC(j) only while it is still
                            ' normal data, so on one tick the first one that applies wins, in this
                            ' order: view faults, erase faults, set parameters, register calls,
                            ' homing.
                            If (ViewFaultsReq(j) And SubFC(j) = HUB_NormalDataSUBFC) Then
                                SubFC(j) = HUB_ViewFaultsSUBFC
                            End If
                            If (EraseFaultsReq(j) And SubFC(j) = HUB_NormalDataSUBFC) Then
                                SubFC(j) = HUB_EraseFaultsSUBFC
                            End If
                            If (UpdateParam(j) And SubFC(j) = HUB_NormalDataSUBFC) Then
                                SubFC(j) = HUB_ReqToSetParamSUBFC
                            End If
                            If RegistringCalls(j) Then
                                ' Register calls is held back for 12 ticks after it is requested.
                                If RegistringCallsTime(j) < 12 Then
                                    RegistringCallsTime(j) += 1
                                Else
                                    If SubFC(j) = HUB_NormalDataSUBFC Then
                                        SubFC(j) = HUB_RegisterCallsSUBFC
                                    End If
                                End If
                            End If
                            If HomingReq(j) Then
                                If SubFC(j) = HUB_NormalDataSUBFC Then
                                    SubFC(j) = HUB_HomingReqSUBFC
                                End If
                            End If
                            ' In order to schedule the request for basic info from every lift of the group after closing the parameter form
                            ' This is turned between the 4 lifts in order to wian 3 secs between every lift request(informations)
                            ' reqInfoRepeat records the time passed between every 2 requests. waitTimeForReqInfo is a constant
                            If reqInfoRepeat(j) >= waitTimeForReqInfo And Not nowInParamForm And (turnOfLiftNo = j) Then

                                SubFC(j) = HUB_PCReqInfoSUBFC
                                Parameters.myBoardAddress.Enabled = False
                                For k As Integer = 0 To 3
                                    reqInfoRepeat(k) = 0
                                Next
                                infoPackageNbre(j) = 0
                                isRepetetiveReqInfo(j) = True ' associated to the SubFC(j) = HUB_PCReqInfoSUBFC
                                ' we are ready for another lift request at this stage
                                Do
                                    ' The loop always ends, because lift j itself is present, so
                                    ' in the worst case it comes back to j.
                                    turnOfLiftNo = (turnOfLiftNo + 1) Mod 4
                                Loop Until liftPresenceArray(turnOfLiftNo) = 1  ' We would like to reqInfo only for a lift which is 1
                            End If
                            ' Each present lift gets its own frame, and index adds up their sizes
                            ' using frameLength after each FrameBuild call.
                            FramesToAdd(j) = FrameBuild(hubX_Adress, FC, SubFC(j))
                            index = index + frameLength
                        End If
                    Next j
                    LenghtOfFrame = 0
                    ' Ethernet frames go out as they are, while serial frames get a leading byte
                    ' that holds the total length including that byte: two 7-byte frames give
                    ' index 15 and buffer(0) = 15.
                    If connectionType = Conn_Ethernet Then
                        ReDim buffer(index - 1)
                    Else
                        index = index + 1
                        ReDim buffer(index - 1)
                        buffer(0) = index
                        LenghtOfFrame = 1
                    End If

                    ' Copies the lift frames in lift order, directly after the length byte when
                    ' there is one.
                    For j As Integer = 0 To 3
                        If liftPresenceArray(j) = 1 Then
                            For k As Integer = 0 To FramesToAdd(j).Length - 1
                                buffer(LenghtOfFrame) = FramesToAdd(j)(k)
                                LenghtOfFrame += 1
                            Next k
                        End If
                    Next j
                    sendFrame = True

                End If
            Else
                If (Not hubInResetMode) Then
                    ' Answer ticks are counted only while the hub is not in reset.
                    waitAnswerTime = waitAnswerTime + 1
                End If

                'If no answer, resending a broadcast request
                If waitAnswerTime > waitAnswerTimeMax Then
                    SubFC(0) = HUB_PCReqBroadcastSUBFC
                    ' To check where it comes from
                    BroadCastAfterWaitxSec = True
                    nbreOfBroadcastingTimes = 0
                    timePassedForBroadcastingReq = 0
                    waitingAnAnswer = False
                    waitAnswerTime = 0
                    framesRead = 0
                    ' Cleaning-up of the values
                    For i As Integer = 0 To 3
                        liftPresenceArray(i) = 0
                        nbreOfFloors(i) = 33
                        hubRequest(i) = 0
                        BackToReqInfo_Normal(i) = False
                        For j As Integer = 0 To 3
                            RegisteredCarCalls(i, j) = 0
                        Next
                    Next
                    For i As Integer = 0 To 7
                        RegisteredHallCalls(i) = 0
                    Next i
                    For i As Integer = 0 To 11
                        HubRequestbtnpushed(i, False)
                    Next i
                    Parameters.MenuStrip1.Enabled = True
                    EnabledControlsAfterSendingRegistringCalls()
                    ' The reported wait is the number of present lifts plus 3 seconds.
                    WriteToStatus("Waiting time > " + (nbreOfPresentLifts + 3).ToString + " secs") 'HUB doesn't answer
                    Refresh()
                    istempMessage = False
                End If

            End If

            If sendFrame Then
                ' The link's error count is reset each time a frame is actually sent.
                nbOfCommErr = 0
                If (connectionType <> Conn_Ethernet) Then
                    Try
                        Serial_Port.DiscardOutBuffer()
                        Serial_Port.DiscardInBuffer()
                        ' DataReceived is raised only after at least 4 bytes of the reply have
                        ' arrived.
                        Serial_Port.ReceivedBytesThreshold = 4
                        Serial_Port.Write(buffer, 0, index)
                    Catch ex As Exception
                        serialConnectionCutted = True
                        Disconnect()
                        WriteToStatus("Connection error")
                        Refresh()
                        istempMessage = False
                    End Try
                Else ' Ethernet
                    Try
                        ' Sends index bytes to the endpoint SP and starts an asynchronous receive,
                        ' so ReceiveCallback handles the reply.
                        UDP_Port.Send(buffer, index, SP)
                        UDP_Port.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), Nothing)
                    Catch ex As Exception
                        Disconnect()
                        WriteToStatus("Ethernet connection error")
                        Refresh()
                        istempMessage = False
                    End Try
                End If

                ' Every send other than a broadcast waits for an answer, so no new request frames
                ' are built until waitingAnAnswer is cleared or the answer wait times out.
                If (SubFC(0) <> HUB_PCReqBroadcastSUBFC) Then waitingAnAnswer = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns off the SCADA parameter and fault menus, and turns off the homing control of each lift
    ''' that is registering calls, so no other request can be started while the calls are pending.
    ''' </summary>
    Sub DisabledControlsWhenRegistringCalls()
        SCADA.ParametersToolStripMenuItem.Enabled = False
        SCADA.ViewFaultsToolStripMenuItem.Enabled = False
        For i As Integer = 0 To 3
            If RegistringCalls(i) Then
                HomingLab(i).Enabled = False
            End If
        Next i
    End Sub

#End Region
End Class
