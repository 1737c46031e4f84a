Imports System.Net.Sockets
Imports System.Threading.Thread
Imports System.Net
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices.Marshal


Partial Public Class ConnectionForm
    Inherits System.Windows.Forms.Form

    'General Declaration of String[] Arrays that will contain records accoirding to the specified dimensions
    'A String Array used to search among its elements (clone of Column 0)
    'Record Files Is A Text File That Will contain Equipement ID number
    Private MsgBoxResult As Object
    Private Const LineModemInitialisingString As String = "ATE0L0M2N0Q0V0X4&C1&D0+IPR=9600;+IFC=0,0"






    Public Const lengthBuffParam As Integer = 1007

    '                       to the 24 "car" buttons of the lift in the implemented system

    '     6 Floors

#Region "Ethernet Connection"

    Public Sub WriteStatusLabel()
        WriteToStatus(statusLabelText)
    End Sub

    Public Sub BtnConnectEnable()
        btnConnect.Enabled = True
    End Sub

    Public Sub BtnDisconnectEnable()
        btnDisconnect.Enabled = True
    End Sub

    Private Sub btnEthernetCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEthernetCheck.CheckedChanged

        If btnEthernetCheck.Checked = True Then
            ' Type 5 is Ethernet. Types 1 to 4 are RS232, USB, line modem and GSM modem, as set in
            ' btnConnect_Click.
            connectionType = Conn_Ethernet
            EthernetComponentsAppear()
            'Disapear the Rs232 Comports
            Label2.Visible = False
            txtPhoneNbre.Visible = False
            Label1.Visible = False
            lstCOMPorts.Visible = False
            lstCOMPorts.Items.Clear()
            connectionOvalShape.Visible = False
            ' The port scan stops so it does not refill the hidden COM list.
            FindPorts.Enabled = False
            If Combo_IDs.Items.Count <> 0 Then
                ' The first saved record is preselected and checked before Connect is enabled.
                Combo_IDs.Text = Combo_IDs.Items.Item(0)
            End If
            If RecordVerifying(Combo_IDs.Text) Then
                btnConnect.Enabled = True
            End If
        Else
            'Appear the Rs232 Comports
            Label1.Visible = True
            lstCOMPorts.Visible = True
            connectionOvalShape.Visible = True
            'Disapear the Ethernet Components
            EthernetComponentsDisappear()
            FindPorts.Enabled = True
        End If
    End Sub

    Public Sub EthernetComponentsAppear()
        Label8.Visible = True
        Label3.Visible = True
        btnDeleteRecord.Visible = True
        btnAddRecord.Visible = True
        Combo_IDs.Visible = True
        Combo_Descr.Visible = True
    End Sub

    Public Sub EthernetComponentsDisappear()
        Label8.Visible = False
        Label3.Visible = False
        btnDeleteRecord.Visible = False
        btnAddRecord.Visible = False
        Combo_IDs.Visible = False
        Combo_Descr.Visible = False
    End Sub

#End Region

#Region "Serial port connection"


