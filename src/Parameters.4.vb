' Holds the slot indexes for each lift's parameter buffer and the routines that fill and move that
' buffer. The reset routine writes factory values into ConnectionForm.buffParam for the currently
' selected lift. Some of those values depend on MZ_Version, EvdelinVersion and securityLevel, and
' the routine also resets the form's feature flags and grid editability. Two copy routines move
' slots 0 to 1006 of one lift between buffParam and ConnectionForm.AllParamAllLifts, so a reset
' reaches the all-lifts table only after the forward copy runs. Multi-slot fields such as the
' name, network addresses, hub id and phone number take consecutive slots starting at their
' constant.
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each constant is a slot index into the second dimension of buffParam and AllParamAllLifts;
    ''' single settings sit in the low range, while several constants from 913 upward mark the start
    ''' of fields that span consecutive slots.
    ''' </summary>
    Public Const activ_ml As Integer = 10
    Public Const power_on_homing As Integer = 15
    Public Const eos_test As Integer = 18
    Public Const cam_engage_time_byte As Integer = 19
    Public Const cam_close_delay_byte As Integer = 20
    Public Const lock_feature As Integer = 22
    Public Const max_fatal_count As Integer = 23
    Public Const car_jammed_byte As Integer = 24
    Public Const door_jammed_byte As Integer = 25
    Public Const insp_speed As Integer = 26
    Public Const reopen_logic As Integer = 27
    Public Const notice_reopen As Integer = 28
    Public Const CC_priority As Integer = 29
    Public Const gf As Integer = 30
    Public Const door_type As Integer = 31
    Public Const perm_closing As Integer = 32
    Public Const pre_opening_feature As Integer = 33
    Public Const collective_type As Integer = 34
    Public Const extension As Integer = 35
    Public Const CarCapacity As Integer = 36

    Public Const IntSpd_Config As Integer = 37

    Public Const Spare1_Function As Integer = 39
    Public Const Spare2_Function As Integer = 40
    Public Const Spare3_Function As Integer = 41
    Public Const Spare4_Function As Integer = 42
    Public Const indicator_type As Integer = 43
    Public Const lcd_language As Integer = 44
    Public Const BoardAddress As Integer = 45
    ''' <summary>
    ''' The company name takes 16 slots, 46 to 61, one character code per slot, which is why the
    ''' next named slot is 62.
    ''' </summary>
    Public Const company_name As Integer = 46
    Public Const xram_installed As Integer = 62
    Public Const encoder_feature As Integer = 63
    Public Const RampWinsp As Integer = 64
    Public Const callIndication As Integer = 67
    Public Const total_days As Integer = 71
    Public Const client_password As Integer = 77
    Public Const pulses_revolution As Integer = 119
    Public Const Nominal_RPM As Integer = 121
    Public Const EncoderRelatedSpd_Dist As Integer = 127
    Public Const DownOffset As Integer = 913
    Public Const EncoderRelatedPulses As Integer = 925
    Public Const Roping_Ratio As Integer = 959
    ''' <summary>
    ''' IP_Address, Gateway and Mask each take four slots, one octet per slot with the first octet
    ''' at the constant, which is why they are four apart.
    ''' </summary>
    Public Const IP_Address As Integer = 969
    Public Const Gateway As Integer = 973
    Public Const Mask As Integer = 977
    Public Const DHCP As Integer = 981
    ''' <summary>
    ''' Hub_ID starts a character field; the six-character default written below fills 982 to 987,
    ''' ending just before ModemInstalled.
    ''' </summary>
    Public Const Hub_ID As Integer = 982
    Public Const ModemInstalled As Integer = 988
    ''' <summary>
    ''' PhoneNumber takes 18 slots, 989 to 1006, and 1006 is also the last slot the two copy
    ''' routines move.
    ''' </summary>
    Public Const PhoneNumber As Integer = 989

    ''' <summary>
    ''' Resets only the row of the lift chosen by ConnectionForm.liftNo, which is 1-based, so liftNo
    ''' 1 writes row 0; other lifts' rows and AllParamAllLifts are untouched until
    ''' ApplyParametersToAllParametersTab runs for this lift.
    ''' </summary>
    Public Sub InitializeParametersDefaultValues()
        ' The form-level flags are reset together with the buffer, so the form's state agrees with
        ' the defaults written below.
        driveType = 0
        encoderInstalled = False
        doorType = 0
        dZInstalled = False
        collectiveIsAPB = False
        modeIsGroup = False
        spare1Gong = False
        spare2Gong = True
        spare3Gong = False
        spare4Gong = False
        RllExist = False
        DoorPreOpening = False
        ' Makes the pre-opening, re-leveling, drive and DZ value cells editable again, so a reset
        ' leaves none of them locked.
        DGV_0.Rows(iPreOpening).Cells(1).ReadOnly = False
        DGV_2.Rows(iReLeveling).Cells(1).ReadOnly = False
        DGV_1.Rows(iDrive).Cells(1).ReadOnly = False
        DGV_0.Rows(iDZ).Cells(1).ReadOnly = False
        GSMModemInstalled = False
        DHCPConn = False

        Dim company_namestring As String = ""
        ' For any MZ_Version other than 0 or 1 the name stays empty, and the padding loop below
        ' then fills all 16 name slots with spaces.
        If ConnectionForm.MZ_Version = 1 Then 'israel
            company_namestring = "Example Lifts"
        ElseIf ConnectionForm.MZ_Version = 0 Then 'itaian
            company_namestring = "Sample Company"
        End If

        Dim i, k As Integer
        k = 0
        With ConnectionForm
            ' Row index used by every write in this With block.
            i = ConnectionForm.liftNo - 1
            .buffParam(i, x_elev_settings) = 0
            .buffParam(i, collective_type) = 1
            .buffParam(i, door_type) = 0
            .buffParam(i, car_jammed_byte) = 25
            .buffParam(i, door_jammed_byte) = 20 ' aggiustato

            .buffParam(i, encoder_feature) = 0 ' ENCODER NOT INSTALLED
            .buffParam(i, pulses_revolution) = 4
            .buffParam(i, 120) = 0
            .buffParam(i, Roping_Ratio) = 1
            .buffParam(i, Nominal_RPM) = 5


            .buffParam(i, 122) = 220
            .buffParam(i, EncoderRelatedSpd_Dist) = 7
            .buffParam(i, 128) = 208
            ' Slots 129 to 136 and 137 to 144 receive the same eight values in the same order.
            .buffParam(i, 129) = 13
            .buffParam(i, 130) = 172
            .buffParam(i, 131) = 5
            .buffParam(i, 132) = 120
            .buffParam(i, 133) = 0
            .buffParam(i, 134) = 60
            .buffParam(i, 135) = 0
            .buffParam(i, 136) = 30
            .buffParam(i, 137) = 13
            .buffParam(i, 138) = 172
            .buffParam(i, 139) = 5
            .buffParam(i, 140) = 120
            .buffParam(i, 141) = 0
            .buffParam(i, 142) = 60
            .buffParam(i, 143) = 0
            .buffParam(i, 144) = 30
            .buffParam(i, insp_speed) = 0
            .buffParam(i, RampWinsp) = 0 ' la visualizzazione nella form scompare
            .buffParam(i, reopen_logic) = 0
            .buffParam(i, notice_reopen) = 0
            .buffParam(i, CC_priority) = 0
            .buffParam(i, IntSpd_Config) = 0
            .buffParam(i, HomingSpd_Config) = 0

            .buffParam(i, Spare1_Function) = 3
            .buffParam(i, Spare2_Function) = 2
            ' With EvdelinVersion 4 both Spare3 and Spare4 get defaults; otherwise only Spare3 is
            ' set, and Spare4 keeps whatever value the buffer already held.
            If .EvdelinVersion(i) = 4 Then
                .buffParam(i, Spare3_Function) = 5
                .buffParam(i, Spare4_Function) = 3
            Else
                .buffParam(i, Spare3_Function) = 60
            End If

            .buffParam(i, indicator_type) = 0
            .buffParam(i, cam_close_delay_byte) = 0    ' empty byte
            .buffParam(i, cam_engage_time_byte) = 5 ' default 5 seconds
            .buffParam(i, contact_start_byte) = 5
            .buffParam(i, lcd_language) = 0
            .buffParam(i, activ_ml) = 0

            .buffParam(i, activ_ptc) = 0
            .buffParam(i, power_on_homing) = 0 'OFF
            .buffParam(i, light_inverted) = 0
            .buffParam(i, releveling_feature) = 1 ' 1 second
            .buffParam(i, eos_test) = 0

            .buffParam(i, perm_closing) = 0
            .buffParam(i, pre_opening_feature) = 0 'disabled

            .buffParam(i, hydraulic_star_byte) = 10     ' low_speed_time
            .buffParam(i, start_moving_byte) = 0       ' don't generate the ratio message
            .buffParam(i, stop_moving_byte) = 30           ' only used when it is individual
            .buffParam(i, gong_byte) = 30           ' only used when it is individual

            .buffParam(i, gf) = 0
            ' Version 1 writes three extra slots and version 0 writes one different slot; for any
            ' other version none of the four is written.
            If .MZ_Version = 1 Then
                .buffParam(i, arrowsType) = 0
                .buffParam(i, carJammedFlt) = 1
                .buffParam(i, callIndication) = 1 'Qallgr
            ElseIf .MZ_Version = 0 Then
                .buffParam(i, UpdateCounterFeature) = 0
            End If

            'DOOR PARAM FRONT
            .buffParam(i, DownOffset) = 0 'DOWN OFFSET
            .buffParam(i, 914) = 0
            .buffParam(i, 915) = 117
            .buffParam(i, 916) = 48 'GUT LEVEL DZ 48
            .buffParam(i, EncoderRelatedPulses) = 0 'BAND DZ
            .buffParam(i, 926) = 0 'BAND DZ
            ' The blocks 927 to 940 and 943 to 956 get identical values sixteen slots apart,
            ' matching the paired labels on their lines.
            .buffParam(i, 927) = 175
            .buffParam(i, 928) = 0
            .buffParam(i, 929) = 0
            .buffParam(i, 930) = 0
            .buffParam(i, 931) = 70 'GUT LEVEL
            .buffParam(i, 932) = 0 'BAND OPEN
            .buffParam(i, 933) = 0
            .buffParam(i, 934) = 0
            .buffParam(i, 935) = 3
            .buffParam(i, 936) = 0
            .buffParam(i, 937) = 0
            .buffParam(i, 938) = 0
            .buffParam(i, 939) = 1 'BAND CLOSE
            .buffParam(i, 940) = 128
            .buffParam(i, 941) = 0
            .buffParam(i, 942) = 0
            .buffParam(i, 943) = 175
            .buffParam(i, 944) = 0
            .buffParam(i, 945) = 0
            .buffParam(i, 946) = 0
            .buffParam(i, 947) = 70 'gut le pre
            .buffParam(i, 948) = 0 ' band op pre
            .buffParam(i, 949) = 0
            .buffParam(i, 950) = 0
            .buffParam(i, 951) = 3
            .buffParam(i, 952) = 0
            .buffParam(i, 953) = 0
            .buffParam(i, 954) = 0
            .buffParam(i, 955) = 1 ' band cl pre
            .buffParam(i, 956) = 128
            .buffParam(i, extension) = 0 'saranno aggiustati

            'DOOR PARAM REAR
            .buffParam(i, light_byte) = 10 'aggiustati

            .buffParam(i, door_open_byte) = 90
            .buffParam(i, close_byte) = 30
            .buffParam(i, main_floor) = 100
            .buffParam(i, landing_min_byte) = 0
            .buffParam(i, landing_sec_byte) = 10 '13 byte nella load mem

            .buffParam(i, max_fatal_count) = 10
            .buffParam(i, BoardAddress) = 1
            .buffParam(i, CarCapacity) = 5 'max_floorAddress in the single form

            ' CONFIGURATION PARAMETER
            For k = 0 To company_namestring.Length - 1
                .buffParam(i, company_name + k) = AscW(company_namestring(k))
            Next
            ' After the For loop, k equals the name length, so padding starts right after the
            ' name. The 14-character name fills slots 46 to 59, and slots 60 and 61 get
            ' 32, a space.
            While k < 16
                .buffParam(i, company_name + k) = 32
                k = k + 1
            End While

            ' Lock, day count and password slots are reset only at security level 2 or above; at
            ' lower levels they keep their current buffer values.
            If ConnectionForm.securityLevel >= 2 Then
                .buffParam(i, lock_feature) = 0
                .buffParam(i, total_days) = 0
                .buffParam(i, 72) = 1
                .buffParam(i, user_password) = 0
                .buffParam(i, 74) = 0
                .buffParam(i, 75) = 0
                .buffParam(i, 76) = 0
                .buffParam(i, client_password) = 0
                .buffParam(i, 78) = 0
                .buffParam(i, 79) = 0
                .buffParam(i, 80) = 0
            End If

            ' xram_installed is reset only at level 3 exactly, so level 2 resets the block above
            ' but not this slot.
            If ConnectionForm.securityLevel = 3 Then
                .buffParam(i, xram_installed) = 0
            End If

            Dim All_Hub_ID As String = "HUB001"
            ' Stores the hub id as character codes the same way as the company name, so HUB001
            ' takes six slots starting at Hub_ID.
            For k = 0 To All_Hub_ID.Length - 1
                .buffParam(i, Hub_ID + k) = AscW(All_Hub_ID(k))
            Next


            .buffParam(i, IP_Address) = 192
            .buffParam(i, IP_Address + 1) = 168
            .buffParam(i, IP_Address + 2) = 0
            .buffParam(i, IP_Address + 3) = 18 'altrimenti non visualizza il pc che fa la connessione

            .buffParam(i, Gateway) = 192
            .buffParam(i, Gateway + 1) = 168
            .buffParam(i, Gateway + 2) = 0
            .buffParam(i, Gateway + 3) = 1

            .buffParam(i, Mask) = 255
            .buffParam(i, Mask + 1) = 255
            .buffParam(i, Mask + 2) = 255
            .buffParam(i, Mask + 3) = 0

            .buffParam(i, DHCP) = 0 'per testare da casa
            .buffParam(i, ModemInstalled) = 0

            ' Phone digits are stored as plain values 0 to 9, one per slot, not as character
            ' codes. Every slot after the last digit, up to PhoneNumber + 17, gets 10, a value no
            ' digit can take. For an MZ_Version other than 0 or 1 the phone slots are left
            ' unchanged.
            If ConnectionForm.MZ_Version = 1 Then
                'PHONE
                .buffParam(i, PhoneNumber) = 3
                .buffParam(i, PhoneNumber + 1) = 0
                .buffParam(i, PhoneNumber + 2) = 6
                .buffParam(i, PhoneNumber + 3) = 9
                .buffParam(i, PhoneNumber + 4) = 7
                .buffParam(i, PhoneNumber + 5) = 4
                .buffParam(i, PhoneNumber + 6) = 8
                .buffParam(i, PhoneNumber + 7) = 2
                .buffParam(i, PhoneNumber + 8) = 8
                .buffParam(i, PhoneNumber + 9) = 4
                .buffParam(i, PhoneNumber + 10) = 4
                .buffParam(i, PhoneNumber + 11) = 6
                For k = 12 To 17
                    .buffParam(i, PhoneNumber + k) = 10
                Next
            ElseIf ConnectionForm.MZ_Version = 0 Then
                'PHONE
                .buffParam(i, PhoneNumber) = 9
                .buffParam(i, PhoneNumber + 1) = 6
                .buffParam(i, PhoneNumber + 2) = 1
                .buffParam(i, PhoneNumber + 3) = 7
                .buffParam(i, PhoneNumber + 4) = 1
                .buffParam(i, PhoneNumber + 5) = 9
                .buffParam(i, PhoneNumber + 6) = 9
                .buffParam(i, PhoneNumber + 7) = 6
                .buffParam(i, PhoneNumber + 8) = 3
                .buffParam(i, PhoneNumber + 9) = 3
                .buffParam(i, PhoneNumber + 10) = 3
                For k = 11 To 17
                    .buffParam(i, PhoneNumber + k) = 10
                Next
            End If

        End With
    End Sub

    ''' <summary>
    ''' Copies all 1007 slots of lift nl from buffParam into AllParamAllLifts, overwriting that
    ''' lift's stored set. It then refreshes the landing minute and second arrays from the copied
    ''' values. nl is a 0-based row index, unlike liftNo.
    ''' </summary>
    Public Sub ApplyParametersToAllParametersTab(ByVal nl As Integer)
        With ConnectionForm
            For i = 0 To 1006
                .AllParamAllLifts(nl, i) = .buffParam(nl, i)
            Next
            ' minute and second are set only here, so they follow AllParamAllLifts and not later
            ' edits made to buffParam.
            minute(nl) = .AllParamAllLifts(nl, landing_min_byte)
            second(nl) = .AllParamAllLifts(nl, landing_sec_byte)
        End With
    End Sub

    ''' <summary>
    ''' Reverse of the copy above over the same 1007 slots, loading lift nl's stored set back into
    ''' buffParam. Unlike the forward copy, it leaves minute and second as they are.
    ''' </summary>
    Public Sub ApplyParametersTobuffParam(ByVal nl As Integer)
        With ConnectionForm
            For i = 0 To 1006
                .buffParam(nl, i) = .AllParamAllLifts(nl, i)
            Next
        End With
    End Sub

End Class
