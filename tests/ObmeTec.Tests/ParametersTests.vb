Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

''' <summary>
''' The Parameters screen of a lift, reached as a user does (SCADA, Parameters menu, Login).
''' LiftData.txt: passwords user 111222 (level 1), client 333444 (level 2), SAS 555666 (level 3);
''' floor stopping time byte 3 = 30 (3.0 s), light time byte 2 = 10, clock 15 June 2024 10:30.
''' Tests that send parameters stop the stand-in at their end, so the next test starts from LiftData.txt.
''' </summary>
Public Class ParametersTests
    Const Sas = "555666", User = "111222", StopTime = "Floor Stopping Time (sec)"

    <Fact>
    Public Sub ViewShowsTheLiftsValuesAndThePasswordRowsOnlyAboveUserLevel()
        ' A PC set to day-first dates shows the lift's clock all the same.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Open(User)
        Finally
            Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
        End Try
        Dim atUser = Ui.Run(Function() New Object() {Value(P().DGV_3, StopTime), Value(P().DGV_3, "Light Time (sec)"),
                                Value(P().DGV_5, "IP Adress"), Value(P().DGV_5, "HUB ID"), Value(P().DGV_3, "Co."),
                                Shown(P().DGV_3, "User Password"), Shown(P().DGV_3, "Client Password"), P().FactorySettingsbtn.Enabled,
                                Value(P().DGV_3, "Adjust Date/Time"), Shown(P().DGV_0, "Door Nudging Delay (sec)")})
        Assert.Equal(New Object() {3D, 10, "192.168.0.18", "HUB001", "Sample Company  ", False, False, False, New Date(2024, 6, 15, 10, 30, 0), True}, atUser)
        Hub.Disconnect()
        Open(Sas)
        Dim atSas = Ui.Run(Function() New Object() {Shown(P().DGV_3, "User Password"), Value(P().DGV_3, "User Password"),
                               Shown(P().DGV_3, "Client Password"), Value(P().DGV_3, "Client Password")})
        Assert.Equal(New Object() {True, "111222", True, "333444"}, atSas)
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub EditorsOfNumericAndClockCellsWriteTheLiftsBytesAndClampOutOfRangeValues()
        Open(Sas)
        Dim bytes = Ui.Run(Function()
                               Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                               ' Typed above the range 5..99 of the cell.
                               Edit(P().DGV_3, "Light Time (sec)", Sub(c) c.Text = "120")
                               ' Sunday 9 March 2025 2:45 PM: hour 2, min 45, pm, day 1 (Sunday), date 9, month 3, year 25.
                               Edit(P().DGV_3, "Adjust Date/Time", Sub(c) CType(c, CalendarEditingControl).Value = New Date(2025, 3, 9, 14, 45, 0))
                               Dim b = Ui.Form().buffParam
                               Dim seen As New List(Of Object) From {Value(P().DGV_3, StopTime), b(0, 3), CDec(Value(P().DGV_3, "Light Time (sec)")), b(0, 2)}
                               For i = 962 To 968
                                   seen.Add(b(0, i))
                               Next
                               P().Undobtn.PerformClick()
                               Return seen
                           End Function)
        Hub.Disconnect()
        Assert.Equal(New Object() {2.5D, CByte(25), 99D, CByte(99), CByte(2), CByte(45), CByte(1), CByte(1), CByte(9), CByte(3), CByte(25)}, bytes)
    End Sub

    ''' <summary>Depends on the automatic box ("Param Updated") closing itself.</summary>
    <Fact>
    Public Sub UpdateSendsTheChangedParameterAndTheLiftKeepsIt()
        Open(Sas)
        Dim sent = Hub.Count("set 1 parameter(s)")
        Try
            Ui.Run(Sub()
                       Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                       P().Updatebtn.PerformClick()
                   End Sub)
            Assert.True(Ui.WaitFor(Function() Hub.Count("set 1 parameter(s)") > sent), "no set-parameter request")
            Assert.True(Ui.WaitFor(Function() Ui.Form().AllParamAllLifts(0, 3) = 25), "not acknowledged")
            ParamUpdatedShowsAndClosesItself()
            ' A new connection downloads the lift's image again.
            Hub.Connect(1)
            Assert.Equal(CByte(25), Ui.Run(Function() Ui.Form().buffParam(0, 3)))
        Finally
            Leave()
        End Try
    End Sub

    ''' <summary>Depends on the automatic box ("Param Updated") closing itself.</summary>
    <Fact>
    Public Sub UpdateSendsAChangedHubIdWithItsOwnRequestBeforeTheParameters()
        Open(Sas)
        Dim conn = Hub.Count("set 1 connection parameter(s) -> 27"), par = Hub.Count("set 1 parameter(s)")
        Try
            Ui.Run(Sub()
                       Edit(P().DGV_5, "HUB ID", Sub(c) c.Text = "HUB002")
                       Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                       P().Updatebtn.PerformClick()
                   End Sub)
            Assert.True(Ui.WaitFor(Function() Hub.Count("set 1 connection parameter(s) -> 27") > conn), "no 0x26 request or no 0x27")
            Assert.True(Ui.WaitFor(Function() Hub.Count("set 1 parameter(s)") > par), "no set-parameter request after 0x27")
            ' The HUB ID's last character (offset 987) is now the lift's, for every lift.
            Assert.True(Ui.WaitFor(Function() Ui.Form().AllParamAllLifts(0, 987) = AscW("2"c) And Ui.Form().AllParamAllLifts(3, 987) = AscW("2"c) _
                                       And Ui.Form().AllParamAllLifts(0, 3) = 25), "not acknowledged")
            ParamUpdatedShowsAndClosesItself()
        Finally
            Leave()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateSendsNothingWhenACellKeepsItsValue()
        Open(Sas)
        Dim before = Hub.Count("<- 25") + Hub.Count("<- 26")
        ' The editor opened and closed on the lift's own value: the grid's round trip must give the lift's bytes.
        Ui.Run(Sub()
                   Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 3D)
                   P().Updatebtn.PerformClick()
               End Sub)
        Threading.Thread.Sleep(3000)
        Dim menu = Ui.Run(Function() P().MenuStrip1.Enabled)
        Hub.Disconnect()
        Assert.Equal(before, Hub.Count("<- 25") + Hub.Count("<- 26"))
        Assert.True(menu)
    End Sub

    <Fact>
    Public Sub UndoReturnsUnsentEditsAndDropsABoardAddressChange()
        Open(Sas)
        Dim state = Ui.Run(Function()
                               Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                               Edit(P().DGV_2, "Board Address", Sub(c) CType(c, NumericUpDownEditingControl).Value = 2D)
                               Dim pending = Ui.Form().boardAddressChanged
                               P().Undobtn.PerformClick()
                               Return New Object() {pending, Value(P().DGV_3, StopTime), Ui.Form().buffParam(0, 3),
                                   CInt(Value(P().DGV_2, "Board Address")), Ui.Form().buffParam(0, 45), Ui.Form().boardAddressChanged}
                           End Function)
        Hub.Disconnect()
        Assert.Equal(New Object() {True, 3D, CByte(30), 1, CByte(1), False}, state)
    End Sub

    <Fact>
    Public Sub SavedParamFileBringsItsValuesBackOnLoad()
        Dim file = Path.GetTempFileName()
        Open(Sas)
        Try
            Dim state = Ui.Run(Function()
                                   Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                                   FileOk(P().SaveFileDialog1, file)
                                   P().Undobtn.PerformClick()
                                   Dim undone = Value(P().DGV_3, StopTime)
                                   FileOk(P().OpenFileDialog1, file)
                                   Return New Object() {undone, Value(P().DGV_3, StopTime), Ui.Form().buffParam(0, 3)}
                               End Function)
            ' 1007 parameter bytes and a 2-byte check.
            Assert.Equal(1009L, New FileInfo(file).Length)
            Assert.Equal(New Object() {3D, 2.5D, CByte(25)}, state)
        Finally
            Ui.Run(Sub() P().Undobtn.PerformClick())
            Hub.Disconnect()
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub CorruptedParamFileIsRefusedAndIgnored()
        Dim file = Path.GetTempFileName()
        Open(Sas)
        Try
            Ui.Run(Sub() FileOk(P().SaveFileDialog1, file))
            Dim bytes = IO.File.ReadAllBytes(file)
            bytes(3) = bytes(3) Xor CByte(1)               ' stopping time 3.0 would read 3.1
            IO.File.WriteAllBytes(file, bytes)
            Ui.Post(Sub() FileOk(P().OpenFileDialog1, file))
            Assert.True(Ui.WaitFor(Function() If(Ui.BoxText(), "").StartsWith("This File is corrupted"), 10), "no corrupted-file message")
            Ui.Run(Sub() CloseBoxes())
            Assert.True(Ui.WaitFor(Function() Ui.BoxText() Is Nothing, 5))
            Assert.Equal(New Object() {3D, CByte(30)}, Ui.Run(Function() New Object() {Value(P().DGV_3, StopTime), Ui.Form().buffParam(0, 3)}))
        Finally
            Ui.Run(Sub() CloseBoxes())
            Hub.Disconnect()
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>Depends on the automatic box ("Param Updated") closing itself.</summary>
    <Fact>
    Public Sub FactorySettingsInInspectionPutTheDefaultsAndSendThem()
        Open(Sas, 1, "--inspection 1")
        Dim sent = Hub.Count("set 7 parameter(s)")
        Try
            Assert.True(Ui.WaitFor(Function() P().FactorySettingsbtn.Enabled, 10), "Factory Settings not enabled in Inspection")
            Ui.Run(Sub() P().FactorySettingsbtn.PerformClick())
            ' At SAS level the defaults differ from LiftData.txt in the passwords (74, 76-80) and the RTC byte (62).
            Assert.True(Ui.WaitFor(Function() Hub.Count("set 7 parameter(s)") > sent), "the defaults were not sent")
            Assert.True(Ui.WaitFor(Function() Ui.Form().AllParamAllLifts(0, 62) = 0 And Ui.Form().ArrayOfPasswords(1) = "000000"), "not acknowledged")
            ParamUpdatedShowsAndClosesItself()
        Finally
            Leave()
        End Try
    End Sub

    <Fact>
    Public Sub SwitchingLiftThroughLoginShowsTheOtherLiftAndLeavingUndoes()
        Open(Sas, 2)
        Ui.Run(Sub()
                   Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                   P().ParametersLift2ToolStripMenuItem1.PerformClick()
               End Sub)
        Ui.Run(Sub() Hub.Forms().Login.PasswordCheckBox.Checked = True)
        Hub.Login(Sas)
        Assert.True(Ui.WaitFor(Function() P().myBoardAddress.Text = "Lift 2 parameters"), "Lift 2 not shown")
        Dim shown = Ui.Run(Function()
                               Dim lift2 = New Object() {Ui.Form().liftNo, CInt(Value(P().DGV_2, "Board Address")), Value(P().DGV_3, StopTime)}
                               Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                               P().LiftsToolStripMenuItem.PerformClick()
                               Return lift2.Concat({Hub.Forms().SCADA.Visible, P().Visible, Ui.Form().nowInParamForm, Ui.Form().buffParam(1, 3)}).ToArray()
                           End Function)
        ' The remembered password is offered again, also after a wrong one was tried and the login cancelled.
        Ui.Run(Sub() Hub.Forms().SCADA.ParametersLift1ToolStripMenuItem.PerformClick())
        Hub.Login("999999")
        Assert.True(Ui.WaitFor(Function() Hub.Forms().Login.PasswordText.Text = "", 10))
        Ui.Run(Sub() Hub.Forms().Login.Cancelbtn.PerformClick())
        Ui.Run(Sub() Hub.Forms().SCADA.ParametersLift1ToolStripMenuItem.PerformClick())
        Dim offered = Ui.Run(Function() Hub.Forms().Login.PasswordText.Text)
        Hub.Disconnect()
        Assert.Equal(New Object() {2, 2, 3D, True, False, False, CByte(30)}, shown)
        Assert.Equal(Sas, offered)
    End Sub

    ''' <summary>16 changed bytes go out as a package of 15 and one of 1. Depends on the automatic box closing.</summary>
    <Fact>
    Public Sub SixteenChangedBytesGoOutInPackagesOfFifteenAndOne()
        Open(Sas)
        Dim p15 = Hub.Count("set 15 parameter(s)"), p1 = Hub.Count("set 1 parameter(s)")
        Try
            ' The company name fills bytes 46-61; none of "Sample Company  " is a Z.
            Ui.Run(Sub()
                       Edit(P().DGV_3, "Co.", Sub(c) c.Text = New String("Z"c, 16))
                       P().Updatebtn.PerformClick()
                   End Sub)
            Assert.True(Ui.WaitFor(Function() Hub.Count("set 15 parameter(s)") > p15 And Hub.Count("set 1 parameter(s)") > p1), "not sent as 15 + 1")
            Assert.True(Ui.WaitFor(Function() Enumerable.Range(46, 16).All(Function(i) Ui.Form().AllParamAllLifts(0, i) = AscW("Z"c))), "not acknowledged")
            ParamUpdatedShowsAndClosesItself()
        Finally
            Leave()
        End Try
    End Sub

    <Fact>
    Public Sub ParamFileLoadedAtUserLevelKeepsTheLiftsPasswords()
        Dim file = Path.GetTempFileName()
        Open(Sas)
        Try
            Ui.Run(Sub()
                       Edit(P().DGV_3, "User Password", Sub(c) c.Text = "123456")
                       Edit(P().DGV_3, StopTime, Sub(c) CType(c, NumericUpDownEditingControl).Value = 2.5D)
                       FileOk(P().SaveFileDialog1, file)
                       P().Undobtn.PerformClick()
                   End Sub)
            Hub.Disconnect()
            Open(User)
            Dim loaded = Ui.Run(Function()
                                    FileOk(P().OpenFileDialog1, file)
                                    Return New Object() {Value(P().DGV_3, StopTime), Ui.Form().buffParam(0, 74), Ui.Form().buffParam(0, 76)}
                                End Function)
            ' The file's stopping time is taken; user password 111222 (74: 111, 76: 222) is not.
            Assert.Equal(New Object() {2.5D, CByte(111), CByte(222)}, loaded)
        Finally
            Ui.Run(Sub() P().Undobtn.PerformClick())
            Hub.Disconnect()
            IO.File.Delete(file)
        End Try
    End Sub

    ' ---------------- steps ----------------

    Private Shared Function P() As Parameters
        Return Hub.Forms().Parameters
    End Function

    ''' <summary>Connects (n lifts, stand-in options), logs in as user, then Parameters (Lift 1) through Login with password.</summary>
    Private Shared Sub Open(ByVal password As String, Optional ByVal n As Integer = 1, Optional ByVal options As String = "")
        Hub.Connect(n, options)
        Hub.Login(User)
        Assert.True(Ui.WaitFor(Function() Hub.Forms().SCADA.Visible), "no SCADA after Login")
        ' One lift: the Parameters menu itself; more: its Lift 1 item.
        Ui.Run(Sub()
                   If n = 1 Then Hub.Forms().SCADA.ParametersToolStripMenuItem.PerformClick() Else Hub.Forms().SCADA.ParametersLift1ToolStripMenuItem.PerformClick()
               End Sub)
        Hub.Login(password)
        Assert.True(Ui.WaitFor(Function() P().Visible), "no Parameters after Login")
        ' The first view holds the lift's values (HUB ID is one of the last cells filled).
        Assert.True(Ui.Run(Function() Value(P().DGV_5, "HUB ID") IsNot Nothing), "Parameters shown without the lift's values")
    End Sub

    ''' <summary>Back to the connection screen, any box closed, the stand-in stopped (its lift was changed).</summary>
    Private Shared Sub Leave()
        Ui.Run(Sub() CloseBoxes())
        Hub.Disconnect()
        Hub.Stop()
    End Sub

    Private Shared Function Row(ByVal g As DataGridView, ByVal label As String) As DataGridViewRow
        Return g.Rows.Cast(Of DataGridViewRow)().First(Function(r) label.Equals(r.Cells(0).Value))
    End Function

    Private Shared Function Value(ByVal g As DataGridView, ByVal label As String) As Object
        Return Row(g, label).Cells(1).Value
    End Function

    Private Shared Function Shown(ByVal g As DataGridView, ByVal label As String) As Boolean
        Return Row(g, label).Visible
    End Function

    ''' <summary>As the grid edits a cell: its tab, current cell, editor, the editor's value, end of edit (CellEndEdit).</summary>
    Private Shared Sub Edit(ByVal g As DataGridView, ByVal label As String, ByVal typeIn As Action(Of Control))
        Dim tab As Control = g
        While Not TypeOf tab Is TabPage
            tab = tab.Parent
        End While
        P().TabControl_Parameters.SelectedTab = CType(tab, TabPage)
        g.CurrentCell = Row(g, label).Cells(1)
        ' Grids with EditOnEnter are editing already (Mono's BeginEdit then answers False).
        If Not g.IsCurrentCellInEditMode Then g.BeginEdit(True)
        Assert.True(g.EditingControl IsNot Nothing, "no editor for " & label)
        typeIn(g.EditingControl)
        Assert.True(g.EndEdit(), "edit of " & label & " not ended")
    End Sub

    ''' <summary>What a file dialog does when the user picks path and presses OK.</summary>
    Private Shared Sub FileOk(ByVal d As FileDialog, ByVal path As String)
        d.FileName = path
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d, {New CancelEventArgs()})
    End Sub

    ''' <summary>Closes the open message boxes (on the UI thread), as a user pressing OK.</summary>
    Private Shared Sub CloseBoxes()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(b) b.GetType().Name = "MessageBoxForm").ToList()
            f.Close()
        Next
    End Sub

    Private Shared Sub ParamUpdatedShowsAndClosesItself()
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() = "Param Updated", 20), "no Param Updated")
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() Is Nothing, 10), "Param Updated did not close itself")
    End Sub
End Class
