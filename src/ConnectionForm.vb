' Holds the connection form's shared state: designer-managed controls, constants for connection
' kinds, modem dialing states, HUB function codes and frame byte counts, and many four-entry
' arrays for lifts, parameters, calls and display controls. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before the base form's
' own Dispose. Most values are public fields, so any code holding a reference to the form can read
' and write them directly. Arrays with an upper bound of 3 hold four entries, indexes 0 to 3.
' Fields declared without an As clause are typed Object and hold boxed values.
Imports System.Management
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.VisualBasic.DateAndTime

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ConnectionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls and assigns them to the WithEvents fields below;
    ''' those fields stay Nothing until it has run, so nothing should touch them before this call
    ''' returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even when releasing the component container
        ' throws.
        Try
            ' disposing is True only on an explicit Dispose; on the finalizer path managed objects
            ' such as components must not be touched, and the Nothing check covers a container
            ' that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses wire to these controls; assigning a different object to one
    ''' of these fields moves its handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents btnGSMCheck As System.Windows.Forms.RadioButton
    Friend WithEvents btnEthernetCheck As System.Windows.Forms.RadioButton
    Friend WithEvents btnUSBCheck As System.Windows.Forms.RadioButton
    Friend WithEvents btnLineModemCheck As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A System.Windows.Forms.Timer ticks on the UI thread, so its Tick handlers can update
    ''' controls directly but freeze the form while they run.
    ''' </summary>
    Friend WithEvents FindPorts As System.Windows.Forms.Timer
    Friend WithEvents lstCOMPorts As System.Windows.Forms.ComboBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents connectionOvalShape As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents COMModem_Line_GSM As System.Windows.Forms.Timer
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread rather than the UI thread, so
    ''' handlers that touch controls must marshal through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents Serial_Port As System.IO.Ports.SerialPort
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Communication_Timer As System.Windows.Forms.Timer
    Friend WithEvents counter As System.Windows.Forms.Label
    Friend WithEvents ConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiftsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' BackgroundWorker runs DoWork on a thread-pool thread, while ProgressChanged and
    ''' RunWorkerCompleted come back on the UI thread when the worker was started from it.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ConnectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiftsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiftsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiftsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift1ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift2ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift3ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift4ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Combo_Descr As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' MZ_Version has no As clause, so it is an Object holding a boxed Integer that starts at
    ''' MZ_Version_Standard (0).
    ''' </summary>
    Public Const MZ_Version_Standard = 0
    Public Const MZ_Version_IST = 1
    Public MZ_Version = MZ_Version_Standard

    Public Const EvdelinV3_4 = 4
    Public Const EvdelinV3_3 = 3
    ''' <summary>
    ''' Upper bound 3 gives four bytes, indexes 0 to 3.
    ''' </summary>
    Public EvdelinVersion(3) As Byte

    ''' <summary>
    ''' Connection kinds are numbered 1 to 5; connectionType starts as Conn_USB (2), and 0 matches
    ''' none of them.
    ''' </summary>
    Public Const Conn_RS232 = 1
    Public Const Conn_USB = 2
    Public Const Conn_LineModem = 3
    Public Const Conn_GSMModem = 4
    Public Const Conn_Ethernet = 5
    Public connectionType = Conn_USB

    '******************************************************************
    'For Etherner connection. Suppressible
    Public connString As String
    '******************************************************************

    Public found As Boolean
    Public deviceName As String
    Public deviceId As String
    Public attachedTo As String
    ''' <summary>
    ''' Upper bound 9 gives ten port-name slots, indexes 0 to 9.
    ''' </summary>
    Public tabCOMPorts(9) As String
    Public i As Integer
    ''' <summary>
    ''' ManagementObjectSearcher runs WMI queries and is IDisposable, so its resources are released
    ''' only when it is disposed.
    ''' </summary>
    Public objSearcher As ManagementObjectSearcher

    Public initByteIndex As Integer
    Public nbreOfInitBytes As Integer
    Public echo As Boolean = True
    Public tryToConnectToModem As Boolean

    ''' <summary>
    ''' Declared without a size, so it is Nothing until an array is assigned, and indexing it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim tabOfPorts() As String
    ''' <summary>
    ''' Two rows of 100 columns each; records_Array_CloneToSearch has 100 entries, the length of one
    ''' row.
    ''' </summary>
    Public records_Array(1, 99) As String
    Public records_Array_CloneToSearch(99) As String
    Public NbreOfRecords As Integer
    ''' <summary>
    ''' A bare file name with no folder, so file calls given it resolve it against the process's
    ''' current directory.
    ''' </summary>
    Public Const EthernetRecordsFile As String = "HUB_EthernetRecords.xls"

    Public ThisIsAnIp As Boolean
    Public Real_IP As IPAddress

    Public selectedFrom_ComboDescr = False

    Public CRCLo, CRCHi As Byte
    ''' <summary>
    ''' Each table has 256 entries, one for every byte value 0 to 255, so any Byte can index it
    ''' directly.
    ''' </summary>
    Public CRCHiSet(255), CRCLoSet(255) As Byte

    ''' <summary>
    ''' Levels rise from DummyLevel 0 to SASlevel 3, and securityLevel starts at the lowest.
    ''' </summary>
    Public Const SASlevel = 3
    Public Const ClientLevel = 2
    Public Const UserLevel = 1
    Public Const DummyLevel = 0
    Public securityLevel = DummyLevel
    Public SASPass As String

    Public basements, collective, DZinst As Byte
    Public nbreOfFloorsMin As Byte
    Public nbreOfFloors(3) As Byte
    Public firstStop(3) As Byte

    ''' <summary>
    ''' A Const with no access modifier is Private, so these collective codes, like the modem states
    ''' and key constants, are visible only inside this class.
    ''' </summary>
    Const collectiveFull = 0
    Const collectiveDn = 1
    Const collectiveAPB = 2
    Const collectiveMulDn = 3
    Const collectiveMulFull = 4

    Public Const ConnectionF = 1
    Public Const SCADAF = 2
    Public Const ParametersF = 3

    ''' <summary>
    ''' Holds one of ConnectionF, SCADAF or ParametersF and starts at ConnectionF (1).
    ''' </summary>
    Public currentForm = ConnectionF

    Public parametersFormLoaded = False
    Public SCADAFormLoaded = False

    Public nowInParamForm = False

    ''' <summary>
    ''' liftNo is an Object and preLiftNo a typed Integer, both starting at 1.
    ''' </summary>
    Public liftNo = 1
    Public preLiftNo As Integer = 1

    Public loginPassword As String
    Public rememberPasswordChecked = False
    Public reopenActive As Boolean

    Public floorPositionUpdated = False

    ''' <summary>
    ''' A ULong counts up to 18,446,744,073,709,551,615, so increments will not overflow in
    ''' practice.
    ''' </summary>
    Public counterCRCErr As ULong

    '**************** Used for COMport reconnection ******************
    Public myPortName As String
    '*****************************************************************

    Public lampOn As Image
    Public LampOnL As Image
    Public lampOff As Image
    Public DnHallOn As Image
    Public DnHallOnL As Image
    Public DnHallOff As Image
    Public UpHallOn As Image
    Public UpHallOnL As Image
    Public UpHallOff As Image
    Public SwingDoorClosed As Image
    Public SwingDoorOpened As Image
    Public AutoDoor1Closed As Image
    Public AutoDoor2SemiOpened As Image
    Public AutoDoor3Opened As Image
    Public AutoDoor4Unknown As Image
    Public SemiAutoDoor1Closed As Image
    Public SemiAutoDoor2SemiOpened As Image
    Public SemiAutoDoor3Opened As Image
    Public SemiAutoDoor4Unknown As Image
    Public SemiAutoDoor2OpenedClosed As Image

    Public tempString As String
    Public messageToScroll As String
    Public istempMessage = False
    Public tempMessageTicks = 0
    Public statustemp As String
    Public singleNbOfCommErr(3) As Byte
    Public trialViewFaults As Byte

    ''' <summary>
    ''' These limits are Object fields rather than constants, so code can change them at run time;
    ''' each pairs with a counter, as tempMessageTicksMax 23 does with tempMessageTicks starting at
    ''' 0.
    ''' </summary>
    Public singleNbOfCommErrMax = 4
    Public trialViewFaultsMax = 3
    Public tempMessageTicksMax = 23

    ''' <summary>
    ''' Pairs with timeToReOpenPort, which starts at 0.
    ''' </summary>
    Public timeToReopenPortMax = 80

    Public broadCastRepeatMax = 154
    Public timePassedForBradcastingReqMax = 46

    Public waitAnswerTimeMax = 69

    Public Const waitTimeForReqInfo = 461

    Public offsetAppliedToApply = False


    '********************* Variables needed for dynamique display of MZ error kind *********
    Const VK_RETURN As Byte = &HD
    ''' <summary>
    ''' VK_RETURN &amp;HD is the Enter key's virtual-key code; a keybd_event call with flag 0
    ''' presses the key and one with KEYEVENTF_KEYUP &amp;H2 releases it, so a synthetic Enter needs
    ''' both calls in that order.
    ''' </summary>
    Const KEYEVENTF_KEYDOWN As Byte = &H0
    Const KEYEVENTF_KEYUP As Byte = &H2

    ''' <summary>
    ''' Declare binds to keybd_event in user32, which injects a keystroke into the input of
    ''' whichever window has focus.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, _
        ByVal bScan As Byte, _
        ByVal dwFlags As Byte, _
        ByVal dwExtraInfo As Byte)

    ''' <summary>
    ''' Field initializers run when the form is constructed, so the thread exists from then on but
    ''' is not started here; a Thread can be started only once, so running closeMsgbox again needs a
    ''' new Thread.
    ''' </summary>
    Dim msgBoxCloser As System.Threading.Thread = New System.Threading.Thread(AddressOf _
    closeMsgbox)
    '*********************************************************************************

    Public delay = 0
    Public delayMax = 1
    Public tfaddol = False

    Public BroadCastAfterWaitxSec = False

    Public boardAddressChanged = False

    Public mToolTip As ToolTip

    Public serialConnectionCutted = False
    Public tempOffsetApplied As Decimal
    Public tempOffsetApplied_Array(3) As Byte

    '*******************************************************************
    Public Const hub1_Adress As Integer = 9
    ''' <summary>
    ''' Hub addresses are consecutive, hub n being 8 + n, so hub3_Adress is 8 + 3 = 11.
    ''' </summary>
    Public Const hub2_Adress As Integer = 10
    Public Const hub3_Adress As Integer = 11
    Public Const hub4_Adress As Integer = 12
    ''' <summary>
    ''' Stored as a Byte; the addresses 9 to 12 all fit, and it defaults to hub1_Adress.
    ''' </summary>
    Public hubX_Adress As Byte = hub1_Adress
    '*******************************************************************

    '************************ Modem connection *************************
    Const ModemIdle = 0
    Const ModemInitialization = 1
    Const ModemInitSent = 2
    Const ModemInitialized = 3
    Const ModemNbreDialing = 4
    Const ModemNbreDialed = 5
    Const ModemDATA = 6
    Const ModemEscapeToCommandMode = 7
    Const ModemEscapeToCommandModeSent = 8
    Const ModemGoesOnHook = 9
    ''' <summary>
    ''' Hayes AT commands chained after a single AT prefix, used to set up a GSM modem.
    ''' </summary>
    Const GSMModemInitialisingString As String = "ATE0Q0V0N0&C1&D0&S0S0=0+CBST=0,0,1"

    Dim InitialisingString As String
    ''' <summary>
    ''' ATDT is the Hayes tone-dial prefix that the number follows; A/ repeats the last command line
    ''' and ATH0 hangs up.
    ''' </summary>
    Const DialString As String = "ATDT"
    Const RedialString As String = "A/"
    Const GoesOnHook As String = "ATH0"
    ''' <summary>
    ''' Hayes modems accept +++ as an escape from data mode to command mode only when a guard time
    ''' with no other data is kept before and after it.
    ''' </summary>
    Const OnLineCommandMode As String = "+++"
    Const CarriageReturn As Integer = 13
    Const BusyTone = &H37

    ''' <summary>
    ''' Integer fields default to 0, which is ModemIdle, so the modem sequence starts idle without
    ''' explicit setup.
    ''' </summary>
    Dim modemStatus As Integer

    Dim statusLabelText As String
    Dim phoneNbre As String
    Dim nbreOfDialAttempts As Integer
    '******************************************************************* 


    Public LiftN As Byte

    '********************************************************************
    '************** Constants used for communication with HUB ***********

    Public FC As Byte 'Function Code

    ''' <summary>
    ''' The four parameter-set sub-function codes all equal 99, so a received sub-function code of
    ''' 99 alone cannot tell them apart; only HUB_ResetSUBFC (55) is distinct.
    ''' </summary>
    Public Const HUB_NotifyParamSetSUBFC = 99
    Public Const HUB_PollParamSetSUBFC = 99
    Public Const HUB_AckPollParamSetSUBFC = 99
    Public Const HUB_AckNotifyParamSetSUBFC = 99
    Public Const HUB_ResetSUBFC = 55

    Public SubFC(3) As Byte
    ''' <summary>
    ''' Frame lengths in bytes for each HUB message; several share a value, for example 6 for
    ''' PCReqBroadcastBytes, HUB_NotifyParamSetBytes, HUB_CRCErrBytes, HUB_AckNotifyParamSetBytes
    ''' and HUB_ResetBytes.
    ''' </summary>
    Public Const PCReqBroadcastBytes = 6
    Public Const PCReqBroadcastBytesReceived = 7
    Public Const HUB_PCReqInfoBytes = 7
    Public Const HUB_NormalDataBytes = 8
    Public Const HUB_EraseFaultsBytes = 8
    Public Const HUB_ViewFaultsBytes = 9
    Public Const HUB_HomingReqBytes = 8
    Public Const HUB_PollParamSetBytes = 7
    Public Const HUB_NotifyParamSetBytes = 6
    Public Const HUB_CRCErrBytes = 6
    Public Const HUB_AckNotifyParamSetBytes = 6
    Public Const HUB_ReqToSetConnParamBytesReceived = 6
    Public Const HUB_ResetBytes = 6

    Public buffer() As Byte
    ''' <summary>
    ''' Upper bound 10 gives 11 bytes, room for the longest count listed above, HUB_ViewFaultsBytes
    ''' (9).
    ''' </summary>
    Public receivedFrameBuffer(10) As Byte
    Public frameLength As Byte
    '*************************************************************************

    '*************************************************************************
    '*************************************************************************
    ''' <summary>
    ''' Offset 969 leaves 38 bytes, 969 to 1006, before the end of a 1007-byte lift buffer.
    ''' </summary>
    Public Const EthSettingsOffset As Integer = 969
    ''' <summary>
    ''' Four rows, indexes 0 to 3, each with lengthBuffParam bytes indexed 0 to lengthBuffParam - 1;
    ''' AllParamAllLifts has the same shape.
    ''' </summary>
    Public buffParam(3, lengthBuffParam - 1) As Byte
    Public AllParamAllLifts(3, lengthBuffParam - 1) As Byte
    ''' <summary>
    ''' Unsized like tabOfPorts, so these are Nothing until an array is assigned.
    ''' </summary>
    Public indexesOfParamToSet() As Integer
    Public indexesOfConnParamToSet() As Integer
    Public nbreOfConnParamToSet As Integer
    Public nbreOfParamToSet(3) As Integer
    Public nbreOfParamToSetDiv As Integer
    Public nbreOfParamToSetMod As Integer
    Public paramToSetPackageNo As Integer

    ''' <summary>
    ''' Upper bound 7 gives eight password slots.
    ''' </summary>
    Public ArrayOfPasswords(7) As String

    Public nbreOfPresentLifts As Byte

    Public oneLiftAtLeast As Boolean = False
    Public liftPresenceArray(3) As Byte
    ''' <summary>
    ''' Object elements, unlike the Byte liftPresenceArray, so each slot can hold any boxed value or
    ''' Nothing.
    ''' </summary>
    Public savedLiftPresenceArray(3) As Object
    Public liftLeftTheBus(3) As Byte
    Public liftDisplayArray(3) As Boolean
    '*************************************************************************

    '*************************************************************************
    'Variables to described Counters level
    Public hubRequest(3) As Integer

    Public faultPackageNbre(3) As Byte
    Public faultPackageNbreReceived(3) As Byte
    Public faultPackageNbreDiv As Integer
    Public faultPackageNbreMod As Integer
    Public lastFrameINfoPackageNo As Byte
    Public lastFrameInfoPackageBytes As Byte

    Public infoPackageNbre(3) As Byte
    Public divInfoPackageNbre, modInfoPackageNbre As Integer
    Public infoPackageNbreReceived(3) As Byte

    Public broadcastRepeat As Integer
    ''' <summary>
    ''' SByte runs from -128 to 127, wide enough for timePassedForBradcastingReqMax (46); going past
    ''' 127 throws OverflowException under VB's default overflow checking.
    ''' </summary>
    Public timePassedForBroadcastingReq As SByte
    Public nbreOfBroadcastingTimes As Byte
    Public repetetiveBroadcast As Boolean = False
    Public waitingAnAnswer As Boolean
    Public waitAnswerTime As Integer

    Public reqInfoRepeat(3) As Integer
    Public isRepetetiveReqInfo(3) As Boolean
    Public needReqInfoInParamForm(3) As Boolean
    Public delayForReqInfoCnt(3) As Byte
    '*************************************************************************

    '*************************************************************************
    'Variables used during DownLoad of All Params
    Public paramFromLoadParameters As Boolean

    '*************************************************************************
    'Variables used for Receiving frames
    Public framesRead As Integer

    ''' <summary>
    ''' Starts True, unlike the Boolean fields here that take the default False.
    ''' </summary>
    Public frameComplete As Boolean = True

    Public actualFC As Byte
    Public actualSUBFC As Byte
    '*************************************************************************

    'To store frames to add to Ack frame
    Public FramesToAdd(3)() As Byte
    '*************************************************************************

    'Variables used to store Normal Data frame to be acknoweldged
    Public NormalDataFrameAck(3, HUB_NormalDataBytesReceived - 1) As Byte
    '*************************************************************************

    '*************************************************************************
    'Variables used to store and display calls
    Public CarCallsLift(3, 31) As Label

    ''' <summary>
    ''' Also 32 labels.
    ''' </summary>
    Public HallCalls1(31) As Label

    ''' <summary>
    ''' Upper bound 30 gives 31 labels, one fewer than HallCalls1.
    ''' </summary>
    Public HallCalls2(30) As Label

    ''' <summary>
    ''' Four bytes per lift give 32 bits, the same count as the 32 car-call labels per lift in
    ''' CarCallsLift.
    ''' </summary>
    Public RegisteredCarCalls(3, 3) As Byte

    ''' <summary>
    ''' Eight bytes give 64 bits, one more than the 63 labels of HallCalls1 (32) and HallCalls2
    ''' (31).
    ''' </summary>
    Public RegisteredHallCalls(7) As Byte
    Public RegistringCallsTime(3) As Integer
    Public RegistringCalls(3) As Boolean
    '*************************************************************************

    '*************************************************************************
    'Variables used for Door and Homing requests
    Public ReqHubBtnArray(11) As Label
    ''' <summary>
    ''' Upper bound 5 gives six images, half as many as the twelve labels in ReqHubBtnArray.
    ''' </summary>
    Public ReqHubBtnImagesNameArray(5) As Image

    ''' <summary>
    ''' Each of these label arrays has four slots, indexes 0 to 3, and every slot is Nothing until a
    ''' control is assigned.
    ''' </summary>
    Public liftStatus(3) As Label

    Public speedStatus(3) As Label

    Public DoorStatus(3) As Label

    Public Total_Trips(3) As Label

    Public TripsLab(3) As Label

    Public LiftSpeed(3) As Label

    Public DistanceDisplayed(3) As Label

    Public LampLift(3) As Label
    Public CamLift(3) As Label
    Public DoorType(3) As Label

    Public HomingLab(3) As Label

    Public RSV_Array(3) As Label
    Public DRSV_Array(3) As Label
    Public DRSVisHide_Array(3) As Boolean

    Public OOS_Array(3) As Label

    Public PanelCarArray(3) As Panel

    Public PanelDisplayArray(3) As Panel

    ''' <summary>
    ''' Twelve items, indexes 0 to 11, while ParametersMenu holds four.
    ''' </summary>
    Public MenuArray(11) As ToolStripItem

    Public ParametersMenu(3) As ToolStripItem

    Public SOPArray(8) As String

    ''' <summary>
    ''' No As clause, so InOut is an array of four Object slots.
    ''' </summary>
    Public InOut(3)

    ''' <summary>
    ''' Arrays of controls start empty, so each of the four slots is Nothing until assigned.
    ''' </summary>
    Public Elevator(3) As UC_ElevatorViewBS

    Public FloorNumbre(3) As UC_FloorNo

    Public MyGroupboxArray(3) As myGroupBox

    ''' <summary>
    ''' Boolean array elements default to False, so no request is pending for any lift until code
    ''' sets one.
    ''' </summary>
    Public HomingReq(3) As Boolean
    Public ViewFaultsReq(3) As Boolean
    Public EraseFaultsReq(3) As Boolean
    Public UpdateParam(3) As Boolean

    ''' <summary>
    ''' SByte is signed, so unlike the nearby Byte arrays each entry can hold negative values down
    ''' to -128.
    ''' </summary>
    Public arrows(3) As SByte
    Public arrowsDisplay(3) As UC_Arrow
    Public arrow_up As Boolean
    Public arrow_dn As Boolean
    '*************************************************************************

    '*************************************************************************
    'Variables used for Faults trace
    Public Const NbreOfPossibleFaults As Integer = 28
    ''' <summary>
    ''' Sized from NbreOfPossibleFaults - 1, so it holds 28 strings, indexes 0 to 27, and changing
    ''' the constant resizes it.
    ''' </summary>
    Public TabOfPossibleFaults(NbreOfPossibleFaults - 1) As String
    ''' <summary>
    ''' Upper bound 395 gives 396 bytes.
    ''' </summary>
    Public faultsBuff(395) As Byte
    '*************************************************************************

    Public Const Inspection = 0
    ''' <summary>
    ''' Status codes 0 to 13 are all distinct, so one value identifies one state.
    ''' </summary>
    Public Const Homing = 1
    Public Const Reservation = 2
    Public Const FullLoad = 3
    Public Const Fault = 4
    Public Const Landing = 5
    Public Const Re_Leveling = 6
    Public Const FiremenEv = 7
    Public Const OutOfServ = 8
    Public Const CRCError = 9
    Public Const Evacuation = 10
    Public Const Overloaded = 11
    Public Const Learning = 12
    Public Const CalcDist = 13

    '*************************************************************************
    'Variables used to keep SCADA and normal data updated
    Public MCI_HC_Assignment = 14

    ''' <summary>
    ''' Normal is 15, one above MCI_HC_Assignment (14) and the status codes 0 to 13.
    ''' </summary>
    Public Normal = 15

    Public changeInDisplay = False

    Public isLearningOrCalcDist(3) As Boolean
    Public turnOfLiftNo As Byte

    ''' <summary>
    ''' Door states run from 0 to 7, with Unknown the highest.
    ''' </summary>
    Public Const Clsde = 0
    Public Const Opned = 1
    Public Const Locking = 2
    Public Const Locked = 3
    Public Const Opening = 4
    Public Const Closin = 5
    Public Const DemiOpen = 6
    Public Const Unknown = 7

    Public camApp(3) As Boolean
    Public nb As Integer
    ''' <summary>
    ''' Each lift's byte holds one of the three codes below, 0 to 2.
    ''' </summary>
    Public AccessibilityOfSomeParam(3) As Byte
    Public Const NotAccessible = 0
    Public Const Accessible = 1
    Public Const MaybeAccessOrNot = 2

    ''' <summary>
    ''' A Byte holds 0 to 255, and incrementing past 255 throws OverflowException under VB's default
    ''' overflow checking.
    ''' </summary>
    Public nbOfCommErr As Byte = 0
    Public BackToReqInfo_Normal(3) As Boolean
    '*************************************************************************

    '*************************************************************************
    Public hubInResetMode = False
    Public hubIsJustReseted = False
    ''' <summary>
    ''' Starts at 0, below timeToReopenPortMax (80).
    ''' </summary>
    Public timeToReOpenPort = 0
    '*************************************************************************

    Public DAP_TabControlVisible = False

    '*********** Used for Ethernet connection ****************
    Public SP, RP As IPEndPoint
    ''' <summary>
    ''' UdpClient is IDisposable and keeps its socket until closed; a client created with a local
    ''' port binds that port, so another bind to the same port fails while it stays open.
    ''' </summary>
    Public UDP_Port As UdpClient
    '*********************************************************
End Class
