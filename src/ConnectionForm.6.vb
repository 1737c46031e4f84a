Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Partial Public Class ConnectionForm
    Inherits System.Windows.Forms.Form

#Region "Fields"


#End Region

#Region "Functions"

    'Serial communication
    Private Sub Serial_Port_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles Serial_Port.DataReceived
        ' Shared counter: it indexes the 4-byte header copy and also the four lift slots when lift
        ' presence is recomputed.
        Dim cntr As Integer
        If e.EventType = SerialData.Eof Then
        Else
            'Get all the bytes of serial messages and store them in buffer arry
            ReDim buffer(0 To Serial_Port.ReceivedBytesThreshold - 1)
            ' The buffer is resized to the current ReceivedBytesThreshold and that many bytes are
            ' requested. The threshold is set to 4 while a header is expected and to the remaining
            ' body length after a header, so each event is meant to hold one header or one body.
            Serial_Port.Read(buffer, 0, Serial_Port.ReceivedBytesThreshold)
            ' Cleared so that only a modem state which sets a message triggers the status-label
            ' update below.
            statusLabelText = ""

            ' Modem connections run a handshake state machine first, and only the ModemDATA state
            ' passes bytes on to frame parsing. RS232 and USB parse at once, and any other
            ' connection type drops the data.
            Select Case connectionType
                Case Is = Conn_LineModem, Is = Conn_GSMModem ' if connection type = modems
                    Select Case modemStatus
                        Case ModemInitSent

                            If buffer(0) = OK And buffer(1) = CarriageReturn Then ' we received an OK Message when excuting AT&F command
                                statusLabelText = "Modem Initialized ..."
                                Me.Invoke(New MethodInvoker(AddressOf BtnDisconnectEnable))
                                ' A successful init moves to ModemNbreDialing and resets the
                                ' attempt count, so dialing can start from zero.
                                modemStatus = ModemNbreDialing
                                nbreOfDialAttempts = 0
                            Else ' we received an ERROR or FAIL Messagae when excuting AT&F command.
                                statusLabelText = "Error initializing Modem ..."
                            End If
                        Case Is = ModemNbreDialed 'if we sent ATD command
                            ' Only the first reply byte decides the outcome. A code not listed
                            ' here leaves modemStatus at ModemNbreDialed.
                            Select Case buffer(0) ' we are checking the first byte of the message we received
                                Case Is = Connect ' we received 1 meaning Connecting.
                                    modemStatus = ModemDATA
                                Case Is = Nocarrier ' we received 3 meaning No Carrier
                                    ' Each failure result returns to ModemNbreDialing so that a
                                    ' new dial can be made.
                                    modemStatus = ModemNbreDialing
                                    statusLabelText = "No Carrier ..."
                                Case Is = ErrorReply 'we received 4 meaning Error
                                    modemStatus = ModemNbreDialing
                                    statusLabelText = "Error ..."
                                Case Is = NoDialTone 'we received 6 meaning no dial tone
                                    modemStatus = ModemNbreDialing
                                    statusLabelText = "No dial Tone ..."
                                Case Is = BusyTone 'we received 7 meaning busy tone
                                    modemStatus = ModemNbreDialing
                                    statusLabelText = "Busy Tone ..."
                            End Select
                        Case ModemEscapeToCommandModeSent ' waiting for CONNECT message
                            ' Only the second byte is checked; a CarriageReturn there moves the
                            ' modem state to ModemGoesOnHook.
                            If buffer(1) = CarriageReturn Then ' we have recived a connect
                                modemStatus = ModemGoesOnHook
                            End If
                        Case ModemDATA ' connected, we go direct to frame processing
                            ' Jumps past the DiscardInBuffer below so that data-mode bytes are
                            ' parsed rather than thrown away.
                            GoTo FrameProcessing
                    End Select
                    If Not statusLabelText = "" Then
                        Try
                            ' DataReceived does not run on the UI thread, so the label is written
                            ' through Invoke. Any exception from Invoke is swallowed.
                            Me.Invoke(New MethodInvoker(AddressOf WriteStatusLabel))
                        Catch ex As Exception
                        End Try
                    End If
                    ' Drops leftover modem reply bytes so the next event starts with a fresh
                    ' reply.
                    Serial_Port.DiscardInBuffer()
                    Exit Sub

                ' This empty case falls through to FrameProcessing.
                Case Is = Conn_RS232, Is = Conn_USB ' cable and fiber-Optic Connection---we go direct to frame processing
                Case Else
                    Exit Sub
            End Select

