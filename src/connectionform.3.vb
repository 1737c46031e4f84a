' Gathers the SCADA form's per-lift and per-hub controls into indexed arrays, then prepares this
' form when it loads and reacts to the choice of connection type. ConnectionForm_Load runs the
' Fill routines first, because the loops after them index the arrays those routines fill. It then
' resets the hub buttons and per-lift state, centres the two group boxes, and reads a
' tab-separated records file into records_Array and the two combo boxes. The four CheckedChanged
' handlers each set connectionType and return the connection controls to a disconnected, searching
' state.
Imports ObmeTec.PrjConst
Imports ObmeTec.CnfConst
Imports Microsoft.VisualBasic.FileIO

Partial Public Class ConnectionForm
    ''' <summary>
    ''' Stores the SCADA form's C1Call to C4Call members in CarCallsLift, with the first index as
    ''' lift position 0 to 3 and the second as call index 0 to 31, so all 32 slots of each of the
    ''' four rows are filled; for example, CarCallsLift(2, 5) receives .C3Call5.
    ''' </summary>
    Public Sub FillCarCallsLift()
        With SCADA
            CarCallsLift(0, 0) = .C1Call0
            CarCallsLift(0, 1) = .C1Call1
            CarCallsLift(0, 2) = .C1Call2
            CarCallsLift(0, 3) = .C1Call3
            CarCallsLift(0, 4) = .C1Call4
            CarCallsLift(0, 5) = .C1Call5
            CarCallsLift(0, 6) = .C1Call6
            CarCallsLift(0, 7) = .C1Call7
            CarCallsLift(0, 8) = .C1Call8
            CarCallsLift(0, 9) = .C1Call9
            CarCallsLift(0, 10) = .C1Call10
            CarCallsLift(0, 11) = .C1Call11
            CarCallsLift(0, 12) = .C1Call12
            CarCallsLift(0, 13) = .C1Call13
            CarCallsLift(0, 14) = .C1Call14
            CarCallsLift(0, 15) = .C1Call15
            CarCallsLift(0, 16) = .C1Call16
            CarCallsLift(0, 17) = .C1Call17
            CarCallsLift(0, 18) = .C1Call18
            CarCallsLift(0, 19) = .C1Call19
            CarCallsLift(0, 20) = .C1Call20
            CarCallsLift(0, 21) = .C1Call21
            CarCallsLift(0, 22) = .C1Call22
            CarCallsLift(0, 23) = .C1Call23
            CarCallsLift(0, 24) = .C1Call24
            CarCallsLift(0, 25) = .C1Call25
            CarCallsLift(0, 26) = .C1Call26
            CarCallsLift(0, 27) = .C1Call27
            CarCallsLift(0, 28) = .C1Call28
            CarCallsLift(0, 29) = .C1Call29
            CarCallsLift(0, 30) = .C1Call30
            CarCallsLift(0, 31) = .C1Call31

            ' The row index is the digit after C minus one, so the C2 members go in row 1 and the
            ' C4 members go in row 3 below.
            CarCallsLift(1, 0) = .C2Call0
            CarCallsLift(1, 1) = .C2Call1
            CarCallsLift(1, 2) = .C2Call2
            CarCallsLift(1, 3) = .C2Call3
            CarCallsLift(1, 4) = .C2Call4
            CarCallsLift(1, 5) = .C2Call5
            CarCallsLift(1, 6) = .C2Call6
            CarCallsLift(1, 7) = .C2Call7
            CarCallsLift(1, 8) = .C2Call8
            CarCallsLift(1, 9) = .C2Call9
            CarCallsLift(1, 10) = .C2Call10
            CarCallsLift(1, 11) = .C2Call11
            CarCallsLift(1, 12) = .C2Call12
            CarCallsLift(1, 13) = .C2Call13
            CarCallsLift(1, 14) = .C2Call14
            CarCallsLift(1, 15) = .C2Call15
            CarCallsLift(1, 16) = .C2Call16
            CarCallsLift(1, 17) = .C2Call17
            CarCallsLift(1, 18) = .C2Call18
            CarCallsLift(1, 19) = .C2Call19
            CarCallsLift(1, 20) = .C2Call20
            CarCallsLift(1, 21) = .C2Call21
            CarCallsLift(1, 22) = .C2Call22
            CarCallsLift(1, 23) = .C2Call23
            CarCallsLift(1, 24) = .C2Call24
            CarCallsLift(1, 25) = .C2Call25
            CarCallsLift(1, 26) = .C2Call26
            CarCallsLift(1, 27) = .C2Call27
            CarCallsLift(1, 28) = .C2Call28
            CarCallsLift(1, 29) = .C2Call29
            CarCallsLift(1, 30) = .C2Call30
            CarCallsLift(1, 31) = .C2Call31

            CarCallsLift(2, 0) = .C3Call0
            CarCallsLift(2, 1) = .C3Call1
            CarCallsLift(2, 2) = .C3Call2
            CarCallsLift(2, 3) = .C3Call3
            CarCallsLift(2, 4) = .C3Call4
            CarCallsLift(2, 5) = .C3Call5
            CarCallsLift(2, 6) = .C3Call6
            CarCallsLift(2, 7) = .C3Call7
            CarCallsLift(2, 8) = .C3Call8
            CarCallsLift(2, 9) = .C3Call9
            CarCallsLift(2, 10) = .C3Call10
            CarCallsLift(2, 11) = .C3Call11
            CarCallsLift(2, 12) = .C3Call12
            CarCallsLift(2, 13) = .C3Call13
            CarCallsLift(2, 14) = .C3Call14
            CarCallsLift(2, 15) = .C3Call15
            CarCallsLift(2, 16) = .C3Call16
            CarCallsLift(2, 17) = .C3Call17
            CarCallsLift(2, 18) = .C3Call18
            CarCallsLift(2, 19) = .C3Call19
            CarCallsLift(2, 20) = .C3Call20
            CarCallsLift(2, 21) = .C3Call21
            CarCallsLift(2, 22) = .C3Call22
            CarCallsLift(2, 23) = .C3Call23
            CarCallsLift(2, 24) = .C3Call24
            CarCallsLift(2, 25) = .C3Call25
            CarCallsLift(2, 26) = .C3Call26
            CarCallsLift(2, 27) = .C3Call27
            CarCallsLift(2, 28) = .C3Call28
            CarCallsLift(2, 29) = .C3Call29
            CarCallsLift(2, 30) = .C3Call30
            CarCallsLift(2, 31) = .C3Call31

            CarCallsLift(3, 0) = .C4Call0
            CarCallsLift(3, 1) = .C4Call1
            CarCallsLift(3, 2) = .C4Call2
            CarCallsLift(3, 3) = .C4Call3
            CarCallsLift(3, 4) = .C4Call4
            CarCallsLift(3, 5) = .C4Call5
            CarCallsLift(3, 6) = .C4Call6
            CarCallsLift(3, 7) = .C4Call7
            CarCallsLift(3, 8) = .C4Call8
            CarCallsLift(3, 9) = .C4Call9
            CarCallsLift(3, 10) = .C4Call10
            CarCallsLift(3, 11) = .C4Call11
            CarCallsLift(3, 12) = .C4Call12
            CarCallsLift(3, 13) = .C4Call13
            CarCallsLift(3, 14) = .C4Call14
            CarCallsLift(3, 15) = .C4Call15
            CarCallsLift(3, 16) = .C4Call16
            CarCallsLift(3, 17) = .C4Call17
            CarCallsLift(3, 18) = .C4Call18
            CarCallsLift(3, 19) = .C4Call19
            CarCallsLift(3, 20) = .C4Call20
            CarCallsLift(3, 21) = .C4Call21
            CarCallsLift(3, 22) = .C4Call22
            CarCallsLift(3, 23) = .C4Call23
            CarCallsLift(3, 24) = .C4Call24
            CarCallsLift(3, 25) = .C4Call25
            CarCallsLift(3, 26) = .C4Call26
            CarCallsLift(3, 27) = .C4Call27
            CarCallsLift(3, 28) = .C4Call28
            CarCallsLift(3, 29) = .C4Call29
            CarCallsLift(3, 30) = .C4Call30
            CarCallsLift(3, 31) = .C4Call31
        End With
    End Sub

    ''' <summary>
    ''' Unlike the car calls, neither hall array gets a full 0 to 31 range here: HallCalls1 is
    ''' filled at indices 1 to 31 and HallCalls2 at indices 0 to 30. HallCalls1(0) and
    ''' HallCalls2(31) keep whatever they held before this call.
    ''' </summary>
    Public Sub FillHallCalls()
        With SCADA
            ' HallCalls1 starts at index 1, and the index equals the number in the member name
            ' (.H1Call7 goes to index 7).
            HallCalls1(1) = .H1Call1
            HallCalls1(2) = .H1Call2
            HallCalls1(3) = .H1Call3
            HallCalls1(4) = .H1Call4
            HallCalls1(5) = .H1Call5
            HallCalls1(6) = .H1Call6
            HallCalls1(7) = .H1Call7
            HallCalls1(8) = .H1Call8
            HallCalls1(9) = .H1Call9
            HallCalls1(10) = .H1Call10
            HallCalls1(11) = .H1Call11
            HallCalls1(12) = .H1Call12
            HallCalls1(13) = .H1Call13
            HallCalls1(14) = .H1Call14
            HallCalls1(15) = .H1Call15
            HallCalls1(16) = .H1Call16
            HallCalls1(17) = .H1Call17
            HallCalls1(18) = .H1Call18
            HallCalls1(19) = .H1Call19
            HallCalls1(20) = .H1Call20
            HallCalls1(21) = .H1Call21
            HallCalls1(22) = .H1Call22
            HallCalls1(23) = .H1Call23
            HallCalls1(24) = .H1Call24
            HallCalls1(25) = .H1Call25
            HallCalls1(26) = .H1Call26
            HallCalls1(27) = .H1Call27
            HallCalls1(28) = .H1Call28
            HallCalls1(29) = .H1Call29
            HallCalls1(30) = .H1Call30
            HallCalls1(31) = .H1Call31

            ' HallCalls2 starts at index 0 and stops at H2Call30, so index 31 is not assigned.
            HallCalls2(0) = .H2Call0
            HallCalls2(1) = .H2Call1
            HallCalls2(2) = .H2Call2
            HallCalls2(3) = .H2Call3
            HallCalls2(4) = .H2Call4
            HallCalls2(5) = .H2Call5
            HallCalls2(6) = .H2Call6
            HallCalls2(7) = .H2Call7
            HallCalls2(8) = .H2Call8
            HallCalls2(9) = .H2Call9
            HallCalls2(10) = .H2Call10
            HallCalls2(11) = .H2Call11
            HallCalls2(12) = .H2Call12
            HallCalls2(13) = .H2Call13
            HallCalls2(14) = .H2Call14
            HallCalls2(15) = .H2Call15
            HallCalls2(16) = .H2Call16
            HallCalls2(17) = .H2Call17
            HallCalls2(18) = .H2Call18
            HallCalls2(19) = .H2Call19
            HallCalls2(20) = .H2Call20
            HallCalls2(21) = .H2Call21
            HallCalls2(22) = .H2Call22
            HallCalls2(23) = .H2Call23
            HallCalls2(24) = .H2Call24
            HallCalls2(25) = .H2Call25
            HallCalls2(26) = .H2Call26
            HallCalls2(27) = .H2Call27
            HallCalls2(28) = .H2Call28
            HallCalls2(29) = .H2Call29
            HallCalls2(30) = .H2Call30

        End With
    End Sub

    ''' <summary>
    ''' Packs three buttons per lift in a fixed kind order: OOS, then reservation, then door
    ''' reservation. Lift n (1-based) occupies indices 3*(n-1) to 3*(n-1)+2, so lift 3 uses 6, 7 and
    ''' 8, and index Mod 3 gives the kind: 0 OOS, 1 reservation, 2 door reservation.
    ''' </summary>
    Public Sub FillHubRequestBtn()
        With SCADA
            ReqHubBtnArray(0) = .OOSButton1
            ReqHubBtnArray(1) = .ReservationButton1
            ReqHubBtnArray(2) = .DoorReservation1

            ReqHubBtnArray(3) = .OOSButton2
            ReqHubBtnArray(4) = .ReservationButton2
            ReqHubBtnArray(5) = .DoorReservation2

            ReqHubBtnArray(6) = .OOSButton3
            ReqHubBtnArray(7) = .ReservationButton3
            ReqHubBtnArray(8) = .DoorReservation3

            ReqHubBtnArray(9) = .OOSButton4
            ReqHubBtnArray(10) = .ReservationButton4
            ReqHubBtnArray(11) = .DoorReservation4
        End With
    End Sub

    ''' <summary>
    ''' Holds an on/off image pair for each button kind, in the same kind order as ReqHubBtnArray:
    ''' kind k has its "on" image at 2*k and its "off" image at 2*k+1. For example, button 7 is kind
    ''' 7 Mod 3 = 1, so its images are at 2 and 3.
    ''' </summary>
    Public Sub FillHubReqBtnImagesName()
        ReqHubBtnImagesNameArray(0) = My.Resources.Resources.OOSOn
        ReqHubBtnImagesNameArray(1) = My.Resources.Resources.OOSOff

        ReqHubBtnImagesNameArray(2) = My.Resources.Resources.ReservationKeyOn
        ReqHubBtnImagesNameArray(3) = My.Resources.Resources.ReservationKeyOff

        ReqHubBtnImagesNameArray(4) = My.Resources.Resources.doorreservon
        ReqHubBtnImagesNameArray(5) = My.Resources.Resources.doorreservoff

    End Sub

    ''' <summary>
    ''' Nine fixed text tags at positions 0 to 8. Reordering them changes which tag each index
    ''' yields, so a new tag belongs at index 9 onward, within the array's bounds.
    ''' </summary>
    Public Sub FillSOPArray()
        SOPArray(0) = "ISpd"
        SOPArray(1) = "BBlk"
        SOPArray(2) = "Gong"
        SOPArray(3) = "Fan"
        SOPArray(4) = "Pump"
        SOPArray(5) = "OOS"
        SOPArray(6) = "Dbuz"
        SOPArray(7) = "Insp"
        SOPArray(8) = "Evac"
    End Sub

    ''' <summary>
    ''' Builds the four-element per-lift arrays, each with index 0 to 3 for lift 1 to 4, so that
    ''' code holding a lift index can reach every control of that lift. It also picks which I/O view
    ''' set is in use based on MZ_Version and hides the other set.
    ''' </summary>
    Public Sub FillOthers()
        speedStatus(0) = SCADA.Speed1
        speedStatus(1) = SCADA.Speed2
        speedStatus(2) = SCADA.Speed3
        speedStatus(3) = SCADA.Speed4

        DoorStatus(0) = SCADA.StatusDoor1
        DoorStatus(1) = SCADA.StatusDoor2
        DoorStatus(2) = SCADA.StatusDoor3
        DoorStatus(3) = SCADA.StatusDoor4

        liftStatus(0) = SCADA.StatusLift1
        liftStatus(1) = SCADA.StatusLift2
        liftStatus(2) = SCADA.StatusLift3
        liftStatus(3) = SCADA.StatusLift4

        DoorType(0) = SCADA.DoorType1
        DoorType(1) = SCADA.DoorType2
        DoorType(2) = SCADA.DoorType3
        DoorType(3) = SCADA.DoorType4

        TripsLab(0) = SCADA.Trips1
        TripsLab(1) = SCADA.Trips2
        TripsLab(2) = SCADA.Trips3
        TripsLab(3) = SCADA.Trips4

        Total_Trips(0) = SCADA.NbreOfTrips1
        Total_Trips(1) = SCADA.NbreOfTrips2
        Total_Trips(2) = SCADA.NbreOfTrips3
        Total_Trips(3) = SCADA.NbreOfTrips4


        DistanceDisplayed(0) = SCADA.Position1
        DistanceDisplayed(1) = SCADA.Position2
        DistanceDisplayed(2) = SCADA.Position3
        DistanceDisplayed(3) = SCADA.Position4

        LampLift(0) = SCADA.LampLift1
        LampLift(1) = SCADA.LampLift2
        LampLift(2) = SCADA.LampLift3
        LampLift(3) = SCADA.LampLift4

        CamLift(0) = SCADA.Cam1
        CamLift(1) = SCADA.Cam2
        CamLift(2) = SCADA.Cam3
        CamLift(3) = SCADA.Cam4

        Elevator(0) = SCADA.UC_ElevatorViewBS1
        Elevator(1) = SCADA.UC_ElevatorViewBS2
        Elevator(2) = SCADA.UC_ElevatorViewBS3
        Elevator(3) = SCADA.UC_ElevatorViewBS4

        FloorNumbre(0) = SCADA.UC_FloorNo1
        FloorNumbre(1) = SCADA.UC_FloorNo2
        FloorNumbre(2) = SCADA.UC_FloorNo3
        FloorNumbre(3) = SCADA.UC_FloorNo4

        ' InOut is assigned, and the other set hidden, only when MZ_Version equals one of the two
        ' constants. Any other value leaves InOut as it was and keeps both view sets visible.
        If MZ_Version = MZ_Version_IST Then  'CAN
            InOut(0) = SCADA.UC_IOView_IST1
            InOut(1) = SCADA.UC_IOView_IST2
            InOut(2) = SCADA.UC_IOView_IST3
            InOut(3) = SCADA.UC_IOView_IST4
            SCADA.UC_IOView1.Visible = False
            SCADA.UC_IOView2.Visible = False
            SCADA.UC_IOView3.Visible = False
            SCADA.UC_IOView4.Visible = False
        ElseIf MZ_Version = MZ_Version_Standard Then  'RS485
            InOut(0) = SCADA.UC_IOView1
            InOut(1) = SCADA.UC_IOView2
            InOut(2) = SCADA.UC_IOView3
            InOut(3) = SCADA.UC_IOView4
            SCADA.UC_IOView_IST1.Visible = False
            SCADA.UC_IOView_IST2.Visible = False
            SCADA.UC_IOView_IST3.Visible = False
            SCADA.UC_IOView_IST4.Visible = False
        End If

        ' LiftSpeed receives the same Speed1 to Speed4 members as speedStatus above, so both
        ' arrays point at the same controls per lift.
        LiftSpeed(0) = SCADA.Speed1
        LiftSpeed(1) = SCADA.Speed2
        LiftSpeed(2) = SCADA.Speed3
        LiftSpeed(3) = SCADA.Speed4


        arrowsDisplay(0) = SCADA.UC_Arrow1
        arrowsDisplay(1) = SCADA.UC_Arrow2
        arrowsDisplay(2) = SCADA.UC_Arrow3
        arrowsDisplay(3) = SCADA.UC_Arrow4

        HomingLab(0) = SCADA.Homing1
        HomingLab(1) = SCADA.Homing2
        HomingLab(2) = SCADA.Homing3
        HomingLab(3) = SCADA.Homing4

        MyGroupboxArray(0) = SCADA.MyGroupBox1
        MyGroupboxArray(1) = SCADA.MyGroupBox2
        MyGroupboxArray(2) = SCADA.MyGroupBox3
        MyGroupboxArray(3) = SCADA.MyGroupBox4

        PanelCarArray(0) = SCADA.PanelCar1
        PanelCarArray(1) = SCADA.PanelCar2
        PanelCarArray(2) = SCADA.PanelCar3
        PanelCarArray(3) = SCADA.PanelCar4

        PanelDisplayArray(0) = SCADA.Panel1
        PanelDisplayArray(1) = SCADA.Panel2
        PanelDisplayArray(2) = SCADA.Panel3
        PanelDisplayArray(3) = SCADA.Panel4

        ' RSV_Array, DRSV_Array and OOS_Array hold the same SCADA members as ReqHubBtnArray, but
        ' grouped by kind and indexed by lift. For lift index n, RSV_Array(n) matches
        ' ReqHubBtnArray(3*n+1), DRSV_Array(n) matches 3*n+2, and OOS_Array(n) matches 3*n.
        RSV_Array(0) = SCADA.ReservationButton1
        RSV_Array(1) = SCADA.ReservationButton2
        RSV_Array(2) = SCADA.ReservationButton3
        RSV_Array(3) = SCADA.ReservationButton4

        DRSV_Array(0) = SCADA.DoorReservation1
        DRSV_Array(1) = SCADA.DoorReservation2
        DRSV_Array(2) = SCADA.DoorReservation3
        DRSV_Array(3) = SCADA.DoorReservation4

        ' Each lift's door-reservation hide flag starts as False every time FillOthers runs.
        DRSVisHide_Array(0) = False
        DRSVisHide_Array(1) = False
        DRSVisHide_Array(2) = False
        DRSVisHide_Array(3) = False

        OOS_Array(0) = SCADA.OOSButton1
        OOS_Array(1) = SCADA.OOSButton2
        OOS_Array(2) = SCADA.OOSButton3
        OOS_Array(3) = SCADA.OOSButton4

        ' These items belong to the Parameters form, while MenuArray below mixes items from the
        ' SCADA form and from this form.
        ParametersMenu(0) = Parameters.ParametersLift1ToolStripMenuItem1
        ParametersMenu(1) = Parameters.ParametersLift2ToolStripMenuItem1
        ParametersMenu(2) = Parameters.ParametersLift3ToolStripMenuItem1
        ParametersMenu(3) = Parameters.ParametersLift4ToolStripMenuItem1

        ' MenuArray has twelve slots in three groups of four: 0 to 3 hold the SCADA parameter
        ' items, 4 to 7 the SCADA view-faults items, and 8 to 11 this form's own parameter items.
        ' The item for lift index n in group g is at 4*g+n, so lift 3's view-faults item is at 6.
        MenuArray(0) = SCADA.ParametersLift1ToolStripMenuItem
        MenuArray(1) = SCADA.ParametersLift2ToolStripMenuItem
        MenuArray(2) = SCADA.ParametersLift3ToolStripMenuItem
        MenuArray(3) = SCADA.ParametersLift4ToolStripMenuItem

        MenuArray(4) = SCADA.ViewFaultsLift1ToolStripMenuItem1
        MenuArray(5) = SCADA.ViewFaultsLift2ToolStripMenuItem
        MenuArray(6) = SCADA.ViewFaultsLift3ToolStripMenuItem
        MenuArray(7) = SCADA.ViewFaultsLift4ToolStripMenuItem

        MenuArray(8) = ParametersLift1ToolStripMenuItem2
        MenuArray(9) = ParametersLift2ToolStripMenuItem2
        MenuArray(10) = ParametersLift3ToolStripMenuItem2
        MenuArray(11) = ParametersLift4ToolStripMenuItem2


    End Sub

    ''' <summary>
    ''' The Fill calls must come before the loops below. Those loops index HomingLab, which is
    ''' filled by FillOthers, and the hub loop uses the same 0 to 11 positions that
    ''' FillHubRequestBtn sets up.
    ''' </summary>
    Private Sub ConnectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pt As Point
        Dim LiftNbre As Integer, HubNbre As Integer
        Dim RecordParam As FileIO.TextFieldParser
        ' A tab is the only field separator for the records file, so spaces and commas stay inside
        ' the fields.
        Dim Delimiter As String() = {vbTab}
        Dim Records() As String


        FillCRCSet()
        FillCarCallsLift()
        FillHallCalls()
        FillOthers()
        FillSOPArray()
        FillHubRequestBtn()
        FillHubReqBtnImagesName()

        ' Passes False for each of the twelve hub button positions, one for every slot filled in
        ' ReqHubBtnArray.
        For HubNbre = 0 To 11
            'HUB Reqests buttons pushed at start up
            HubRequestbtnpushed(HubNbre, False)
        Next

        ' Every lift starts with the homing image off, a floor count of 33 and its
        ' parameter-access flag set to MaybeAccessOrNot.
        For LiftNbre = 0 To 3

            HomingLab(LiftNbre).Image = My.Resources.HomingOff2
            nbreOfFloors(LiftNbre) = 33
            'Accessibility to params
            AccessibilityOfSomeParam(LiftNbre) = MaybeAccessOrNot
        Next


        ' Only lift 1's elevator view has LiftSizeBig set here; the other three views are left
        ' unchanged.
        SCADA.UC_ElevatorViewBS1.LiftSizeBig = False

        FillTabOfPossibleFaults()

        'We center the groups on the form
        pt = New Point()
        ' The free width is split into three equal gaps used as left margin, middle gap and right
        ' margin. For example, with Width 900 and group widths 300 and 240, the gap is 120, so
        ' grpConnection sits at x 120 and grpAddData at 2*120+300 = 540. The "/" gives a Double,
        ' which is rounded back to Integer when stored in the Point.
        pt.X = (Me.Width - grpConnection.Width - grpAddData.Width) / 3
        ' Only grpConnection's height is used for vertical centring; grpAddData takes the same Y,
        ' so a taller or shorter grpAddData is not centred itself.
        pt.Y = (Me.Height - grpConnection.Height) / 2
        grpConnection.Location = pt
        pt.X = 2 * pt.X + grpConnection.Size.Width
        grpAddData.Location = pt

        ' When the file is absent, the combo boxes are not cleared and NbreOfRecords is not reset,
        ' so the check further down sees whatever items they already held.
        If My.Computer.FileSystem.FileExists(EthernetRecordsFile) Then

            RecordParam = My.Computer.FileSystem.OpenTextFieldParser(EthernetRecordsFile)
            RecordParam.Delimiters = Delimiter
            ' Resetting the count and clearing both combos keeps the combo item indices equal to
            ' the records_Array column indices, which all start at 0.
            NbreOfRecords = 0
            Combo_IDs.Items.Clear()
            Combo_Descr.Items.Clear()
            Do While Not RecordParam.EndOfData
                ' Each line must have at least two tab-separated fields, because Records(1) is
                ' read without a check, and any further fields are ignored. TextFieldParser skips
                ' blank lines, so they add no record.
                Records = RecordParam.ReadFields()
                records_Array(0, NbreOfRecords) = Records(0)
                records_Array(1, NbreOfRecords) = Records(1)
                ' An upper-cased copy of the ID is stored at the same index as the original, so a
                ' match found in this array gives the column index for records_Array and the
                ' combos.
                records_Array_CloneToSearch(NbreOfRecords) = Records(0).ToUpper
                Combo_IDs.Items.Add(records_Array(0, NbreOfRecords))
                Combo_Descr.Items.Add(records_Array(1, NbreOfRecords))
                NbreOfRecords = NbreOfRecords + 1
            Loop
            ' The parser is closed only after the loop finishes normally; if an exception is
            ' raised while reading, this line is not reached.
            RecordParam.Close()
        End If

        ' Shows the first record when there is at least one; otherwise both boxes show the "No
        ' Records" placeholder text, which is not among their items.
        If Combo_IDs.Items.Count <> 0 Then
            Combo_IDs.Text = Combo_IDs.Items.Item(0)
            Combo_Descr.Text = Combo_Descr.Items.Item(0)
        Else
            Combo_IDs.Text = "No Records"
            Combo_Descr.Text = "No Records"
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both checking and unchecking, so only the button that becomes
    ''' checked acts. It marks the link as not connected (red indicator, Connect disabled), hides
    ''' the phone number input and empties the port list.
    ''' </summary>
    Private Sub btnRS232Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRS232Check.CheckedChanged
        'connectionType 1 = RS232, 2 = USB, 3 = line modem, 4 = GSM
        If btnRS232Check.Checked Then
            connectionType = Conn_RS232
            connectionOvalShape.FillColor = Color.Red
            lstCOMPorts.Text = "Searching for Ports ..."
            btnConnect.Enabled = False
            Label2.Visible = False
            txtPhoneNbre.Visible = False
            lstCOMPorts.Items.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Does the same as the RS232 handler and differs only in the connectionType value; the phone
    ''' number input stays hidden.
    ''' </summary>
    Private Sub btnUSBCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUSBCheck.CheckedChanged
        If btnUSBCheck.Checked Then
            connectionType = Conn_USB
            connectionOvalShape.FillColor = Color.Red
            lstCOMPorts.Text = "Searching for Ports ..."
            btnConnect.Enabled = False
            Label2.Visible = False
            txtPhoneNbre.Visible = False
            lstCOMPorts.Items.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Unlike the RS232 and USB handlers, this one also sets InitialisingString and shows the phone
    ''' number label and box, since a modem link uses them.
    ''' </summary>
    Private Sub btnLineModemCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLineModemCheck.CheckedChanged
        If btnLineModemCheck.Checked Then
            connectionType = Conn_LineModem
            InitialisingString = LineModemInitialisingString
            connectionOvalShape.FillColor = Color.Red
            lstCOMPorts.Text = "Searching for Ports ..."
            btnConnect.Enabled = False
            Label2.Visible = True
            txtPhoneNbre.Visible = True
            lstCOMPorts.Items.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Does the same as the line modem handler but sets the GSM connection type and the GSM
    ''' initialising string.
    ''' </summary>
    Private Sub btnGSMCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGSMCheck.CheckedChanged
        If btnGSMCheck.Checked Then
            connectionType = Conn_GSMModem
            InitialisingString = GSMModemInitialisingString
            connectionOvalShape.FillColor = Color.Red
            lstCOMPorts.Text = "Searching for Ports ..."
            btnConnect.Enabled = False
            Label2.Visible = True
            txtPhoneNbre.Visible = True
            lstCOMPorts.Items.Clear()
        End If

    End Sub
End Class