'************************Connect Click***************************

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        'Modifications on the form
        grpConnection.Enabled = False
        Label1.Enabled = False
        lstCOMPorts.Enabled = False
        Label2.Enabled = False
        txtPhoneNbre.Enabled = False
        Label8.Enabled = False
        Label3.Enabled = False
        Combo_IDs.Enabled = False
        Combo_Descr.Enabled = False
        btnAddRecord.Enabled = False
        btnDeleteRecord.Enabled = False
        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        FindPorts.Enabled = False

        WriteToStatus("Connecting ...")
        Me.Refresh()
        istempMessage = False

        'Initialize variables
        FC = HUBCode
        SubFC(0) = HUB_PCReqBroadcastSUBFC
        BroadCastAfterWaitxSec = False
        'Broadcast will take place in the CommunicationTimer_Tick sub
        timePassedForBroadcastingReq = -(2 * 3)
        nbreOfBroadcastingTimes = 0
        waitingAnAnswer = False
        waitAnswerTime = 0
        framesRead = 0

        ' Four lifts, 0..3. Each lift starts absent and shown grey, with no hub requests and no
        ' car calls.
        Dim j As Integer
        For j = 0 To 3  'Loop to use for its lift

            liftPresenceArray(j) = 0
            'Set all the lifts as not present in the system
            LiftDisplay(j, False) 'The lift appears graysed in the SCADA
            hubRequest(j) = 0
            'Variable that tells if there are lifts considered
            'as being requested by the HUB
            BackToReqInfo_Normal(j) = False
            Dim i As Integer
            For i = 0 To 3
                RegisteredCarCalls(j, i) = 0
            Next
        Next

        ' Eight hall-call bytes, all cleared.
        For p = 0 To 7
            RegisteredHallCalls(p) = 0
        Next
        ' 12 buttons = 4 lifts x 3. hubRequest is zeroed above first, so every button is drawn in
        ' the clear state.
        For q = 0 To 11
            'Registered Calls will be all initialized with 0
            HubRequestbtnpushed(q, False)
            'Set All the HUB REQUEST Buttons IMAGEs as RAISED
        Next

        'Initialise and Get the Current Connection Type
        securityLevel = DummyLevel	'To give access to variables' values of all the types (User, Technician and Expert)
        loginPassword = ""	'To initialize the loginPassword
        rememberPasswordChecked = False ' To initialise the check Box "remember password"
        currentForm = ConnectionF
        nowInParamForm = False

        Select Case connectionType
            Case Conn_RS232
                connString = "RS232"
                'If it is a serial port connection
            Case Conn_USB
                connString = "USB"
                'If it is a USB connection
            Case Conn_LineModem
                connString = "Line Modem"
                'If it is a serial port connection through modem
            Case Conn_GSMModem
                connString = "GSM Modem"
                'If it is a serial port connection through GSM modem
            Case Conn_Ethernet
                connString = "Ethernet"
                'If it is an ethernet connection
        End Select

        If connectionType <> Conn_Ethernet Then
            'If it is a Serial Port connection
            serialConnectionCutted = False
            'Get the port name from the combo box that shows the names
            If Not lstCOMPorts.Items.Contains(lstCOMPorts.Text) AndAlso lstCOMPorts.Items.Count <> 0 Then
                lstCOMPorts.Text = lstCOMPorts.Items.Item(0)
            End If
            Try
                'Open the serial port with the name reached
                Serial_Port.Dispose()
                Serial_Port.PortName = lstCOMPorts.Text
                myPortName = lstCOMPorts.Text
                Serial_Port.Open()
            Catch exp As Exception
                ' Set before Disconnect so it leaves the unopened port alone.
                serialConnectionCutted = True
                Disconnect()
                WriteToStatus(exp.Message)
                Me.Refresh()
                istempMessage = False
                Exit Sub
            End Try
            currentForm = ConnectionF

            If connectionType = Conn_LineModem Or connectionType = Conn_GSMModem Then
                tryToConnectToModem = True
                'INITIALIZE THE VARIABLES
                initByteIndex = 0
                ' The initialising string is tracked by position from initByteIndex 0 up to its
                ' full length.
                nbreOfInitBytes = InitialisingString.Length
                'We set the threshold at 1 because the first two bytes received will be discarded
                Serial_Port.ReceivedBytesThreshold = 1
                modemStatus = ModemInitialization
                COMModem_Line_GSM.Interval = 50

                'START THE INITIALISING TIMER
                COMModem_Line_GSM.Enabled = True
            Else
                'START THE COMMUNICATION TIMER
                Communication_Timer.Enabled = True
            End If

        Else 'Ethernet Connection

            Try
                'The text of the combo is used to get IP
                If ThisIsAnIp Then 'FOR IP
                    Real_IP = System.Net.IPAddress.Parse(Combo_IDs.Text)
                Else 'For HOST
                    Dim Host As IPHostEntry = System.Net.Dns.GetHostEntry(Combo_IDs.Text)
                    Dim IPs() As IPAddress = Host.AddressList
                    ' Only the first address returned by DNS is used.
                    Real_IP = IPs(0) 'The necessary is the first IP
                    counter.Text = Real_IP.ToString
                End If

                ' Frames go to port 31313 on the hub, and replies are received on local port 31304
                ' on any interface.
                SP = New System.Net.IPEndPoint(Real_IP, 31313)
                'possible values for Real_IP: System.Net.IPAddress.Broadcast+
                '                              Real_IP
                RP = New System.Net.IPEndPoint(System.Net.IPAddress.Any, 31304)

                'INITIALISE AND OPEN THE ETHERNET PORT
                UDP_Port = New System.Net.Sockets.UdpClient(RP)

                'START THE COMMUNICATION TIMER

                Communication_Timer.Enabled = True

            Catch ex As Exception
                Disconnect()
                WriteToStatus(ex.Message)
                Me.Refresh()
                istempMessage = False
            End Try
        End If
    End Sub

