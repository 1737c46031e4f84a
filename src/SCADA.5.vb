' Lays out and drives the SCADA form's lift panel controls. ResizeHallCall positions two columns
' of hall-call indicators using the floor count in ConnectionForm.nbreOfFloorsMin and a large or
' small panel mode. Menu handlers write the chosen lift number and request flags into shared
' fields on ConnectionForm. The parameter items record SCADAF as the calling form and open Login,
' while the fault items disable the menu and raise a per-lift fault-view request. Closing either
' drop-down repaints the four lift group boxes, and mouse-enter handlers attach hover text through
' one ToolTip stored on ConnectionForm.
Partial Public Class SCADA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resizes HallCall and stacks its indicators upward, one row per step of y pixels, so that
    ''' H1CallN and H2CallN end up on the same row. The step shrinks as the floor count grows, and
    ''' is capped at 41 pixels in large mode and 21 in small mode. Each call recomputes every
    ''' position from fixed constants, so it can be called again to switch modes.
    ''' </summary>
    Sub ResizeHallCall(ByVal ToBig As Boolean)
        Dim height As Integer, size As Size, y As Integer
        ' Only X = 48 is used from this start point; Y is overwritten before the first control is
        ' placed.
        Dim point As Point = New Point(48, 488)
        Dim size2 As Size
        size2.Width = 75
        ' ToBig selects the larger layout: HallCall becomes 75 by 550 and the indicators are 17
        ' pixels wide. Otherwise HallCall is 75 by 380 and the indicators are 11 pixels wide.
        If ToBig Then
            size2.Height = 550
            HallCall.Size = size2
            size.Width = 17
            ' Row height is min(40, 480 / floors). The division is floating point and IIf
            ' evaluates both branches, so zero floors gives Infinity and the cap of 40 is chosen
            ' instead of an error. The Double result is converted to Integer with
            ' round-half-to-even: 13 floors gives 36.92, stored as 37, while 8 floors gives 60,
            ' capped to 40.
            size.Height = IIf(480 / ConnectionForm.nbreOfFloorsMin > 40, 40, 480 / ConnectionForm.nbreOfFloorsMin)
            ' The step between rows is one pixel more than the indicator height, which leaves a
            ' one-pixel gap between rows.
            y = size.Height + 1
            ' height is the top edge of the bottom row: 518 minus one step. For example, with 16
            ' floors the row height is 30 and the step is 31, so the bottom row sits at Y 487.
            height = 518 - y
        Else
            size2.Height = 380
            HallCall.Size = size2
            size.Width = 11
            ' Small mode uses the same formula with a 310-pixel span and a cap of 20. With 16
            ' floors the result is 19.375, stored as 19, so the step is 20 and the bottom row sits
            ' at 348 - 20 = 328.
            size.Height = IIf(310 / ConnectionForm.nbreOfFloorsMin > 20, 20, 310 / ConnectionForm.nbreOfFloorsMin)
            y = size.Height + 1
            height = 348 - y

        End If
        ' The first column starts one step above the bottom row, at row 1. In the 16-floor large
        ' example, H1Call1 lands at Y 456, and each later control moves up one step, through
        ' H1Call31. Controls for rows past the floor count are still placed, continuing upward
        ' beyond the top of HallCall.
        point.Y = height - y
        H1Call1.Location = point
        H1Call1.Size = size
        point.Y = point.Y - y
        H1Call2.Location = point
        H1Call2.Size = size
        point.Y = point.Y - y
        H1Call3.Location = point
        H1Call3.Size = size
        point.Y = point.Y - y
        H1Call4.Location = point
        H1Call4.Size = size
        point.Y = point.Y - y
        H1Call5.Location = point
        H1Call5.Size = size
        point.Y = point.Y - y
        H1Call6.Location = point
        H1Call6.Size = size
        point.Y = point.Y - y
        H1Call7.Location = point
        H1Call7.Size = size
        point.Y = point.Y - y
        H1Call8.Location = point
        H1Call8.Size = size
        point.Y = point.Y - y
        H1Call9.Location = point
        H1Call9.Size = size
        point.Y = point.Y - y
        H1Call10.Location = point
        H1Call10.Size = size
        point.Y = point.Y - y
        H1Call11.Location = point
        H1Call11.Size = size

        point.Y = point.Y - y
        H1Call12.Location = point
        H1Call12.Size = size
        point.Y = point.Y - y
        H1Call13.Location = point
        H1Call13.Size = size
        point.Y = point.Y - y
        H1Call14.Location = point
        H1Call14.Size = size
        point.Y = point.Y - y
        H1Call15.Location = point
        H1Call15.Size = size
        point.Y = point.Y - y
        H1Call16.Location = point
        H1Call16.Size = size
        point.Y = point.Y - y
        H1Call17.Location = point
        H1Call17.Size = size
        point.Y = point.Y - y
        H1Call18.Location = point
        H1Call18.Size = size
        point.Y = point.Y - y
        H1Call19.Location = point
        H1Call19.Size = size
        point.Y = point.Y - y
        H1Call20.Location = point
        H1Call20.Size = size
        point.Y = point.Y - y
        H1Call21.Location = point
        H1Call21.Size = size
        point.Y = point.Y - y
        H1Call22.Location = point
        H1Call22.Size = size

        point.Y = point.Y - y
        H1Call23.Location = point
        H1Call23.Size = size
        point.Y = point.Y - y
        H1Call24.Location = point
        H1Call24.Size = size
        point.Y = point.Y - y
        H1Call25.Location = point
        H1Call25.Size = size
        point.Y = point.Y - y
        H1Call26.Location = point
        H1Call26.Size = size
        point.Y = point.Y - y
        H1Call27.Location = point
        H1Call27.Size = size
        point.Y = point.Y - y
        H1Call28.Location = point
        H1Call28.Size = size
        point.Y = point.Y - y
        H1Call29.Location = point
        H1Call29.Size = size
        point.Y = point.Y - y
        H1Call30.Location = point
        H1Call30.Size = size
        point.Y = point.Y - y
        H1Call31.Location = point
        H1Call31.Size = size

        ' The second column moves to X 15 and restarts at the bottom row, row 0. As a result,
        ' H2Call0 sits alone below H1Call1, and H2CallN shares a row with H1CallN up to row 30.
        ' Both columns use the size computed above.
        point.X = 15
        point.Y = height
        H2Call0.Location = point
        H2Call0.Size = size
        point.Y = point.Y - y
        H2Call1.Location = point
        H2Call1.Size = size
        point.Y = point.Y - y
        H2Call2.Location = point
        H2Call2.Size = size
        point.Y = point.Y - y
        H2Call3.Location = point
        H2Call3.Size = size
        point.Y = point.Y - y
        H2Call4.Location = point
        H2Call4.Size = size
        point.Y = point.Y - y
        H2Call5.Location = point
        H2Call5.Size = size
        point.Y = point.Y - y
        H2Call6.Location = point
        H2Call6.Size = size
        point.Y = point.Y - y
        H2Call7.Location = point
        H2Call7.Size = size
        point.Y = point.Y - y
        H2Call8.Location = point
        H2Call8.Size = size
        point.Y = point.Y - y
        H2Call9.Location = point
        H2Call9.Size = size
        point.Y = point.Y - y
        H2Call10.Location = point
        H2Call10.Size = size
        point.Y = point.Y - y
        H2Call11.Location = point
        H2Call11.Size = size

        point.Y = point.Y - y
        H2Call12.Location = point
        H2Call12.Size = size
        point.Y = point.Y - y
        H2Call13.Location = point
        H2Call13.Size = size
        point.Y = point.Y - y
        H2Call14.Location = point
        H2Call14.Size = size
        point.Y = point.Y - y
        H2Call15.Location = point
        H2Call15.Size = size
        point.Y = point.Y - y
        H2Call16.Location = point
        H2Call16.Size = size
        point.Y = point.Y - y
        H2Call17.Location = point
        H2Call17.Size = size
        point.Y = point.Y - y
        H2Call18.Location = point
        H2Call18.Size = size
        point.Y = point.Y - y
        H2Call19.Location = point
        H2Call19.Size = size
        point.Y = point.Y - y
        H2Call20.Location = point
        H2Call20.Size = size
        point.Y = point.Y - y
        H2Call21.Location = point

        H2Call21.Size = size

        point.Y = point.Y - y
        H2Call22.Location = point
        H2Call22.Size = size
        point.Y = point.Y - y
        H2Call23.Location = point
        H2Call23.Size = size
        point.Y = point.Y - y
        H2Call24.Location = point
        H2Call24.Size = size
        point.Y = point.Y - y
        H2Call25.Location = point
        H2Call25.Size = size
        point.Y = point.Y - y
        H2Call26.Location = point
        H2Call26.Size = size
        point.Y = point.Y - y
        H2Call27.Location = point
        H2Call27.Size = size
        point.Y = point.Y - y
        H2Call28.Location = point
        H2Call28.Size = size
        point.Y = point.Y - y
        H2Call29.Location = point
        H2Call29.Size = size
        point.Y = point.Y - y
        H2Call30.Location = point
        H2Call30.Size = size
    End Sub

    ''' <summary>
    ''' Shows ConnectionForm and hides this form instead of closing it, so the SCADA form and its
    ''' state stay alive for later display.
    ''' </summary>
    Private Sub ConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionToolStripMenuItem.Click
        ConnectionForm.Show()
        Me.Hide()
    End Sub

    Private Sub ParametersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersToolStripMenuItem.Click
        ' This top-level item acts only when exactly one lift is present. With any other count,
        ' this click does nothing, and the per-lift items below choose the lift instead.
        If ConnectionForm.nbreOfPresentLifts = 1 Then
            For j As Integer = 0 To 3 Step 1
                ' liftPresenceArray is zero-based and liftNo is one-based, so a lift found at
                ' index 2 becomes liftNo 3. If no entry equals 1, liftNo keeps the value it held
                ' before.
                If ConnectionForm.liftPresenceArray(j) = 1 Then
                    ConnectionForm.liftNo = j + 1
                    Exit For
                End If
            Next
            ' currentForm is set to SCADAF before Login opens, which records this form as the
            ' caller in ConnectionForm's shared state.
            ConnectionForm.currentForm = ConnectionForm.SCADAF
            Login.Show()
        End If
    End Sub


    ''' <summary>
    ''' Each per-lift parameter item hardcodes its lift number, then follows the same currentForm
    ''' and Login sequence as the single-lift case.
    ''' </summary>
    Private Sub ParametersLift1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersLift1ToolStripMenuItem.Click
        ConnectionForm.liftNo = 1
        ConnectionForm.currentForm = ConnectionForm.SCADAF
        Login.Show()
    End Sub

    Private Sub ParametersLidt2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersLift2ToolStripMenuItem.Click

        ConnectionForm.liftNo = 2
        ConnectionForm.currentForm = ConnectionForm.SCADAF
        Login.Show()

    End Sub

    Private Sub ParametersLift3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersLift3ToolStripMenuItem.Click
        ConnectionForm.liftNo = 3
        ConnectionForm.currentForm = ConnectionForm.SCADAF
        Login.Show()
    End Sub

    Private Sub ParametersLift4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametersLift4ToolStripMenuItem.Click
        ConnectionForm.liftNo = 4
        ConnectionForm.currentForm = ConnectionForm.SCADAF
        Login.Show()
    End Sub

    ''' <summary>
    ''' Forces an immediate repaint of the four lift group boxes as soon as the drop-down closes.
    ''' </summary>
    Private Sub ParametersToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParametersToolStripMenuItem.DropDownClosed
        MyGroupBox1.Refresh()
        MyGroupBox2.Refresh()
        MyGroupBox3.Refresh()
        MyGroupBox4.Refresh()
    End Sub

    Private Sub ViewFaultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFaultsToolStripMenuItem.Click
        ' Uses the same single-lift rule as the parameters item: with exactly one lift present,
        ' the first present index selects liftNo; otherwise this click does nothing.
        If ConnectionForm.nbreOfPresentLifts = 1 Then
            For j As Integer = 0 To 3 Step 1
                If ConnectionForm.liftPresenceArray(j) = 1 Then
                    ConnectionForm.liftNo = j + 1
                    Exit For
                End If
            Next
            ' The menu strip is disabled before the request flags are set, so no further menu
            ' choice can be made from this form until the strip is enabled again.
            MenuStrip1.Enabled = False
            ' The flag and the packet counter are indexed by liftNo - 1, the zero-based slot for
            ' the selected lift. faultPackageNbre and trialViewFaults both restart at 0, so each
            ' request begins from a fresh count.
            ConnectionForm.ViewFaultsReq(ConnectionForm.liftNo - 1) = 1
            ConnectionForm.faultPackageNbre(ConnectionForm.liftNo - 1) = 0
            ConnectionForm.trialViewFaults = 0
        End If
    End Sub

    ''' <summary>
    ''' Each per-lift fault item writes to its fixed zero-based slot (lift 1 uses index 0).
    ''' Otherwise it matches the single-lift sequence, including disabling the menu strip.
    ''' </summary>
    Private Sub ViewFaultsLift1ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFaultsLift1ToolStripMenuItem1.Click
        ConnectionForm.liftNo = 1
        MenuStrip1.Enabled = False
        ConnectionForm.ViewFaultsReq(0) = 1
        ConnectionForm.faultPackageNbre(0) = 0
        ConnectionForm.trialViewFaults = 0
    End Sub

    Private Sub ViewFaultsLift2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFaultsLift2ToolStripMenuItem.Click
        ConnectionForm.liftNo = 2
        MenuStrip1.Enabled = False
        ConnectionForm.ViewFaultsReq(1) = 1
        ConnectionForm.faultPackageNbre(1) = 0
        ConnectionForm.trialViewFaults = 0
    End Sub

    Private Sub ViewFaultsLift3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFaultsLift3ToolStripMenuItem.Click
        ConnectionForm.liftNo = 3
        MenuStrip1.Enabled = False
        ConnectionForm.ViewFaultsReq(2) = 1
        ConnectionForm.faultPackageNbre(2) = 0
        ConnectionForm.trialViewFaults = 0
    End Sub

    Private Sub ViewFaultsLift4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFaultsLift4ToolStripMenuItem.Click
        ConnectionForm.liftNo = 4
        MenuStrip1.Enabled = False
        ConnectionForm.ViewFaultsReq(3) = 1
        ConnectionForm.faultPackageNbre(3) = 0
        ConnectionForm.trialViewFaults = 0
    End Sub

    ''' <summary>
    ''' Mirrors the parameters drop-down: the four group boxes are repainted as soon as this
    ''' drop-down closes.
    ''' </summary>
    Private Sub ViewFaultsToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewFaultsToolStripMenuItem.DropDownClosed
        MyGroupBox1.Refresh()
        MyGroupBox2.Refresh()
        MyGroupBox3.Refresh()
        MyGroupBox4.Refresh()
    End Sub

    Private Sub ReservationButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReservationButton1.MouseEnter
        ' The first mouse entry creates the ToolTip held in ConnectionForm.mToolTip, and later
        ' entries reuse it. It is shared by all sixteen buttons.
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(ReservationButton1, "Lift Reservation")
    End Sub

    ''' <summary>
    ''' SetToolTip replaces any text already registered for the control, so each mouse entry sets
    ''' the same text again instead of adding a second entry.
    ''' </summary>
    Private Sub Homing1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Homing1.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(Homing1, "Homing Trip")
    End Sub

    Private Sub OOSButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OOSButton1.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(OOSButton1, "Out Of Service")
    End Sub

    Private Sub DoorReservation1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoorReservation1.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(DoorReservation1, "Door Reservation")
    End Sub

    Private Sub ReservationButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReservationButton2.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(ReservationButton2, "Lift Reservation")
    End Sub

    Private Sub Homing2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Homing2.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(Homing2, "Homing Trip")
    End Sub

    Private Sub OOSButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OOSButton2.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(OOSButton2, "Out Of Service")
    End Sub

    Private Sub DoorReservation2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoorReservation2.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(DoorReservation2, "Door Reservation")
    End Sub

    Private Sub ReservationButton3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReservationButton3.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(ReservationButton3, "Lift Reservation")
    End Sub

    Private Sub Homing3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Homing3.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(Homing3, "Homing Trip")
    End Sub

    Private Sub OOSButton3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OOSButton3.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(OOSButton3, "Out Of Service")
    End Sub

    Private Sub DoorReservation3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoorReservation3.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(DoorReservation3, "Door Reservation")
    End Sub

    Private Sub ReservationButton4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReservationButton4.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(ReservationButton4, "Lift Reservation")
    End Sub

    Private Sub Homing4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Homing4.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(Homing4, "Homing Trip")
    End Sub

    Private Sub OOSButton4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OOSButton4.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(OOSButton4, "Out Of Service")
    End Sub

    Private Sub DoorReservation4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoorReservation4.MouseEnter
        If ConnectionForm.mToolTip Is Nothing Then ConnectionForm.mToolTip = New ToolTip()
        ConnectionForm.mToolTip.SetToolTip(DoorReservation4, "Door Reservation")
    End Sub

End Class
