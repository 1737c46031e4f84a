' Edits the parameters of the currently selected lift. Combo-box handlers for the grids update
' shared flags and dependent cells, then re-run the visibility, colouring and access rules. Values
' move from ConnectionForm.AllParamAllLifts (the lift's stored values) into
' ConnectionForm.buffParam (the edit buffer) and from there into the grids. Update sends only the
' buffer bytes that differ from the stored values, and Undo and Load reload from the stored
' values. Saving and loading a file moves the 1007-byte buffer through LockUnlock. Every handler
' indexes both arrays with liftNo - 1, and the buffer's first dimension has upper bound 3, so
' liftNo is expected to be 1 to 4.
Imports System.IO

Partial Public Class Parameters
    Inherits Form

    'Event raised when the user clicks on the combobox of the DRIVE_TYPE param et selects Feedback Pulse from the list
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        'If selectedIndex = 1, Feedback Pulse is selected 
        'If selectedIndex = 2, UVVS2 is selected
        Select Case DGV_1.CurrentCell.RowIndex
            ' The drive type is kept in driveType, and the re-levelling cell combocell8 is
            ' refilled with choices that match it. Its value comes from the buffered
            ' releveling_feature byte. Any index other than 1 or 2 leaves combocell8 as it was.
            Case iDrive
                driveType = combo1.SelectedIndex 'after this instruction, one of these conditions must be true
                If driveType = 1 Then
                    combocell8.Items.Clear()
                    combocell8.Items.AddRange("Always", "Selective")
                    ' Feedback Pulse offers only two items, so stored values above 1 fall back to
                    ' "Always". A stored 1 selects "Selective" and a stored 0 selects "Always".
                    If ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature) > 1 Then
                        combocell8.Value = combocell8.Items.Item(0)
                    Else
                        combocell8.Value = combocell8.Items.Item(ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature))
                    End If
                ElseIf driveType = 2 Then
                    combocell8.Items.Clear()
                    combocell8.Items.AddRange("Disabled", "DZ Based")
                    ' For UVVS2, stored values below 8 select "Disabled". Values 8 and 9 are offset by 8,
                    ' so 8 gives "Disabled", 9 gives "DZ Based" and 10 gives "10". Any other value
                    ' becomes the third item and is selected.
                    If ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature) < 8 Then
                        combocell8.Items.Add("10")
                        combocell8.Value = combocell8.Items.Item(0)
                    ElseIf ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature) < 10 Then
                        combocell8.Items.Add("10")
                        combocell8.Value = combocell8.Items.Item(ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature) - 8)
                    Else
                        ' For example, a stored 12 adds "12" as the third item and selects it, so
                        ' the out-of-range value is still shown rather than replaced.
                        combocell8.Items.Add(ConnectionForm.buffParam(ConnectionForm.liftNo - 1, releveling_feature).ToString())
                        combocell8.Value = combocell8.Items.Item(2)
                    End If
                End If
                ParametersVisibility()
            ' For each spare input, index 2 sets its Gong flag and any other index clears it.
            ' Visibility is then recomputed.
            Case iSpare1
                spare1Gong = (combo1.SelectedIndex = 2)
                ParametersVisibility()
            Case iSpare2
                spare2Gong = (combo1.SelectedIndex = 2)
                ParametersVisibility()
            Case iSpare3
                spare3Gong = (combo1.SelectedIndex = 2)
                ParametersVisibility()
            Case iSpare4
                spare4Gong = (combo1.SelectedIndex = 2)
                ParametersVisibility()
            Case iEncoder
                ' An installed encoder (index 1) makes the drive type cell in DGV_1 and the DZ
                ' cell in DGV_0 read-only, and any other index unlocks them.
                encoderInstalled = (combo1.SelectedIndex = 1)
                If encoderInstalled = True Then
                    DGV_1.Rows(iDrive).Cells(1).ReadOnly = True
                    DGV_0.Rows(iDZ).Cells(1).ReadOnly = True
                Else
                    DGV_1.Rows(iDrive).Cells(1).ReadOnly = False
                    DGV_0.Rows(iDZ).Cells(1).ReadOnly = False
                End If
                ParametersVisibility()
        End Select
        ' After any change, all six parameter grids are recoloured, along with the floor-position
        ' and DAP grids, which use a fixed count of 32 rows.
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_3, General_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        ColorDataGridView(DGV_5, Connection_ParamNbre)
        ColorDataGridView(DGV_FloorPos, 32)
        ColorDataGridView(DGV_DAP, 32)
        canSelectFirstCell = False
        ' Only NotAccessible restricts here. Any other level, MaybeAccessOrNot included, opens the
        ' parameters. ShowLiftValues treats MaybeAccessOrNot differently.
        If ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible Then
            MakeSomeNotAccessible()
        Else
            MakeThemAccessible()
        End If
    End Sub

    ''' <summary>
    ''' Handles combo edits in the site grid DGV_2 and follows the same refresh sequence as
    ''' ComboBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs)
        'if selectedIndex()=1 Then safety chain is not a APB
        'if selectedIndex()=2 Then safety chain is a APB
        Select Case DGV_2.CurrentCell.RowIndex
            Case iCollective
                collectiveIsAPB = (combo2.SelectedIndex = 2)
                ParametersVisibility()
            Case iMode
                modeIsGroup = (combo2.SelectedIndex = 1)
                ParametersVisibility()
            Case iReLeveling
                ' Re-levelling counts as present only with an encoder installed and any item other
                ' than the first chosen. The item is looked up by its text rather than by
                ' SelectedIndex. When it is present, the pre-opening cell in DGV_0 becomes
                ' read-only.
                RllExist = encoderInstalled And combo2.Items.IndexOf(combo2.Text) <> 0
                DGV_0.Rows(iPreOpening).Cells(1).ReadOnly = RllExist
                ParametersVisibility()
        End Select
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_3, General_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        ColorDataGridView(DGV_5, Connection_ParamNbre)
        ColorDataGridView(DGV_FloorPos, 32)
        ColorDataGridView(DGV_DAP, 32)
        canSelectFirstCell = False

        'make parameters accessible or not depending on the access level of the user
        If ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible Then
            MakeSomeNotAccessible()
        Else
            MakeThemAccessible()
        End If
    End Sub

    ''' <summary>
    ''' Handles combo edits in the general grid DGV_3 with the same refresh sequence.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs)
        Select Case DGV_3.CurrentCell.RowIndex
            Case iMainLanding
                ' Index 0 hides the row directly below the main landing row, and any other index
                ' shows it again.
                If combo3.SelectedIndex = 0 Then
                    DGV_3.Rows(iMainLanding + 1).Visible = False
                Else
                    DGV_3.Rows(iMainLanding + 1).Visible = True
                End If
            Case iRTCDevice
                ' Index 1 marks the RTC device as installed before visibility is recomputed.
                RTCInstalled = (combo3.SelectedIndex = 1)
                ParametersVisibility()
        End Select
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_3, General_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        ColorDataGridView(DGV_5, Connection_ParamNbre)
        ColorDataGridView(DGV_FloorPos, 32)
        ColorDataGridView(DGV_DAP, 32)
        canSelectFirstCell = False

        'make parameters accessible or not depending on the access level of the user
        If ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible Then
            MakeSomeNotAccessible()
        Else
            MakeThemAccessible()
        End If
    End Sub
    ''' <summary>
    ''' Handles the connection grid DGV_5. Unlike the other combo handlers, it recolours only DGV_5
    ''' and does not recompute visibility or access.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs)
        Select Case DGV_5.CurrentCell.RowIndex
            Case iDHCP
                ' DHCP (index 1) hides the fixed IP address, gateway and mask rows, and any other
                ' index shows them.
                DHCPConn = (combo5.SelectedIndex = 1)
                If DHCPConn = True Then
                    DGV_5.Rows(iIP_Address).Visible = False
                    DGV_5.Rows(iGateway).Visible = False
                    DGV_5.Rows(iMask).Visible = False
                Else
                    DGV_5.Rows(iIP_Address).Visible = True
                    DGV_5.Rows(iGateway).Visible = True
                    DGV_5.Rows(iMask).Visible = True
                End If
            Case iModemInstalled
                ' Index 2 means a GSM modem is installed, and only then is the phone number row
                ' shown.
                GSMModemInstalled = (combo5.SelectedIndex = 2)
                If GSMModemInstalled = True Then
                    DGV_5.Rows(iPhoneNumber).Visible = True
                Else
                    DGV_5.Rows(iPhoneNumber).Visible = False
                End If
        End Select
        ColorDataGridView(DGV_5, Connection_ParamNbre)
    End Sub
    Private Sub Parameters_FormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The loaded flag and the 32-floor minimum are set before the grids are built and filled
        ' from the lift's stored values.
        ConnectionForm.parametersFormLoaded = True
        ConnectionForm.nbreOfFloorsMin = 32
        InitializeDataGridView()
        ShowLiftValues()

        Dim pos As Point
        ' Centres myBoardAddress inside MaximumSize, less the menu and status strips. The division
        ' gives a Double that is rounded into the Point. For example, a width of 800 and a control
        ' 200 wide give (800 - 200 - 10) / 2 = 295.
        pos.X = (MaximumSize.Width - myBoardAddress.Width - 10) / 2
        pos.Y = (MaximumSize.Height + 10 - myBoardAddress.Height - MenuStrip1.Height - StatusStrip1.Height) / 2
        myBoardAddress.Location = pos
    End Sub

    Private Sub Parameters_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the whole application. The menu items navigate away with Hide
        ' instead.
        Application.Exit()
    End Sub

    Private Sub Savebtn_Click(sender As Object, e As EventArgs) Handles Savebtn.Click
        ' This only shows the dialog. The bytes are written in SaveFileDialog1_FileOk once a file
        ' name is accepted.
        SaveFileDialog1.Filter = "Parameters File (*.param)|*.param"
        SaveFileDialog1.Title = "Save a Parameters File"
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub Loadbtn_Click(sender As Object, e As EventArgs) Handles Loadbtn.Click
        ' The file is read and applied in OpenFileDialog1_FileOk after the user confirms.
        OpenFileDialog1.Filter = "Parameters File (*.param)|*.param"
        OpenFileDialog1.Title = "load a Parameters File"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub FactorySettingsbtn_Click(sender As Object, e As EventArgs) Handles FactorySettingsbtn.Click
        ' Defaults are written into the buffer first, so the grid, visibility and colour steps
        ' that follow all work from them.
        InitializeParametersDefaultValues()
        BuffParamToDGVParam()
        UpdateParamAffectingVisibility()
        ParametersVisibility()
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_3, General_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        ColorDataGridView(DGV_5, Connection_ParamNbre)
        ' If the board address cell no longer matches liftNo, the change is flagged and the new
        ' address is kept until it is sent.
        If (ConnectionForm.liftNo <> DGV_2(1, iBoardAddress).Value) Then
            ConnectionForm.boardAddressChanged = True
            newBoardAdressNotSavedYet = DGV_2(1, iBoardAddress).Value
        End If

        ' The defaults are sent to the lift at once by running the Update handler.
        Updatebtn.PerformClick()
    End Sub

    Private Sub Updatebtn_Click(sender As Object, e As EventArgs) Handles Updatebtn.Click
        Dim liftIndex As Integer = ConnectionForm.liftNo - 1
        Dim paramIndexes As New List(Of Integer)
        Dim connParamIndexes As New List(Of Integer)
        With ConnectionForm
            ' Nothing is sent for a lift that is not present. The menu then stays enabled.
            If .liftPresenceArray(liftIndex) = 0 Then Exit Sub
            ' Only the bytes that differ from the lift's stored values are sent: those below
            ' EthSettingsOffset as parameters, the Ethernet and HUB settings with their own request.
            For i = 0 To 1006
                If .buffParam(liftIndex, i) <> .AllParamAllLifts(liftIndex, i) Then
                    If i < ConnectionForm.EthSettingsOffset Then paramIndexes.Add(i) Else connParamIndexes.Add(i)
                End If
            Next
            If paramIndexes.Count > 0 Then
                ' Div counts the packages of 15 parameters including a partial last
                ' one, and Mod is the size of that partial package (0 when the last one is full).
                .indexesOfParamToSet = paramIndexes.ToArray()
                ' For example, 32 changed bytes give (32 + 14) \ 15 = 3 packages, with Mod = 2
                ' bytes in the last one. Exactly 30 give 2 packages and Mod = 0.
                .nbreOfParamToSetDiv = (paramIndexes.Count + 15 - 1) \ 15
                .nbreOfParamToSetMod = paramIndexes.Count Mod 15
                .paramToSetPackageNo = 0
                ' The flag is raised only after the index array, counts and package number are in
                ' place, because it starts the transfer using them.
                .UpdateParam(liftIndex) = True
            End If
            If connParamIndexes.Count > 0 Then
                .indexesOfConnParamToSet = connParamIndexes.ToArray()
                .nbreOfConnParamToSet = connParamIndexes.Count
                ' Connection settings are not packaged. Their indexes and count are stored, and
                ' the HUB request code is placed in SubFC(0).
                .SubFC(0) = ConnectionForm.HUB_ReqToSetConnParamSUBFC
            End If
            ' The acknowledgement code enables the menu again.
            If paramIndexes.Count + connParamIndexes.Count > 0 Then MenuStrip1.Enabled = False
        End With
    End Sub

    Private Sub Undobtn_Click(sender As Object, e As EventArgs) Handles Undobtn.Click
        ' A board address change that was not sent is dropped with the rest.
        ConnectionForm.boardAddressChanged = False
        ' Reloading from the stored values throws away every unsent edit in the grids.
        ShowLiftValues()
    End Sub

    ''' <summary>
    ''' Fills the grids from the lift's stored values, then sets their visibility, colours and access
    ''' (the form's Load and Undo).
    ''' </summary>
    Private Sub ShowLiftValues()
        ' The buffer is rebuilt from the lift's stored values before anything reads it for
        ' display.
        ApplyParametersTobuffParam(ConnectionForm.liftNo - 1)
        BuffParamToDGVParam()
        UpdateParamAffectingVisibility()
        ParametersVisibility()
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_3, General_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        ColorDataGridView(DGV_5, Connection_ParamNbre)
        ColorDataGridView(DGV_FloorPos, 32)
        ColorDataGridView(DGV_DAP, 32)

        'make parameters accessible or not depending on the access level of the user
        If ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible Or ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.MaybeAccessOrNot Then
            MakeSomeNotAccessible()
            ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible
        Else
            MakeThemAccessible()
        End If
    End Sub

    Private Sub FactorySettingsbtn_MouseEnter(sender As Object, e As EventArgs) Handles FactorySettingsbtn.MouseEnter
        ' Each button turns crimson while the pointer is over it and back to black when it leaves.
        FactorySettingsbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub FactorySettingsbtn_MouseLeave(sender As Object, e As EventArgs) Handles FactorySettingsbtn.MouseLeave
        FactorySettingsbtn.ForeColor = Color.Black
    End Sub

    Private Sub Loadbtn_MouseEnter(sender As Object, e As EventArgs) Handles Loadbtn.MouseEnter
        Loadbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Loadbtn_MouseLeave(sender As Object, e As EventArgs) Handles Loadbtn.MouseLeave
        Loadbtn.ForeColor = Color.Black
    End Sub

    Private Sub Savebtn_MouseEnter(sender As Object, e As EventArgs) Handles Savebtn.MouseEnter
        Savebtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Savebtn_MouseLeave(sender As Object, e As EventArgs) Handles Savebtn.MouseLeave
        Savebtn.ForeColor = Color.Black
    End Sub

    Private Sub Undobtn_MouseEnter(sender As Object, e As EventArgs) Handles Undobtn.MouseEnter
        Undobtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Undobtn_MouseLeave(sender As Object, e As EventArgs) Handles Undobtn.MouseLeave
        Undobtn.ForeColor = Color.Black
    End Sub

    Private Sub Updatebtn_MouseEnter(sender As Object, e As EventArgs) Handles Updatebtn.MouseEnter
        Updatebtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Updatebtn_MouseLeave(sender As Object, e As EventArgs) Handles Updatebtn.MouseLeave
        Updatebtn.ForeColor = Color.Black
    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Dim FileContentToSave() As Byte
        Dim FileName As String = SaveFileDialog1.FileName
        ' The file always holds exactly 1007 bytes, indexes 0 to 1006, copied from the current
        ' lift's buffer.
        ReDim FileContentToSave(1006)
        For i = 0 To 1006
            FileContentToSave(i) = ConnectionForm.buffParam(ConnectionForm.liftNo - 1, i)
        Next
        ' save is set before LockUnlock runs, and the file receives whatever LockUnlock leaves in
        ' the array.
        save = True
        LockUnlock(FileContentToSave)
        File.WriteAllBytes(FileName, FileContentToSave)

    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim FileContentToLoad As Byte()
        Dim FileNameToLoad As String = OpenFileDialog1.FileName
        Dim liftIndex As Object = ConnectionForm.liftNo - 1
        ' Both flags are cleared before LockUnlock runs on the raw file bytes. loaded is set again
        ' only when the file is accepted.
        save = False
        loaded = False
        Dim i As Integer
        FileContentToLoad = File.ReadAllBytes(FileNameToLoad)
        LockUnlock(FileContentToLoad)

        ' fileIsCorrupted is tested after LockUnlock has run. Files shorter than 1007 bytes are
        ' ignored, and the buffer and grids stay unchanged.
        If (fileIsCorrupted = False) AndAlso FileContentToLoad.Length >= 1007 Then 'if the file does not seem to be corrupted
            ReDim Preserve ConnectionForm.buffParam(3, FileContentToLoad.Length - 1)

            'copy file content into buffParam table
            For i = 0 To 1006
                ' Only the first 1007 bytes of the file reach the buffer, whatever its length.
                ConnectionForm.buffParam(ConnectionForm.liftNo - 1, i) = FileContentToLoad(i)
            Next


            ' The new upper bound is Length - 3, but never below 1006. For example, a 1009-byte
            ' file leaves indexes 0 to 1006.
            ReDim Preserve ConnectionForm.buffParam(3, Math.Max(1006, FileContentToLoad.Length - 3))

            ' At security level 2 or below, the file cannot change the admin or client passwords
            ' (4 bytes each) or xram_installed. The lift's stored values overwrite whatever was
            ' copied from the file.
            If ConnectionForm.securityLevel <= 2 Then
                For i = 0 To 3
                    'senha Admin
                    ConnectionForm.buffParam(liftIndex, sn_93c86 + i) = ConnectionForm.AllParamAllLifts(liftIndex, sn_93c86 + i)
                    'senha Client
                    ConnectionForm.buffParam(liftIndex, client_password + i) = ConnectionForm.AllParamAllLifts(liftIndex, client_password + i)
                Next
                ConnectionForm.buffParam(liftIndex, xram_installed) = ConnectionForm.AllParamAllLifts(liftIndex, xram_installed)
            End If
            ' Level 1 additionally keeps the stored user password, lock_feature, total_days,
            ' count_hours and bytes 70 and 72.
            If ConnectionForm.securityLevel = 1 Then
                For i = 0 To 3
                    ConnectionForm.buffParam(liftIndex, user_password + i) = ConnectionForm.AllParamAllLifts(liftIndex, user_password + i)
                Next
                ConnectionForm.buffParam(liftIndex, lock_feature) = ConnectionForm.AllParamAllLifts(liftIndex, lock_feature)
                ConnectionForm.buffParam(liftIndex, total_days) = ConnectionForm.AllParamAllLifts(liftIndex, total_days)
                ConnectionForm.buffParam(liftIndex, 72) = ConnectionForm.AllParamAllLifts(liftIndex, 72)
                ConnectionForm.buffParam(liftIndex, count_hours) = ConnectionForm.AllParamAllLifts(liftIndex, count_hours)
                ConnectionForm.buffParam(liftIndex, 70) = ConnectionForm.AllParamAllLifts(liftIndex, 70)
            End If
            ' loaded is set before the second LockUnlock call, and ConnectionForm is told that the
            ' buffer came from a file.
            loaded = True
            ConnectionForm.paramFromLoadParameters = True
            LockUnlock(FileContentToLoad)
            ' The grids are refreshed from the merged buffer, and the access rules are then
            ' applied in the same way as in the combo handlers.
            BuffParamToDGVParam()
            UpdateParamAffectingVisibility()
            ParametersVisibility()
            ColorDataGridView(DGV_0, Door_ParamNbre)
            ColorDataGridView(DGV_1, Drive_ParamNbre)
            ColorDataGridView(DGV_2, Site_ParamNbre)
            ColorDataGridView(DGV_3, General_ParamNbre)
            ColorDataGridView(DGV_4, DAP_ParamNbre)
            ColorDataGridView(DGV_5, Connection_ParamNbre)
            ColorDataGridView(DGV_FloorPos, 32)
            ColorDataGridView(DGV_DAP, 32)
            If ConnectionForm.AccessibilityOfSomeParam(liftIndex) = ConnectionForm.NotAccessible Then
                MakeSomeNotAccessible()
            Else
                MakeThemAccessible()
            End If
            ' A file from another board address marks the address as changed, in the same way as
            ' the factory settings do.
            If (ConnectionForm.liftNo <> DGV_2(1, iBoardAddress).Value) Then
                ConnectionForm.boardAddressChanged = True
                newBoardAdressNotSavedYet = DGV_2(1, iBoardAddress).Value
            End If
        End If

    End Sub

    Private Sub ConnectionToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ConnectionToolStripMenuItem1.Click
        ' Pending edits are discarded through Undo before leaving, and the form is only hidden, so
        ' it can be shown again.
        Undobtn.PerformClick()
        ConnectionForm.Show()
        Me.Hide()
        ConnectionForm.nowInParamForm = False
    End Sub

    Private Sub LiftsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiftsToolStripMenuItem.Click
        Undobtn.PerformClick()
        SCADA.Show()
        Me.Hide()
        ConnectionForm.nowInParamForm = False
    End Sub

    Private Sub ParametersLift1ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ParametersLift1ToolStripMenuItem1.Click
        ' Choosing the lift already shown does nothing. Otherwise the target lift is stored in
        ' preLiftNo and Login is shown. liftNo itself is not changed here.
        If ConnectionForm.liftNo <> 1 Then
            ConnectionForm.preLiftNo = 1
            ConnectionForm.currentForm = ConnectionForm.ParametersF
            recommendedSelection()
            Login.Show()
        End If
    End Sub

    Private Sub ParametersLift2ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ParametersLift2ToolStripMenuItem1.Click
        ' Same as lift 1, for lift 2.
        If ConnectionForm.liftNo <> 2 Then
            ConnectionForm.preLiftNo = 2
            ConnectionForm.currentForm = ConnectionForm.ParametersF
            recommendedSelection()
            Login.Show()
        End If
    End Sub

    Private Sub ParametersLift3ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ParametersLift3ToolStripMenuItem1.Click
        ' Same as lift 1, for lift 3.
        If ConnectionForm.liftNo <> 3 Then
            ConnectionForm.preLiftNo = 3
            ConnectionForm.currentForm = ConnectionForm.ParametersF
            recommendedSelection()
            Login.Show()
        End If
    End Sub

    Private Sub ParametersLift4ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ParametersLift4ToolStripMenuItem1.Click
        ' Same as lift 1, for lift 4.
        If ConnectionForm.liftNo <> 4 Then
            ConnectionForm.preLiftNo = 4
            ConnectionForm.currentForm = ConnectionForm.ParametersF
            recommendedSelection()
            Login.Show()
        End If
    End Sub

End Class
