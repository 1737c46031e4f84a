' Copies the values edited on this form's grids and combo cells into ConnectionForm.buffParam, the
' byte buffer row for the lift chosen by ConnectionForm.liftNo. Most combo selections are stored
' as their item index, grid numbers are scaled or split into big-endian bytes, and text such as
' the company name, hub id and phone number is stored one character per byte. Which offsets get
' written depends on state shared through ConnectionForm: MZ_Version, the lift's EvdelinVersion,
' offsetAppliedToApply, paramFromLoadParameters and floorPositionUpdated, along with this form's
' encoderInstalled. Some bytes are read back from buffParam while encoder pulses are computed, so
' the order of the writes matters.
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is validated first: a cell that is too short or badly formatted makes a string or
    ''' parse call throw, which keeps the bytes already written and leaves the rest unchanged.
    ''' </summary>
    Public Sub DGVparamToBuffParam()
        Dim auxHex As UInteger
        Dim j As Integer
        ' liftNo counts from one and buffParam rows count from zero, so lift 1 uses row 0.
        Dim liftIdx As Object = ConnectionForm.liftNo - 1
        With ConnectionForm
            .buffParam(liftIdx, light_byte) = DGV_3(1, iLightTime).Value
            ' Times are stored in tenths, so a stopping time of 2.5 becomes 25.
            .buffParam(liftIdx, close_byte) = DGV_3(1, iFloorStoppingTime).Value * 10
            Dim param4 As Byte = 0
            ' Packs five selections into one byte: the combocell1 index at bit 6, combocell21 at
            ' bit 5, combocell23 at bit 4, combocell29 from bit 2 and combocell30 in the low bits;
            ' indices 1, 0, 1, 1, 2 give 64 + 16 + 4 + 2 = 86.
            param4 = param4 Or (combocell1.Items.IndexOf(combocell1.Value) << 6) Or (combocell21.Items.IndexOf(combocell21.Value) << 5) _
                Or (combocell23.Items.IndexOf(combocell23.Value) << 4) Or (combocell29.Items.IndexOf(combocell29.Value) << 2) Or combocell30.Items.IndexOf(combocell30.Value)


            .buffParam(liftIdx, x_elev_settings) = param4
            ' The door byte means something different for each MZ_Version, and any other version
            ' leaves it unchanged.
            If .MZ_Version = 1 Then
                .buffParam(liftIdx, door_open_byte) = DGV_0(1, iDoorObstructedDelay).Value
            ElseIf .MZ_Version = 0 Then
                ' The combocell2 index is added in as hundreds, so a delay of 15 with index 1
                ' stores 115.
                .buffParam(liftIdx, door_open_byte) = DGV_0(1, iDoorNudgingDelay).Value + (100 * combocell2.Items.IndexOf(combocell2.Value))
            End If
            .buffParam(liftIdx, hydraulic_star_byte) = DGV_1(1, iHydraulicStartTime).Value * 10

            ' Negative delays are offset by 199 so they fit an unsigned byte: -0.3 gives -3 + 199
            ' = 196, while 0.5 gives 5.
            .buffParam(liftIdx, start_moving_byte) = IIf(DGV_1(1, iVVVFStartDelay).Value < 0, (DGV_1(1, iVVVFStartDelay).Value * 10) + 199, DGV_1(1, iVVVFStartDelay).Value * 10)
            .buffParam(liftIdx, stop_moving_byte) = IIf(DGV_1(1, iVVVFStopDelay).Value < 0, (DGV_1(1, iVVVFStopDelay).Value * 10) + 199, DGV_1(1, iVVVFStopDelay).Value * 10)

            .buffParam(liftIdx, gong_byte) = DGV_3(1, iGongTime).Value * 10
            ' Combo bytes like this one hold the selected item's position in the list, and IndexOf
            ' gives -1 for a value that is not among the items.
            .buffParam(liftIdx, activ_ml) = combocell3.Items.IndexOf(combocell3.Value)
            ' Index 0 stores 100, and any other choice stores the item's value rather than its
            ' index.
            .buffParam(liftIdx, main_floor) = IIf(combocell4.Items.IndexOf(combocell4.Value) = 0, 100, combocell4.Value)
            .buffParam(liftIdx, landing_min_byte) = minute(liftIdx)
            .buffParam(liftIdx, landing_sec_byte) = second(liftIdx)
            .buffParam(liftIdx, activ_ptc) = combocell5.Items.IndexOf(combocell5.Value)
            .buffParam(liftIdx, power_on_homing) = combocell6.Items.IndexOf(combocell6.Value)
            .buffParam(liftIdx, light_inverted) = combocell7.Items.IndexOf(combocell7.Value)

            ' The releveling byte depends on combocell30's index. At 2, item 2 stores its value as
            ' a byte and any other item stores its index plus 8 (index 1 gives 9). At 1 it stores
            ' the plain index. At any other index the byte is left as it was.
            If combocell30.Items.IndexOf(combocell30.Value) = 2 Then
                If combocell8.Items.IndexOf(combocell8.Value) = 2 Then
                    'Full keypad
                    .buffParam(liftIdx, releveling_feature) = CByte(combocell8.Value)
                Else
                    .buffParam(liftIdx, releveling_feature) = combocell8.Items.IndexOf(combocell8.Value) + 8
                End If
            ElseIf combocell30.Items.IndexOf(combocell30.Value) = 1 Then
                .buffParam(liftIdx, releveling_feature) = combocell8.Items.IndexOf(combocell8.Value)
            End If
            .buffParam(liftIdx, eos_test) = combocell9.Items.IndexOf(combocell9.Value)
            .buffParam(liftIdx, cam_engage_time_byte) = DGV_0(1, iCamEngageTime).Value
            .buffParam(liftIdx, cam_close_delay_byte) = DGV_0(1, iCamCloseDelay).Value * 10
            .buffParam(liftIdx, contact_start_byte) = DGV_2(1, iContactorStartDel).Value * 10
            .buffParam(liftIdx, lock_feature) = combocell11.Items.IndexOf(combocell11.Value)
            ' For these three bytes, index 0 stores a fixed default (0, 4 and 4) and every other
            ' item stores its own value.
            .buffParam(liftIdx, max_fatal_count) = IIf(combocell12.Items.IndexOf(combocell12.Value) = 0, 0, combocell12.Value)
            .buffParam(liftIdx, car_jammed_byte) = IIf(combocell13.Items.IndexOf(combocell13.Value) = 0, 4, combocell13.Value)
            .buffParam(liftIdx, door_jammed_byte) = IIf(combocell14.Items.IndexOf(combocell14.Value) = 0, 4, combocell14.Value)
            .buffParam(liftIdx, insp_speed) = combocell15.Items.IndexOf(combocell15.Value)
            .buffParam(liftIdx, reopen_logic) = combocell19.Items.IndexOf(combocell19.Value)
            .buffParam(liftIdx, notice_reopen) = combocell20.Items.IndexOf(combocell20.Value)
            .buffParam(liftIdx, CC_priority) = combocell25.Items.IndexOf(combocell25.Value)
            .buffParam(liftIdx, gf) = DGV_2(1, iBasements).Value
            .buffParam(liftIdx, door_type) = combocell17.Items.IndexOf(combocell17.Value)
            .buffParam(liftIdx, perm_closing) = combocell18.Items.IndexOf(combocell18.Value)
            .buffParam(liftIdx, pre_opening_feature) = combocell22.Items.IndexOf(combocell22.Value)
            .buffParam(liftIdx, collective_type) = combocell24.Items.IndexOf(combocell24.Value)
            .buffParam(liftIdx, extension) = combocell28.Items.IndexOf(combocell28.Value)
            .buffParam(liftIdx, CarCapacity) = DGV_2(1, iPassengerCap).Value
            .buffParam(liftIdx, IntSpd_Config) = combocell31.Items.IndexOf(combocell31.Value)
            .buffParam(liftIdx, HomingSpd_Config) = combocell32.Items.IndexOf(combocell32.Value)
            Dim i As Integer
            i = combocell33.Items.IndexOf(combocell33.Value)
            ' Indices below 4 pass through and later ones skip 4, so index 4 stores 5 and index 5
            ' stores 6.
            .buffParam(liftIdx, Spare1_Function) = IIf(i < 4, i, i + 1)
            .buffParam(liftIdx, Spare2_Function) = combocell34.Items.IndexOf(combocell34.Value)

            ' With EvdelinVersion 4 the Spare3 slot holds a combo choice and Spare4 is filled too;
            ' otherwise Spare3 holds the LCD contrast number and Spare4 is not touched.
            If ConnectionForm.EvdelinVersion(liftIdx) = 4 Then
                .buffParam(liftIdx, Spare3_Function) = combocell35.Items.IndexOf(combocell35.Value)
                .buffParam(liftIdx, Spare4_Function) = combocell36.Items.IndexOf(combocell36.Value)

            Else
                .buffParam(liftIdx, Spare3_Function) = DGV_1(1, iLCD_Contrast).Value
            End If

            .buffParam(liftIdx, indicator_type) = combocell37.Items.IndexOf(combocell37.Value)
            .buffParam(liftIdx, lcd_language) = combocell38.Items.IndexOf(combocell38.Value)
            .buffParam(liftIdx, BoardAddress) = DGV_2(1, iBoardAddress).Value

            'Company Name
            Dim localChar As String
            localChar = DGV_3(1, iCompanyName).Value.ToString
            For j = 0 To localChar.Length - 1
                .buffParam(liftIdx, company_name + j) = AscW(localChar(j))
            Next
            ' j continues from the end of the name, so only the unused positions through offset 15
            ' are filled with spaces (32). A name longer than 16 characters is written in full
            ' and this loop does nothing.
            For j = j To 15
                .buffParam(liftIdx, company_name + j) = 32
            Next

            .buffParam(liftIdx, xram_installed) = combocell39.Items.IndexOf(combocell39.Value)

            .buffParam(liftIdx, encoder_feature) = combocell26.Items.IndexOf(combocell26.Value)

            ' Each MZ_Version writes its own set of feature bytes, and the other set keeps
            ' whatever the buffer held.
            If .MZ_Version = 1 Then
                .buffParam(liftIdx, arrowsType) = combocell42.Items.IndexOf(combocell42.Value)
                .buffParam(liftIdx, carJammedFlt) = combocell43.Items.IndexOf(combocell43.Value)
                .buffParam(liftIdx, callIndication) = combocell44.Items.IndexOf(combocell44.Value)

            ElseIf .MZ_Version = 0 Then
                .buffParam(liftIdx, UpdateCounterFeature) = combocell10.Items.IndexOf(combocell10.Value)
                .buffParam(liftIdx, RampWinsp) = combocell16.Items.IndexOf(combocell16.Value)
            End If

            ' The result is split into a high byte at count_hours and a low byte at offset 70;
            ' shifting the 32-bit UInteger left and then right by car_jammed_byte positions drops
            ' its upper bits.
            auxHex = DGV_3(1, iElapsedCntOfDays).Value * car_jammed_byte
            .buffParam(liftIdx, count_hours) = auxHex >> 8
            .buffParam(liftIdx, 70) = (auxHex << car_jammed_byte) >> car_jammed_byte

            auxHex = DGV_3(1, iPresetCntOfDay).Value
            .buffParam(liftIdx, total_days) = auxHex >> 8
            .buffParam(liftIdx, 72) = (auxHex << car_jammed_byte) >> car_jammed_byte

            ' Each password is six digits kept as two 3-digit numbers of two bytes each, so
            ' "123456" gives 123 as 0x00, 0x7B and 456 as 0x01, 0xC8. A value shorter than six
            ' characters makes Substring throw.
            auxHex = DGV_3(1, iUserPass).Value.ToString.Substring(0, 3)
            .buffParam(liftIdx, user_password) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 74) = auxHex And &HFF

            auxHex = DGV_3(1, iUserPass).Value.ToString.Substring(3, 3)
            .buffParam(liftIdx, 75) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 76) = auxHex And &HFF

            auxHex = DGV_3(1, iClientPass).Value.ToString.Substring(0, 3)
            .buffParam(liftIdx, client_password) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 78) = auxHex And &HFF

            auxHex = DGV_3(1, iClientPass).Value.ToString.Substring(3, 3)
            .buffParam(liftIdx, 79) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 80) = auxHex And &HFF

            ' The serial number is split into 2 + 3 digits instead, so it needs at least five
            ' characters.
            auxHex = DGV_3(1, isn_93c86).Value.ToString.Substring(0, 2)
            .buffParam(liftIdx, sn_93c86) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 82) = auxHex And &HFF

            auxHex = DGV_3(1, isn_93c86).Value.ToString.Substring(2, 3)
            .buffParam(liftIdx, 83) = (auxHex And &HFF00) >> 8
            .buffParam(liftIdx, 84) = auxHex And &HFF

            auxHex = DGV_3(1, iMaxTripsH).Value
            .buffParam(liftIdx, max_trips) = auxHex >> 8
            .buffParam(liftIdx, 86) = (auxHex << car_jammed_byte) >> car_jammed_byte

            ' Stored as four big-endian bytes, so 70000 (0x00011170) gives 0x00, 0x01, 0x11, 0x70.
            auxHex = DGV_3(1, iTotalTrips).Value
            .buffParam(liftIdx, total_trips) = auxHex >> 24
            .buffParam(liftIdx, 104) = (auxHex << 8) >> 24
            .buffParam(liftIdx, 105) = (auxHex << 16) >> 24
            .buffParam(liftIdx, 106) = (auxHex << 24) >> 24


            Dim auxLong As UInt32
            Dim locSpeed As UInt32
            Dim locMachineSpd As UInt32
            Dim ropingRatio As UInt32
            ' Encoder bytes are written only when encoderInstalled is set and the lift's
            ' EvdelinVersion is 4. The pulse formulas further down use the locals set in this
            ' block.
            If encoderInstalled And ConnectionForm.EvdelinVersion(liftIdx) = 4 Then
                'Logic verifyng encoder installed 


                auxLong = DGV_4(1, iPulseRevolution).Value
                ' These 16-bit values go in high byte first; (x << 24) >> 24 keeps the low 8 bits
                ' of the 32-bit value.
                .buffParam(liftIdx, pulses_revolution) = auxLong >> 8
                .buffParam(liftIdx, 120) = (auxLong << 24) >> 24

                locSpeed = DGV_4(1, iNominalRPM).Value
                .buffParam(liftIdx, Nominal_RPM) = locSpeed >> 8
                .buffParam(liftIdx, 122) = (locSpeed << 24) >> 24

                ' Speeds and distances are stored in thousandths, so 1.25 becomes 1250, which is
                ' high byte 0x04 and low byte 0xE2.
                locMachineSpd = DGV_4(1, iMachineSpeed).Value * 1000
                .buffParam(liftIdx, EncoderRelatedSpd_Dist) = locMachineSpd >> 8
                .buffParam(liftIdx, 128) = (locMachineSpd << 24) >> 24

                auxHex = DGV_4(1, iHiSpeedReached).Value * 1000
                .buffParam(liftIdx, 129) = auxHex >> 8
                .buffParam(liftIdx, 130) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iIntSpeedReached).Value * 1000
                .buffParam(liftIdx, 131) = auxHex >> 8
                .buffParam(liftIdx, 132) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iLoSpeedReached).Value * 1000
                .buffParam(liftIdx, 133) = auxHex >> 8
                .buffParam(liftIdx, 134) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iRllSpdReached).Value * 1000
                .buffParam(liftIdx, 135) = auxHex >> 8
                .buffParam(liftIdx, 136) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iSlowDnDist).Value * 1000
                .buffParam(liftIdx, 137) = auxHex >> 8
                .buffParam(liftIdx, 138) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iIntSlowDnDist).Value * 1000
                .buffParam(liftIdx, 139) = auxHex >> 8
                .buffParam(liftIdx, 140) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iLoSlowDnDist).Value * 1000
                .buffParam(liftIdx, 141) = auxHex >> 8
                .buffParam(liftIdx, 142) = (auxHex << 24) >> 24

                auxHex = DGV_4(1, iRllSlowDnDist).Value * 1000
                .buffParam(liftIdx, 143) = auxHex >> 8
                .buffParam(liftIdx, 144) = (auxHex << 24) >> 24

                ' The ratio is 2 raised to the combo index, so index 0, 1 and 2 give 1, 2 and 4.
                ropingRatio = CByte(2 ^ combocell27.Items.IndexOf(combocell27.Value))
                .buffParam(liftIdx, Roping_Ratio) = ropingRatio
                Dim locOffset As Decimal
                Dim auxSpd As Decimal
                Dim floorPos As Decimal
                Dim locDownOffset As Int64
                ' At most one of the next two blocks runs, and neither runs when
                ' offsetAppliedToApply and paramFromLoadParameters are both set.
                If ConnectionForm.offsetAppliedToApply And (Not .paramFromLoadParameters) Then
                    'Under this condition the ConnectionForm.buffDownOffset is read from the LIFT unit
                    'and it should be stored in .buffParam(slCtrlNo - 1, DownOffset)... 

                    locOffset = CDec(DGV_4(1, iOffsetApplied).Value)
                    ' Converts the offset distance to pulses as offset × RPM × ratio × pulses per
                    ' revolution × 1000 ÷ (60 × machine speed × 1000), plus PulsesOffset. With
                    ' 0.5, 1440 RPM, ratio 2, 1024 pulses and speed 1.0 that is 1474560000 ÷ 60000
                    ' = 24576 before PulsesOffset. A machine speed of 0 makes the Decimal division
                    ' throw.
                    locDownOffset = (locOffset * locSpeed * ropingRatio * auxLong * 1000) / (60 * locMachineSpd) + PulsesOffset
                    ' The Decimal result, rounded into Int64, goes out as four big-endian bytes at
                    ' DownOffset and offsets 914 to 916.
                    .buffParam(liftIdx, DownOffset) = (locDownOffset And &HFF000000L) >> 24
                    .buffParam(liftIdx, 914) = (locDownOffset And &HFF0000) >> 16
                    .buffParam(liftIdx, 915) = (locDownOffset And &HFF00) >> 8
                    .buffParam(liftIdx, 916) = locDownOffset And &HFF

                End If
                If (Not ConnectionForm.offsetAppliedToApply) Then
                    'Under this condition the ConnectionForm.buffDownOffset is an offset value that it is used to calculate encoder 
                    'pusles and should be in .buffParam(slCtrlNo - 1, DownOffset - DownOffset + 1)...
                    For i = 0 To 7
                        ' Reads eight 16-bit big-endian values back out of buffParam, starting two
                        ' bytes past EncoderRelatedSpd_Dist, so the result depends on what those
                        ' offsets hold when this runs; i is reused from the Spare1 step.
                        auxSpd = CDec((.buffParam(liftIdx, (i * 2) + EncoderRelatedSpd_Dist + 2) * 256) + .buffParam(liftIdx, (i * 2) + EncoderRelatedSpd_Dist + 3))
                        ' Uses the same conversion as the offset but with no extra factor of 1000
                        ' and no PulsesOffset; each result fills four bytes at
                        ' EncoderRelatedPulses + 4 × i.
                        locDownOffset = (auxSpd * locSpeed * ropingRatio * auxLong) / (60 * locMachineSpd)
                        .buffParam(liftIdx, (i * 4) + EncoderRelatedPulses) = (locDownOffset And &HFF000000L) >> 24
                        .buffParam(liftIdx, (i * 4) + EncoderRelatedPulses + 1) = (locDownOffset And &HFF0000) >> 16
                        .buffParam(liftIdx, (i * 4) + EncoderRelatedPulses + 2) = (locDownOffset And &HFF00) >> 8
                        .buffParam(liftIdx, (i * 4) + EncoderRelatedPulses + 3) = locDownOffset And &HFF

                    Next

                    ' Floor positions are recomputed only while floorPositionUpdated is set, and
                    ' the flag is cleared first so the next call skips this unless something sets
                    ' it again.
                    If .floorPositionUpdated Then
                        .floorPositionUpdated = False
                        For i = 0 To ConnectionForm.nbreOfFloorsMin - 1
                            ' Column 1 is floor i's up position and column 2 its down position;
                            ' both use the offset formula with PulsesOffset and take four bytes
                            ' each at 4 × i past their base.
                            floorPos = CDec(DGV_FloorPos(1, i).Value)
                            locDownOffset = ((floorPos * locSpeed * ropingRatio * auxLong * 1000) / (60 * locMachineSpd)) + PulsesOffset
                            .buffParam(liftIdx, (i * 4) + FloorPositionUp) = (locDownOffset And &HFF000000L) >> 24
                            .buffParam(liftIdx, (i * 4) + FloorPositionUp + 1) = (locDownOffset And &HFF0000) >> 16
                            .buffParam(liftIdx, (i * 4) + FloorPositionUp + 2) = (locDownOffset And &HFF00) >> 8
                            .buffParam(liftIdx, (i * 4) + FloorPositionUp + 3) = locDownOffset And &HFF

                            floorPos = CDec(DGV_FloorPos(2, i).Value)
                            locDownOffset = ((floorPos * locSpeed * ropingRatio * auxLong * 1000) / (60 * locMachineSpd)) + PulsesOffset
                            .buffParam(liftIdx, (i * 4) + FloorPositionDn) = (locDownOffset And &HFF000000L) >> 24
                            .buffParam(liftIdx, (i * 4) + FloorPositionDn + 1) = (locDownOffset And &HFF0000) >> 16
                            .buffParam(liftIdx, (i * 4) + FloorPositionDn + 2) = (locDownOffset And &HFF00) >> 8
                            .buffParam(liftIdx, (i * 4) + FloorPositionDn + 3) = locDownOffset And &HFF

                        Next
                    End If

                End If

            End If
            ' The clock bytes are written only when the xram selection stored above is 1.
            If .buffParam(liftIdx, xram_installed) = 1 Then
                Try
                    ' If datetime1 cannot be copied, it is reset to the current time and copied
                    ' again.
                    myDateTimePicker.Value = datetime1.Value
                Catch ex As Exception
                    datetime1.Value = Date.Now
                    myDateTimePicker.Value = datetime1.Value

                End Try

                ' Hours above 12 are stored as 1 to 11 with the flag set to 1, while 12 and 0 are
                ' stored unchanged with the flag 0.
                If myDateTimePicker.Value.Hour > 12 Then
                    .buffParam(liftIdx, _hour) = myDateTimePicker.Value.Hour - 12
                    .buffParam(liftIdx, _ampm) = 1
                Else
                    .buffParam(liftIdx, _hour) = myDateTimePicker.Value.Hour
                    .buffParam(liftIdx, _ampm) = 0
                End If
                .buffParam(liftIdx, _min) = myDateTimePicker.Value.Minute
                .buffParam(liftIdx, _date) = myDateTimePicker.Value.Day
                ' DayOfWeek counts Sunday as 0, so the stored day runs from 1 to 7.
                .buffParam(liftIdx, _day) = myDateTimePicker.Value.DayOfWeek + 1
                .buffParam(liftIdx, _month) = myDateTimePicker.Value.Month
                ' The year is stored as its offset from 2000.
                .buffParam(liftIdx, _year) = myDateTimePicker.Value.Year - 2000
            End If

            Dim cellText As String
            cellText = DGV_5(1, iHub_ID).Value.ToString
            ' Exactly six characters are copied, so a shorter hub id throws.
            For j = 0 To 5
                .buffParam(liftIdx, Hub_ID + j) = AscW(cellText(j))
            Next

            .buffParam(liftIdx, DHCP) = combocell40.Items.IndexOf(combocell40.Value)
            .buffParam(liftIdx, ModemInstalled) = combocell41.Items.IndexOf(combocell41.Value)
            Dim addressParts As String()
            cellText = DGV_5(1, iIP_Address).Value.ToString
            ' Each address needs at least four dot-separated parts, each from 0 to 255, or the
            ' array index or Byte.Parse throws; any parts after the fourth are ignored.
            addressParts = cellText.Split("."c)
            For j = 0 To 3
                .buffParam(liftIdx, IP_Address + j) = Byte.Parse(addressParts(j))
            Next
            cellText = DGV_5(1, iGateway).Value.ToString
            addressParts = cellText.Split("."c)
            For j = 0 To 3
                .buffParam(liftIdx, Gateway + j) = Byte.Parse(addressParts(j))
            Next
            cellText = DGV_5(1, iMask).Value.ToString
            addressParts = cellText.Split("."c)
            For j = 0 To 3
                .buffParam(liftIdx, Mask + j) = Byte.Parse(addressParts(j))
            Next
            Dim locPhoneNbre As String
            locPhoneNbre = DGV_5(1, iPhoneNumber).Value.ToString
            ' A number longer than 18 characters is written in full, and the fill loop below does
            ' nothing.
            For j = 0 To locPhoneNbre.Length - 1
                ' Each digit character is stored as its numeric value, so "7" becomes 7.
                .buffParam(liftIdx, PhoneNumber + j) = AscW(locPhoneNbre(j)) - &H30
            Next j
            ' Positions after the number, up to PhoneNumber + 17, are filled with 10.
            For j = j To 17
                .buffParam(liftIdx, PhoneNumber + j) = 10
            Next j
        End With

    End Sub


End Class
