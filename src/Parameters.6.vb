' Copies one lift's parameter bytes from ConnectionForm.buffParam into this form's grids DGV_0 to
' DGV_5, DGV_FloorPos and DGV_DAP, and into their combo-box cells. The row used is
' ConnectionForm.liftNo - 1. Single bytes become item indexes, tenths or counts, and byte pairs or
' quads are combined most significant byte first into 16- and 32-bit values.
' ConnectionForm.MZ_Version and that lift's EvdelinVersion decide which fields are filled and
' which item lists some combos get. Any exception while loading drops the form, resets the lift's
' request state and shows ConnectionForm again.
Imports System.IO.Ports
Imports Microsoft.Win32
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Management
Partial Public Class Parameters
    Inherits Form

    ''' <summary>
    ''' Needs buffParam already filled for the current lift, and needs the combo cells to already
    ''' hold their item lists, because most selections index straight into those lists.
    ''' </summary>
    Public Sub BuffParamToDGVParam()
        'Load the buffer parameters into the DGV Table
        Dim indexWMulFact As UInt32 = 16777216
        ' Declared before the Try so that the Catch block can still use the lift row it holds.
        Dim i As Object
        Dim j As Integer
        Dim companyName As String = ""
        Dim phoneNbr As String = ""
        Dim offsetvalue As Decimal
        Dim FloorPosition As UInt32
        ' liftNo counts from 1, and buffParam rows count from 0.
        i = ConnectionForm.liftNo - 1
        Try
            With ConnectionForm

                DGV_3.Item(1, iLightTime).Value = CInt(.buffParam(i, light_byte))
                ' Stored in tenths, so a byte of 35 shows as 3.5.
                DGV_3.Item(1, iFloorStoppingTime).Value = CDec(.buffParam(i, close_byte) / 10)
                ' x_elev_settings packs several options: bit 6, bit 5, bit 4 and bit 2 each pick
                ' item 0 or 1, and the low two bits pick among up to four items. For example, &H62
                ' gives 1, 1, 0, 0 and low bits 2.
                combocell1.Value = combocell1.Items(((.buffParam(i, x_elev_settings)) And &H40) >> 6)
                combocell21.Value = combocell21.Items(((.buffParam(i, x_elev_settings)) And &H20) >> 5)
                combocell23.Value = combocell23.Items(((.buffParam(i, x_elev_settings)) And 16) >> 4)
                combocell29.Value = combocell29.Items(((.buffParam(i, x_elev_settings)) And 4) >> 2)
                combocell30.Value = combocell30.Items((.buffParam(i, x_elev_settings)) And 3)
                ' The meaning of door_open_byte depends on MZ_Version. Version 1 uses the whole
                ' byte as one delay, version 0 packs two values into it, and any other version
                ' loads neither.
                If ConnectionForm.MZ_Version = 1 Then
                    DGV_0.Item(1, iDoorObstructedDelay).Value = .buffParam(i, door_open_byte)
                ElseIf ConnectionForm.MZ_Version = 0 Then
                    ' The hundreds digit picks the combo item and the remainder is the nudging
                    ' delay, so 145 gives item 1 and a delay of 45.
                    combocell2.Value = combocell2.Items(Math.Floor(.buffParam(i, door_open_byte) / 100))
                    DGV_0.Item(1, iDoorNudgingDelay).Value = .buffParam(i, door_open_byte) Mod 100
                    combocell16.Value = combocell16.Items(.buffParam(i, RampWinsp))
                End If
                DGV_1.Item(1, iHydraulicStartTime).Value = CDec(.buffParam(i, hydraulic_star_byte) / 10)
                ' Bytes above 99 have 199 subtracted before the division by ten, so 189 shows as
                ' -1.0 and 199 as 0. Bytes up to 99 are plain tenths, so 25 shows as 2.5.
                DGV_1.Item(1, iVVVFStartDelay).Value = IIf(.buffParam(i, start_moving_byte) > 99, CDec((.buffParam(i, start_moving_byte) - 199) / 10), (.buffParam(i, start_moving_byte)) / 10)
                DGV_1.Item(1, iVVVFStopDelay).Value = IIf(.buffParam(i, stop_moving_byte) > 99, CDec((.buffParam(i, stop_moving_byte) - 199) / 10), (.buffParam(i, stop_moving_byte)) / 10)
                DGV_3.Item(1, iGongTime).Value = CDec(.buffParam(i, gong_byte) / 10)
                ' Most combos use the stored byte directly as the item index. A byte at or past
                ' the item count throws, and control goes to the Catch block below.
                combocell3.Value = combocell3.Items((.buffParam(i, activ_ml)))
                ' A value of 100 means no main floor. The row after iMainLanding is hidden then
                ' and shown otherwise.
                If .buffParam(i, main_floor) = 100 Then
                    combocell4.Value = combocell4.Items(0)
                    DGV_3.Rows.Item(iMainLanding + 1).Visible = False
                Else
                    ' The floor number is written in as the text of item 1 so that the selected
                    ' item displays it.
                    combocell4.Items(1) = CInt(.buffParam(i, main_floor))
                    combocell4.Value = combocell4.Items(1)
                    DGV_3.Rows.Item(iMainLanding + 1).Visible = True
                End If
                ' Minutes, then seconds padded to two digits, so 2 and 5 show as "2 : 05".
                DGV_3.Item(1, iMainLandingDelay).Value = .buffParam(i, landing_min_byte) & " : " & IIf(.buffParam(i, landing_sec_byte) <= 9, "0", "") & .buffParam(i, landing_sec_byte)
                combocell5.Value = combocell5.Items(.buffParam(i, activ_ptc))
                combocell7.Value = combocell7.Items(.buffParam(i, light_inverted))
                ' The item list of combocell8 follows the low two bits of x_elev_settings. Value 2
                ' gives three items, the third being 10 or the stored value if larger. Value 1
                ' gives two items. Values 0 and 3 leave the list as it was.
                If (.buffParam(i, x_elev_settings) And 3) = 2 Then
                    combocell8.Items.Clear()
                    combocell8.Items.AddRange("Disabled", "DZ Based", IIf(.buffParam(i, releveling_feature) <= 10, 10, .buffParam(i, releveling_feature).ToString))
                ElseIf (.buffParam(i, x_elev_settings) And 3) = 1 Then
                    combocell8.Items.Clear()
                    combocell8.Items.AddRange("Always", "Selective")
                End If
                ' Values 0 and 1 select items 0 and 1, and values 8 and 9 map to those same two
                ' items. Any other value is appended as a third item and selected, after any
                ' existing third item is dropped.
                If (.buffParam(i, releveling_feature) < 2) Then
                    combocell8.Value = combocell8.Items(.buffParam(i, releveling_feature))
                ElseIf (.buffParam(i, releveling_feature) = 8) Or (.buffParam(i, releveling_feature) = 9) Then
                    combocell8.Value = combocell8.Items(.buffParam(i, releveling_feature) - 8)
                Else
                    If combocell8.Items.Count = 3 Then
                        combocell8.Items.RemoveAt(2)
                    End If
                    combocell8.Items.Add(.buffParam(i, releveling_feature))
                    combocell8.Value = combocell8.Items(2)
                End If
                combocell9.Value = combocell9.Items(.buffParam(i, eos_test))
                DGV_0.Item(1, iCamEngageTime).Value = CInt(.buffParam(i, cam_engage_time_byte))
                DGV_0.Item(1, iCamCloseDelay).Value = CDec(.buffParam(i, cam_close_delay_byte) / 10)
                DGV_2.Item(1, iContactorStartDel).Value = CDec(.buffParam(i, contact_start_byte) / 10)
                combocell11.Value = combocell11.Items(.buffParam(i, lock_feature))
                ' A count of zero selects item 0. Otherwise the count becomes the text of item 1,
                ' which is then selected.
                If .buffParam(i, max_fatal_count) = 0 Then
                    combocell12.Value = combocell12.Items(0)
                Else
                    combocell12.Items(1) = .buffParam(i, max_fatal_count).ToString
                    combocell12.Value = combocell12.Items(1)
                End If
                ' A stored 4 selects item 0, and any other value is shown as the text of item 1.
                ' The door-jammed byte below follows the same rule.
                If .buffParam(i, car_jammed_byte) = 4 Then
                    combocell13.Value = combocell13.Items(0)
                Else
                    combocell13.Items(1) = .buffParam(i, car_jammed_byte).ToString
                    combocell13.Value = combocell13.Items(1)
                End If
                If .buffParam(i, door_jammed_byte) = 4 Then
                    combocell14.Value = combocell14.Items(0)
                Else
                    combocell14.Items(1) = .buffParam(i, door_jammed_byte).ToString
                    combocell14.Value = combocell14.Items(1)
                End If
                combocell15.Value = combocell15.Items(.buffParam(i, insp_speed))
                combocell19.Value = combocell19.Items(.buffParam(i, reopen_logic))
                combocell20.Value = combocell20.Items(.buffParam(i, notice_reopen))
                combocell25.Value = combocell25.Items(.buffParam(i, CC_priority))
                DGV_2.Item(1, iBasements).Value = .buffParam(i, gf)
                combocell17.Value = combocell17.Items(.buffParam(i, door_type))
                combocell18.Value = combocell18.Items(.buffParam(i, perm_closing))
                combocell22.Value = combocell22.Items(.buffParam(i, pre_opening_feature))
                combocell28.Value = combocell28.Items(.buffParam(i, extension))
                DGV_2.Item(1, iPassengerCap).Value = CInt(.buffParam(i, CarCapacity))
                combocell31.Value = combocell31.Items(.buffParam(i, IntSpd_Config))
                combocell32.Value = combocell32.Items(.buffParam(i, HomingSpd_Config))
                Dim Spare1byte As Byte = .buffParam(i, Spare1_Function)
                ' Values above 3 are shifted down by one, so 5 selects item 4, while both 3 and 4
                ' select item 3.
                combocell33.Value = combocell33.Items(IIf(Spare1byte > 3, Spare1byte - 1, Spare1byte))
                combocell34.Value = combocell34.Items(.buffParam(i, Spare2_Function))
                ' On EvdelinVersion 4 the Spare3 and Spare4 bytes are combo choices. On other
                ' versions the Spare3 byte is shown as the plain LCD contrast number.
                If ConnectionForm.EvdelinVersion(i) = 4 Then
                    combocell35.Value = combocell35.Items(.buffParam(i, Spare3_Function))
                    combocell36.Value = combocell36.Items(.buffParam(i, Spare4_Function))
                Else
                    DGV_1.Item(1, iLCD_Contrast).Value = .buffParam(i, Spare3_Function)
                End If
                combocell37.Value = combocell37.Items(.buffParam(i, indicator_type))
                combocell38.Value = combocell38.Items(.buffParam(i, lcd_language))
                DGV_2.Item(1, iBoardAddress).Value = .buffParam(i, BoardAddress)
                ' Exactly 16 bytes are turned into characters with Chr, with no stop at a
                ' terminator. Any padding bytes therefore stay in the shown name.
                j = 0
                While j < 16
                    companyName = companyName & Chr(.buffParam(i, company_name + j))
                    j = j + 1
                End While
                DGV_3.Item(1, iCompanyName).Value = companyName
                combocell39.Value = combocell39.Items(.buffParam(i, xram_installed))
                combocell26.Value = combocell26.Items(.buffParam(i, encoder_feature))
                ' Version 1 and version 0 boards show different extra options, and other versions
                ' show none of them.
                If ConnectionForm.MZ_Version = 1 Then
                    combocell42.Value = combocell42.Items(.buffParam(i, arrowsType))
                    combocell43.Value = combocell43.Items(.buffParam(i, carJammedFlt))
                    combocell44.Value = combocell44.Items(.buffParam(i, callIndication))
                ElseIf ConnectionForm.MZ_Version = 0 Then
                    combocell10.Value = combocell10.Items(.buffParam(i, UpdateCounterFeature))
                End If
                ' Both lists are rebuilt here so that the indexes set near the end of the With
                ' block match the item set for this lift's version.
                combocell6.Items.Clear()
                combocell24.Items.Clear()
                ' Version 4 adds extra homing and collective choices and also loads the encoder,
                ' speed and floor-position tables.
                If ConnectionForm.EvdelinVersion(i) = 4 Then
                    combocell6.Items.AddRange("Disabled", "Enabled", "NoDZ")
                    combocell24.Items.AddRange("Full", "Down", "APB", "MUL-Dn", "MUL-F")
                    Dim pulsesPerRevolution As UInt32
                    Dim nominalRpm As UInt32
                    Dim machineSpeed As Decimal
                    ' A 16-bit value, high byte first, so 4 and 0 give 1024.
                    pulsesPerRevolution = (.buffParam(i, pulses_revolution) * 256 + .buffParam(i, pulses_revolution + 1))
                    DGV_4.Item(1, iPulseRevolution).Value = pulsesPerRevolution
                    nominalRpm = (.buffParam(i, Nominal_RPM) * 256 + .buffParam(i, Nominal_RPM + 1))
                    DGV_4.Item(1, iNominalRPM).Value = nominalRpm
                    ' Stored in thousandths, so a 16-bit value of 1600 shows as 1.6.
                    machineSpeed = (.buffParam(i, EncoderRelatedSpd_Dist) * 256 + .buffParam(i, EncoderRelatedSpd_Dist + 1)) / 1000
                    DGV_4.Item(1, iMachineSpeed).Value = machineSpeed
                    ' Bytes 129 to 144 are read as eight 16-bit pairs, high byte first, each
                    ' divided by 1000.
                    DGV_4.Item(1, iHiSpeedReached).Value = CDec((.buffParam(i, 129) * 256 + .buffParam(i, 130)) / 1000)
                    DGV_4.Item(1, iIntSpeedReached).Value = CDec((.buffParam(i, 131) * 256 + .buffParam(i, 132)) / 1000)
                    DGV_4.Item(1, iLoSpeedReached).Value = CDec((.buffParam(i, 133) * 256 + .buffParam(i, 134)) / 1000)
                    DGV_4.Item(1, iRllSpdReached).Value = CDec((.buffParam(i, 135) * 256 + .buffParam(i, 136)) / 1000)
                    DGV_4.Item(1, iSlowDnDist).Value = CDec((.buffParam(i, 137) * 256 + .buffParam(i, 138)) / 1000)
                    DGV_4.Item(1, iIntSlowDnDist).Value = CDec((.buffParam(i, 139) * 256 + .buffParam(i, 140)) / 1000)
                    DGV_4.Item(1, iLoSlowDnDist).Value = CDec((.buffParam(i, 141) * 256 + .buffParam(i, 142)) / 1000)
                    DGV_4.Item(1, iRllSlowDnDist).Value = CDec((.buffParam(i, 143) * 256 + .buffParam(i, 144)) / 1000)
                    j = .buffParam(i, Roping_Ratio)
                    ' The combo index is half the stored roping ratio, rounded by CByte. Ratio 2
                    ' selects item 1 and ratio 4 selects item 2.
                    j = (CByte(.buffParam(i, Roping_Ratio) / 2))
                    combocell27.Value = combocell27.Items(j)
                    ' A 32-bit pulse count, high byte first, built from four consecutive bytes.
                    FloorPosition = .buffParam(i, DownOffset) * indexWMulFact + .buffParam(i, DownOffset + 1) * 65536 + .buffParam(i, DownOffset + 2) * 256 + .buffParam(i, DownOffset + 3)
                    ' The offset is computed only when no factor of the divisor is zero.
                    If pulsesPerRevolution <> 0 AndAlso nominalRpm <> 0 AndAlso .buffParam(i, Roping_Ratio) <> 0 Then
                        ' Turns a pulse count into a distance: (pulses - PulsesOffset) * 60 *
                        ' speed / (rpm * roping * pulses per revolution). For example, 1024 net
                        ' pulses, speed 1.6, rpm 1500, ratio 1 and 1024 pulses per revolution give
                        ' 96 / 1500 = 0.064. The result is then truncated to three decimals.
                        offsetvalue = ((FloorPosition - PulsesOffset) * 60 * machineSpeed) / (nominalRpm * .buffParam(i, Roping_Ratio) * pulsesPerRevolution)
                        DGV_4.Item(1, iOffsetApplied).Value = Math.Floor(offsetvalue * 1000) / 1000
                    End If
                    ' Decided by AllParamAllLifts rather than buffParam. When it is set, the 32
                    ' floor positions and the door-zone table are converted with the same formula.
                    If ConnectionForm.AllParamAllLifts(i, encoder_feature) = 1 Then
                        For j = 0 To 31
                            ' Each floor takes four bytes. Up positions go to column 1 and down
                            ' positions to column 2, in row j.
                            FloorPosition = .buffParam(i, j * 4 + FloorPositionUp) * indexWMulFact + .buffParam(i, j * 4 + FloorPositionUp + 1) * 65536 + .buffParam(i, j * 4 + FloorPositionUp + 2) * 256 + .buffParam(i, j * 4 + FloorPositionUp + 3)
                            offsetvalue = ((FloorPosition - PulsesOffset) * 60 * machineSpeed) / (nominalRpm * .buffParam(i, Roping_Ratio) * pulsesPerRevolution)
                            DGV_FloorPos.Item(1, j).Value = Math.Floor(offsetvalue * 1000) / 1000

                            FloorPosition = .buffParam(i, j * 4 + FloorPositionDn) * indexWMulFact + .buffParam(i, j * 4 + FloorPositionDn + 1) * 65536 + .buffParam(i, j * 4 + FloorPositionDn + 2) * 256 + .buffParam(i, j * 4 + FloorPositionDn + 3)
                            offsetvalue = ((FloorPosition - PulsesOffset) * 60 * machineSpeed) / (nominalRpm * .buffParam(i, Roping_Ratio) * pulsesPerRevolution)
                            DGV_FloorPos.Item(2, j).Value = Math.Floor(offsetvalue * 1000) / 1000
                        Next
                        For j = 0 To 1 'Cycle to be repeated once for Door1 then for Door2
                            For k = 0 To 31
                                For l = 0 To 1 'Cycle to be repeated for Up and for Down direction
                                    ' Door j starts 256 bytes further on, floor k takes 8 bytes
                                    ' and direction l takes 4 bytes. For example, j = 1, k = 2, l
                                    ' = 1 reads from DoorZoneCoordinates + 276.
                                    FloorPosition = .buffParam(i, 256 * j + k * 8 + l * 4 + DoorZoneCoordinates) * indexWMulFact + .buffParam(i, 256 * j + k * 8 + l * 4 + DoorZoneCoordinates + 1) * 65536 + .buffParam(i, 256 * j + k * 8 + l * 4 + DoorZoneCoordinates + 2) * 256 + .buffParam(i, 256 * j + k * 8 + l * 4 + DoorZoneCoordinates + 3)
                                    offsetvalue = ((FloorPosition - PulsesOffset) * 60 * machineSpeed) / (nominalRpm * .buffParam(i, Roping_Ratio) * pulsesPerRevolution)
                                    ' Columns 1 and 2 hold door 1 up and down, and columns 3 and 4
                                    ' hold door 2 up and down.
                                    DGV_DAP.Item(1 + 2 * j + l, k).Value = Math.Floor(offsetvalue * 1000) / 1000
                                Next
                            Next
                        Next
                    End If

                Else
                    combocell6.Items.AddRange("Disabled", "Enabled")
                    combocell24.Items.AddRange("Full", "Down", "APB")
                End If
                ' These indexes must fall inside the lists just built. For example, on other
                ' versions a homing value of 2 has no item and throws.
                combocell6.Value = combocell6.Items(.buffParam(i, power_on_homing))
                combocell24.Value = combocell24.Items(.buffParam(i, collective_type))
                ' A 16-bit hour count turned into days by CInt. For example, 300 hours is 12.5
                ' days, and CInt rounds that to even, giving 12.
                DGV_3.Item(1, iElapsedCntOfDays).Value = CInt((.buffParam(i, count_hours) * 256 + .buffParam(i, count_hours + 1)) / 24)
                DGV_3.Item(1, iPresetCntOfDay).Value = (.buffParam(i, total_days) * 256 + .buffParam(i, total_days + 1))


                ' Two 16-bit words, each padded to at least three digits, so 12 and 345 show as
                ' "012345". The second word sits at the fixed bytes 75 and 76, and the client
                ' password's second word at 79 and 80.
                DGV_3.Item(1, iUserPass).Value = ((.buffParam(i, user_password) * 256 + .buffParam(i, user_password + 1)).ToString("###000")) & ((.buffParam(i, 75) * 256 + .buffParam(i, 76)).ToString("###000"))
                DGV_3.Item(1, iClientPass).Value = ((.buffParam(i, client_password) * 256 + .buffParam(i, client_password + 1)).ToString("###000")) & (.buffParam(i, 79) * 256 + .buffParam(i, 80)).ToString("###000")
                ' The first word is padded to at least two digits and the second to at least
                ' three.
                DGV_3.Item(1, isn_93c86).Value = ((.buffParam(i, sn_93c86) * 256 + .buffParam(i, sn_93c86 + 1)).ToString("##00")) & (.buffParam(i, sn_93c86 + 2) * 256 + .buffParam(i, sn_93c86 + 3)).ToString("###000")
                DGV_3.Item(1, iMaxTripsH).Value = (.buffParam(i, max_trips) * 256 + .buffParam(i, max_trips + 1))
                ' A 32-bit trip total: the byte at total_trips is the high byte, followed by bytes
                ' 104 to 106.
                DGV_3.Item(1, iTotalTrips).Value = (.buffParam(i, total_trips) * indexWMulFact + .buffParam(i, 104) * 65536 + .buffParam(i, 105) * 256 + .buffParam(i, 106))
                ' The clock fields are read only when the board reports the extra RAM fitted.
                ' RTCInstalled records the result for the rest of the form.
                If (.buffParam(i, xram_installed) = 1) Then
                    Try
                        ' Builds the date from its parts, whatever the current culture. The hour is
                        ' _ampm * 12 + _hour. An invalid date shows the PC's current time instead.
                        myDateTimePicker.Value = New DateTime(.buffParam(i, _year) + 2000, .buffParam(i, _month), .buffParam(i, _date), .buffParam(i, _ampm) * 12 + .buffParam(i, _hour), .buffParam(i, _min), 0)
                    Catch ex As Exception
                        myDateTimePicker.Value = DateTime.Now
                    End Try
                    ' Both pickers end up holding the same time.
                    datetime1.Value = myDateTimePicker.Value
                    RTCInstalled = True
                Else
                    RTCInstalled = False
                End If
                phoneNbr = ""
                ' Six bytes make up the hub ID, each turned into a character as it is.
                For hubIdx As Integer = 0 To 5
                    phoneNbr = phoneNbr & Chr(.buffParam(i, Hub_ID + hubIdx))
                Next
                DGV_5.Item(1, iHub_ID).Value = phoneNbr
                ' Any nonzero DHCP byte selects item 1.
                combocell40.Value = combocell40.Items(IIf(.buffParam(i, DHCP) = 0, 0, 1))
                ' Modem values above 2 fall back to item 0.
                combocell41.Value = combocell41.Items(IIf(.buffParam(i, ModemInstalled) > 2, 0, .buffParam(i, ModemInstalled)))
                DGV_5.Item(1, iIP_Address).Value = (.buffParam(i, IP_Address).ToString & "." & .buffParam(i, 970).ToString & "." &
                                                    .buffParam(i, 971).ToString & "." & .buffParam(i, 972).ToString)
                DGV_5.Item(1, iGateway).Value = (.buffParam(i, Gateway).ToString & "." & .buffParam(i, 974).ToString & "." &
                                                    .buffParam(i, 975).ToString & "." & .buffParam(i, 976).ToString)
                DGV_5.Item(1, iMask).Value = (.buffParam(i, Mask).ToString & "." & .buffParam(i, 978).ToString & "." &
                                                    .buffParam(i, 979).ToString & "." & .buffParam(i, 980).ToString)
                phoneNbr = ""
                j = 0
                ' Each byte is one digit, and Chr(d + 48) gives "0" to "9". The number ends at the
                ' first byte of 10 or more, or after 18 bytes.
                While j < 18
                    If .buffParam(i, PhoneNumber + j) < 10 Then
                        phoneNbr = phoneNbr & Chr(.buffParam(i, PhoneNumber + j) + 48)
                    Else
                        Exit While
                    End If
                    j = j + 1
                End While
                DGV_5.Item(1, iPhoneNumber).Value = phoneNbr
            End With
            ' RefreshEdit makes a cell that is in edit mode show the value just loaded rather than
            ' the user's pending input.
            DGV_0.RefreshEdit()
            DGV_1.RefreshEdit()
            DGV_2.RefreshEdit()
            DGV_3.RefreshEdit()
            DGV_4.RefreshEdit()
            DGV_5.RefreshEdit()
        Catch ex As Exception
            ' Any failure while loading, such as a byte indexing past a combo's items, sends the
            ' lift back to requesting its info. The request counters are reset and control returns
            ' to ConnectionForm with this form hidden.
            With ConnectionForm
                .SubFC(i) = ConnectionForm.HUB_PCReqInfoSUBFC
                myBoardAddress.Enabled = False
                .reqInfoRepeat(i) = 0
                .infoPackageNbre(i) = 0     'Need this here to avoid the glitch caused by above
                ConnectionForm.Show()
                Me.Hide()
                ' Cleared last, after the form switch, so that ConnectionForm no longer treats the
                ' parameter form as open.
                .nowInParamForm = False
            End With
        End Try
    End Sub
   
End Class
