''' <summary>
''' Checks a numeric password against the passwords held on ConnectionForm, sets ConnectionForm's
''' security level, and on closing moves the user to the next window. The mode depends on
''' ConnectionForm.currentForm. When it equals ConnectionF, a password of any present lift, or
''' SASPass, grants UserLevel, and closing shows SCADA. Otherwise only the selected lift's two
''' passwords and SASPass are accepted, giving user, client or SAS level, and closing refreshes and
''' shows Parameters. The ok field carries the result from OKbtn_Click to Login_FormClosing, which
''' acts only when it is True.
''' </summary>
Public Class Login
    ''' <summary>
    ''' Receives the parsed number in PasswordText_TextChanged; only whether the parse succeeds
    ''' decides anything.
    ''' </summary>
    Dim pass As UInteger
    Dim passw As String
    ''' <summary>
    ''' Written by OKbtn_Click and read by Login_FormClosing to decide whether to move on to SCADA
    ''' or Parameters.
    ''' </summary>
    Dim ok = False
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Command : Validation button click
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub OKbtn_Click(sender As System.Object, e As System.EventArgs) Handles OKbtn.Click


        With ConnectionForm
            ' Zero-based index of the selected lift: liftNo 2 gives index 1, whose passwords sit
            ' at ArrayOfPasswords(2) and ArrayOfPasswords(3).
            Dim pres_Selected_liftNo As Object = .liftNo - 1
            ' Reset so a result left from an earlier attempt cannot count for this one.
            ok = False
            passw = PasswordText.Text 'Password entered in the textbox by the user
            If .currentForm = ConnectionForm.ConnectionF Then
                ' Passwords are stored two per lift, at 2*liftIndex and 2*liftIndex+1. Only lifts
                ' whose liftPresenceArray entry is 1 are compared, and SASPass is tested inside
                ' that check, so it is accepted only when at least one lift is present.
                For liftIndex As Integer = 0 To 3
                    If .liftPresenceArray(liftIndex) = 1 Then
                        If (passw = .ArrayOfPasswords(2 * liftIndex) Or passw = .ArrayOfPasswords((2 * liftIndex) + 1)) Or passw = .SASPass Then
                            ok = True
                            ' In this mode every match, including SASPass, gives UserLevel.
                            .securityLevel = ConnectionForm.UserLevel
                            Exit For
                        End If
                    End If
                    If ok Then Exit For
                Next
            Else
                ' Cleared first so a failed attempt leaves no level from a previous login.
                .securityLevel = Nothing
                ' Select Case takes the first matching Case, so SASPass wins over a lift password
                ' equal to it. For liftNo 3, index 2 compares the client password at
                ' ArrayOfPasswords(4), then the user password at ArrayOfPasswords(5).
                Select Case passw
                    Case .SASPass
                        .securityLevel = ConnectionForm.SASlevel
                        ok = True
                    Case .ArrayOfPasswords(2 * pres_Selected_liftNo)
                        .securityLevel = ConnectionForm.ClientLevel
                        ok = True
                    Case .ArrayOfPasswords((2 * pres_Selected_liftNo) + 1)
                        .securityLevel = ConnectionForm.UserLevel
                        ok = True
                End Select
                ' Kept so Login_Load can prefill it when remember is checked; Login_FormClosing
                ' clears it if the box is unchecked.
                If ok Then .loginPassword = passw
            End If
            If Not ok Then
                ' The title names the lift only when more than one lift is present; adding 1 turns
                ' the index back into the 1-based lift number.
                ConnectionForm.ShowAutomaticMsgBox("Invalid Password !!! Try again !", vbExclamation, IIf(ConnectionForm.nbreOfPresentLifts > 1, "Lift " + (pres_Selected_liftNo + 1).ToString, "Lift"))
                ' The form stays open so the user can retype.
                PasswordText.Text = ""
            Else
                ' Closing raises Login_FormClosing, which reads ok to route the user.
                Me.Close()
            End If
        End With


    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Command : Cancelation button click
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Cancelbtn_Click(sender As System.Object, e As System.EventArgs) Handles Cancelbtn.Click


        ' Closes without validating; ok is still False, so Login_FormClosing only re-enables
        ' Disconnect in ConnectionF mode.
        Me.Close()


    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Control of the data entered in the password textbox
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PasswordText_TextChanged(sender As System.Object, e As System.EventArgs) Handles PasswordText.TextChanged


        ' Any text that does not parse as a UInteger clears the whole box, so one wrong keystroke
        ' erases the entry. This includes a value above 4294967295, such as 4294967296.
        If Not UInteger.TryParse(PasswordText.Text, pass) Then PasswordText.Text = ""


    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Login window Load
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Login_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        If ConnectionForm.currentForm = ConnectionForm.ConnectionF Then
            ' Disabled while this window is open; Login_FormClosing enables it again in this mode,
            ' whatever the result.
            ConnectionForm.btnDisconnect.Enabled = False
            ' Remembering the password is offered only outside ConnectionF mode.
            PasswordCheckBox.Visible = False
            Me.Text = "Login"
        Else
            Me.Text = "Login " + IIf(ConnectionForm.nbreOfPresentLifts > 1, "Lift " + ConnectionForm.liftNo.ToString, "")
            ' Setting Checked raises PasswordCheckBox_CheckedChanged. Setting Text raises
            ' PasswordText_TextChanged, which clears a stored value that does not parse.
            If ConnectionForm.rememberPasswordChecked Then
                PasswordCheckBox.Checked = True
                PasswordText.Text = ConnectionForm.loginPassword
            End If
            PasswordCheckBox.Visible = True
        End If
        ' Focus lets the user type and press Enter at once, which PasswordText_KeyPress turns into
        ' an OK click.
        PasswordText.Select()

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Login window closing
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Login_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing


        With ConnectionForm
            If .currentForm = ConnectionForm.ConnectionF Then
                If ok Then 'Ok button has been pressed and passwords have been validated
                    SCADA.Show()
                    ConnectionForm.Hide()
                End If

                ConnectionForm.btnDisconnect.Enabled = True

            Else
                If ok Then 'Ok button has been pressed and passwords have been validated

                    ' An unchecked box after a successful login forgets the stored password and
                    ' the remember flag.
                    If Not PasswordCheckBox.Checked Then
                        .loginPassword = ""
                        ConnectionForm.rememberPasswordChecked = False
                    End If
                    ' When Parameters is already open, liftNo is taken back from preLiftNo before
                    ' the grids are refreshed for it.
                    If ConnectionForm.nowInParamForm Then ConnectionForm.liftNo = ConnectionForm.preLiftNo
                    If ConnectionForm.nbreOfPresentLifts > 1 Then
                        Parameters.myBoardAddress.Text = "Lift " + ConnectionForm.liftNo.ToString + " parameters"
                    Else
                        Parameters.myBoardAddress.Text = "Lift Parameters"
                    End If
                    If ConnectionForm.parametersFormLoaded Then
                        ' Pending offsets: four values go into row liftNo-1, columns DownOffset to
                        ' DownOffset+3. The flag is then cleared so they are applied only once.
                        If ConnectionForm.offsetAppliedToApply Then
                            For j As Integer = 0 To 3
                                ConnectionForm.AllParamAllLifts(ConnectionForm.liftNo - 1, Parameters.DownOffset + j) = ConnectionForm.tempOffsetApplied_Array(j)
                            Next
                            ConnectionForm.offsetAppliedToApply = False
                        End If

                        ' The lift index is zero-based, as in AllParamAllLifts above.
                        Parameters.ApplyParametersTobuffParam(ConnectionForm.liftNo - 1)
                        Parameters.BuffParamToDGVParam()
                        Parameters.UpdateParamAffectingVisibility()
                        Parameters.ParametersVisibility()

                        Parameters.ColorDataGridView(Parameters.DGV_0, Parameters.Door_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_1, Parameters.Drive_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_2, Parameters.Site_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_3, Parameters.General_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_4, Parameters.DAP_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_5, Parameters.Connection_ParamNbre)
                        Parameters.ColorDataGridView(Parameters.DGV_DAP, 32)

                        With ConnectionForm
                            Parameters.canSelectFirstCell = True
                            ' A lift marked NotAccessible gets some parameters locked; any other
                            ' value unlocks them.
                            If .AccessibilityOfSomeParam(.liftNo - 1) = ConnectionForm.NotAccessible Then Parameters.MakeSomeNotAccessible() Else Parameters.MakeThemAccessible()
                        End With
                    End If
                    Parameters.Show()
                    ' Setting this lets later logins in this mode restore liftNo from preLiftNo.
                    ConnectionForm.nowInParamForm = True
                    SCADA.Hide()
                    ConnectionForm.Hide()
                End If
            End If
        End With

    End Sub

    Private Sub PasswordCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PasswordCheckBox.CheckedChanged

        ' The shared flag changes at once, so toggling the box and then cancelling still changes
        ' it.
        If PasswordCheckBox.Checked Then
            ConnectionForm.rememberPasswordChecked = True
        Else
            ConnectionForm.rememberPasswordChecked = False
        End If

    End Sub

    Private Sub PasswordText_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordText.KeyPress

        ' Enter runs the same validation as clicking OK.
        If e.KeyChar = vbCr Then
            OKbtn.PerformClick()
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Local buttons : mouse Enter
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub OKbtn_MouseEnter(sender As Object, e As System.EventArgs) Handles OKbtn.MouseEnter
        ' Highlights the button while hovered; MouseLeave sets it back to black.
        Me.OKbtn.ForeColor = Color.Crimson
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Local buttons : mouse Leave
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub OKbtn_MouseLeave(sender As Object, e As System.EventArgs) Handles OKbtn.MouseLeave
        Me.OKbtn.ForeColor = Color.Black
    End Sub
    Private Sub Cancelbtn_MouseEnter(sender As Object, e As System.EventArgs) Handles Cancelbtn.MouseEnter
        Me.Cancelbtn.ForeColor = Color.Crimson
    End Sub
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    '                               Local buttons : mouse Leave
    '----------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Cancelbtn_MouseLeave(sender As Object, e As System.EventArgs) Handles Cancelbtn.MouseLeave
        Me.Cancelbtn.ForeColor = Color.Black
    End Sub
End Class
