Imports System.Net.Sockets
Imports System.Management
Imports System.Text

Partial Public Class ConnectionForm
    Inherits Form


#Region "Apply Frame to Screen"
    ''' <summary>
    ''' Draws one lift's row of the status frame onto the screen. Any exception is swallowed, so a
    ''' bad frame can leave the display only partly updated.
    ''' </summary>
    Public Sub ApplyNormalFrameToScreen(ByVal NormalDataFrame(,) As Byte)
        Try
            Dim currentLevel As Integer

            Dim carPosition As Integer
            Dim totalTrips As Integer
            Dim i, x, y As Integer
            Dim doorStatusCode As Integer
            Dim carCallsInFrame, upHallCallsInFrame As UInteger
            Dim dnHallCallsInFrame As UInteger
            Dim regCarCalls, regUpHallCalls, regDnHallCalls As UInteger
            Dim inOutStatus As ULong
            Dim mult As ULong
            Dim bitMask As ULong
            Dim byte3Mult, byte5Mult As ULong
            Dim doorStatusText As String
            Dim speedMmPerSec As Integer

            ' mult is a ULong 1 so that shifts up to 46 keep every bit; an Integer shift would
            ' wrap its count at 32 and light the wrong lamps and I/O bits.
            mult = 1

            ' The multipliers are ULong so that a byte times a shift is not done in Integer; for
            ' example &HFF * &H1000000 is already above Integer.MaxValue.
            byte3Mult = &H1000000 'shift of 3 bytes
            byte5Mult = &H10000000000 'shift of 5 bytes


            ' The lift row comes from the hub address; for example, address 10 gives row 1.
            LiftN = hubX_Adress - hub1_Adress
            ' The floor count is frame byte 38 plus one. The grids and
            ' layout below are rebuilt only when this count changes, not on every frame.
            If nbreOfFloors(LiftN) <> NormalDataFrame(LiftN, 38) + 1 Then
                nbreOfFloors(LiftN) = NormalDataFrame(LiftN, 38) + 1

                ' A count below 2 or above 32 is replaced by one derived from the
                ' stored mode and parameters. The collective mode used further down is read only
                ' here.
                If nbreOfFloors(LiftN) > 32 Or nbreOfFloors(LiftN) < 2 Then
                    collective = AllParamAllLifts(LiftN, Parameters.collective_type)
                    Select Case collective
                        Case 1, 2 'collective & car up/down
                            x = 8
                            y = 0
                        Case 0  'selective             
                            x = 5
                            y = 1
                        Case 3  'independant
                            x = 16
                            y = 0
                        Case 4  'up collective
                            x = 9
                            y = 0
                    End Select

                    ' For example, selective mode (x = 5, y = 1) with a stored parameter of 3
                    ' gives 5 * 4 + 1 = 21 floors.
                    nbreOfFloors(LiftN) = x * (AllParamAllLifts(LiftN, Parameters.extension) + 1) + y
                End If

                'find minimum
                nbreOfFloorsMin = nbreOfFloors.Min

                ' Every present lift is given the smallest floor count in the group, not its own
                ' count, so all lamp columns have the same height.
                For i = 0 To 3
                    If liftPresenceArray(i) = 1 Then Elevator(i).FloorNumber = nbreOfFloorsMin
                Next 'i

                If parametersFormLoaded And nowInParamForm Then 'parametersFormLoaded like NOW
                    If Parameters.encoderInstalled = True Then
                        For y = 0 To nbreOfFloorsMin - 1
                            Parameters.DGV_FloorPos.Rows(y).Visible = True
                            Parameters.DGV_DAP.Rows(y).Visible = True
                        Next 'y

                        ' Grid rows from the minimum up to index 31 are hidden, so
                        ' both grids must have at least 32 rows.
                        For y = nbreOfFloorsMin To 31
                            Parameters.DGV_FloorPos.Rows(y).Visible = False
                            Parameters.DGV_DAP.Rows(y).Visible = False
                        Next 'y

                        Parameters.ColorDataGridView(Parameters.DGV_FloorPos, 14)

                        'Make some parameters not modified
                        If AccessibilityOfSomeParam(LiftN) = NotAccessible Or AccessibilityOfSomeParam(LiftN) = MaybeAccessOrNot Then '2 case after retreive from BBDD
                            Parameters.MakeSomeNotAccessible()
                            ' State 2 is folded into 0 once the parameters are locked.
                            AccessibilityOfSomeParam(LiftN) = NotAccessible
                        Else
                            Parameters.MakeThemAccessible()
                        End If
                    Else   'no encoder
                        For y = 0 To 31
                            Parameters.DGV_FloorPos.Rows(y).Visible = False
                            Parameters.DGV_DAP.Rows(y).Visible = False
                        Next 'y
                    End If
                End If

                ' Two lifts or fewer get the large layout.
                If nbreOfPresentLifts <= 2 Then
                    ResizeDisplay(True)
                Else
                    ResizeDisplay(False) 'in small one but reorganized
                End If

            End If


            Elevator(LiftN).CurrentFloor = NormalDataFrame(LiftN, 4) '---------------------> CURRENT FLOOR (since we display the animated drawing)

            'displays the position of the car
            currentLevel = NormalDataFrame(LiftN, 4) - basements 'changed 12 10 2010
            ' Levels below zero are basements and are shown unshifted. Level zero and up are
            ' offset by firstStop. For example, with 2 basements and firstStop 1, raw 0 shows -2
            ' and raw 2 shows 1.
            FloorNumbre(LiftN).FloorNumber = currentLevel + IIf(currentLevel >= 0, firstStop(LiftN), 0)

            'read the register-registered calls from HUB frame into 32 bits variables.
            'car calls
            carCallsInFrame = NormalDataFrame(LiftN, 5) * byte3Mult + NormalDataFrame(LiftN, 6) * &H10000 + NormalDataFrame(LiftN, 7) * &H100 + NormalDataFrame(LiftN, 8)

            'UP hall calls
            upHallCallsInFrame = NormalDataFrame(LiftN, 9) * byte3Mult + NormalDataFrame(LiftN, 10) * &H10000 + NormalDataFrame(LiftN, 11) * &H100 + _
                              NormalDataFrame(LiftN, 12)

            'DOWN hall calls
            dnHallCallsInFrame = NormalDataFrame(LiftN, 13) * byte3Mult + NormalDataFrame(LiftN, 14) * &H10000 + NormalDataFrame(LiftN, 15) * &H100 + _
                             NormalDataFrame(LiftN, 16)

            'registered car calls
            regCarCalls = RegisteredCarCalls(LiftN, 0) * byte3Mult + RegisteredCarCalls(LiftN, 1) * &H10000 + _
                          RegisteredCarCalls(LiftN, 2) * &H100 + RegisteredCarCalls(LiftN, 3)

            'registered UP hall calls
            regUpHallCalls = RegisteredHallCalls(0) * byte3Mult + RegisteredHallCalls(1) * &H10000 + _
                             RegisteredHallCalls(2) * &H100 + RegisteredHallCalls(3)

            'registered DOWN hall calls
            regDnHallCalls = RegisteredHallCalls(4) * byte3Mult + RegisteredHallCalls(5) * &H10000 + _
                             RegisteredHallCalls(6) * &H100 + RegisteredHallCalls(7)

            'Car call and hall call lamps on scada
            For i = 0 To 31
                ' Bit i of each 32-bit mask stands for floor i. A lamp is lit when either the
                ' controller frame or the locally registered calls have that bit set.
                bitMask = mult << i
                If i < nbreOfFloorsMin Then
                    CarCallsLift(LiftN, i).Visible = True
                    If (carCallsInFrame And bitMask) = bitMask Or (regCarCalls And bitMask) = bitMask Then
                        CarCallsLift(LiftN, i).Image = lampOn
                        CarCallsLift(LiftN, i).ForeColor = Color.WhiteSmoke
                    Else
                        CarCallsLift(LiftN, i).Image = lampOff
                        CarCallsLift(LiftN, i).ForeColor = Color.Black
                    End If
                    currentLevel = i - basements
                    ' Uses the same numbering as the floor display above, so the lamp labels match
                    ' it.
                    CarCallsLift(LiftN, i).Text = currentLevel + IIf(currentLevel >= 0, firstStop(LiftN), 0)
                Else
                    CarCallsLift(LiftN, i).Visible = False
                End If

                'DOWN HALL CALLS
                If i > 0 Then
                    ' Floor 0 never gets a down lamp. Basement down lamps are shown only in modes
                    ' other than 1, 2 and 3, while down lamps above the basements are shown up to
                    ' the top floor in every mode.
                    If i <= basements Then
                        If (collective <> 2) And (collective <> 1) And (collective <> 3) Then
                            HallCalls1(i).Visible = True
                            If ((dnHallCallsInFrame And bitMask) = bitMask) Or ((regDnHallCalls And bitMask) = bitMask) Then
                                HallCalls1(i).Image = DnHallOn
                            Else
                                HallCalls1(i).Image = DnHallOff
                            End If
                        Else
                            HallCalls1(i).Visible = False
                        End If
                    ElseIf i < nbreOfFloorsMin Then
                        HallCalls1(i).Visible = True
                        If ((dnHallCallsInFrame And bitMask) = bitMask) Or ((regDnHallCalls And bitMask) = bitMask) Then
                            HallCalls1(i).Image = DnHallOn
                        Else
                            HallCalls1(i).Image = DnHallOff
                        End If
                    Else
                        HallCalls1(i).Visible = False
                    End If
                End If

                'UP HALL CALLS
                If i <= basements Then
                    ' Up lamps at basement and ground indexes are shown in every mode. Above the
                    ' basements they are shown only in modes other than 1, 2 and 3, and never at
                    ' the top floor (i < nbreOfFloorsMin - 1).
                    HallCalls2(i).Visible = True
                    If ((upHallCallsInFrame And bitMask) = bitMask) Or ((regUpHallCalls And bitMask) = bitMask) Then
                        HallCalls2(i).Image = UpHallOn
                    Else
                        HallCalls2(i).Image = UpHallOff
                    End If
                ElseIf i < nbreOfFloorsMin - 1 Then
                    If (collective <> 2) And (collective <> 1) And (collective <> 3) Then
                        HallCalls2(i).Visible = True
                        If ((upHallCallsInFrame And bitMask) = bitMask) Or ((regUpHallCalls And bitMask) = bitMask) Then
                            HallCalls2(i).Image = UpHallOn
                        Else
                            HallCalls2(i).Image = UpHallOff
                        End If
                    Else
                        HallCalls2(i).Visible = False
                    End If
                ElseIf i < 31 Then
                    HallCalls2(i).Visible = False
                End If
            Next

            'HUB INPUT - OUTPUT STATUS box uses 48 bits=6 bytes:
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'HUB INPUT - OUTPUT STATUS - giving the state of the External input for every lift connected to the HUB.
            '                LSB MOST LSB    LSB      MSB     MSB
            'byte 17 -------:  0   0      0        0       0   0  :-------- byte 22
            '                                  MSB MOST LSB
            'Input_4_Open --|    |       |______ Temp thermal overload N/C input ----> (byte 22 LSB) - Car top
            '               |    |
            'Input_1_Open --     | RaiseLowerStartInhibit_Neg ------> (byte 20 LSB) - Car
            '                    |
            '                    --definesOutOfService_Alarm1 --> (byte 20 MSB) - Car
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            inOutStatus = NormalDataFrame(LiftN, 22) * byte5Mult + NormalDataFrame(LiftN, 21) * 2 ^ 32 + NormalDataFrame(LiftN, 20) * 2 ^ 24 + _
                          NormalDataFrame(LiftN, 19) * 2 ^ 16 + NormalDataFrame(LiftN, 18) * 2 ^ 8 + NormalDataFrame(LiftN, 17)

            ' inOutStatus puts byte 22 highest (shift 40) and byte 17 lowest. The 2 ^ n terms are
            ' Double, which is exact up to 2^53, so all 48 bits reach the ULong unchanged. Only
            ' bits 0 to 46 are pushed, one at a time, IO_OnOff first and then IO.
            For i = 0 To 46 'displays input - output status for each bit
                bitMask = mult << i
                InOut(LiftN).IO_OnOff = ((inOutStatus And bitMask) = bitMask)
                ' Bits 9 and 11 are always shown inverted.
                If i = 9 Or i = 11 Then
                    InOut(LiftN).IO_OnOff = Not (InOut(LiftN).IO_OnOff)
                End If

                If i = 21 Then
                    ' Bit 21 is shown inverted when parameter 27 of this lift is 1. Its shown
                    ' value is kept in reopenActive, which picks the semi-automatic "opened" door
                    ' picture further down.
                    If AllParamAllLifts(LiftN, Parameters.reopen_logic) = 1 Then
                        InOut(LiftN).IO_OnOff = Not (InOut(LiftN).IO_OnOff)
                    End If
                    reopenActive = InOut(LiftN).IO_OnOff
                End If
                InOut(LiftN).IO = i
            Next

            arrow_up = (inOutStatus And (mult << 38)) = (mult << 38)
            arrow_dn = (inOutStatus And (mult << 37)) = (mult << 37)

            If arrow_up And arrow_dn And (AllParamAllLifts(LiftN, Parameters.indicator_type) = 2) Then
            End If

            ' The fault bit wins over the warning bit, and either wins over the direction arrows.
            ' An arrows index already inside 7..12 (fault) or 13..18 (warning) is left as it is,
            ' so only an index outside the range is reset. When both bits are set, the direction
            ' checks decide.
            If ((inOutStatus And (mult << 28)) = (mult << 28)) And ((inOutStatus And (mult << 26)) = 0) Then 'hp fault
                If (arrows(LiftN) < 7) Or (arrows(LiftN) > 12) Then arrows(LiftN) = 7
            ElseIf ((inOutStatus And (mult << 26)) = (mult << 26)) And ((inOutStatus And (mult << 28)) = 0) Then  'hp warning

                If (arrows(LiftN) < 13) Or (arrows(LiftN) > 18) Then arrows(LiftN) = 13
            ElseIf (Not arrow_dn And Not arrow_up) Or (arrow_dn And arrow_up) Then
                ' Neither direction, or both at once, clears the arrow (-1). A single direction
                ' gives 6 for down or 5 for up.
                arrows(LiftN) = -1
            ElseIf arrows(LiftN) <> 6 And arrow_dn Then
                arrows(LiftN) = 6
            ElseIf arrows(LiftN) <> 5 And arrow_up Then
                arrows(LiftN) = 5
            End If
            ' displays the car call lamp on displayed by the lifts
            If ((inOutStatus And (mult << 24)) = (mult << 24) And _
            AllParamAllLifts(LiftN, Parameters.light_inverted) = 0) Or _
            ((inOutStatus And (mult << 24)) = 0 And AllParamAllLifts(LiftN, Parameters.light_inverted) = 1) Then


                ' Parameter 16 sets the polarity of bit 24. The lamp is on when the bit is 1 with
                ' parameter 0, or when the bit is 0 with parameter 1.
                LampLift(LiftN).Image = My.Resources.CarLampOn

            Else
                LampLift(LiftN).Image = My.Resources.CarLampOff

            End If

            ' Every state except Learning (12) and Calc Dist (13) ends a learning or distance
            ' phase. It reloads reqInfoRepeat for this lift and clears its isLearningOrCalcDist flag.
            ' A state value that matches no case leaves the text and the flag unchanged.
            Select Case NormalDataFrame(LiftN, 23) 'States----MNormalDataFrame
                Case Inspection 'Inspection 
                    liftStatus(LiftN).Text = "Inspection"
                    ' Inspection unlocks the restricted parameters only for the lift selected in
                    ' the parameter form (liftNo - 1 = LiftN), and only while that form is open.
                    ' Normal locks them again, and state 2 is treated like the locked state.
                    If (AccessibilityOfSomeParam(LiftN) = NotAccessible Or AccessibilityOfSomeParam(LiftN) = MaybeAccessOrNot) And _
                       parametersFormLoaded And (liftNo - 1) = LiftN And nowInParamForm Then
                        Parameters.canSelectFirstCell = True
                        Parameters.MakeThemAccessible()
                        AccessibilityOfSomeParam(LiftN) = Accessible
                    End If
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Homing 'Homing
                    liftStatus(LiftN).Text = "Homing"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Reservation 'Reservation
                    liftStatus(LiftN).Text = "Reservation"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case FullLoad 'Full_Load
                    liftStatus(LiftN).Text = "Full Load"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Fault 'Fault
                    ' The fault text is looked up in TabOfPossibleFaults by byte 25. A byte
                    ' outside the table throws and ends this update silently.
                    liftStatus(LiftN).Text = TabOfPossibleFaults(NormalDataFrame(LiftN, 25))
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Landing 'Landing
                    liftStatus(LiftN).Text = "Landing"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Re_Leveling 'ReLevel
                    liftStatus(LiftN).Text = "Re-Leveling"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case FiremenEv 'Fire_Ev
                    liftStatus(LiftN).Text = "Firemen Ev"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case OutOfServ 'Out_Of_Service
                    liftStatus(LiftN).Text = "Out Of Serv"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case CRCError 'CRC Error
                    liftStatus(LiftN).Text = "CRC Error"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Evacuation 'Evacuation
                    liftStatus(LiftN).Text = "Evacuation"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Overloaded 'Over_Loaded
                    liftStatus(LiftN).Text = "Over Loaded"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Learning 'Learning
                    liftStatus(LiftN).Text = "Learning"
                    isLearningOrCalcDist(LiftN) = True

                Case CalcDist 'Calculate distances
                    liftStatus(LiftN).Text = "Calc Dist"
                    isLearningOrCalcDist(LiftN) = True

                Case MCI_HC_Assignment
                    liftStatus(LiftN).Text = "MCI_HC Assign"
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If

                Case Normal 'Normal
                    liftStatus(LiftN).Text = "Normal"
                    If (AccessibilityOfSomeParam(LiftN) = Accessible Or AccessibilityOfSomeParam(LiftN) = MaybeAccessOrNot) And _
                       parametersFormLoaded And (liftNo - 1) = LiftN And nowInParamForm Then
                        Parameters.canSelectFirstCell = True
                        Parameters.MakeSomeNotAccessible()
                        AccessibilityOfSomeParam(LiftN) = NotAccessible
                    End If
                    If isLearningOrCalcDist(LiftN) = True Then
                        reqInfoRepeat(LiftN) = waitTimeForReqInfo
                        isLearningOrCalcDist(LiftN) = False
                    End If
            End Select

            'Shows or hides the door real status:
            If AllParamAllLifts(LiftN, Parameters.door_type) = 0 Then 'most left door on C1 side = @ Machine room side
                ' DRSVisHide_Array holds True while the panel is hidden, so Visible is set only
                ' when the door type moves between 0 and non-zero.
                If DRSVisHide_Array(LiftN) = False Then
                    DRSV_Array(LiftN).Visible = False
                    DRSVisHide_Array(LiftN) = True
                End If
            Else
                If DRSVisHide_Array(LiftN) = True Then
                    DRSV_Array(LiftN).Visible = True
                    DRSVisHide_Array(LiftN) = False
                End If
            End If

            ' Bit 7 of byte 24 is the reserve flag, so the door state is the low 7 bits. Values
            ' above 7 leave the door text and picture as they were.
            doorStatusCode = NormalDataFrame(LiftN, 24) And 127 'Deletes last bit reserved when only max possible location on door status
            Select Case doorStatusCode 'Door status display
                Case Clsde 'closed

                    DoorStatus(LiftN).Text = "Closed"

                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            DoorType(LiftN).Image = SwingDoorClosed
                        Case 1 'Automatic door
                            DoorType(LiftN).Image = AutoDoor1Closed
                        Case 2 'Semi-automatic door
                            DoorType(LiftN).Image = SemiAutoDoor1Closed
                    End Select

                    'Turning off camera if door close and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case Opned 'opened

                    DoorStatus(LiftN).Text = "Opened"
                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            DoorType(LiftN).Image = SwingDoorOpened
                        Case 1 'Automatic door
                            DoorType(LiftN).Image = AutoDoor3Opened
                        Case 2 'Semi-automatic door
                            If reopenActive = True Then
                                DoorType(LiftN).Image = SemiAutoDoor2OpenedClosed
                            Else
                                DoorType(LiftN).Image = SemiAutoDoor3Opened
                            End If

                    End Select

                    'Turning off camera if door opened and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case Locking 'locking

                    DoorStatus(LiftN).Text = "Locking..."
                    If AllParamAllLifts(LiftN, Parameters.door_type) <> 0 Then ' swing door by default
                        ' The door type parameter is rewritten by the door
                        ' state. Locking and locked set 1 to 0, and opening, closing, half open
                        ' and unknown set 0 to 1. The picture chosen later depends on this
                        ' rewritten value.
                        AllParamAllLifts(LiftN, Parameters.door_type) = 0 'to modify in case of use of auto and semi-auto doors
                        DoorType(LiftN).Image = SwingDoorClosed
                    End If

                    'Turning off camera if door closing and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case Locked 'locked

                    If AllParamAllLifts(LiftN, Parameters.door_type) = 2 Then
                        DoorType(LiftN).Image = SemiAutoDoor1Closed
                    ElseIf AllParamAllLifts(LiftN, Parameters.door_type) = 1 Then 'Automatic door
                        AllParamAllLifts(LiftN, Parameters.door_type) = 0 'to modify in case of use of auto and semi-auto doors
                        DoorType(LiftN).Image = SwingDoorClosed

                    End If

                    DoorStatus(LiftN).Text = "Locked"

                    ' The camera icon is shown only in the locked state. Every other state hides
                    ' it, and camApp makes refreshMyGroupBoxes get set once per change instead of
                    ' on every frame.
                    CamLift(LiftN).Visible = True
                    camApp(LiftN) = True

                Case Opening 'opening
                    DoorStatus(LiftN).Text = "Opening..."
                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            AllParamAllLifts(LiftN, Parameters.door_type) = 1
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 1 'Automatic door
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 2 'Semi-automatic door
                            DoorType(LiftN).Image = SemiAutoDoor2SemiOpened
                    End Select

                    'Turning off camera if door opening and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case Closin 'closing

                    DoorStatus(LiftN).Text = "Closing..."
                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            AllParamAllLifts(LiftN, Parameters.door_type) = 1
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 1 'Automatic door
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 2 'Semi-automatic door
                            DoorType(LiftN).Image = SemiAutoDoor2SemiOpened
                    End Select

                    'Turning off camera if door closing and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case DemiOpen '1/2 opn

                    DoorStatus(LiftN).Text = "1/2 Opn"

                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            AllParamAllLifts(LiftN, Parameters.door_type) = 1
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 1 'case of auto door
                            DoorType(LiftN).Image = AutoDoor2SemiOpened
                        Case 2 'semi-auto door
                            DoorType(LiftN).Image = SemiAutoDoor2SemiOpened
                    End Select

                    'Turning off camera if door semi opening and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If

                Case Unknown 'unknown

                    DoorStatus(LiftN).Text = "Unknown"

                    Select Case AllParamAllLifts(LiftN, Parameters.door_type)
                        Case 0 'Case swing door - to modify in case of use of auto and semi-auto doors
                            AllParamAllLifts(LiftN, Parameters.door_type) = 1
                            DoorType(LiftN).Image = AutoDoor4Unknown
                        Case 1 'Automatic door
                            DoorType(LiftN).Image = AutoDoor4Unknown
                        Case 2 'Semi-automatic door
                            DoorType(LiftN).Image = SemiAutoDoor4Unknown
                    End Select

                    'Turning off camera if door open/close unknown and applied or re-opened.
                    If camApp(LiftN) = True Then
                        camApp(LiftN) = False
                        CamLift(LiftN).Visible = False
                        Scada.refreshMyGroupBoxes = True
                    End If
            End Select
            doorStatusText = DoorStatus(LiftN).Text
            If doorStatusText.Contains("/RSV") Then 'if not reserved
                If (NormalDataFrame(LiftN, 24) And &H80) = 0 Then
                    DoorStatus(LiftN).Text = DoorStatus(LiftN).Text.Remove(DoorStatus(LiftN).Text.IndexOf("/") - 1, 5)
                End If
            Else 'if reserved
                ' For states 0 to 7 the door text was just rewritten, so " /RSV" is appended to
                ' fresh text. The Contains check stops a second suffix when the text was kept.
                If (NormalDataFrame(LiftN, 24) And &H80) = &H80 Then
                    DoorStatus(LiftN).Text = DoorStatus(LiftN).Text + " /RSV"
                End If
            End If

            'displays the speed
            speedMmPerSec = NormalDataFrame(LiftN, 26) * &H100 + NormalDataFrame(LiftN, 27) ' speed in mm/s
            ' The speed is big-endian mm/s in bytes 26 and 27. For example, 1600 is shown as
            ' "1.600  m/s".
            LiftSpeed(LiftN).Text = "Speed  : " + (speedMmPerSec / 1000).ToString("f3") + "  m/s"

            'displays the position of the cabins
            carPosition = (CInt(NormalDataFrame(LiftN, 28)) << 24) _
                       Or (NormalDataFrame(LiftN, 29) * &H10000) _
                       Or (NormalDataFrame(LiftN, 30) * &H100) _
                       Or (NormalDataFrame(LiftN, 31))

            ' The position is a big-endian value in mm, shown in metres; for example, 12345 is
            ' shown as 12.345. A floor byte above 99 shows "-.---" instead.
            DistanceDisplayed(LiftN).Text = "Position  : " _
                                            + IIf(NormalDataFrame(LiftN, 4) < 0 Or NormalDataFrame(LiftN, 4) > 99, "-.---", (carPosition / 1000).ToString("f3")) + "  m"

            'displays the number of trips
            totalTrips = NormalDataFrame(LiftN, 34) * byte3Mult + NormalDataFrame(LiftN, 35) * &H10000 _
                       + NormalDataFrame(LiftN, 36) * &H100 + NormalDataFrame(LiftN, 37)
            ' The trip count is a big-endian 32-bit value built from four frame bytes.
            Total_Trips(LiftN).Text = totalTrips

        Catch ex As System.Exception

        End Try
    End Sub

#End Region


End Class
