' Partial Windows Forms class that declares the parameter form's state rather than its behaviour:
' a floor-position grid with eight text columns, plus named byte offsets into a parameter image
' (the file's own comments tie these offsets to EEPROM). It also declares door and drive type
' codes, counts of parameters per group, and one Integer field per station parameter. No methods
' are declared, so these fields only carry values between whatever members of the class read and
' write them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to the grid's events through Handles clauses.
    ''' </summary>
    Friend WithEvents DGV_FloorPos As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' In Visual Basic a single As clause types every name in the list, so all three flags here are
    ''' Boolean and start as False.
    ''' </summary>
    Dim save, fileIsCorrupted, loaded As Boolean
    ''' <summary>
    ''' All three are Public Integers starting at 0, so other forms can read and set them directly.
    ''' </summary>
    Public mini, maxi, newBoardAdressNotSavedYet As Integer

    'Last 15 bytes from EEPROM are used for stoplanding offset and date/time
    Public Const TotalNbreOfParametersIn = 0 'Between 0 To 45
    Public Const light_byte = 2
    Public Const close_byte = 3
    Public Const x_elev_settings = 4
    Public Const door_open_byte = 5
    Public Const hydraulic_star_byte = 6
    Public Const start_moving_byte = 7
    Public Const stop_moving_byte = 8
    Public Const gong_byte = 9
    Public Const main_floor = 11
    Public Const landing_min_byte = 12
    Public Const landing_sec_byte = 13
    Public Const activ_ptc = 14
    Public Const light_inverted = 16
    Public Const releveling_feature = 17
    Public Const contact_start_byte = 21
    Public Const HomingSpd_Config = 38
    Public Const UpdateCounterFeature = 65

    ''' <summary>
    ''' The Extra... constants mark the start of each block of extra parameters, grouped by stored
    ''' width: Char, then Int, then Long.
    ''' </summary>
    Public Const ExtraCharParam = 66   'Between 65 To 68
    Public Const arrowsType = 65
    Public Const carJammedFlt = 66
    Public Const count_hours = 69      'Between 69 To 85
    Public Const user_password = 73
    Public Const sn_93c86 = 81
    Public Const max_trips = 85

    Public Const ExtraIntParam = 87    'Between 87 To 114
    Public Const total_trips = 103
    'Between 85 To 104 - 10 integers

    Public Const ExtraLongParam = 107    'Between 107 To 134

    ''' <summary>
    ''' The EncoderBaseAddress described here is PulsesOffset (30000) minus 764, which gives 29236.
    ''' </summary>
    Public Const ExtraEncoder_int = 123  'Between 123 + EncoderBaseAddress To [145 or Up, EncoderBaseAddress] + EncoderBaseAddress, EncoderBaseAddress = 30000 - 764 (pp = 669, dz=95)

    Public Const DoorZoneCoordinates = 145  'Down Offset + 104 longs starting at Door Zone Position Up. DownOffset = FloorPositionDn(DZ) + (32 longs x 2bytes)

    'Floor Pulses Positions
    Public Const FloorPositionUp = 657  'Between 657 To 913  (64 longs x 2bytes) starting at DZPositionUp[0]
    ''' <summary>
    ''' Each region spans 128 bytes: 657 + 128 = 785, which is where the down positions begin, and
    ''' 785 + 128 = 913, the upper bound both comments give.
    ''' </summary>
    Public Const FloorPositionDn = 785  'Between 785 To 913  (32 longs x 2bytes) starting at DZPositionDn[0]

    'Between 917 To 957 + EncoderBaseAddress, EncoderBaseAddress = 30000 - 764 (pp = 669, dz=95)
    Public Const ExtraEncoder_long = 917

    Public Const ExtraEncoder_char = 957
    Public Const temp_last_floor = 960

    ''' <summary>
    ''' The clock fields that follow sit at consecutive offsets from 962 to 968.
    ''' </summary>
    Public Const TotalNbreOfParametersOut = 961            'Between 960 To 1048
    Public Const _hour = 962 '==> _month
    Public Const _min = 963 '==  _year
    Public Const _ampm = 964

    'For RTC: DS1337 only
    Public Const _day = 965
    Public Const _date = 966
    Public Const _month = 967
    Public Const _year = 968

    Public Const ConParaBytes = 38
    ''' <summary>
    ''' Holds the 30000 that the encoder address comments subtract 764 from.
    ''' </summary>
    Public Const PulsesOffset = 30000

    Dim parsedValue As Integer

    'Door Type
    Const SwingingDoor = 0
    ''' <summary>
    ''' Door type codes run 0 to 2 in declaration order; doorType holds the chosen one.
    ''' </summary>
    Const AutoDoor = 1
    Const DemiAutoDoor = 2
    Dim doorType As Integer

    'DriveType
    Const AC2Speed = 0
    Const VVVF = 2
    ''' <summary>
    ''' Hydraulic is 1 and VVVF is 2, so the drive codes are not numbered in the order they are
    ''' declared.
    ''' </summary>
    Const Hydraulic = 1
    Dim driveType As Integer
    Public encoderInstalled As Boolean
    ''' <summary>
    ''' Each of these flags defaults to False until it is assigned.
    ''' </summary>
    Dim dZInstalled, collectiveIsAPB, modeIsGroup As Boolean
    Dim spare1Gong, spare2Gong, spare3Gong, spare4Gong, RTCInstalled, DHCPConn As Boolean
    Dim GSMModemInstalled, RllExist, DoorPreOpening As Boolean

    'Parameters Number
    Const parametersNbre As Integer = 73

    'Station door param number
    Public Const Door_ParamNbre As Integer = 12
    ''' <summary>
    ''' The _IST counts are one lower for door and drive but three higher for site (17 against 14).
    ''' </summary>
    Public Const Door_ParamNbre_IST As Integer = 11

    'Drive param number
    Public Const Drive_ParamNbre As Integer = 14
    Public Const Drive_ParamNbre_IST As Integer = 13

    'Site param number
    Public Const Site_ParamNbre As Integer = 14
    Public Const Site_ParamNbre_IST As Integer = 17

    Public Const General_ParamNbre As Integer = 21
    Public Const DAP_ParamNbre As Integer = 14
    Public Const Connection_ParamNbre As Integer = 7

    'Station param declare
    Dim iDoorNudging, iMainLanding, iMaxCntOfErr, iCarJammedDelay, iAutodoorOperation As Integer
    Dim iClientPass, iUserPass, iElapsedCntOfDays, iHydraulicStartTime, iReLeveling, iSpare1 As Integer
    Dim iSpare2, iSpare3, iSpare4, iLCD_Contrast, iPreOpening, iEncoder, iHomingSpeed As Integer
    Dim iVVVFStartDelay, iVVVFStopDelay, iRampToStop, iInspectionSpeed As Integer
    Dim iDrive, iCarCallPriority, iCamCloseDelay, iCamEngageTime, iParkingDoor, iResetTimeOnReOpen As Integer
    Dim iPermanentClose, iDoorType, isn_93c86, iUpdateCounter, iOffsetApplied As Integer
    Dim iPulseRevolution, iRoping, iNominalRPM, iMachineSpeed, iHiSpeedReached, iIntSpeedReached, iLoSpeedReached, iRllSpdReached As Integer
    Dim iSlowDnDist, iIntSlowDnDist, iLoSlowDnDist, iRllSlowDnDist, iIntSpeed, iRTCDevice, iTimeRestrict As Integer
    Dim iPresetCntOfDay, iGongTime, iPassengerCap, iDZ, iMode, iCollective, iCompanyName As Integer
    Dim iLightTime, iFloorStoppingTime, iDoorNudgingDelay, iDoorObstructedDelay, iMinimumLoad As Integer
    Dim iMainLandingDelay, iPTCDetection, iPowerOnHoming, iLightInverted, iReLevelingDist, iContactorStartDel As Integer
    Dim iBasements, iReOpn, iFirstStop, iExtensionBoards, iDisplayType, iTotalTrips, iLanguage As Integer
    Dim iMaxTripsH, iAdjustDateTime, iEOSDuringInsp As Integer
    Dim iIP_Address, iGateway, iMask, iDHCP, iHub_ID, iModemInstalled, iPhoneNumber As Integer
    ''' <summary>
    ''' These four are Public, unlike the other parameter fields, so code outside this form can
    ''' reach them.
    ''' </summary>
    Public iBoardAddress, iArrowsType, iCarJammedFlt, iCallIndication As Integer

    ''' <summary>
    ''' Held as fields so later code can keep references to particular combo boxes and text boxes
    ''' without looking them up again.
    ''' </summary>
    Private combo0, combo1, combo2, combo3, combo5 As ComboBox
    Private textbo3, textbo5 As TextBox

End Class
