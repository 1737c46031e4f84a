' Handles part of the lift monitoring form: it records car and hall calls as bit masks, reloads
' one lift's settings from the parameter table, sizes and places the lift panels in a small or a
' big layout, centres status text, routes menu clicks through the login form and tidies up when
' lifts drop off the serial bus. State is shared through form-wide arrays indexed by lift number 0
' to 3, such as liftPresenceArray, RegistringCalls, RegisteredCarCalls and RegisteredHallCalls.
' The click handlers set a lift's RegistringCalls flag and disable controls, and
' EnabledControlsAfterSendingRegistringCalls undoes that once the flags are cleared. ResizeDisplay
' drives ResizeLifts for every lift, and ResizeLifts also swaps the shared lamp and door images.
Imports System.IO.Ports
Imports Microsoft.Office.Interop

Partial Public Class ConnectionForm
    Inherits Form

    ''' <summary>
    ''' Each lift whose RegistringCalls flag is False gets its four car-call bytes cleared and its
    ''' HomingLab enabled. The hall-call bytes and the SCADA menu items are restored only when no
    ''' lift is still registering, because hall calls belong to the whole group.
    ''' </summary>
    Public Sub EnabledControlsAfterSendingRegistringCalls()
        'Reset registered Car Calls
        Dim liftsStillRegistering As Integer = 0
        For i As Integer = 0 To 3
            If RegistringCalls(i) = False Then
                For j As Integer = 0 To 3
                    RegisteredCarCalls(i, j) = 0
                Next
                HomingLab(i).Enabled = True
            Else
                liftsStillRegistering += 1
            End If
        Next
        If liftsStillRegistering = 0 Then
            SCADA.ParametersToolStripMenuItem.Enabled = True
            SCADA.ViewFaultsToolStripMenuItem.Enabled = True
            For j As Integer = 0 To 7
                RegisteredHallCalls(j) = 0
            Next
        End If
    End Sub
    Public Sub ClickingOnCarCall(nl As Integer, nc As Integer)
        CarCallsLift(nl, nc).Image = lampOn
        CarCallsLift(nl, nc).ForeColor = Color.WhiteSmoke
        ' Car calls 0 to 31 are packed four bytes per lift in reverse byte order, so byte 3 holds
        ' calls 0 to 7. For nc = 10 the byte is 3 - 1 = 2 and the bit is 10 Mod 8 = 2, so the byte
        ' is ORed with 4.
        RegisteredCarCalls(nl, 3 - nc \ 8) = RegisteredCarCalls(nl, 3 - nc \ 8) Or (1 << nc Mod 8)
        ' Marks only this lift as registering and restarts its count at zero, then greys out the
        ' controls that must wait.
        RegistringCalls(nl) = True
        RegistringCallsTime(nl) = 0
        DisabledControlsWhenRegistringCalls()
    End Sub
    Public Sub ClickingOnHallCall(nh As Integer, nc As Integer)
        ' Down calls (nh = 1) go in bytes 7 to 4 and up calls (nh = 2) in bytes 3 to 0. For nh = 1
        ' and nc = 9 the byte is 7 - 1 = 6 and the mask is 2. Any other nh changes no image or bit
        ' but still marks the lifts below as registering.
        If nh = 1 Then
            HallCalls1(nc).Image = DnHallOn
            RegisteredHallCalls(7 - nc \ 8) = RegisteredHallCalls(7 - nc \ 8) Or (1 << nc Mod 8)
        ElseIf nh = 2 Then
            HallCalls2(nc).Image = UpHallOn
            RegisteredHallCalls(3 - nc \ 8) = RegisteredHallCalls(3 - nc \ 8) Or (1 << nc Mod 8)
        End If
        ' Every present lift is flagged, since a hall call is shared by the group rather than
        ' owned by one car.
        For i As Integer = 0 To 3
            If liftPresenceArray(i) = 1 Then
                RegistringCalls(i) = True
                RegistringCallsTime(i) = 0
            End If
        Next
        DisabledControlsWhenRegistringCalls()
    End Sub
    ''' <summary>
    ''' Only the password slots use nl, as slots nl*2 and nl*2+1. All other reads and writes here
    ''' use row LiftN of AllParamAllLifts.
    ''' </summary>
    Public Sub UpdatePass_LFlr_SOP_C_FS_B(nl As Integer)

        ' Each password joins two 16-bit values, high byte times 256 plus low byte, formatted with
        ' "###000" so each part has at least three digits. Bytes 0 and 7 give "007", and bytes 1
        ' and 44 give "300".
        ArrayOfPasswords(nl * 2) = ((AllParamAllLifts(LiftN, 77) * 256 + AllParamAllLifts(LiftN, 78)).ToString("###000")) + ((AllParamAllLifts(LiftN, 79) * 256 + AllParamAllLifts(LiftN, 80)).ToString("###000"))
        ArrayOfPasswords(nl * 2 + 1) = ((AllParamAllLifts(LiftN, 73) * 256 + AllParamAllLifts(LiftN, 74)).ToString("###000")) + ((AllParamAllLifts(LiftN, 75) * 256 + AllParamAllLifts(LiftN, 76)).ToString("###000"))

        collective = AllParamAllLifts(LiftN, Parameters.collective_type)
        basements = AllParamAllLifts(LiftN, Parameters.gf)
        ' Bit 4 of x_elev_settings becomes 0 or 1. For example, settings &H35 masked with &H10
        ' gives &H10, which shifts down to 1.
        firstStop(LiftN) = (AllParamAllLifts(LiftN, Parameters.x_elev_settings) And (1 << 4)) >> 4
        ' All four Elevator controls get the same basements value, but each gets its own firstStop
        ' entry, and this call changes only the entry for LiftN.
        For i As Integer = 0 To 3
            Elevator(i).Basements = basements
            Elevator(i).FirstStop = firstStop(i)
        Next


        ' The spare-function parameter value is used directly as an index into SOPArray, so it
        ' must lie within that array's bounds. Spare outputs 3 and 4 are set only for EvdelinV3_4.
        InOut(LiftN).OSpare1 = SOPArray(AllParamAllLifts(LiftN, Parameters.Spare1_Function))
        InOut(LiftN).OSpare2 = SOPArray(AllParamAllLifts(LiftN, Parameters.Spare2_Function))
        If EvdelinVersion(LiftN) = EvdelinV3_4 Then
            InOut(LiftN).OSpare3 = SOPArray(AllParamAllLifts(LiftN, Parameters.Spare3_Function))
            InOut(LiftN).OSpare4 = SOPArray(AllParamAllLifts(LiftN, Parameters.Spare4_Function))
        End If
        ' DzEn tests bit 5, and VVVFEn requires the low two bits to equal exactly 2. Settings &H22
        ' set both; &H23 sets DzEn but not VVVFEn.
        InOut(LiftN).DzEn = (AllParamAllLifts(LiftN, Parameters.x_elev_settings) And &H20) = &H20
        InOut(LiftN).EncoderEn = AllParamAllLifts(LiftN, Parameters.encoder_feature) = 1
        InOut(LiftN).SwingDoor = AllParamAllLifts(LiftN, Parameters.door_type) = 0
        InOut(LiftN).VVVFEn = (AllParamAllLifts(LiftN, Parameters.x_elev_settings) And &H3) = 2
        InOut(LiftN).V3_4 = EvdelinVersion(LiftN) = EvdelinV3_4

        ' Speed and distance labels appear only when encoder_feature is exactly 1; any other value
        ' hides them.
        If AllParamAllLifts(LiftN, Parameters.encoder_feature) = 1 Then
            speedStatus(LiftN).Visible = True
            DistanceDisplayed(LiftN).Visible = True
        Else
            speedStatus(LiftN).Visible = False
            DistanceDisplayed(LiftN).Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Advances arr along its cycle in place. Values 7 to 12 wrap back to 7, values 15 to 18 wrap
    ''' to 13, 13 goes to 14, and 14 goes to 15. Any other value is left unchanged.
    ''' </summary>
    Sub UpdateArrows(ByRef arr As Integer)
        Select Case arr
            Case 7
                arr = 8
            Case 8
                arr = 9
            Case 9
                arr = 10
            Case 10
                arr = 11
            Case 11
                arr = 12
            Case 12
                arr = 7
            Case 13
                arr = 14
            Case 14
                arr = 15
            Case 15
                arr = 16
            Case 16
                arr = 17
            Case 17
                arr = 18
            Case 18
                arr = 13
        End Select
    End Sub
    ''' <summary>
    ''' MenuArray holds three groups of four items with one item per lift, so lift nl owns indexes
    ''' nl, 4 + nl and 8 + nl.
    ''' </summary>
    Sub LiftDisplay(nl As Integer, visibility As Boolean)
        Dim i As Integer = nl
        MyGroupboxArray(nl).Visible = visibility
        Elevator(nl).Visible = visibility
        InOut(nl).Visible = visibility

        MenuArray(i).Visible = visibility
        MenuArray(4 + i).Visible = visibility
        MenuArray(8 + i).Visible = visibility

        ParametersMenu(i).Visible = visibility
    End Sub
    ''' <summary>
    ''' Centres status by padding it with spaces on each side. The Double loop runs
    ''' floor((messageToScrollLength - status.Length) / 2) + 1 times. With a length of 20 and a
    ''' 5-character status the bound is 7.5, so 8 spaces go on each side for 21 characters in all. A
    ''' status longer than the length gets no padding.
    ''' </summary>
    Sub WriteToStatus(status As String)
        messageToScroll = ""
        For i As Double = 0 To (messageToScrollLength - status.Length) / 2

            messageToScroll &= " ".ToString

        Next
        For i As Integer = 0 To status.Length - 1

            messageToScroll &= (status(i).ToString)

        Next
        For i As Double = 0 To (messageToScrollLength - status.Length) / 2

            messageToScroll &= " ".ToString

        Next
        ' The same text is copied to status labels on three forms, so all of them show the latest
        ' message.
        ApplyToScreen()
    End Sub
    Sub ApplyToScreen()
        ToolStripStatusLabel2.Text = messageToScroll
        SCADA.ToolStripStatusLabel2.Text = messageToScroll
        Parameters.ToolStripStatusLabel1.Text = messageToScroll
    End Sub
    ''' <summary>
    ''' Hover handlers turn a button's text crimson on enter and back to black on leave.
    ''' </summary>
    Private Sub btnAddRecord_MouseEnter(sender As Object, e As EventArgs) Handles btnAddRecord.MouseEnter
        btnAddRecord.ForeColor = Color.Crimson
    End Sub

    Private Sub btnAddRecord_MouseLeave(sender As Object, e As EventArgs) Handles btnAddRecord.MouseLeave
        btnAddRecord.ForeColor = Color.Black
    End Sub
    Private Sub btnDeleteRecord_MouseEnter(sender As Object, e As EventArgs) Handles btnDeleteRecord.MouseEnter
        btnDeleteRecord.ForeColor = Color.Crimson
    End Sub

    Private Sub btnDeleteRecord_MouseLeave(sender As Object, e As EventArgs) Handles btnDeleteRecord.MouseLeave
        btnDeleteRecord.ForeColor = Color.Black
    End Sub

    Private Sub btnConnect_MouseEnter(sender As Object, e As EventArgs) Handles btnConnect.MouseEnter

        btnConnect.ForeColor = Color.Crimson
    End Sub

    Private Sub btnConnect_MouseLeave(sender As Object, e As EventArgs) Handles btnConnect.MouseLeave

        btnConnect.ForeColor = Color.Black
    End Sub

    Private Sub btnDisconnect_MouseEnter(sender As Object, e As EventArgs) Handles btnDisconnect.MouseEnter

        btnDisconnect.ForeColor = Color.Crimson
    End Sub

    Private Sub btnDisconnect_MouseLeave(sender As Object, e As EventArgs) Handles btnDisconnect.MouseLeave

        btnDisconnect.ForeColor = Color.Black
    End Sub


    ''' <summary>
    ''' While securityLevel is still DummyLevel, Login is shown instead of SCADA. Otherwise the
    ''' SCADA form replaces this one.
    ''' </summary>
    Private Sub LiftsToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles LiftsToolStripMenuItem3.Click

        currentForm = ConnectionF
        If securityLevel = DummyLevel Then
            Login.Show()
        Else
            SCADA.Show()
            Me.Hide()
        End If
    End Sub

    Private Sub ParametersToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ParametersToolStripMenuItem3.Click
        ' Acts only when exactly one lift is present. liftNo becomes the 1-based number of the
        ' first present lift before Login opens with currentForm 2; with any other count the click
        ' does nothing.
        If nbreOfPresentLifts = 1 Then
            For i As Integer = 0 To 3
                If liftPresenceArray(i) = 1 Then
                    liftNo = i + 1
                    Exit For
                End If
            Next
            currentForm = 2
            Login.Show()
        End If
    End Sub
    ''' <summary>
    ''' Each per-lift item sets a 1-based liftNo and currentForm 2 before showing Login.
    ''' </summary>
    Private Sub ParametersLift1ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ParametersLift1ToolStripMenuItem2.Click
        liftNo = 1
        currentForm = 2
        Login.Show()
    End Sub

    Private Sub ParametersLift2ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ParametersLift2ToolStripMenuItem2.Click
        liftNo = 2
        currentForm = 2
        Login.Show()
    End Sub

    Private Sub ParametersLift3ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ParametersLift3ToolStripMenuItem2.Click
        liftNo = 3
        currentForm = 2
        Login.Show()

    End Sub

    Private Sub ParametersLift4ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ParametersLift4ToolStripMenuItem2.Click
        liftNo = 4
        currentForm = 2
        Login.Show()
    End Sub
    ''' <summary>
    ''' Lays present lifts side by side after the hall-call panel, then places ZoomOut, the group
    ''' boxes and the InOut panels. At least one lift must be present, because boxMargin divides
    ''' by 2*shownLifts.
    ''' </summary>
    Sub ResizeDisplay(toBig As Boolean)
        Dim groupBoxSize As Size
        Dim location As Point
        Dim pastLocation As Point
        Dim shownLifts As Byte = 0
        Dim zoomOutBtnLoc = New Size
        Dim loc As Point = New Point(0, 0)
        ' The hall-call panel is resized first because its new width is the X where the first lift
        ' starts.
        SCADA.ResizeHallCall(toBig)
        loc.X = SCADA.HallCall.Width
        loc.Y = 26
        ' Present lifts are placed left to right. With a hall panel 100 wide and lifts 150 wide,
        ' they land at X 100 and 250, and loc.X ends at 400. ResizeLifts runs for all four lifts,
        ' present or not.
        For i As Integer = 0 To 3
            If liftPresenceArray(i) = 1 Then
                Elevator(i).LiftSizeBig = toBig
                Elevator(i).Location = loc
                loc.X += Elevator(i).Size.Width
                shownLifts += 1

            End If
            'Update Lift sign, CarCalls location
            ResizeLifts(i, toBig, groupBoxSize)

        Next

        If toBig = True Then
            zoomOutBtnLoc.Height = 640
        Else
            zoomOutBtnLoc.Height = 420
        End If
        ' ZoomOut is made as wide as the row of lifts plus 20, with a height chosen by the layout
        ' size.
        zoomOutBtnLoc.Width = (loc.X) + 20
        SCADA.ZoomOut.Size = zoomOutBtnLoc


        Dim boxIndex As Integer = 0
        ' inOutX is a quarter of the width left after one InOut panel and ZoomOut plus 10.
        ' Assigning the Double quotient to Integer rounds it.
        Dim inOutX As Integer = (SCADA.MaximumSize.Width - InOut(0).Width - (SCADA.ZoomOut.Width + 10)) / 4

        ' This X is for ZoomOut. pastLocation is reused for the InOut panels further down.
        pastLocation.X = (inOutX * 3) + InOut(0).Width - 10

        ' The vertical gap is the free height split into 2*shownLifts+2 equal parts around the
        ' group box and the shownLifts InOut panels.
        Dim verticalGap As Integer = (SCADA.MaximumSize.Height - 25 - (MyGroupboxArray(0).Height + StatusStrip1.Height + MenuStrip1.Height + shownLifts * InOut(0).Height)) / (2 * shownLifts + 2)


        ' With more than two lifts, ZoomOut sits right under the first group box. Otherwise it is
        ' centred vertically between the menu and status strips. IIf evaluates both branches
        ' either way.
        pastLocation.Y = IIf(shownLifts > 2, MyGroupboxArray(0).Location.Y + MyGroupboxArray(0).Height, MenuStrip1.Height + (SCADA.MaximumSize.Height - 25 - SCADA.ZoomOut.Height - StatusStrip1.Height - MenuStrip1.Height) / 2)
        SCADA.ZoomOut.Location = pastLocation

        'Refresh myGroupBoxArray position when resizing the Display 

        'Updating MyGroupBoxArray Vertical location

        Dim boxMargin As Integer

        ' The branch tests nbreOfPresentLifts, but the divisor uses the shownLifts counted above.
        ' With two or fewer lifts, the width from ZoomOut's X to the right edge is excluded before
        ' the margins are shared out.
        If nbreOfPresentLifts > 2 Then

            boxMargin = (SCADA.MaximumSize.Width - (shownLifts * MyGroupboxArray(0).Width)) / (2 * shownLifts)
        Else

            boxMargin = (SCADA.MaximumSize.Width - (shownLifts * MyGroupboxArray(0).Width + (SCADA.MaximumSize.Width - SCADA.ZoomOut.Location.X))) / (2 * shownLifts)

        End If


        ' All group boxes share one row, starting one verticalGap below the menu.
        location.Y = verticalGap + MenuStrip1.Height

        ' Every InOut panel is placed in the single column at X inOutX.
        pastLocation.X = inOutX
        For i As Integer = 0 To 3
            If liftPresenceArray(i) = 1 Then
                ' Each box gets boxMargin on both sides. With boxMargin = 20 and a width of 254, the
                ' first box is at X 20 and the second at 314.
                location.X = ((2 * boxIndex + 1) * boxMargin) + MyGroupboxArray(i).Width * boxIndex

                MyGroupboxArray(i).Location = location

                ' InOut panels stack in one column at X = inOutX, one per present lift, separated
                ' by 2*verticalGap.
                pastLocation.Y = MyGroupboxArray(i).Height + (2 * (boxIndex + 1) + 1) * verticalGap + (InOut(i).Height * boxIndex) + MenuStrip1.Height

                InOut(i).Location = pastLocation

                boxIndex += 1
            End If
        Next
        ' Raises a flag on the SCADA form so it knows the group boxes have moved.
        SCADA.refreshMyGroupBoxes = True

    End Sub
    ''' <summary>
    ''' groupBoxSize returns the chosen group-box size. The image variables set at the end are
    ''' shared by all lifts, so all lifts should be resized with the same toBig.
    ''' </summary>
    Sub ResizeLifts(NoLift As Integer, toBig As Boolean, ByRef groupBoxSize As Size)

        Dim RowInTheMatrix As Integer
        Dim ColInTheMatrix As Integer

        ' Static fonts are built once on the first call and reused for every lift and both
        ' layouts.
        Static newFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Static newFontGrasBig As New Font("Microsoft Sans Serif", 11, FontStyle.Regular)
        Static newFontGrasBold As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)
        Static newFontBigBigBold As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)


        Static newFontBold As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        Static newFontMediumBold As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Dim newSize As New Size
        Dim newLoc As New Point
        ' Big layout: every size and position is a fixed pixel value relative to the lift's group
        ' box.
        If toBig = True Then
            newSize.Width = 324                                 'Width
            newSize.Height = 382                                'Height
            MyGroupboxArray(NoLift).Size = newSize
            groupBoxSize = newSize
            newSize.Width = 141
            newSize.Height = 360
            PanelCarArray(NoLift).Size = newSize
            newSize.Width = 133
            newSize.Height = 33
            liftStatus(NoLift).Size = newSize
            liftStatus(NoLift).Font = newFontMediumBold
            newLoc.X = 15
            newLoc.Y = 331
            TripsLab(NoLift).Location = newLoc
            newLoc.X = 59
            Total_Trips(NoLift).Location = newLoc
            newLoc.X = 17
            newLoc.Y = 305
            RSV_Array(NoLift).Location = newLoc
            newLoc.X = 289
            newLoc.Y = 196
            DRSV_Array(NoLift).Location = newLoc
            newLoc.X = 104
            newLoc.Y = 302
            OOS_Array(NoLift).Location = newLoc
            newLoc.X = 66
            newLoc.Y = 303
            HomingLab(NoLift).Location = newLoc
            newLoc.X = 148
            newLoc.Y = 30
            PanelDisplayArray(NoLift).Location = newLoc
            newLoc.X = 250
            newLoc.Y = 120
            CamLift(NoLift).Location = newLoc
            newLoc.X = 290
            newLoc.Y = 143
            LampLift(NoLift).Location = newLoc
            newLoc.X = 147
            newLoc.Y = 102
            DoorType(NoLift).Location = newLoc
            newSize.Width = 128
            newSize.Height = 181
            DoorType(NoLift).Size = newSize
            newLoc.X = 155
            newLoc.Y = 288
            DoorStatus(NoLift).Location = newLoc
            newSize.Width = 140
            newSize.Height = 22
            DoorStatus(NoLift).Size = newSize
            DoorStatus(NoLift).Font = newFontBigBigBold
            newLoc.X = 157
            newLoc.Y = 320
            speedStatus(NoLift).Location = newLoc
            newSize.Width = 139
            newSize.Height = 20
            speedStatus(NoLift).Size = newSize
            speedStatus(NoLift).Font = newFontGrasBig
            newLoc.X = 156
            newLoc.Y = 347
            DistanceDisplayed(NoLift).Location = newLoc
            newSize.Width = 150
            newSize.Height = 18
            DistanceDisplayed(NoLift).Size = newSize
            DistanceDisplayed(NoLift).Font = newFontGrasBig

            ' The 32 car-call buttons form four columns of eight. i \ 8 picks the column and i Mod
            ' 8 counts upward from the bottom. For i = 10 the big layout gives X 5 + 31 = 36 and Y
            ' 258 - 60 = 198.
            For i As Integer = 0 To 31
                newSize.Width = 29
                newSize.Height = 18
                CarCallsLift(NoLift, i).Size = newSize
                RowInTheMatrix = i \ 8
                ColInTheMatrix = i Mod 8
                newLoc.X = 5 + RowInTheMatrix * 31
                newLoc.Y = 258 - ColInTheMatrix * 30
                CarCallsLift(NoLift, i).Location = newLoc
            Next
            ' These image variables are shared by all lifts, so the layout of the last call
            ' decides which images every lift shows.
            lampOn = My.Resources.LampOnBig
            lampOff = My.Resources.LampOffBig
            DnHallOn = My.Resources.DnHallOnBig
            DnHallOff = My.Resources.DnHallOffBig
            UpHallOn = My.Resources.UpHallOnBig
            UpHallOff = My.Resources.UpHallOffBig
            SwingDoorClosed = My.Resources.BSwingDoorClosed
            SwingDoorOpened = My.Resources.BSwingDoorOpened
            AutoDoor1Closed = My.Resources.BAutoDoor1Closed
            AutoDoor2SemiOpened = My.Resources.BAutoDoor2SemiOpened
            AutoDoor3Opened = My.Resources.BAutoDoor3Opened
            AutoDoor4Unknown = My.Resources.BAutoDoor4Unknown
            SemiAutoDoor1Closed = My.Resources.BSemiAutoDoor1Closed
            SemiAutoDoor2SemiOpened = My.Resources.BSemiAutoDoor2SemiOpened
            SemiAutoDoor2OpenedClosed = My.Resources.BSemiAutoDoor2OpenedClosed
            SemiAutoDoor3Opened = My.Resources.BSemiAutoDoor3Opened
            SemiAutoDoor4Unknown = My.Resources.BSemiAutoDoor4Unknown

        Else

            ' Small layout: the same controls with smaller fixed sizes and positions.
            newSize.Width = 254
            newSize.Height = 251
            MyGroupboxArray(NoLift).Size = newSize
            groupBoxSize = newSize
            newSize.Width = 107
            newSize.Height = 228
            PanelCarArray(NoLift).Size = newSize
            newSize.Width = 98
            newSize.Height = 26
            liftStatus(NoLift).Size = newSize
            liftStatus(NoLift).Font = newFontBold
            newLoc.X = -2
            newLoc.Y = 207
            TripsLab(NoLift).Location = newLoc
            newLoc.X = 42
            Total_Trips(NoLift).Location = newLoc
            newLoc.X = 6
            newLoc.Y = 181
            RSV_Array(NoLift).Location = newLoc
            newLoc.X = 220
            newLoc.Y = 145
            DRSV_Array(NoLift).Location = newLoc
            newLoc.X = 74
            newLoc.Y = 178
            OOS_Array(NoLift).Location = newLoc
            newLoc.X = 45
            newLoc.Y = 179
            HomingLab(NoLift).Location = newLoc

            newLoc.X = 111
            newLoc.Y = 23
            PanelDisplayArray(NoLift).Location = newLoc
            newLoc.X = 190
            newLoc.Y = 88
            CamLift(NoLift).Location = newLoc
            newLoc.X = 221
            newLoc.Y = 103
            LampLift(NoLift).Location = newLoc
            newLoc.X = 111
            newLoc.Y = 75
            DoorType(NoLift).Location = newLoc
            newSize.Width = 100
            newSize.Height = 129
            DoorType(NoLift).Size = newSize
            newLoc.X = 111
            newLoc.Y = 204
            DoorStatus(NoLift).Location = newLoc
            newSize.Width = 140
            newSize.Height = 15
            DoorStatus(NoLift).Size = newSize
            DoorStatus(NoLift).Font = newFontBold
            newLoc.X = 110
            newLoc.Y = 222
            speedStatus(NoLift).Location = newLoc
            newSize.Width = 139
            newSize.Height = 13
            speedStatus(NoLift).Size = newSize
            speedStatus(NoLift).Font = newFont
            newLoc.X = 110
            newLoc.Y = 235
            DistanceDisplayed(NoLift).Location = newLoc
            ' Only the height is reset, so DistanceDisplayed keeps the width 139 left over from
            ' speedStatus.
            newSize.Height = 13
            DistanceDisplayed(NoLift).Size = newSize
            DistanceDisplayed(NoLift).Font = newFont
            For i As Integer = 0 To 31
                newSize.Width = 19
                newSize.Height = 13
                CarCallsLift(NoLift, i).Size = newSize
                RowInTheMatrix = i \ 8
                ColInTheMatrix = i Mod 8
                ' For i = 10 the small layout gives X 3 + 23 = 26 and Y 156 - 36 = 120.
                newLoc.X = 3 + RowInTheMatrix * 23
                newLoc.Y = 156 - ColInTheMatrix * 18
                CarCallsLift(NoLift, i).Location = newLoc


            Next
            lampOn = My.Resources.LampOn
            lampOff = My.Resources.LampOff
            DnHallOn = My.Resources.DnHallOn
            DnHallOff = My.Resources.DnHallOff
            UpHallOn = My.Resources.UpHallOn
            UpHallOff = My.Resources.UpHallOff
            SwingDoorClosed = My.Resources.SSwingDoorClosed
            SwingDoorOpened = My.Resources.SSwingDoorOpened
            AutoDoor1Closed = My.Resources.SAutoDoor1Closed
            AutoDoor2SemiOpened = My.Resources.SAutoDoor2SemiOpened
            AutoDoor3Opened = My.Resources.SAutoDoor3Opened
            AutoDoor4Unknown = My.Resources.SAutoDoor4Unknown
            SemiAutoDoor1Closed = My.Resources.SSemiAutoDoor1Closed
            SemiAutoDoor2SemiOpened = My.Resources.SSemiAutoDoor2SemiOpened
            SemiAutoDoor2OpenedClosed = My.Resources.SSemiAutoDoor2OpenedClosed
            SemiAutoDoor3Opened = My.Resources.SSemiAutoDoor3Opened
            SemiAutoDoor4Unknown = My.Resources.SSemiAutoDoor4Unknown
        End If
    End Sub
    ''' <summary>
    ''' Resets the CRC error count and the label that shows it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        counterCRCErr = 0
        counter.Text = "0"
    End Sub

    ''' <summary>
    ''' Closes the serial port on the worker thread, and any exception from Close is swallowed.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Try
            Serial_Port.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs after a serial communication error. Lifts flagged in liftLeftTheBus are hidden and
    ''' unflagged, but only once the SCADA form is loaded, and the display switches to the big
    ''' layout when one or two lifts remain.
    ''' </summary>
    Sub AfterCommErrSerial()

        If SCADAFormLoaded Then
            For i As Integer = 0 To 3
                If liftLeftTheBus(i) = 1 Then
                    LiftDisplay(i, False)
                    liftLeftTheBus(i) = 0
                End If
            Next
            ' With one or two lifts left, the big layout is used.
            If nbreOfPresentLifts <= 2 AndAlso nbreOfPresentLifts > 0 Then
                ResizeDisplay(True)
            End If
        End If
        ' With a single lift left, its per-lift menu entries are hidden. IndexOf is given CByte(1)
        ' so the value has the same type as the array elements.
        If nbreOfPresentLifts = 1 Then
            Dim n As Integer = Array.IndexOf(liftPresenceArray, CByte(1))
            MenuArray(n).Visible = False
            MenuArray(4 + n).Visible = False
            MenuArray(8 + n).Visible = False
            ParametersMenu(n).Visible = False
        ElseIf nbreOfPresentLifts = 0 Then

            ' With no lifts left, the app returns to the connection screen: this form is shown
            ' with its menu disabled, the login state is cleared, Faults and Login are closed, and
            ' the broadcast request counters are reset.
            Me.Show()
            currentForm = ConnectionF
            MenuStrip1.Enabled = False
            SCADA.MenuStrip1.Enabled = True
            ' Clears car calls only for lifts whose RegistringCalls flag is already False. Hall
            ' calls are cleared only if none is still set.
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
            timePassedForBroadcastingReq = -6
            oneLiftAtLeast = False
        End If
    End Sub
End Class
