' Event handlers for the parameter grids on this form. They check text while the user types in a
' grid's editing control, write the result to the shared flags correct or conCorrect, and turn
' invalid text red. When the edit ends, invalid values are replaced with fixed defaults and the
' grid is copied into the parameter buffer with DGVparamToBuffParam. Each CellEndEdit handler
' reads the flag left by the last TextChanged handler, so validation must run before the edit
' ends. Selection changes in grid 0 update door state, recolour every grid and reapply per-lift
' accessibility.
Option Explicit On
Option Infer Off
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------

    'Main Landing information 'data grid 3

    'Security and passwords 'data grid 3

    'Operations 'data grid 2

    'Doors 'data grid 0

    'Hardware 'data grid 3

    'Connection data grid 5

    Private Sub DGV_3_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_3.CellEndEdit
        ' During CellEndEdit the current cell is still the one just edited, so its row selects the
        ' branch below.
        Dim rowIndex As Integer = DGV_3.CurrentCell.RowIndex()
        'this is to change the color of parameters when is 0100 from 1 auto dis
        If combo3 IsNot Nothing Then
            ' Text such as "none" fails to parse and leaves parsedValue at 0. The branches below then
            ' use Items(0) instead of parsedValue.
            Integer.TryParse(combo3.Text, parsedValue)
        End If
        Select Case rowIndex
            Case iMainLanding
                ' An invalid entry or any accepted non-numeric entry shows Items(0) and hides the
                ' go-to-office row beneath it.
                If ((Not correct) Or (correct And Not Integer.TryParse(combo3.Text, parsedValue))) Then   '1 auto disabled
                    combocell4.Value = combocell4.Items(0)
                    DGV_3.Rows(iMainLanding + 1).Visible = False
                Else
                    ' The typed number becomes the combo cell's second item so the cell can
                    ' display it. For example, 12 sets Items(1) to 12, selects it and shows the
                    ' go-to-office row.
                    combocell4.Items(1) = parsedValue
                    combocell4.Value = parsedValue
                    If combocell4.Value = combocell4.Items(1) Then
                        DGV_3.Rows(iMainLanding + 1).Visible = True
                    End If
                End If
                ' Recolouring comes after the visibility change, so the colours match the rows now
                ' shown.
                ColorDataGridView(Me.DGV_3, General_ParamNbre)
            Case iMainLanding + 1
                If correct Then
                    ' Rebuilds the text from the current lift's minute and second entries that
                    ' TextBox3_TextChanged parsed, padding seconds below 10. For example, minute 2
                    ' and second 5 give "2 : 05".
                    DGV_3.CurrentCell.Value = minute(ConnectionForm.liftNo - 1) & " : " & IIf(second(ConnectionForm.liftNo - 1) <= 9, "0", "") & second(ConnectionForm.liftNo - 1)
                Else
                    ' A rejected time is reset to ten seconds, the shortest time the validator
                    ' accepts.
                    DGV_3.CurrentCell.Value = "0 : 10"
                End If
            Case iMaxCntOfErr
                ' Being correct but not numeric here means one of the accepted "none" prefixes was
                ' typed, which maps to the first item.
                If (correct And Not Integer.TryParse(combo3.Text, parsedValue)) Then 'no entry
                    combocell12.Value = combocell12.Items(0)
                Else
                    If (Not correct) Then
                        ' An invalid count falls back to 10.
                        parsedValue = 10
                    End If
                    ' As for main landing, Items(1) holds whatever number is shown, so a fallback
                    ' value also becomes selectable.
                    combocell12.Items(1) = parsedValue
                    combocell12.Value = parsedValue
                End If
            Case iCarJammedDelay
                ' Being correct but not numeric here means a "dis" prefix, which selects the first
                ' item.
                If (correct And Not Integer.TryParse(combo3.Text, parsedValue)) Then   '1 auto disabled
                    combocell13.Value = combocell13.Items(0)
                Else
                    If (Not correct) Then
                        ' An invalid delay falls back to 25.
                        parsedValue = 25
                    End If
                    combocell13.Items(1) = parsedValue
                    combocell13.Value = parsedValue
                End If
            Case iClientPass, iUserPass
                If (Not correct) Then
                    ' A password with the wrong length or non-digit text is replaced by six zeros.
                    DGV_3.CurrentCell.Value = "000000"
                End If
            Case isn_93c86
                If (Not correct) Then
                    ' The serial field uses five digits, matching the length checked in
                    ' TextBox3_TextChanged.
                    DGV_3.CurrentCell.Value = "00000"
                End If
            Case iCompanyName
                ' Only an emptied company name is restored. The default depends on
                ' ConnectionForm.MZ_Version.
                If DGV_3.Item(1, iCompanyName).Value = Nothing Then
                    DGV_3.Item(1, iCompanyName).Value = IIf(ConnectionForm.MZ_Version = 1, "Northbay Lifts", "Harbor Elevator Co.")
                End If
        End Select
        'I convert the DGV in Buffer
        DGVparamToBuffParam()
    End Sub
    Private Sub DGV_4_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_4.CellEnter


    End Sub
    Private Sub DGV_4_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV_4.EditingControlShowing
        ' Gives the cell being edited a light blue background, as the other grids do.
        e.CellStyle.BackColor = Color.LightSkyBlue

    End Sub
    Private Sub DGV_4_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_4.CellEndEdit

        ' The grid is written to the buffer and then read back, so grid 4 immediately shows the
        ' buffer's version of the edited values.
        DGVparamToBuffParam()
        BuffParamToDGVParam()
    End Sub
    '***************************************************************************************************************** 
    Private Sub DGV_FloorPos_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV_FloorPos.EditingControlShowing
        e.CellStyle.BackColor = Color.LightSkyBlue

    End Sub
    Private Sub DGV_FloorPos_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_FloorPos.CellEndEdit
        ' Marks floor positions as changed on ConnectionForm before the grid is copied to the
        ' buffer.
        ConnectionForm.floorPositionUpdated = True
        DGVparamToBuffParam()

    End Sub
    ''' <summary>
    ''' Sets up the editing control for each row of grid 5 and attaches the validator that sets
    ''' conCorrect.
    ''' </summary>
    Private Sub DGV_5_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGV_5.EditingControlShowing
        Dim rowIndex As Integer
        rowIndex = DGV_5.CurrentCell.RowIndex
        Select Case rowIndex
            Case iHub_ID  'iHub_ID
                textbo5 = CType(e.Control, TextBox)
                ' Six characters matches the exact length TextBox5_TextChanged requires for a hub
                ' ID.
                textbo5.MaxLength = 6
                If textbo5 IsNot Nothing Then
                    ' DataGridView reuses editing controls, so the handler is removed before being
                    ' added to keep it attached only once.
                    RemoveHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                    AddHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                End If

            Case iIP_Address, iGateway, iMask
                textbo5 = CType(e.Control, TextBox)
                ' Fifteen characters fits the longest dotted IPv4 address, such as
                ' 255.255.255.255.
                textbo5.MaxLength = 15
                If textbo5 IsNot Nothing Then
                    RemoveHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                    AddHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                End If
            Case iPhoneNumber   'iPhoneNumber
                textbo5 = CType(e.Control, TextBox)
                ' Eighteen digits always fit in the Long used to check the phone number.
                textbo5.MaxLength = 18
                If textbo5 IsNot Nothing Then
                    RemoveHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                    AddHandler textbo5.TextChanged, AddressOf TextBox5_TextChanged
                End If

            Case iDHCP, iModemInstalled
                ' The DHCP and modem rows edit through a ComboBox, so they get a selection handler
                ' instead of a text validator.
                combo5 = CType(e.Control, ComboBox)
                If combo5 IsNot Nothing Then
                    RemoveHandler combo5.SelectedIndexChanged, AddressOf ComboBox5_SelectedIndexChanged
                    AddHandler combo5.SelectedIndexChanged, AddressOf ComboBox5_SelectedIndexChanged
                End If
        End Select

        e.CellStyle.BackColor = Color.LightSkyBlue
    End Sub
    Private Sub DGV_5_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_5.CellLeave
        ' Sets the shared canSelectFirstCell flag whenever a cell in grid 5 loses focus.
        ' ComboBox0_SelectedIndexChanged clears the same flag.
        canSelectFirstCell = True
    End Sub

    Private Sub DGV_5_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_5.CellEndEdit
        ' Each row falls back to a fixed default when the last validation set conCorrect to False.
        Select Case DGV_5.CurrentCell.RowIndex
            Case iHub_ID
                If (Not conCorrect) Then
                    DGV_5.CurrentCell.Value = "HUB001"
                End If
            Case iIP_Address
                If (Not conCorrect) Then
                    DGV_5.CurrentCell.Value = "0.0.0.0"
                End If

            Case iGateway
                If (Not conCorrect) Then
                    DGV_5.CurrentCell.Value = "0.0.0.0"
                End If
            Case iMask
                If (Not conCorrect) Then
                    DGV_5.CurrentCell.Value = "0.0.0.0"
                End If
            Case iPhoneNumber 'phone number
                If Not conCorrect Then
                    ' The default phone number depends on ConnectionForm.MZ_Version, as the
                    ' company name does.
                    DGV_5.CurrentCell.Value = IIf(ConnectionForm.MZ_Version = 1, "301234567890", "9611234567")
                End If
        End Select
        DGVparamToBuffParam()
    End Sub

    ''' <summary>
    ''' Validates the text typed in grid 3's text cells, sets correct, and updates the buffer only
    ''' while the text is valid.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        correct = True
        Dim var As Integer
        Dim s As String
        s = textbo3.Text
        ' Only column 1, the value column, is validated. Text in other columns leaves correct
        ' True.
        If DGV_3.CurrentCell.ColumnIndex = 1 Then
            correct = True
            Select Case DGV_3.CurrentCell.RowIndex
                Case iMainLanding + 1 'go to office

                    Dim timeParts() As String
                    ' Either a comma or a colon separates minutes from seconds. For example,
                    ' "1,30" and "1:30" both give two parts.
                    timeParts = s.Split(","c, ":"c)
                    If (timeParts.Length) <> 2 Then
                        correct = False
                    Else
                        ' TryParse writes straight into the current lift's minute and second
                        ' entries on each keystroke. liftNo is 1-based, hence the minus one.
                        ' Because And does not short-circuit, both parts are always parsed.
                        If Integer.TryParse(timeParts(0), minute(ConnectionForm.liftNo - 1)) And Integer.TryParse(timeParts(1), second(ConnectionForm.liftNo - 1)) Then
                            If minute(ConnectionForm.liftNo - 1) >= 0 And minute(ConnectionForm.liftNo - 1) <= 9 And second(ConnectionForm.liftNo - 1) >= 0 And second(ConnectionForm.liftNo - 1) <= 59 Then
                                ' The allowed range is 0:10 to 9:59. For example, "0:05" is
                                ' rejected, while "0:10" and "9:59" pass.
                                If minute(ConnectionForm.liftNo - 1) = 0 And second(ConnectionForm.liftNo - 1) < 10 Then
                                    correct = False
                                End If
                            Else
                                correct = False
                            End If
                        Else
                            correct = False
                        End If

                    End If

                Case iClientPass, iUserPass, isn_93c86
                    ' var first holds the required length: 5 for the serial field and 6 for the
                    ' passwords. It is then reused as the TryParse target.
                    var = If(DGV_3.CurrentCell.RowIndex = isn_93c86, 5, 6)
                    If (s <> "") Then
                        If (s.Length <> var) Then
                            correct = False
                        Else
                            ' The text must also be numeric. For example, "12a456" has the right
                            ' length but fails here.
                            If (Not Integer.TryParse(s, var)) Then
                                correct = False
                            End If
                        End If
                    Else
                        correct = False

                    End If


            End Select
            'The color code of the first columth of datagridview 3
            textbo3.ForeColor = IIf(correct, Color.Black, Color.Red)
            'End of the code
            If correct Then
                'COnverting  the datagridview in the buffer
                DGVparamToBuffParam()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates grid 5's text cells and sets conCorrect, which DGV_5_CellEndEdit uses to decide
    ''' whether to restore a default.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        conCorrect = True
        Dim iHub As Long
        Dim s As String
        s = textbo5.Text
        If DGV_5.CurrentCell.ColumnIndex = 1 Then
            conCorrect = True
            Select Case DGV_5.CurrentCell.RowIndex
                Case iIP_Address, iGateway, iMask 'ip_address m_ip_address, m_gateway, m_netmask,
                    ' Address, gateway and mask are all checked by ConnectionForm.IP_Verifying.
                    conCorrect = ConnectionForm.IP_Verifying(s)

                Case iHub_ID 'HUB ID
                    If (s <> "") Then
                        ' Any six characters are accepted for a hub ID; only the length is
                        ' checked.
                        If (s.Length <> 6) Then
                            conCorrect = False
                        Else
                            conCorrect = True
                        End If

                    Else
                        conCorrect = False
                    End If
                Case iPhoneNumber 'phone number
                    If s <> "" Then
                        If Not Long.TryParse(s, iHub) Then
                            ' Non-numeric phone text is cleared. Setting Text raises TextChanged
                            ' again, and the empty string then sets conCorrect to False.
                            textbo5.Text = ""

                        Else
                            conCorrect = True
                        End If

                    Else
                        conCorrect = False
                    End If

            End Select
            'The color code of the first columth of datagridview 5
            textbo5.ForeColor = IIf(conCorrect, Color.Black, Color.Red)
            'End of the code
        End If
    End Sub
    ''' <summary>
    ''' Accepts 5 to 99 for the auto door operation row, or a case-insensitive prefix of "dis".
    ''' Other rows of grid 0 are always marked correct.
    ''' </summary>
    Private Sub ComboBox0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim minValue, maxValue As Integer
        correct = True
        Dim s As String
        s = combo0.Text
        If DGV_0.CurrentCell.RowIndex = iAutodoorOperation Then 'Auto door operation
            minValue = 5
            maxValue = 99

            If s <> "" Then
                If Integer.TryParse(s, parsedValue) Then
                    If parsedValue < minValue Or parsedValue > maxValue Then
                        correct = False
                    End If
                Else
                    s = s.ToLower
                    ' Only the first three letters are accepted, so "disa" is rejected here
                    ' although it is accepted for re-leveling.
                    If s <> "d" And s <> "di" And s <> "dis" Then
                        correct = False
                    End If
                End If
            Else
                correct = False
            End If
        End If
        'The color code of the first columth of datagridview 0
        combo0.ForeColor = IIf(correct, Color.Black, Color.Red)
        'End of the code


    End Sub
    ''' <summary>
    ''' Accepts 10 to 100, or any prefix of "disabled" or "dz based".
    ''' </summary>
    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        correct = True
        Dim lowerText As String
        Dim str As String
        str = combo2.Text
        ' Other rows of grid 2 leave correct True and the text black.
        If DGV_2.CurrentCell.RowIndex = iReLeveling Then 'ReLeveling (m_activ_ml - m_relevel = disabled)
            If str <> "" Then
                If Integer.TryParse(str, parsedValue) Then

                    If parsedValue < 10 Or parsedValue > 100 Then
                        correct = False
                    End If

                Else
                    lowerText = str.ToLower
                    If lowerText <> "d" And lowerText <> "di" And lowerText <> "dis" And lowerText <> "disa" And lowerText <> "disab" And lowerText <> "disabl" _
                        And lowerText <> "disable" And lowerText <> "disabled" And lowerText <> "dz" And lowerText <> "dz " _
                        And lowerText <> "dz b" And lowerText <> "dz ba" And lowerText <> "dz bas" And lowerText <> "dz base" And lowerText <> "dz based" Then
                        correct = False
                    End If

                End If

            Else
                correct = False
            End If
        End If

        'The color code of the first columth of datagridview 2
        combo2.ForeColor = IIf(correct, Color.Black, Color.Red)
        'End of the code

    End Sub
    ''' <summary>
    ''' Validates the typed combo text for grid 3's numeric rows. The correct flag it sets is later
    ''' read by DGV_3_CellEndEdit.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        correct = True
        Dim minValue, maxValue As Integer
        Dim s As String
        s = combo3.Text
        ' Main landing allows 0 to 31 and the error count allows 1 to 99. Both also accept a
        ' case-insensitive prefix of "none".
        If DGV_3.CurrentCell.RowIndex = iMainLanding Or DGV_3.CurrentCell.RowIndex = iMaxCntOfErr Then
            If DGV_3.CurrentCell.RowIndex = iMainLanding Then ' main landing = 1(default)
                minValue = 0
                maxValue = 31
            Else
                minValue = 1
                maxValue = 99
            End If
            If s <> "" Then
                If Integer.TryParse(s, parsedValue) Then
                    If parsedValue < minValue Or parsedValue > maxValue Then
                        correct = False
                    End If
                Else
                    s = s.ToLower
                    If s <> "n" And s <> "no" And s <> "non" And s <> "none" Then
                        correct = False
                    End If
                End If
            Else
                correct = False
            End If
        ElseIf DGV_3.CurrentCell.RowIndex = iCarJammedDelay Then 'Car jammed detection delay (60s)
            ' The car jammed delay allows 5 to 99 or a prefix of "dis". For example, "4" and
            ' "disa" are both rejected.
            minValue = 5
            maxValue = 99
            If s <> "" Then
                If Integer.TryParse(s, parsedValue) Then
                    If parsedValue < minValue Or parsedValue > maxValue Then
                        correct = False
                    End If
                Else
                    s = s.ToLower
                    If s <> "d" And s <> "di" And s <> "dis" Then
                        correct = False
                    End If
                End If
            Else
                correct = False
            End If
        End If
        'The color code of the first columth of datagridview 3
        combo3.ForeColor = IIf(correct, Color.Black, Color.Red)
        'End of the code

    End Sub

    ''' <summary>
    ''' Reacts to a selection in grid 0's combo cells. Choices that change which parameters apply
    ''' recompute visibility, and every grid is recoloured afterwards.
    ''' </summary>
    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case DGV_0.CurrentCell.RowIndex()
            Case iDoorType  'doorType Description

                ' The selected index is stored as the door type, so the order of the combo items
                ' defines the type values.
                doorType = combo0.SelectedIndex
                ParametersVisibility()

            Case iDZ    'door zone
                ' Index 1 means a door zone is installed. Any other index means none.
                dZInstalled = (combo0.SelectedIndex = 1)
                ParametersVisibility()

            Case iPreOpening 'pre-opening
                DoorPreOpening = (combo0.SelectedIndex = 1)
                ' Re-leveling becomes read-only only when pre-opening is selected and an encoder
                ' is installed.
                DGV_2.Rows(iReLeveling).Cells(1).ReadOnly = DoorPreOpening And encoderInstalled

        End Select


        ' Every grid is recoloured, not only grid 0, because a change here can affect which
        ' parameters are visible elsewhere.
        ColorDataGridView(Me.DGV_0, Door_ParamNbre)
        ColorDataGridView(Me.DGV_1, Drive_ParamNbre)
        ColorDataGridView(Me.DGV_2, Site_ParamNbre)
        ColorDataGridView(Me.DGV_3, General_ParamNbre)
        ColorDataGridView(Me.DGV_4, DAP_ParamNbre)
        ColorDataGridView(Me.DGV_5, Connection_ParamNbre)
        ' The floor position and DAP grids are coloured with a fixed count of 32 rather than a
        ' named constant.
        ColorDataGridView(Me.DGV_FloorPos, 32)
        ColorDataGridView(Me.DGV_DAP, 32)

        canSelectFirstCell = False
        ' Accessibility is looked up for the current lift, index liftNo minus one, and applied
        ' again after the visibility changes above.
        If ConnectionForm.AccessibilityOfSomeParam(ConnectionForm.liftNo - 1) = ConnectionForm.NotAccessible Then
            MakeSomeNotAccessible()
        Else
            MakeThemAccessible()
        End If

    End Sub


End Class