'************************Disconnect Click***************************

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        Disconnect()
    End Sub

    Public Sub DisconnectDisplay()
        grpConnection.Enabled = True

        Label1.Enabled = True
        lstCOMPorts.Enabled = True
        Label2.Enabled = True
        txtPhoneNbre.Enabled = True
        Label8.Enabled = True
        Label3.Enabled = True
        Combo_IDs.Enabled = True

        ' IndexOf returns -1 for text that is in neither list, so two unmatched texts also count
        ' as matching here.
        If Combo_IDs.Items.IndexOf(Combo_IDs.Text) = Combo_Descr.Items.IndexOf(Combo_Descr.Text) Then
            Combo_Descr.Enabled = True
        End If

        btnAddRecord.Enabled = True
        btnDeleteRecord.Enabled = True
        btnDisconnect.Enabled = False

        FindPorts.Enabled = True
    End Sub


'************************Mouse Click on ComboBox list***************************

    Private Sub Combo_Descr_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Combo_Descr.MouseClick
        'Selection happened thanks to the Mouse Click and not the direction keys
        selectedFrom_ComboDescr = True
    End Sub


#End Region

#Region "File Treatement"

    Private Sub txtPhoneNbre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhoneNbre.TextChanged
        phoneNbre = txtPhoneNbre.Text
    End Sub

    Private Sub btnAddRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRecord.Click
        Records.Show()
    End Sub

    Private Sub btnDeleteRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRecord.Click
        Dim answer As Microsoft.VisualBasic.MsgBoxResult
        If NbreOfRecords <> 0 Then
            answer = MsgBox("Are you sure you want to delete '" & Combo_IDs.Text & "' ?", MsgBoxStyle.YesNo, "Delete Record")
            If answer = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                ' Each later row moves down one place over the selected row, so row i + 1 must
                ' exist up to NbreOfRecords.
                If Combo_IDs.SelectedIndex <> NbreOfRecords AndAlso Combo_IDs.SelectedIndex <> -1 Then
                    For i As Byte = Combo_IDs.SelectedIndex To (NbreOfRecords - 1)
                        records_Array(0, i) = records_Array(0, i + 1)
                        records_Array(1, i) = records_Array(1, i + 1)
                        records_Array_CloneToSearch(i) = records_Array_CloneToSearch(i + 1)
                    Next
                    Combo_IDs.Items.Clear()
                    Combo_Descr.Items.Clear()
                    ' The file is emptied first and then rebuilt one record at a time, one ID, a
                    ' tab and the description per line ending in LF.
                    My.Computer.FileSystem.WriteAllText(EthernetRecordsFile, "", False)
                    If NbreOfRecords > 0 Then
                        NbreOfRecords = NbreOfRecords - 1
                        If NbreOfRecords <> 0 Then
                            For i As Byte = 0 To (NbreOfRecords - 1)
                                Combo_IDs.Items.Add(records_Array(0, i))
                                Combo_Descr.Items.Add(records_Array(1, i))
                                My.Computer.FileSystem.WriteAllText(EthernetRecordsFile, records_Array(0, i) & vbTab & records_Array(1, i) & vbLf, True)
                            Next i
                        Else
                            btnConnect.Enabled = False
                        End If
                    End If
                End If
                If Combo_IDs.Items.Count <> 0 Then
                    Combo_IDs.Text = Combo_IDs.Items.Item(0)
                    Combo_Descr.Text = Combo_Descr.Items.Item(0)
                Else : Combo_IDs.Text = "No Records"
                    Combo_Descr.Text = "No Records"
                End If
            End If
        Else : MsgBox("No records to delete!", MsgBoxStyle.Exclamation, "Delete Record")
        End If
    End Sub

    ''' <summary>
    ''' Right after a mouse pick in Combo_Descr the text is trusted once and the flag is cleared.
    ''' Any other text change is checked again.
    ''' </summary>
    Private Sub Combo_IDs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_IDs.TextChanged
        If selectedFrom_ComboDescr Then
            'if a selection from "Combo Descr" was already realised
            Combo_IDs.ForeColor = System.Drawing.Color.Black
            btnConnect.Enabled = True
            selectedFrom_ComboDescr = False 'as the selection result les changes dans la "combo_IDs.Text" ensuite on remet la variable à False
        Else
            If RecordVerifying(Combo_IDs.Text) Then
                Combo_IDs.ForeColor = System.Drawing.Color.Black
                btnConnect.Enabled = True
            Else
                Combo_IDs.ForeColor = System.Drawing.Color.Red
                btnConnect.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Together with the handler below, this keeps both combos on the same row, so entry i of
    ''' Combo_IDs always pairs with entry i of Combo_Descr.
    ''' </summary>
    Private Sub Combo_IDs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_IDs.SelectedIndexChanged
        Combo_Descr.SelectedIndex = Combo_IDs.SelectedIndex
        btnDeleteRecord.Enabled = True
    End Sub

    Private Sub Combo_Descr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Descr.SelectedIndexChanged
        Combo_IDs.SelectedIndex = Combo_Descr.SelectedIndex
        btnDeleteRecord.Enabled = True
    End Sub

