' Stand-in for the elevator HUB board (the box that relays up to four lift-controller boards), which this
' machine lacks. It speaks the program's HUB protocol over UDP as shared/HUB_PROTOCOL.md sections 1-8 tell:
' frames "address 66 code length data CRC-hi CRC-lo" with CRC-16/MODBUS sent high byte first. Each reply is
' computed from the request and a small simulated state per lift (parameter image, floor, calls, door, faults).
' Usage: mono HubStandIn.exe [--bind ADDR] [--lifts N] [--data FILE] [--inspection N]; a line "reset" on standard
' input resets the HUB, a line "learn N" starts or ends a learning run of lift N.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module HubStandIn

    Class Lift
        Public Image(1006) As Byte      ' parameter image sent in info packages 0-20
        Public Faults As New List(Of Byte())
        Public Floor, Dir As Integer    ' Dir: 1 up, -1 down, 0 idle
        Public Car As UInteger          ' car calls, bit i = floor index i
        Public HubReq As Integer        ' bits of the last request: 1 out of service, 2 reservation, 4 door reservation
        Public Homing, DoorOpen, Moving, Inspection, Learning As Boolean
        Public Trips As UInteger
    End Class

    Dim Lifts() As Lift
    Dim UpCalls, DnCalls As UInteger    ' hall calls belong to the group, as the program sends them
    Dim Floors As Integer = 8, Version As Integer = 4, SasA, SasB As Integer
    Dim ResetPending As Boolean                         ' set by a line "reset" on standard input

    Sub Main(args() As String)
        Dim bindAddr = "127.0.0.1", nLifts = 1, inspLift = 0
        Dim dataFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LiftData.txt")
        If Not File.Exists(dataFile) Then dataFile = "LiftData.txt"
        For i = 0 To args.Length - 1
            Select Case args(i)
                Case "--bind" : i += 1 : bindAddr = args(i)
                Case "--lifts" : i += 1 : nLifts = Math.Max(1, Math.Min(4, CInt(args(i))))
                Case "--data" : i += 1 : dataFile = args(i)
                Case "--inspection" : i += 1 : inspLift = CInt(args(i))
                Case Else
                    Console.WriteLine("usage: mono HubStandIn.exe [--bind ADDR (127.0.0.1)] [--lifts 1-4 (1)] [--data FILE (LiftData.txt)] [--inspection LIFT (none)]")
                    Return
            End Select
        Next

        Dim image(1006) As Byte, faults As New List(Of Byte())
        LoadData(dataFile, image, faults)
        ReDim Lifts(nLifts - 1)
        For n = 0 To nLifts - 1
            Lifts(n) = New Lift
            image.CopyTo(Lifts(n).Image, 0)
            Lifts(n).Image(45) = CByte(n + 1)            ' board address: lift n+1, bus address 9+n
            Lifts(n).Inspection = (n + 1 = inspLift)    ' its inspection switch on: state 0
            Lifts(n).Faults.AddRange(faults)
            Lifts(n).Trips = (CUInt(image(103)) << 24) Or (CUInt(image(104)) << 16) Or (CUInt(image(105)) << 8) Or image(106)
        Next

        ' A line "reset" on standard input resets the HUB: the next lift request is answered with the reset frame (55).
        ' A line "learn N" starts lift N's learning run (state 12), the next one ends it.
        Dim commands As New Threading.Thread(Sub()
                                                 Dim line = Console.ReadLine()
                                                 While line IsNot Nothing
                                                     If line.Trim() = "reset" Then ResetPending = True
                                                     If line.StartsWith("learn ") Then
                                                         Dim lf = Lifts(CInt(line.Substring(6)) - 1)
                                                         lf.Learning = Not lf.Learning
                                                     End If
                                                     line = Console.ReadLine()
                                                 End While
                                             End Sub) With {.IsBackground = True}
        commands.Start()
        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Parse(bindAddr), 31313))
        Log(String.Format("HUB stand-in on {0}:31313, {1} lift(s), {2} floors, v3.{3}, data {4}", bindAddr, nLifts, Floors, Version, dataFile))
        While True
            Dim remote As New IPEndPoint(IPAddress.Any, 0)
            Dim req() As Byte
            Try
                req = udp.Receive(remote)
            Catch ex As SocketException      ' e.g. the PC's port was closed when the last reply went out
                Continue While
            End Try
            Dim reply As New List(Of Byte)
            Dim pos = 0
            While req.Length - pos >= 4
                Dim L As Integer = req(pos + 3)
                If L < 6 Or pos + L > req.Length Then
                    Log(String.Format("{0}: bad length {1} -> 2D", Hex2(req, pos, req.Length - pos), L))
                    reply.AddRange(Frame(Addr(req(pos)), &H2D))
                    Exit While
                End If
                Dim f(L - 1) As Byte
                Array.Copy(req, pos, f, 0, L)
                reply.AddRange(Answer(f))
                pos += L
            End While
            If reply.Count > 0 Then udp.Send(reply.ToArray(), reply.Count, remote)
        End While
    End Sub

    ' ---------------- one request frame, one reply frame ----------------

    Function Answer(f() As Byte) As Byte()
        Dim a As Integer = f(0), code As Integer = f(2), L = f.Length
        Dim crc = Crc16(f, L - 2)
        Dim what = String.Format("addr {0} <- {1:X2} ", a, code)
        If f(1) <> &H66 Or f(L - 2) <> (crc >> 8) Or f(L - 1) <> (crc And 255) Then
            Log(what & "bad CRC or code, " & Hex2(f, 0, L) & " -> 2D")
            Return Frame(Addr(a), &H2D)
        End If
        If L <> RequestLength(f) Then
            Log(what & "length " & L & " should be " & RequestLength(f) & ", " & Hex2(f, 0, L) & " -> 2D")
            Return Frame(Addr(a), &H2D)
        End If
        Try
            If code = &H2C Then                              ' broadcast: which lifts are present
                Log(what & "broadcast -> 2C mask " & ((1 << Lifts.Length) - 1))
                Return Frame(Addr(a), &H2C, CByte((1 << Lifts.Length) - 1))
            End If
            If code = &H26 Then                              ' connection parameters, for the whole HUB
                For k = 0 To f(4) - 1
                    Dim off = 969 + f(5 + 2 * k)
                    If off <= 1006 Then
                        For Each lf In Lifts
                            lf.Image(off) = f(6 + 2 * k)
                        Next
                    End If
                Next
                Log(what & "set " & f(4) & " connection parameter(s) -> 27")
                Return Frame(9, &H27)
            End If
            If a < 9 Or a > 12 Then
                Log(what & "address outside 9..12, ignored")
                Return New Byte() {}
            End If
            If a - 9 >= Lifts.Length Then
                Log(what & "lift " & (a - 8) & " not present -> 2B")
                Return Frame(a, &H2B)
            End If
            Dim lift = Lifts(a - 9)
            what = String.Format("lift {0} <- {1:X2} ", a - 8, code)
            If ResetPending Then
                ResetPending = False
                Log(what & "-> 37 reset")
                Return Frame(a, 55)
            End If
            If code >= &H20 And code <= &H25 Then lift.HubReq = f(5) And 7
            Select Case code
                Case &H1F                                     ' info package p of the parameter image
                    Dim p As Integer = f(4)
                    Dim d As New List(Of Byte) From {CByte(p)}
                    Select Case p
                        Case 0
                            d.AddRange({CByte(SasA >> 8), CByte(SasA And 255), CByte(SasB >> 8), CByte(SasB And 255)})
                            d.AddRange(lift.Image.Take(46))
                        Case 1 To 18 : d.AddRange(lift.Image.Skip(50 * p - 4).Take(50))
                        Case 19 : d.AddRange(lift.Image.Skip(946).Take(23))
                        Case 20 : d.AddRange(lift.Image.Skip(969).Take(38))
                        Case Else : Throw New ArgumentException("package " & p)
                    End Select
                    Dim rc = If(p = 19 And Version = 3, &H28, &H1F)
                    Log(what & "info package " & p & " -> " & Hex(rc))
                    Return Frame(a, rc, d.ToArray())
                Case &H20
                    StepLift(lift)
                Case &H21                                     ' register calls
                    Dim mask = CUInt((1UL << Floors) - 1UL)
                    lift.Car = lift.Car Or (U32(f, 6) And mask)
                    UpCalls = UpCalls Or (U32(f, 10) And mask)
                    DnCalls = DnCalls Or (U32(f, 14) And mask)
                Case &H22                                     ' erase faults
                    lift.Faults.Clear()
                Case &H23                                     ' homing
                    lift.Homing = True
                    lift.DoorOpen = False
                Case &H24                                     ' view faults, 12 records per package
                    Dim fp As Integer = f(6), cnt = Math.Min(lift.Faults.Count, 255)
                    Dim d As New List(Of Byte) From {CByte(fp), CByte(cnt)}
                    For i = fp * 12 To Math.Min(fp * 12 + 12, cnt) - 1
                        d.AddRange(lift.Faults(i))
                    Next
                    Log(String.Format("{0}faults package {1} ({2} records of {3}) -> 24", what, fp, (d.Count - 2) \ 4, cnt))
                    Return Frame(a, &H24, d.ToArray())
                Case &H25                                     ' set parameters: (offset+256) hi, lo, value
                    For k = 0 To f(6) - 1
                        Dim off = f(7 + 3 * k) * 256 + f(8 + 3 * k) - 256
                        If off >= 0 And off <= 1006 Then lift.Image(off) = f(9 + 3 * k)
                    Next
                    what &= "set " & f(6) & " parameter(s) "
                Case Else
                    Log(what & "unknown request -> 1E (idle)")
                    Return Frame(a, &H1E)
            End Select
            Dim st = Status(lift, a, code)
            Log(String.Format("{0}hr={1} -> {2:X2} floor {3} state {4} door {5:X2} car {6:X} up {7:X} dn {8:X}",
                              what, lift.HubReq, code, st(4), st(23), st(24), lift.Car, UpCalls, DnCalls))
            Return st
        Catch ex As Exception                             ' e.g. an info package above 20
            Log(what & "malformed (" & ex.Message & "), " & Hex2(f, 0, L) & " -> 2D")
            Return Frame(Addr(a), &H2D)
        End Try
    End Function

    Function RequestLength(f() As Byte) As Integer   ' L of each request layout (protocol 4.1)
        Select Case f(2)
            Case &H2C : Return 6
            Case &H1F, &H63 : Return 7
            Case &H20, &H22, &H23 : Return 8
            Case &H24 : Return 9
            Case &H21 : Return 20
            Case &H25 : Return If(f.Length > 8, 9 + 3 * f(6), 9)
            Case &H26 : Return 7 + 2 * f(4)
        End Select
        Return f.Length
    End Function

    ' ---------------- the simulated lift ----------------

    ' One poll: a car with an open door closes it; otherwise it moves one floor toward its calls and
    ' opens the door at a floor with a call, clearing that floor's calls. Homing drives it to floor 0.
    Sub StepLift(lf As Lift)
        lf.Moving = False
        If lf.DoorOpen Then lf.DoorOpen = False : Return
        If lf.Homing Then
            If lf.Floor = 0 Then
                lf.Homing = False
            Else
                lf.Floor -= 1 : lf.Dir = -1 : lf.Moving = True
            End If
            Return
        End If
        If (lf.HubReq And 1) <> 0 Then Return             ' out of service: the car stays
        Dim calls = lf.Car Or If((lf.HubReq And 2) <> 0, 0UI, UpCalls Or DnCalls)   ' reserved: car calls only
        Dim up = False, down = False
        For i = 0 To Floors - 1
            If (calls And (1UI << i)) <> 0 Then
                If i > lf.Floor Then up = True
                If i < lf.Floor Then down = True
                If i = lf.Floor Then Serve(lf) : Return
            End If
        Next
        If Not up And Not down Then lf.Dir = 0 : Return
        lf.Dir = If(up And (lf.Dir >= 0 Or Not down), 1, -1)
        lf.Floor += lf.Dir
        lf.Moving = True
        If (calls And (1UI << lf.Floor)) <> 0 Then Serve(lf) : lf.Trips += 1UI
    End Sub

    Sub Serve(lf As Lift)
        Dim clear = Not (1UI << lf.Floor)
        lf.Car = lf.Car And clear
        If (lf.HubReq And 2) = 0 Then UpCalls = UpCalls And clear : DnCalls = DnCalls And clear
        lf.DoorOpen = True
    End Sub

    ' The 41-byte status frame (protocol 5.4); code echoes the request (0x20-0x23, 0x25).
    Function Status(lf As Lift, a As Integer, code As Integer) As Byte()
        Dim d(34) As Byte                                ' frame bytes 4..38
        d(0) = CByte(lf.Floor)
        PutU32(d, 1, lf.Car) : PutU32(d, 5, UpCalls) : PutU32(d, 9, DnCalls)
        Dim io As ULong = 1UL Or (1UL << 23)              ' DZ, contactors ready
        If Not lf.DoorOpen Then io = io Or (1UL << 22)    ' safety chain on
        If lf.DoorOpen Then io = io Or (1UL << 25)        ' output OPN
        If (lf.Image(16) And 1) = 0 Then io = io Or (1UL << 24)   ' car light on (polarity p16)
        If lf.Moving Then io = io Or 6UL Or (1UL << If(lf.Dir > 0, 38, 37))   ' rated speed, drive, arrow
        For k = 0 To 5
            d(13 + k) = CByte((io >> (8 * k)) And 255UL)
        Next
        d(19) = CByte(If(lf.Inspection, 0, If(lf.Learning, 12, If(lf.Homing, 1, If((lf.HubReq And 1) <> 0, 8, If((lf.HubReq And 2) <> 0, 2, If(Version = 3, 14, 15)))))))
        d(20) = CByte(If(lf.DoorOpen, 1, 0) Or If((lf.HubReq And 4) <> 0, &H80, 0))
        d(21) = 0                                        ' no active fault
        If lf.Moving Then d(22) = 1000 >> 8 : d(23) = 1000 And 255   ' speed mm/s
        PutU32(d, 24, CUInt(lf.Floor * 3000))            ' position mm, 3 m per floor
        PutU32(d, 30, lf.Trips)                          ' trip counter in frame bytes 34-37, where the program reads it
        d(34) = CByte(Floors - 1)
        Return Frame(a, code, d)
    End Function

    ' ---------------- frames, CRC, data file ----------------

    Function Frame(a As Integer, code As Integer, ParamArray data() As Byte) As Byte()
        Dim f(data.Length + 5) As Byte
        f(0) = CByte(a) : f(1) = &H66 : f(2) = CByte(code) : f(3) = CByte(f.Length)
        data.CopyTo(f, 4)
        Dim crc = Crc16(f, f.Length - 2)
        f(f.Length - 2) = CByte(crc >> 8)                ' CRC high byte first
        f(f.Length - 1) = CByte(crc And 255)
        Return f
    End Function

    Function Crc16(b() As Byte, n As Integer) As Integer   ' CRC-16/MODBUS
        Dim crc = &HFFFF
        For i = 0 To n - 1
            crc = crc Xor b(i)
            For k = 1 To 8
                crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return crc
    End Function

    Function Addr(a As Integer) As Integer           ' a reply address the program accepts
        Return If(a >= 9 And a <= 12, a, 9)
    End Function

    Function U32(b() As Byte, i As Integer) As UInteger
        Return (CUInt(b(i)) << 24) Or (CUInt(b(i + 1)) << 16) Or (CUInt(b(i + 2)) << 8) Or b(i + 3)
    End Function

    Sub PutU32(b() As Byte, i As Integer, v As UInteger)
        For k = 0 To 3
            b(i + k) = CByte((v >> (24 - 8 * k)) And 255UI)
        Next
    End Sub

    Function Hex2(b() As Byte, start As Integer, n As Integer) As String
        Return String.Join(" ", b.Skip(start).Take(n).Select(Function(x) x.ToString("X2")))
    End Function

    Sub Log(s As String)
        Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff ") & s)
        Console.Out.Flush()
    End Sub

    ' Lines "key = values", "#" starts a comment; keys are image offsets, sas, floors, version, fault.
    Sub LoadData(file As String, image() As Byte, faults As List(Of Byte()))
        For Each raw In IO.File.ReadAllLines(file)
            Dim line = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim eq = line.IndexOf("="c)
            Dim key = line.Substring(0, eq).Trim().ToLower(), value = line.Substring(eq + 1).Trim()
            Dim v() As Integer
            If value.StartsWith("""") Then
                v = value.Trim(""""c).Select(Function(c) AscW(c)).ToArray()
            Else
                v = value.Split({" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CInt(s)).ToArray()
            End If
            Select Case key
                Case "sas" : SasA = v(0) : SasB = v(1)
                Case "floors" : Floors = Math.Max(2, Math.Min(32, v(0)))
                Case "version" : Version = v(0)
                Case "fault"     ' code floor day month hour minute pm -> the 4-byte record of protocol 5.6
                    Dim code = v(0), fl = v(1), day = v(2), month = v(3), hour = v(4), min = v(5), pm = v(6)
                    faults.Add({CByte(((month And 15) << 2) Or ((day >> 3) And 3)),
                                CByte(((day And 7) << 5) Or ((pm And 1) << 4) Or (hour And 15)),
                                CByte(((min And 63) << 2) Or ((fl >> 3) And 3)),
                                CByte(((fl And 7) << 5) Or (code And 31))})
                Case Else
                    For k = 0 To v.Length - 1
                        image(CInt(key) + k) = CByte(v(k))
                    Next
            End Select
        Next
    End Sub

End Module