FrameProcessing:
            ' While frameComplete is True the bytes just read are a 4-byte header; otherwise they
            ' are the body of the header parsed last time.
            If frameComplete Then
                For cntr = 0 To 3
                    receivedFrameBuffer(cntr) = buffer(cntr)
                Next
                ' Header layout as used here: byte 1 is the function code, byte 2 the sub-function
                ' code, and byte 3 the total frame length including the header.
                actualFC = receivedFrameBuffer(1)
                If actualFC = HUBCode Then   ' we received a frame from the HUB
                    actualSUBFC = receivedFrameBuffer(2)
                    ' ReDim Preserve keeps the header and sizes the array to the declared length,
                    ' never below 4. For example, a length byte of 10 gives indices 0 to 9.
                    ReDim Preserve receivedFrameBuffer(0 To Math.Max(CInt(receivedFrameBuffer(3)), 4) - 1)
                    ' A frame shorter than 6 bytes is handled as having no body worth reading, so
                    ' the exchange ends here.
                    If receivedFrameBuffer.Length < 6 Then
                        waitingAnAnswer = False
                        framesRead = 0
                        Try
                            Serial_Port.DiscardInBuffer()
                        Catch ex As Exception
                        End Try
                        ' After communication errors, present lifts are recounted: each lift
                        ' flagged in liftLeftTheBus loses its presence before the sum.
                        If Not nbOfCommErr = 0 Then
                            nbreOfPresentLifts = 0
                            For cntr = 0 To 3
                                If liftLeftTheBus(cntr) = 1 Then
                                    liftPresenceArray(cntr) = liftPresenceArray(cntr) - liftLeftTheBus(cntr)
                                End If
                                nbreOfPresentLifts = nbreOfPresentLifts + liftPresenceArray(cntr)
                            Next
                            ' The answer timeout grows with the lift count. For example, 3 lifts
                            ' give 24 + 3 * 8 = 48.
                            waitAnswerTimeMax = 24 + nbreOfPresentLifts * 8
                            Try
                                Me.Invoke(New MethodInvoker(AddressOf AfterCommErrSerial))
                            Catch ex As Exception

                            End Try
                        End If
                        Exit Sub
                    End If
                    frameComplete = False
                    ' Arms the next event to read exactly the body. For example, a frame length of
                    ' 10 sets the threshold to 6.
                    Serial_Port.ReceivedBytesThreshold = receivedFrameBuffer.Length - 4
                Else 'we received a frame from the display
                    ' A frame from the display ends the wait, and its remaining bytes are
                    ' discarded.
                    waitingAnAnswer = False
                    framesRead = 0
                    Try
                        Serial_Port.DiscardInBuffer()
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    Exit Sub
                End If

            Else
                ' The body is copied after the header. Its size equals the threshold set from the
                ' header, so it fills indices 4 onward.
                For Cntr2 = 0 To buffer.Length - 1
                    receivedFrameBuffer(Cntr2 + 4) = buffer(Cntr2)
                Next
                ' Resets the flag so that the next event is read as a header again.
                frameComplete = True
                Try
                    Me.Invoke(New MethodInvoker(AddressOf CheckFrameReceived))
                Catch ex As Exception
                End Try
                framesRead = framesRead + 1
                ' The exchange ends once one frame per present lift has been read, or at once for
                ' the Ack_setConnParamSubFC reply. Or evaluates both sides.
                If framesRead >= nbreOfPresentLifts Or actualSUBFC = Ack_setConnParamSubFC Then
                    waitingAnAnswer = False
                    framesRead = 0
                    Try
                        Serial_Port.DiscardInBuffer()
                    Catch ex As Exception
                    End Try
                    If Not nbOfCommErr = 0 Then
                        nbreOfPresentLifts = 0
                        For cntr = 0 To 3
                            If liftLeftTheBus(cntr) = 1 Then
                                liftPresenceArray(cntr) = liftPresenceArray(cntr) - liftLeftTheBus(cntr)
                            End If
                            nbreOfPresentLifts = nbreOfPresentLifts + liftPresenceArray(cntr)
                        Next
                        waitAnswerTimeMax = 24 + nbreOfPresentLifts * 8
                        Try
                            Me.Invoke(New MethodInvoker(AddressOf AfterCommErrSerial))
                        Catch ex As Exception

                        End Try
                    End If
                Else
                    ' More lift frames are expected, so the next read is a 4-byte header.
                    Serial_Port.ReceivedBytesThreshold = 4
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' UDP completion callback. It ends the receive into the shared buffer, fills RP with the
    ''' sender endpoint, and queues DivideBigFrame on the UI thread. Errors are ignored.
    ''' </summary>
    Public Sub ReceiveCallback(ByVal ar As IAsyncResult)
        Try
            buffer = UDP_Port.EndReceive(ar, RP)
            BeginInvoke(New PrepareToCheck(AddressOf DivideBigFrame))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits one UDP datagram holding consecutive frames (a 4-byte header plus a body) into
    ''' receivedFrameBuffer, and calls CheckFrameReceived once per HUB frame. It uses the same
    ''' shared fields as the serial path.
    ''' </summary>
    Public Sub DivideBigFrame()
        Dim cntr2 As Integer
        Dim cntr3 As Integer
        Dim frameSize As Integer
        Dim cntr As Integer

        cntr3 = 0
        framesRead = 0
        Do
            frameSize = 4 'first request Lift authorisation and options for Lift1.
            ' Stops when fewer than 4 bytes remain for a header.
            If cntr3 + frameSize > buffer.Length Then
                Exit Do
            End If
            For cntr2 = 0 To frameSize - 1
                receivedFrameBuffer(cntr2) = buffer(cntr2 + cntr3)
            Next
            cntr3 = cntr3 + frameSize
            actualFC = receivedFrameBuffer(1)
            If actualFC = HUBCode Then   ' we received a frame from the HUB

                actualSUBFC = receivedFrameBuffer(2)
                ' Stops if the declared length is under 4 or the body would run past the datagram.
                ' For example, with 20 bytes, cntr3 = 4 and length 10 give 4 + 10 - 4 = 10, which
                ' fits.
                If receivedFrameBuffer(3) < 4 OrElse cntr3 + receivedFrameBuffer(3) - 4 > buffer.Length Then
                    Exit Do
                End If
                ReDim Preserve receivedFrameBuffer(0 To receivedFrameBuffer(3) - 1)

                frameSize = receivedFrameBuffer(3) - 4
                For cntr2 = 0 To frameSize - 1
                    receivedFrameBuffer(cntr2 + 4) = buffer(cntr2 + cntr3)
                Next
                ' Continuing that example, cntr3 becomes 10, where the next header begins.
                cntr3 = cntr3 + frameSize
                CheckFrameReceived()
            Else ' we received a frame from the display
            End If
            ' Broadcast and acknowledge replies end the split without counting a frame.
            If actualSUBFC = HUB_PCReqBroadcastSUBFC Or actualSUBFC = Ack_setConnParamSubFC Then
                Exit Do
            End If
            framesRead = framesRead + 1
        Loop Until framesRead >= nbreOfPresentLifts
        If Not nbOfCommErr = 0 Then
            nbreOfPresentLifts = 0
            For cntr = 0 To 3
                If liftLeftTheBus(cntr) = 1 Then
                    liftPresenceArray(cntr) = liftPresenceArray(cntr) - liftLeftTheBus(cntr)
                End If
                nbreOfPresentLifts = nbreOfPresentLifts + liftPresenceArray(cntr)
            Next
            waitAnswerTimeMax = 24 + nbreOfPresentLifts * 8
            ' Hides each departed lift's display and clears its flag, so a later recount does not
            ' subtract it a second time.
            If SCADAFormLoaded Then
                For cntr = 0 To 3
                    If liftLeftTheBus(cntr) = 1 Then
                        LiftDisplay(cntr, False)
                        liftLeftTheBus(cntr) = 0
                    End If
                Next
                If nbreOfPresentLifts <= 2 AndAlso nbreOfPresentLifts > 0 Then
                    ResizeDisplay(True)
                End If
            End If
            If nbreOfPresentLifts = 1 Then
                ' With one lift left, its slot is the first presence entry equal to 1. Menu
                ' entries at that slot, slot + 4 and slot + 8 are hidden, along with its
                ' ParametersMenu entry.
                Dim index As Integer = Array.IndexOf(liftPresenceArray, CType(1, Byte))
                MenuArray(index).Visible = False
                MenuArray(index + 4).Visible = False
                MenuArray(index + 8).Visible = False
                ParametersMenu(index).Visible = False
            ElseIf nbreOfPresentLifts = 0 Then
                ' With no lifts left, the UI returns to this form and login and security state are
                ' reset. The next sub-function becomes a broadcast request with its counters
                ' cleared.
                Me.Show()
                currentForm = ConnectionF
                Me.MenuStrip1.Enabled = False
                SCADA.MenuStrip1.Enabled = True
                EnabledControlsAfterSendingRegistringCalls()
                SCADA.Hide()
                securityLevel = DummyLevel
                loginPassword = ""
                rememberPasswordChecked = False
                Faults.Close()
                Login.Close()
                SubFC(0) = HUB_PCReqBroadcastSUBFC
                BroadCastAfterWaitxSec = False
                nbreOfBroadcastingTimes = 0
                timePassedForBroadcastingReq = 0
                oneLiftAtLeast = False
            End If

        End If
        ' Cleared on every path that reaches the end, including early loop exits, so a new request
        ' can be sent.
        waitingAnAnswer = False
    End Sub
#End Region

End Class