#End Region

#Region "Useful Functions"

    ''' <summary>
    ''' Text with four dot-separated parts is taken as an IP, and each part must parse to 0..255.
    ''' Any other text must be exactly six letters or digits and is taken as an ID. An empty string
    ''' splits into one part of length 0 and fails. A well-formed ID that is not saved still returns
    ''' True, only with no description and delete disabled.
    ''' </summary>
    Public Function RecordVerifying(ByVal record As String) As Boolean
        Dim recordIndex, ipByte As Integer
        Dim ipParts() As String = record.Split("."c)
        ' Cleared on every call, so btnConnect_Click resolves anything other than a valid dotted
        ' IP through DNS.
        ThisIsAnIp = False
        If ipParts.Length <> 4 Then
            If record.Length = 6 Then
                For charIndex As Integer = 0 To 5
                    If Not Char.IsLetterOrDigit(record(charIndex)) Then
                        Combo_Descr.Text = Nothing
                        btnDeleteRecord.Enabled = False
                        Return False
                    End If
                Next
                ' Saved IDs are searched in upper case, so a typed ID matches whatever its case.
                recordIndex = Array.IndexOf(records_Array_CloneToSearch, record.ToUpper())
                If recordIndex <> -1 Then
                    Combo_Descr.SelectedIndex = Combo_IDs.Items.IndexOf(records_Array(0, recordIndex))
                    btnDeleteRecord.Enabled = True
                Else
                    Combo_Descr.Text = Nothing
                    btnDeleteRecord.Enabled = False
                End If
            Else
                Combo_Descr.Text = Nothing
                btnDeleteRecord.Enabled = False
                Return False
            End If
        Else
            For partIndex As Integer = 0 To 3
                If Not Integer.TryParse(ipParts(partIndex), ipByte) Then Return False
                If ipByte < 0 Or ipByte > 255 Then Return False
            Next
            ThisIsAnIp = True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Same IP rule as RecordVerifying but without touching ThisIsAnIp or the combos.
    ''' </summary>
    Public Function IP_Verifying(ByVal IPToVer As String) As Boolean
        Dim ipParts() As String = IPToVer.Split("."c)
        Dim ipByte As Integer
        If ipParts.Length <> 4 Then
            Return False
        Else
            For partIndex As Integer = 0 To 3
                If Not Integer.TryParse(ipParts(partIndex), ipByte) Then Return False
                If ipByte < 0 Or ipByte > 255 Then Return False
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' Nobtn runs 0..11, three buttons for each of four lifts, and each button owns one bit of
    ''' hubRequest(LiftNo). For example, Nobtn 7 gives LiftNo 2 and ButNo 2 ^ 1 = 2, with images 2
    ''' and 3. A push toggles that bit. The even image shows a set bit and the odd image a clear
    ''' bit, so ReqHubBtnImagesNameArray needs six entries.
    ''' </summary>
    Public Sub HubRequestbtnpushed(ByVal Nobtn As Integer, ByVal btnPushed As Boolean)
        'The function to calll when want to act on a single button on the interface
        Dim LiftNo As Integer = Nobtn \ 3
        Dim ButNo As Integer = 2 ^ (Nobtn Mod 3)

        If (hubRequest(LiftNo) And ButNo) = ButNo Then

            If btnPushed Then
                ' 255 - ButNo clears only this button's bit and keeps the other two.
                hubRequest(LiftNo) = hubRequest(LiftNo) And (255 - ButNo)
                ReqHubBtnArray(Nobtn).Image = ReqHubBtnImagesNameArray(2 * (Nobtn Mod 3) + 1)
            Else
                ReqHubBtnArray(Nobtn).Image = ReqHubBtnImagesNameArray(2 * (Nobtn Mod 3))
            End If
        Else

            If btnPushed Then
                hubRequest(LiftNo) = hubRequest(LiftNo) Or ButNo
                ReqHubBtnArray(Nobtn).Image = ReqHubBtnImagesNameArray(2 * (Nobtn Mod 3))
            Else
                ReqHubBtnArray(Nobtn).Image = ReqHubBtnImagesNameArray(2 * (Nobtn Mod 3) + 1)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The communication timer stops first so that no tick runs while the forms and ports are being
    ''' torn down.
    ''' </summary>
    Public Sub Disconnect()
        Dim temp1 As Exception
        WriteToStatus("Disconnecting ...")
        Me.Refresh()
        istempMessage = False
        Communication_Timer.Enabled = False

        Me.Show()
        currentForm = ConnectionF '<------------NAME OF FORM (CONNECTION FORM)
        SCADA.Hide() '<--------------Name of the formthat will disapear as the program is disconnecting -> SCADA Form
        Parameters.Hide()
        nowInParamForm = False
        Faults.Close()
        Login.Close()
        ' Gives a fresh 4 x 1007 byte buffer, so stale parameters do not survive into the next
        ' connection.
        ReDim buffParam(3, lengthBuffParam - 1)


        Dim temp2 As Exception
        Select Case connectionType
            ' For modems the screen is not restored here. The modem timer is restarted at 50 ms
            ' with status 7 if the modem had reached status 6, otherwise with status 8.
            Case Conn_LineModem, Conn_GSMModem 'A modem connection
                COMModem_Line_GSM.Enabled = False
                COMModem_Line_GSM.Interval = 50
                COMModem_Line_GSM.Enabled = True
                If modemStatus = ModemDATA Then
                    modemStatus = ModemEscapeToCommandMode
                Else
                    modemStatus = ModemEscapeToCommandModeSent
                End If
            Case Conn_RS232, Conn_USB, Conn_Ethernet 'A serial port connection or ethernet
                DisconnectDisplay()
                If Not connectionType = Conn_Ethernet Then
                    lstCOMPorts.Items.Clear()
                    ' Skipped when the port failed to open, because there is nothing to discard or
                    ' drain.
                    If Not serialConnectionCutted Then
                        Try
                            If Serial_Port.IsOpen Then
                                Serial_Port.DiscardInBuffer()
                                Serial_Port.DiscardOutBuffer()
                                If BackgroundWorker1.IsBusy Then
                                    BackgroundWorker1.CancelAsync()
                                End If
                                BackgroundWorker1.RunWorkerAsync()
                            End If
                        Catch temp1
                        End Try
                    End If
                    frameComplete = True
                    FindPorts.Enabled = True
                End If
                btnConnect.Enabled = True
                btnDisconnect.Enabled = False
                MenuStrip1.Enabled = False
                If connectionType = Conn_Ethernet Then
                    'Exception occurs if the task is not well canceled
                    Try
                        UDP_Port.Close()
                    Catch temp2
                    End Try
                End If
                WriteToStatus("Not Connected")
                Me.Refresh()
                istempMessage = False
        End Select
    End Sub


#End Region

#Region "Generate CRC"
    ''' <summary>
    ''' One table-driven step of a two-byte CRC: the byte is folded into CRCLo and the result
    ''' indexes both tables. The index is CRCLo Xor CRCMsg, so CRCMsg must lie in 0..255 and each
    ''' table must hold 256 entries. The caller seeds CRCLo and CRCHi before the first byte and
    ''' reads both after the last.
    ''' </summary>
    Public Sub CRCGeneration(ByVal CRCMsg As Object)
        Dim indexCRC As Integer = CRCLo Xor CRCMsg
        ' The new low byte comes from the old high byte and the new high byte comes only from the
        ' table, so the two bytes trade places on every step.
        CRCLo = CRCHi Xor CRCHiSet(indexCRC)
        CRCHi = CRCLoSet(indexCRC)
    End Sub

#End Region
End Class
