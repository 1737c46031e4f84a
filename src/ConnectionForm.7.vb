Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.IO.Compression
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports System.Net.NetworkInformation
Imports Microsoft.Office.Interop

Partial Public Class ConnectionForm
    Inherits Form

    ''' <summary>
    ''' Validates the frame held in receivedFrameBuffer and dispatches it on its sub function code
    ''' in byte 2. It updates the shared per-lift state arrays (liftPresenceArray, SubFC, buffParam,
    ''' request flags) and the forms that depend on them. The frame layout it relies on is: byte 0
    ''' is the board address, byte 1 is the function code, byte 2 is the sub function code, then the
    ''' payload, and the last two bytes are the CRC, high byte first.
    ''' </summary>
    Public Sub CheckFrameReceived()

        ' CRCGeneration works on the shared CRCHi and CRCLo fields, so both must be seeded with
        ' &HFF before each frame. Otherwise the previous frame's CRC would carry over.
        CRCHi = &HFF
        CRCLo = &HFF
        Dim length As Integer = receivedFrameBuffer.Length
        Dim bitNo As Integer = 0
        Dim liftAnswers As Byte
        Dim j, k, indexDropped As Integer
        Dim n As Boolean
        Dim connParamValue As Object
        Dim buffParamIndex As Integer
        Dim loopIndex As Integer

        ' Every byte except the two CRC bytes goes through the CRC. For a 10-byte frame, bytes 0
        ' to 7 are processed and bytes 8 and 9 hold the received CRC.
        For strIndex As Integer = bitNo To receivedFrameBuffer.Length - 3 'Skipping the two last bytes where the CRC is transmitted
            CRCGeneration(receivedFrameBuffer(strIndex))
        Next strIndex

        ' A frame whose computed CRC differs from the transmitted one is dropped silently, with no
        ' status message and no counter change.
        If CRCHi = receivedFrameBuffer(length - 2) And CRCLo = receivedFrameBuffer(length - 1) Then 'CRC Checked
            ' The function code must be the hub code, both in the FC field and in byte 1 of the
            ' frame. Any other traffic is ignored.
            If FC = HUBCode And receivedFrameBuffer(1) = HUBCode Then
                ' Only the Hub/PC communication is treated, and the frame is disregarded if the transmitting board is not already in the lift presence table

                If (liftPresenceArray(receivedFrameBuffer(0) - 9) = 1 Or receivedFrameBuffer(2) = HUB_PCReqBroadcastSUBFC Or receivedFrameBuffer(2) = Ack_setConnParamSubFC Or receivedFrameBuffer(2) = HUB_ResetSUBFC) Then ' To be sure the frame was emitted by a board already known by the PC
                    ' Board addresses map to lift indexes by subtracting 9. Addresses 9 to 12 give
                    ' LiftN 0 to 3, which index the four-entry per-lift arrays. The broadcast,
                    ' connection-parameter acknowledge and hub reset codes are accepted even from
                    ' a board not yet marked present.
                    hubX_Adress = receivedFrameBuffer(0)
                    LiftN = hubX_Adress - 9

                    ' The sub function code is offset by &H1E (30) before dispatch. For example, a
                    ' code of 44 lands in Case 14 and a code of 99 lands in Case 69.
                    Select Case (receivedFrameBuffer(2) - &H1E)
                        Case 14
                            If SubFC(0) = receivedFrameBuffer(2) Then
                                changeInDisplay = False
                                ' Broadcast from the HUB telling the PC which boards are present on the bus
                                For indexLift As Integer = 0 To 3
                                    ' Byte 4 is a bitmask of present boards, with bit i standing
                                    ' for lift i. For example, a mask of 5 (binary 0101) gives
                                    ' liftAnswers of 1 for lifts 0 and 2 and 0 for lifts 1 and 3.
                                    liftAnswers = (receivedFrameBuffer(4) And (2 ^ indexLift)) >> indexLift
                                    ' Only a 0 to 1 transition, a board newly seen, takes this
                                    ' branch. In every other case, including a lift that was
                                    ' already present, the lift's display is switched off and its
                                    ' floor count is set to 33.
                                    If liftAnswers > liftPresenceArray(indexLift) Then
                                        liftPresenceArray(indexLift) = 1
                                        ' When a lift rejoins during a repeated broadcast and was
                                        ' present in the saved table, normal data exchange resumes
                                        ' at once. Its parameters are not downloaded again.
                                        If repetetiveBroadcast And savedLiftPresenceArray(indexLift) = 1 Then 'Only in the case when a lift had left the bus then rejoined it
                                            SubFC(indexLift) = HUB_NormalDataSUBFC
                                        Else
                                            changeInDisplay = True
                                            ' A new board starts a full info download. The package
                                            ' counter, retry counters and repetition flags are
                                            ' reset, so the download starts at package 0.
                                            SubFC(indexLift) = HUB_PCReqInfoSUBFC
                                            Parameters.myBoardAddress.Enabled = False
                                            reqInfoRepeat(indexLift) = 0
                                            infoPackageNbre(indexLift) = 0
                                            isRepetetiveReqInfo(indexLift) = False
                                            needReqInfoInParamForm(indexLift) = False
                                            delayForReqInfoCnt(indexLift) = 0
                                            statustemp = "Downloading info. from EvdeLin address "
                                            ' The status line lists every lift up to the current
                                            ' one that is still downloading info. The current lift
                                            ' was just set to ReqInfo, so the list always has at
                                            ' least one entry.
                                            For liftNum As Integer = 0 To indexLift
                                                If liftPresenceArray(liftNum) = 1 And SubFC(liftNum) = HUB_PCReqInfoSUBFC Then
                                                    statustemp &= (liftNum + 1).ToString & ", "
                                                End If
                                            Next liftNum
                                            ' Removes the trailing ", " left by the loop. This is
                                            ' safe because at least one number was appended above.
                                            statustemp = statustemp.Remove(statustemp.LastIndexOf(","), 2)
                                            WriteToStatus(statustemp)
                                            Me.Refresh()
                                            istempMessage = False
                                        End If
                                    Else
                                        LiftDisplay(indexLift, False)
                                        nbreOfFloors(indexLift) = 33
                                    End If
                                Next indexLift
                                ' Presence entries are 0 or 1, so their sum is the count of lifts
                                ' on the bus.
                                nbreOfPresentLifts = liftPresenceArray(0) + liftPresenceArray(1) + liftPresenceArray(2) + liftPresenceArray(3)
                                ' The answer timeout grows with the number of lifts polled. For
                                ' example, three present lifts give 24 + 3 * 8 = 48.
                                waitAnswerTimeMax = 24 + nbreOfPresentLifts * 8
                                ' After a repeated broadcast the current polling turn is kept.
                                ' After a first broadcast, polling starts with the lowest present
                                ' lift.
                                If repetetiveBroadcast Then
                                    repetetiveBroadcast = False
                                Else
                                    For indexLift As Integer = 0 To 3
                                        If liftPresenceArray(indexLift) = 1 Then
                                            turnOfLiftNo = indexLift
                                            Exit For
                                        End If
                                    Next indexLift
                                End If

                                ' With no lift left, the program returns to the connection form.
                                ' The parameters, faults, SCADA and login windows are hidden or
                                ' closed, and the main menu is disabled.
                                If nbreOfPresentLifts = 0 Then ' No lift left on the bus: everything is closed
                                    oneLiftAtLeast = False
                                    WriteToStatus("No EvdeLin connected")
                                    Me.Refresh()
                                    istempMessage = False
                                    Me.Show()
                                    currentForm = ConnectionF ' stay in connection form 
                                    MenuStrip1.Enabled = False
                                    Parameters.Hide()
                                    nowInParamForm = False
                                    Parameters.MenuStrip1.Enabled = True
                                    Faults.Close()
                                    SCADA.MenuStrip1.Enabled = True
                                    SCADA.Hide()
                                    Login.Close()
                                    EnabledControlsAfterSendingRegistringCalls()
                                ElseIf nbreOfPresentLifts <> 0 Then
                                    If SubFC(0) = HUB_PCReqBroadcastSUBFC Then
                                        ' The pending broadcast request is cleared once at least
                                        ' one lift answered. Otherwise SubFC(0) keeps asking for
                                        ' broadcasts.
                                        SubFC(0) = 0
                                    End If
                                    ' The SCADA layout is resized only when a new lift joined.
                                    ' More than two lifts use one layout and one or two lifts use
                                    ' the other.
                                    If SCADAFormLoaded And changeInDisplay Then
                                        If nbreOfPresentLifts > 2 Then
                                            ResizeDisplay(False)
                                        ElseIf nbreOfPresentLifts <= 2 Then
                                            ResizeDisplay(True)
                                        End If
                                    End If
                                    If nbreOfPresentLifts = 1 Then
                                        ' A single lift needs no menu to switch to it
                                        indexDropped = Array.IndexOf(liftPresenceArray, CByte(1))
                                        ' MenuArray holds three groups of four entries, one per
                                        ' lift, at offsets 0, 4 and 8. All three entries and the
                                        ' parameters entry of the only remaining lift are hidden.
                                        MenuArray(indexDropped).Visible = False
                                        MenuArray(indexDropped + 4).Visible = False
                                        MenuArray(indexDropped + 8).Visible = False
                                        ParametersMenu(indexDropped).Visible = False
                                    End If
                                End If
                            End If
                        Case 13 ' Communication error
                            ' After too many consecutive errors the lift is treated as having left the bus
                            If singleNbOfCommErr(LiftN) < singleNbOfCommErrMax Then
                                singleNbOfCommErr(LiftN) += 1
                            Else
                                singleNbOfCommErr(LiftN) = 0
                                ' The lift is flagged as gone and its error counter restarts.
                                ' nbOfCommErr counts these departures across all lifts.
                                liftLeftTheBus(LiftN) = 1
                                nbreOfFloors(LiftN) = 33
                                nbOfCommErr += 1
                                ' liftNo is the 1-based number of the lift shown on screen.
                                ' Dependent windows are closed only when that lift is the one that
                                ' left.
                                If (liftNo - 1) = LiftN Then
                                    Faults.Close()
                                    ' The SCADA menu is re-enabled only if no lift still has a
                                    ' call registration pending.
                                    If Array.IndexOf(RegistringCalls, True) = -1 Then
                                        SCADA.MenuStrip1.Enabled = True
                                    End If
                                    Login.Close()
                                    If nowInParamForm Then
                                        Parameters.Hide()
                                        nowInParamForm = False
                                        Parameters.MenuStrip1.Enabled = True
                                        Me.Show()
                                        currentForm = ConnectionF
                                    End If
                                End If
                                ShowAutomaticMsgBox("evdeLin Board numbered : " & (LiftN + 1).ToString & " left the Bus !", MsgBoxStyle.Information, (LiftN + 1).ToString)
                            End If

                        Case 15 ' CRC ERROR: response from HUB when the CRC of the frame it received is faulty
                            WriteToStatus("CRC error")
                            Me.Refresh()
                            ' The CRC error is shown as a temporary status message, with its tick
                            ' counter restarted. The answer timer is also cleared, so the failed
                            ' exchange is not counted as a missing answer.
                            istempMessage = True
                            tempMessageTicks = 0
                            waitAnswerTime = 0
                            counterCRCErr += 1
                            ' counterCRCErr accumulates the hub-reported CRC errors and is
                            ' displayed in the counter label.
                            counter.Text = CStr(counterCRCErr)
                            singleNbOfCommErr(LiftN) = 0

                        Case 25 ' Hub reset
                            timeToReOpenPort = 0
                            ' framesRead takes the lift count from before the reset, because the
                            ' presence table is cleared just below.
                            framesRead = nbreOfPresentLifts
                            For indexLifts As Integer = 0 To 3
                                liftPresenceArray(indexLifts) = 0
                            Next indexLifts
                            ' The reset puts the program back into discovery. Every lift is marked
                            ' absent, lift 0's sub code is set to request a broadcast, and the
                            ' other lifts' sub codes are cleared.
                            SubFC(0) = HUB_PCReqBroadcastSUBFC
                            BroadCastAfterWaitxSec = False
                            SubFC(1) = 0
                            SubFC(2) = 0
                            SubFC(3) = 0
                            nbreOfBroadcastingTimes = 0
                            ' The broadcast request time counter restarts at -6 rather than 0.
                            timePassedForBroadcastingReq = 0 - 6
                            waitingAnAnswer = False
                            waitAnswerTime = 0

                            hubInResetMode = True

                            WriteToStatus("Hub is resetting ...")
                            Me.Refresh()
                            istempMessage = False
                            Parameters.MenuStrip1.Enabled = False
                            ' A worker still busy is already closing the port.
                            If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
                            ' Toggling Enabled around the interval change restarts the
                            ' communication timer, which now ticks every 50 ms.
                            Communication_Timer.Enabled = False
                            Communication_Timer.Interval = 50
                            Communication_Timer.Enabled = True
                            singleNbOfCommErr(LiftN) = 0

                        Case 1, 10 ' Info packages of a ReqInfo
                            ' Info packages are accepted only while this lift is downloading. Both
                            ' the current and the v3.3 ReqInfo sub codes are accepted, and the
                            ' code received on package 19 decides the board version.
                            If SubFC(LiftN) = HUB_PCReqInfoSUBFC And (receivedFrameBuffer(2) = HUB_PCReqInfoSUBFC Or receivedFrameBuffer(2) = HUB_PCReqInfoSUBFC_v3_3) Then
                                ' Each package normally carries j = 50 parameter bytes stored from
                                ' offset k = 50 * package number. Packages 19 and 20 use their own
                                ' lengths and offsets.
                                j = 50
                                infoPackageNbreReceived(LiftN) = receivedFrameBuffer(4)
                                ' Only the expected package number is stored. A repeated or
                                ' out-of-order package is ignored, and waitAnswerTime is still
                                ' reset at the end of the case.
                                If infoPackageNbreReceived(LiftN) = infoPackageNbre(LiftN) Then
                                    k = 50 * infoPackageNbre(LiftN)
                                    ' On package 19, the current ReqInfo code selects EvdelinV3_4.
                                    ' The MCI_HC_Assignment and Normal values then depend on
                                    ' MZ_Version, and are left unchanged if MZ_Version matches
                                    ' neither variant. The v3.3 code always selects 999 and 14.
                                    If infoPackageNbreReceived(LiftN) = 19 Then ' Last info package no 19
                                        j = 23
                                        k = 950
                                        If receivedFrameBuffer(2) = HUB_PCReqInfoSUBFC Then
                                            EvdelinVersion(LiftN) = EvdelinV3_4
                                            If MZ_Version = MZ_Version_IST Then
                                                MCI_HC_Assignment = 999
                                                Normal = 14
                                            ElseIf MZ_Version = MZ_Version_Standard Then
                                                MCI_HC_Assignment = 14
                                                Normal = 15
                                            End If
                                        Else
                                            EvdelinVersion(LiftN) = EvdelinV3_3
                                            MCI_HC_Assignment = 999
                                            Normal = 14
                                        End If
                                    ElseIf infoPackageNbreReceived(LiftN) = 20 Then
                                        SubFC(LiftN) = HUB_NormalDataSUBFC
                                        j = 38
                                        k = 973
                                    End If

                                    If infoPackageNbreReceived(LiftN) = 0 Then
                                        ' Package 0 starts with two 16-bit words in bytes 5 to 8,
                                        ' each formatted with at least three digits and then
                                        ' concatenated. For example, values 5 and 123 give
                                        ' "005123".
                                        Me.SASPass = (receivedFrameBuffer(5) * 256 + receivedFrameBuffer(6)).ToString("###000") & (receivedFrameBuffer(7) * 256 + receivedFrameBuffer(8)).ToString("###000")
                                        ' Package 0 stores bytes 9 to 54 into buffParam indexes 0
                                        ' to 45. Later packages store byte 5 onward at k - 4.
                                        ' Package 1 fills 46 to 95, package 19 fills 946 to 968
                                        ' and package 20 fills 969 to 1006, so the ranges are
                                        ' contiguous.
                                        For infoFrameLine As Integer = 0 To j - 5 ' The info package 0 also carries SASpass hi and lo
                                            buffParam(LiftN, k + infoFrameLine) = receivedFrameBuffer(9 + infoFrameLine)
                                        Next infoFrameLine
                                    Else ' For the rest of the info Pack frame
                                        For infoFrameLine As Integer = 0 To j - 1
                                            buffParam(LiftN, k + infoFrameLine - 4) = receivedFrameBuffer(5 + infoFrameLine)
                                        Next infoFrameLine
                                    End If

                                    infoPackageNbre(LiftN) += 1
                                    ' In a repeated ReqInfo, the lift leaves the download for one
                                    ' normal data exchange after each fifth package, that is, when
                                    ' the counter reaches 5, 10, 15 and 20. Case 2 to 5 puts it
                                    ' back on ReqInfo afterwards.
                                    If isRepetetiveReqInfo(LiftN) And infoPackageNbre(LiftN) Mod 5 = 0 Then  ' If the ReqInfo is a repetitive op.
                                        SubFC(LiftN) = HUB_NormalDataSUBFC
                                        BackToReqInfo_Normal(LiftN) = True
                                    End If
                                    ' A count of 21 means packages 0 to 20 have all been stored,
                                    ' so the download is complete.
                                    If infoPackageNbre(LiftN) = 21 Then
                                        Parameters.myBoardAddress.Enabled = True
                                        ' A board address changed in the Parameters form becomes
                                        ' the displayed lift number once the download ends.
                                        If boardAddressChanged Then
                                            boardAddressChanged = False
                                            liftNo = Parameters.newBoardAdressNotSavedYet
                                            boardAddressChanged = False
                                        End If
                                        reqInfoRepeat(LiftN) = 0
                                        MenuStrip1.Enabled = True

                                        Parameters.ApplyParametersToAllParametersTab(LiftN)
                                        Parameters.MenuStrip1.Enabled = True
                                        SCADA.MenuStrip1.Enabled = True

                                        ' When the parameters form shows this lift, the grids are
                                        ' refilled from buffParam and recoloured, and access to
                                        ' restricted parameters is applied.
                                        If liftPresenceArray(liftNo - 1) = 1 And parametersFormLoaded And nowInParamForm Then
                                            If LiftN + 1 = liftNo Then ' Only for the lift that is shown
                                                Parameters.recommendedSelection()
                                                Parameters.BuffParamToDGVParam()
                                                Parameters.UpdateParamAffectingVisibility()
                                                Parameters.ParametersVisibility()
                                                Parameters.ColorDataGridView(Parameters.DGV_0, Parameters.Door_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_1, Parameters.Drive_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_2, Parameters.Site_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_3, Parameters.General_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_4, Parameters.DAP_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_5, Parameters.Connection_ParamNbre)
                                                Parameters.ColorDataGridView(Parameters.DGV_FloorPos, 32)
                                                Parameters.ColorDataGridView(Parameters.DGV_DAP, 32)
                                                ' An undecided access state is resolved to
                                                ' NotAccessible once the restricted parameters have
                                                ' been locked.
                                                If AccessibilityOfSomeParam(LiftN) = NotAccessible Or AccessibilityOfSomeParam(LiftN) = MaybeAccessOrNot Then
                                                    Parameters.MakeSomeNotAccessible()
                                                    AccessibilityOfSomeParam(LiftN) = NotAccessible
                                                Else
                                                    Parameters.MakeThemAccessible()
                                                End If
                                            End If
                                            If nbreOfPresentLifts > 1 Then
                                                Parameters.myBoardAddress.Text = "Lift " & liftNo.ToString & " parameters"
                                            Else
                                                Parameters.myBoardAddress.Text = "Lift Parameters"
                                            End If

                                        ElseIf nowInParamForm And liftPresenceArray(liftNo - 1) = 0 Then
                                            SCADA.Show()
                                            SCADA.MenuStrip1.Enabled = True
                                            Parameters.Hide()
                                            nowInParamForm = False
                                        ElseIf Not nowInParamForm And Not isRepetetiveReqInfo(LiftN) Then
                                            If securityLevel = DummyLevel Then
                                                currentForm = ConnectionF
                                                Login.Show()
                                            Else
                                                SCADA.Show()
                                                currentForm = SCADAF
                                                SCADA.MenuStrip1.Enabled = True
                                                Me.Hide()

                                            End If

                                        End If
                                        UpdatePass_LFlr_SOP_C_FS_B(LiftN)
                                        If Not isRepetetiveReqInfo(LiftN) Then ' Display updated only for a normal ReqInfo, not a repetitive one
                                            If nbreOfPresentLifts > 1 Then
                                                ' With more than one lift, labels carry the lift
                                                ' number. With a single lift, the plain "Lift" and
                                                ' "Output" labels are used.
                                                For reqInfoIndex As Integer = 0 To 3 ' changes the texts of the 4 GroupBoxes
                                                    MyGroupboxArray(reqInfoIndex).Text = "Lift " & (reqInfoIndex + 1).ToString
                                                    Elevator(reqInfoIndex).LiftName = "Lift " & (reqInfoIndex + 1).ToString
                                                    InOut(reqInfoIndex).OName = "Output Lift " & (reqInfoIndex + 1).ToString

                                                Next reqInfoIndex
                                            Else
                                                For reqInfoIndex As Integer = 0 To 3
                                                    MyGroupboxArray(reqInfoIndex).Text = "Lift"
                                                    Elevator(reqInfoIndex).LiftName = "Lift"
                                                    InOut(reqInfoIndex).OName = "Output"
                                                Next reqInfoIndex
                                            End If
                                            LiftDisplay(LiftN, True)

                                            ' Pending requests are dropped in case of a sudden reset of a EvdeLin
                                            RegistringCalls(LiftN) = False
                                            ViewFaultsReq(LiftN) = False
                                            EraseFaultsReq(LiftN) = False
                                            UpdateParam(LiftN) = False
                                            HomingReq(LiftN) = False
                                            ' With a single lift its lift menus are hidden.
                                            ' Otherwise the menus of every other present lift are
                                            ' shown, and this lift's own entries are left as they
                                            ' are.
                                            If nbreOfPresentLifts = 1 Then
                                                ' Turn off the Menu corresponding to the current lift
                                                MenuArray(LiftN).Visible = False
                                                MenuArray(LiftN + 4).Visible = False
                                                MenuArray(LiftN + 8).Visible = False
                                                ParametersMenu(LiftN).Visible = False
                                            Else
                                                For reqInfoIndex As Integer = 0 To 3
                                                    If liftPresenceArray(reqInfoIndex) = 1 And (Not reqInfoIndex = LiftN) Then
                                                        MenuArray(reqInfoIndex).Visible = True
                                                        MenuArray(reqInfoIndex + 4).Visible = True
                                                        MenuArray(reqInfoIndex + 8).Visible = True
                                                        ParametersMenu(reqInfoIndex).Visible = True
                                                    End If
                                                Next reqInfoIndex
                                            End If

                                            If SCADAFormLoaded Then
                                                If nbreOfPresentLifts > 2 Then
                                                    ResizeDisplay(False)
                                                ElseIf nbreOfPresentLifts <= 2 Then
                                                    ResizeDisplay(True)
                                                End If
                                            End If
                                        Else

                                        End If

                                        n = False 'True when at least one lift is connected
                                        statustemp = "EvdeLin address "
                                        For reqInfoIndex As Integer = 0 To 3
                                            ' The status line lists only lifts that are present
                                            ' and already in normal data exchange. If none
                                            ' qualify, the status is left unchanged.
                                            If liftPresenceArray(reqInfoIndex) = 1 And (SubFC(reqInfoIndex) = HUB_NormalDataSUBFC) Then
                                                statustemp &= (reqInfoIndex + 1).ToString & ", "
                                                n = True
                                            End If
                                        Next reqInfoIndex
                                        If n Then
                                            ' Removes the trailing ", " before the connection
                                            ' description is appended.
                                            statustemp = statustemp.Remove(statustemp.LastIndexOf(","), 2)
                                            statustemp &= " connected via " & connString
                                            WriteToStatus(statustemp)
                                            Me.Refresh()
                                            istempMessage = False
                                        End If
                                    End If
                                End If
                                waitAnswerTime = 0 ' A frame has been received with success
                                singleNbOfCommErr(LiftN) = 0
                            End If
                        Case 2, 3, 4, 5 ' Normal data acknowledge
                            ' An acknowledge counts only if it echoes the sub code this lift is
                            ' currently sending. A stale or mismatched answer is ignored
                            ' completely, and the error counter is not reset.
                            If receivedFrameBuffer(2) = SubFC(LiftN) Then
                                ' The whole frame, CRC included, is copied into this lift's row of
                                ' NormalDataFrameAck. The full table is then passed to
                                ' ApplyNormalFrameToScreen.
                                For normalDataFrameAckByte As Integer = 0 To length - 1
                                    NormalDataFrameAck(LiftN, normalDataFrameAckByte) = receivedFrameBuffer(normalDataFrameAckByte)

                                Next normalDataFrameAckByte
                                If BackToReqInfo_Normal(LiftN) Then  ' The sub FC is set back to ReqInfo after one normal data exchange
                                    SubFC(LiftN) = HUB_PCReqInfoSUBFC
                                    BackToReqInfo_Normal(LiftN) = False
                                Else
                                    SubFC(LiftN) = HUB_NormalDataSUBFC
                                End If
                                ApplyNormalFrameToScreen(NormalDataFrameAck)
                                waitAnswerTime = 0
                                ' The echoed code minus 33 picks out the request just answered and
                                ' clears its flag. For example, code 34 gives 1, the erase-faults
                                ' acknowledge. Code 32, plain normal data, matches no case.
                                Select Case (receivedFrameBuffer(2) - 33)
                                    Case 2
                                        HomingReq(LiftN) = False
                                    Case 0
                                        RegistringCalls(LiftN) = False
                                        EnabledControlsAfterSendingRegistringCalls()
                                    Case 1
                                        EraseFaultsReq(LiftN) = False
                                        Faults.ApplyEraseFaults()
                                        ShowAutomaticMsgBox("Faults Erased !", MsgBoxStyle.Information, IIf(nbreOfPresentLifts > 1, "Lift " & (LiftN + 1).ToString, "Lift"))
                                End Select
                                singleNbOfCommErr(LiftN) = 0
                            End If
                        Case 7 ' Acknowledge of a parameters package

                            ' Parameter writes are acknowledged package by package. The number of
                            ' acknowledges must reach nbreOfParamToSetDiv before the write is
                            ' complete.
                            If receivedFrameBuffer(2) = SubFC(LiftN) Then
                                For normalDataFrameAckByte As Integer = 0 To length - 1
                                    NormalDataFrameAck(LiftN, normalDataFrameAckByte) = receivedFrameBuffer(normalDataFrameAckByte)
                                Next normalDataFrameAckByte
                                ApplyNormalFrameToScreen(NormalDataFrameAck)
                                paramToSetPackageNo += 1
                                If paramToSetPackageNo = nbreOfParamToSetDiv Then
                                    Parameters.MenuStrip1.Enabled = True
                                    ' Only the parameter indexes that were written are copied from
                                    ' buffParam into AllParamAllLifts. The other stored values
                                    ' stay as they were.
                                    For dataOfAllLiftsEl As Integer = 0 To indexesOfParamToSet.Length - 1 ' Updates the parameters held for all the lifts
                                        AllParamAllLifts(LiftN, indexesOfParamToSet(dataOfAllLiftsEl)) = buffParam(LiftN, indexesOfParamToSet(dataOfAllLiftsEl))
                                    Next dataOfAllLiftsEl
                                    UpdatePass_LFlr_SOP_C_FS_B(LiftN)
                                    UpdateParam(LiftN) = False
                                    SubFC(LiftN) = HUB_NormalDataSUBFC
                                    ' A pending board address change takes effect once its
                                    ' parameters are acknowledged, and the address field is locked
                                    ' again.
                                    If boardAddressChanged Then
                                        boardAddressChanged = False
                                        liftNo = Parameters.newBoardAdressNotSavedYet
                                        Parameters.myBoardAddress.Enabled = False
                                    End If
                                    ShowAutomaticMsgBox("Param Updated", MsgBoxStyle.Information, IIf(nbreOfPresentLifts > 1, "Lift " & (LiftN + 1).ToString, "Lift"))

                                End If
                                waitAnswerTime = 0
                                singleNbOfCommErr(LiftN) = 0
                            End If
                        Case 9 ' In reply of the Connection Param code

                            ' The Parameters menu is re-enabled, and the message shown, only when
                            ' no full parameter update is pending.
                            If UpdateParam(LiftN) = False Then
                                Parameters.MenuStrip1.Enabled = True
                            End If
                            ' The connection parameters are taken from the displayed lift (liftNo
                            ' - 1), not from the answering lift. They are copied into all four
                            ' lifts' rows, so they stay identical on every lift.
                            For buffParamIndex = 0 To indexesOfConnParamToSet.Length - 1
                                connParamValue = buffParam(liftNo - 1, indexesOfConnParamToSet(buffParamIndex))
                                AllParamAllLifts(0, indexesOfConnParamToSet(buffParamIndex)) = connParamValue
                                AllParamAllLifts(1, indexesOfConnParamToSet(buffParamIndex)) = connParamValue
                                AllParamAllLifts(2, indexesOfConnParamToSet(buffParamIndex)) = connParamValue
                                AllParamAllLifts(3, indexesOfConnParamToSet(buffParamIndex)) = connParamValue
                            Next buffParamIndex
                            SubFC(LiftN) = HUB_NormalDataSUBFC
                            If UpdateParam(liftNo - 1) = False Then
                                ShowAutomaticMsgBox("Param Updated", MsgBoxStyle.Information, IIf(nbreOfPresentLifts > 1, "Lift " & (liftNo).ToString, "Lift"))
                            End If
                            waitAnswerTime = 0
                            singleNbOfCommErr(LiftN) = 0
                        Case 69 ' Parameters to set sent by the lift

                            ' Bytes 4 and 5 give the number of parameters the lift sends. For
                            ' example, 2 and 3 give 2 * 256 + 3 = 515.
                            nbreOfParamToSet(LiftN) = receivedFrameBuffer(4) * 256 + receivedFrameBuffer(5)
                            ' More than 16 parameters are sent in packages of 16, with the package
                            ' count rounded up. For example, 40 parameters give 40 \ 16 = 2 with
                            ' remainder 8, so 3 packages.
                            If nbreOfParamToSet(LiftN) > 16 Then
                                ' The sub code is set to &H63 (99), which maps back to Case 69.
                                ' The lift's next answer is therefore handled here again.
                                SubFC(LiftN) = &H63
                                divInfoPackageNbre = nbreOfParamToSet(LiftN) \ 16
                                modInfoPackageNbre = nbreOfParamToSet(LiftN) Mod 16
                                infoPackageNbre(LiftN) = 0
                                If modInfoPackageNbre > 0 Then divInfoPackageNbre += 1
                            Else
                                ' Up to 16 parameters come inline from byte 6 as three-byte
                                ' groups. The loop variable advances by one here plus two at the
                                ' bottom, so each pass starts on the next group.
                                For lineIndex As Integer = 6 To 6 + nbreOfParamToSet(LiftN) * 3 - 1 ' 3 bytes per parameter: address hi, address lo and value
                                    ' Stops before a group would reach the two CRC bytes. A count
                                    ' larger than the frame holds is therefore cut short.
                                    If lineIndex + 2 > length - 3 Then Exit For
                                    ' The 16-bit parameter address is offset by 256. For example,
                                    ' bytes 1 and 5 give buffParam index 256 + 5 - 256 = 5.
                                    loopIndex = receivedFrameBuffer(lineIndex) * 256 + receivedFrameBuffer(lineIndex + 1) - 256
                                    ' Addresses outside the buffParam range are skipped rather
                                    ' than stored.
                                    If loopIndex >= 0 And loopIndex <= buffParam.GetUpperBound(1) Then
                                        buffParam(LiftN, loopIndex) = receivedFrameBuffer(lineIndex + 2)
                                    End If
                                    lineIndex += 2
                                Next lineIndex

                                SubFC(LiftN) = &H63
                                Parameters.ApplyParametersToAllParametersTab(LiftN)
                                UpdatePass_LFlr_SOP_C_FS_B(LiftN)
                                ' The parameter grids are refreshed only when this lift is the one
                                ' shown in the parameters form.
                                If liftNo = (LiftN + 1) And nowInParamForm Then
                                    Parameters.BuffParamToDGVParam()
                                    Parameters.UpdateParamAffectingVisibility()
                                    Parameters.ParametersVisibility()
                                    Parameters.ColorDataGridView(Parameters.DGV_0, Parameters.Door_ParamNbre)
                                    Parameters.ColorDataGridView(Parameters.DGV_1, Parameters.Drive_ParamNbre)
                                    Parameters.ColorDataGridView(Parameters.DGV_2, Parameters.Site_ParamNbre)
                                    Parameters.ColorDataGridView(Parameters.DGV_3, Parameters.General_ParamNbre)
                                    Parameters.ColorDataGridView(Parameters.DGV_4, Parameters.DAP_ParamNbre)
                                    Parameters.ColorDataGridView(Parameters.DGV_5, Parameters.Connection_ParamNbre)
                                End If
                            End If
                            waitAnswerTime = 0
                        Case 6 ' Reqfaults 
                            ' Fault packages are processed only while a fault view is requested
                            ' for this lift.
                            If SubFC(LiftN) = HUB_ViewFaultsSUBFC Then
                                k = 48
                                faultPackageNbreReceived(LiftN) = receivedFrameBuffer(4)
                                If faultPackageNbreReceived(LiftN) = 0 Then
                                    ' nb is not local. Package 0 sets it and the following
                                    ' packages of the same lift depend on the stored value.
                                    nb = receivedFrameBuffer(5) 'Nbre of faults
                                    If nb <> 0 Then
                                        ' Each fault takes 4 bytes, and 12 faults fit in one
                                        ' package of 48 bytes. For example, 30 faults give a
                                        ' 120-byte buffer and 30 \ 12 = 2 with remainder 6, so 3
                                        ' packages.
                                        ReDim faultsBuff(0 To 4 * nb - 1)
                                        faultPackageNbreDiv = nb \ 12
                                        faultPackageNbreMod = nb Mod 12
                                        If faultPackageNbreMod <> 0 Then faultPackageNbreDiv += 1
                                    End If
                                End If
                                If nb <> 0 Then
                                    If faultPackageNbreReceived(LiftN) = faultPackageNbre(LiftN) Then
                                        ' The last package carries only the remaining faults. In
                                        ' the example of 30 faults, package 2 holds 6 * 4 = 24
                                        ' bytes. A remainder of 0 means a full 48.
                                        If faultPackageNbreReceived(LiftN) = faultPackageNbreDiv - 1 Then
                                            If faultPackageNbreMod <> 0 Then k = faultPackageNbreMod * 4 Else k = 48
                                        End If
                                        For faultFrameLine As Integer = 0 To k - 1
                                            ' Package p is written at offset p * 48. The copy
                                            ' stops at the end of faultsBuff or before the CRC
                                            ' bytes, whichever comes first.
                                            If faultPackageNbre(LiftN) * 12 * 4 + faultFrameLine > faultsBuff.GetUpperBound(0) Or 6 + faultFrameLine > length - 3 Then Exit For
                                            faultsBuff(faultPackageNbre(LiftN) * 12 * 4 + faultFrameLine) = receivedFrameBuffer(6 + faultFrameLine)
                                        Next faultFrameLine
                                        ' The fault window opens only after the last package, when
                                        ' the whole buffer has been filled.
                                        If faultPackageNbreReceived(LiftN) = faultPackageNbreDiv - 1 Then
                                            SubFC(LiftN) = HUB_NormalDataSUBFC
                                            ViewFaultsReq(LiftN) = False
                                            Faults.Show()
                                        End If
                                        faultPackageNbre(LiftN) += 1
                                    End If
                                Else
                                    ' A fault count of 0 ends the request at once with a message.
                                    ' No fault buffer is allocated.
                                    ViewFaultsReq(LiftN) = False
                                    SubFC(LiftN) = HUB_NormalDataSUBFC
                                    ShowAutomaticMsgBox("No Faults Found !", MsgBoxStyle.Information, IIf(nbreOfPresentLifts > 1, "Lift " & (LiftN + 1).ToString, "Lift"))
                                    SCADA.MenuStrip1.Enabled = True
                                End If
                                waitAnswerTime = 0
                                singleNbOfCommErr(LiftN) = 0
                            End If
                        ' Codes 47 and 30, which give Cases 17 and 0, are accepted and ignored.
                        Case 17
                        Case 0
                        ' Any other sub code is reported through a temporary status message.
                        Case Else ' All other received codes
                            WriteToStatus("Contact supplier")
                            Me.Refresh()
                            istempMessage = True
                            tempMessageTicks = 0
                    End Select
                End If
            End If
        Else
            ' invalid CRC
        End If
    End Sub
End Class
