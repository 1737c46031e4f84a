' Decides which parameter rows in the form's grids are shown, editable or greyed for the connected
' lift. UpdateParamAffectingVisibility reads the chosen entries of several combo cells into shared
' fields: drive and door type indexes plus boolean flags. ParametersVisibility reads those fields,
' the security level and the controller versions on ConnectionForm to set row visibility and
' read-only state across DGV_0 to DGV_5, and to add or remove the DAP tab page. ColorDataGridView
' repaints alternating row colors and greys the rows locked by the encoder-related flags.
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Turns the current combo selections into the fields that ParametersVisibility and
    ''' ColorDataGridView branch on; it changes no row itself, so the grids reflect new selections
    ''' only after both methods run.
    ''' </summary>
    Sub UpdateParamAffectingVisibility()
        '******* Get the value of DriveType For parameters display annd color *********
        driveType = combocell30.Items.IndexOf(Me.combocell30.Value)
        doorType = combocell17.Items.IndexOf(combocell17.Value)


        '******* Get the the value of DZinstalled in order to get Pre-opening Variable Visibility *********
        dZInstalled = (combocell21.Value = combocell21.Items(1))
        ' Each flag is true only when the cell holds that one specific list entry; Items(n) throws
        ' if the list has fewer than n+1 entries, and with no Try in this method the exception
        ' reaches the caller.
        collectiveIsAPB = (combocell24.Value = combocell24.Items(2))
        modeIsGroup = (combocell29.Value = combocell29.Items(1))
        spare1Gong = (combocell33.Value = combocell33.Items(2))
        spare2Gong = (combocell34.Value = combocell34.Items(2))

        ' The encoder flag, the spare 3 and 4 gong flags, RllExist and DoorPreOpening are
        ' refreshed only on EvdelinVersion 4. On other versions they keep whatever value they
        ' last had. liftNo is 1-based, hence the -1.
        If ConnectionForm.EvdelinVersion(ConnectionForm.liftNo - 1) = 4 Then
            encoderInstalled = (combocell26.Value = combocell26.Items(1))
            spare3Gong = (combocell35.Value = combocell35.Items(2))
            spare4Gong = (combocell36.Value = combocell36.Items(2))

            ' RllExist needs the encoder flag computed just above plus any combo cell 8 entry
            ' other than the first; a value missing from the list gives -1, which also counts as
            ' not the first.
            RllExist = encoderInstalled And combocell8.Items.IndexOf(combocell8.Value) <> 0
            DoorPreOpening = combocell22.Items.IndexOf(combocell22.Value) = 1

        End If

        DHCPConn = (combocell40.Value = combocell40.Items(1))
        GSMModemInstalled = (combocell41.Value = combocell41.Items(2))

    End Sub

    ''' <summary>
    ''' Applies the fields from UpdateParamAffectingVisibility to the grids; where two sections
    ''' touch the same row, the later one wins, as with Spare3 and Spare4, which the last block sets
    ''' again by version.
    ''' </summary>
    Sub ParametersVisibility()
        ' An exception from any row lookup ends the pass without being reported, so rows after
        ' that step keep their earlier state.
        Try
            '********************************************************
            '********** Priviledge parameters ***********************
            '********************************************************
            If ConnectionForm.securityLevel > 1 Then
                'sertial no., user password
                DGV_3.Rows(iUserPass).Visible = True
                DGV_3.Rows(iTimeRestrict).Visible = True
                DGV_3.Rows(iElapsedCntOfDays).Visible = True
                DGV_3.Rows(iPresetCntOfDay).Visible = True

                ' Level 3 and above also makes the RTC device cell editable and shows the client
                ' password and isn_93c86 rows; level 2 gets the user rows but those three stay
                ' locked or hidden, and level 1 or below hides all of them.
                If ConnectionForm.securityLevel > 2 Then
                    DGV_3.Rows(iRTCDevice).Cells(1).ReadOnly = False
                    DGV_3.Rows(iClientPass).Visible = True
                    DGV_3.Rows(isn_93c86).Visible = True
                Else
                    DGV_3.Rows(iRTCDevice).Cells(1).ReadOnly = True
                    DGV_3.Rows(iClientPass).Visible = False
                    DGV_3.Rows(isn_93c86).Visible = False
                End If
            Else
                DGV_3.Rows(iUserPass).Visible = False
                DGV_3.Rows(iTimeRestrict).Visible = False
                DGV_3.Rows(iElapsedCntOfDays).Visible = False
                DGV_3.Rows(iPresetCntOfDay).Visible = False
                DGV_3.Rows(iRTCDevice).Cells(1).ReadOnly = True
                DGV_3.Rows(iClientPass).Visible = False
                DGV_3.Rows(isn_93c86).Visible = False
            End If

            '***************************************************************************************
            '****** Interdependent parameters values ***********************************************
            '***************************************************************************************
            '******* Story sensor Parameters *******************************************************
            If doorType = 0 Then
                ' Door type 0 shows the cam timing rows and hides the automatic door rows; type 1
                ' shows the door rows with Permanent Close and Spare2, and any other index,
                ' including -1, shows the door rows but hides those two.
                DGV_0.Rows(iCamCloseDelay).Visible = True
                DGV_0.Rows(iCamEngageTime).Visible = True
                DGV_0.Rows(iParkingDoor).Visible = False
                DGV_0.Rows(iAutodoorOperation).Visible = False
                DGV_0.Rows(iResetTimeOnReOpen).Visible = False
                DGV_0.Rows(iPermanentClose).Visible = False

                DGV_1.Rows(iSpare2).Visible = True

            Else
                DGV_0.Rows(iCamCloseDelay).Visible = False
                DGV_0.Rows(iCamEngageTime).Visible = False
                DGV_0.Rows(iParkingDoor).Visible = True
                DGV_0.Rows(iAutodoorOperation).Visible = True
                DGV_0.Rows(iResetTimeOnReOpen).Visible = True

                If doorType = 1 Then
                    DGV_0.Rows(iPermanentClose).Visible = True
                    DGV_1.Rows(iSpare2).Visible = True
                Else
                    DGV_0.Rows(iPermanentClose).Visible = False
                    DGV_1.Rows(iSpare2).Visible = False
                End If
            End If

            '******* Hydrolic Parameters **********************************************************
            If driveType = 1 Then
                'drive is hydraulic
                DGV_1.Rows(iHydraulicStartTime).Visible = True
                ' Hydraulic start time and Spare1 are kept opposite, so exactly one of them is
                ' visible for any drive type.
                DGV_1.Rows(iSpare1).Visible = False
            Else
                DGV_1.Rows(iHydraulicStartTime).Visible = False
                DGV_1.Rows(iSpare1).Visible = True

            End If

            '*********** VVVF Parameters ****************************************************************
            If driveType = 2 Then
                'drive is VVVF
                DGV_1.Rows(iVVVFStartDelay).Visible = True
                DGV_1.Rows(iVVVFStopDelay).Visible = True
                ' Ramp to stop is only touched when MZ_Version is 0; on other versions it keeps
                ' whatever visibility it had.
                If ConnectionForm.MZ_Version = 0 Then
                    DGV_1.Rows(iRampToStop).Visible = True
                End If
                DGV_1.Rows(iHomingSpeed).Visible = True
                DGV_1.Rows(iInspectionSpeed).Visible = False
                If ConnectionForm.EvdelinVersion(ConnectionForm.liftNo - 1) = 4 Then
                    DGV_1.Rows(iSpare3).Visible = True
                    DGV_1.Rows(iSpare4).Visible = True
                    ' On version 4 the encoder row also needs the DZ flag; for example a VVVF
                    ' drive without DZ shows Spare3 and Spare4 but hides the encoder row.
                    If (dZInstalled) Then
                        DGV_1.Rows(iEncoder).Visible = True
                    Else
                        DGV_1.Rows(iEncoder).Visible = False
                    End If
                Else
                    DGV_1.Rows(iSpare3).Visible = False
                    DGV_1.Rows(iSpare4).Visible = False
                    DGV_1.Rows(iEncoder).Visible = False
                End If

                If encoderInstalled And ConnectionForm.EvdelinVersion(ConnectionForm.liftNo - 1) = 4 Then
                    ' Removing both pages and adding them back puts DAP just before Connection at
                    ' the end of the tab strip; the DAP_TabControlVisible flag stops this from
                    ' repeating on every pass.
                    If Not ConnectionForm.DAP_TabControlVisible Then
                        TabControl_Parameters.TabPages.Remove(TabPage_DAP)
                        TabControl_Parameters.TabPages.Remove(TabPage_Connection)
                        TabControl_Parameters.TabPages.Add(TabPage_DAP)
                        TabControl_Parameters.TabPages.Add(TabPage_Connection)
                        ConnectionForm.DAP_TabControlVisible = True
                    End If
                    DGV_4.Rows(iUpdateCounter).Visible = True
                    DGV_4.Rows(iPulseRevolution).Visible = True
                    DGV_4.Rows(iRoping).Visible = True
                    DGV_4.Rows(iNominalRPM).Visible = True
                    DGV_4.Rows(iMachineSpeed).Visible = True
                    DGV_4.Rows(iHiSpeedReached).Visible = True
                    DGV_4.Rows(iIntSpeedReached).Visible = True
                    DGV_4.Rows(iLoSpeedReached).Visible = True
                    ' The releveling speed and distance rows follow RllExist, so they show only
                    ' when combo cell 8 is past its first entry.
                    DGV_4.Rows(iRllSpdReached).Visible = RllExist
                    DGV_4.Rows(iSlowDnDist).Visible = True
                    DGV_4.Rows(iIntSlowDnDist).Visible = True
                    DGV_4.Rows(iLoSlowDnDist).Visible = True
                    DGV_4.Rows(iRllSlowDnDist).Visible = RllExist
                    DGV_1.Rows(iIntSpeed).Visible = False

                    ' Each of the three drive paths lowers the current lift's nbreOfFloors entry
                    ' by one, so every pass that reaches this section lowers it exactly once.
                    ConnectionForm.nbreOfFloors(ConnectionForm.liftNo - 1) -= 1
                    ' With the encoder active, the drive and DZ cells are locked, and pre-opening
                    ' and releveling are locked under their own flags; ColorDataGridView greys the
                    ' same rows under the same flags.
                    DGV_1.Rows(iDrive).Cells(1).ReadOnly = True
                    DGV_0.Rows(iDZ).Cells(1).ReadOnly = True
                    If RllExist Then DGV_0.Rows(iPreOpening).Cells(1).ReadOnly = True
                    If DoorPreOpening Then
                        DGV_2.Rows(iReLeveling).Cells(1).ReadOnly = True
                    End If
                Else
                    ' Leaving encoder mode removes the DAP page, unlocks the four cells the
                    ' encoder path may lock and repaints the three grids so the alternating colors
                    ' match the rows now visible.
                    TabControl_Parameters.TabPages.Remove(TabPage_DAP)
                    ConnectionForm.DAP_TabControlVisible = False
                    DGV_4.Rows(iUpdateCounter).Visible = False
                    DGV_4.Rows(iPulseRevolution).Visible = False
                    DGV_4.Rows(iRoping).Visible = False
                    DGV_4.Rows(iNominalRPM).Visible = False
                    DGV_4.Rows(iMachineSpeed).Visible = False
                    DGV_4.Rows(iHiSpeedReached).Visible = False
                    DGV_4.Rows(iIntSpeedReached).Visible = False
                    DGV_4.Rows(iLoSpeedReached).Visible = False
                    DGV_4.Rows(iRllSpdReached).Visible = False
                    DGV_4.Rows(iSlowDnDist).Visible = False
                    DGV_4.Rows(iIntSlowDnDist).Visible = False
                    DGV_4.Rows(iLoSlowDnDist).Visible = False
                    DGV_4.Rows(iRllSlowDnDist).Visible = False
                    DGV_1.Rows(iIntSpeed).Visible = True
                    DGV_1.Rows(iDrive).Cells(1).ReadOnly = False
                    DGV_0.Rows(iDZ).Cells(1).ReadOnly = False
                    DGV_0.Rows(iPreOpening).Cells(1).ReadOnly = False
                    DGV_2.Rows(iReLeveling).Cells(1).ReadOnly = False
                    ColorDataGridView(DGV_2, Site_ParamNbre)
                    ColorDataGridView(DGV_1, Drive_ParamNbre)
                    ColorDataGridView(DGV_0, Door_ParamNbre)

                    ConnectionForm.nbreOfFloors(ConnectionForm.liftNo - 1) -= 1

                End If
            Else
                ' Any non-VVVF drive hides the VVVF, encoder and DAP rows and shows inspection
                ' speed instead of homing speed.
                DGV_1.Rows(iIntSpeed).Visible = False
                DGV_1.Rows(iVVVFStartDelay).Visible = False
                DGV_1.Rows(iVVVFStopDelay).Visible = False
                If ConnectionForm.MZ_Version = 0 Then
                    DGV_1.Rows(iRampToStop).Visible = False
                End If
                DGV_1.Rows(iHomingSpeed).Visible = False
                DGV_1.Rows(iInspectionSpeed).Visible = True
                DGV_1.Rows(iEncoder).Visible = False

                TabControl_Parameters.TabPages.Remove(TabPage_DAP)
                ConnectionForm.DAP_TabControlVisible = False

                DGV_4.Rows(iUpdateCounter).Visible = False
                DGV_4.Rows(iPulseRevolution).Visible = False
                DGV_4.Rows(iRoping).Visible = False
                DGV_4.Rows(iNominalRPM).Visible = False
                DGV_4.Rows(iMachineSpeed).Visible = False
                DGV_4.Rows(iHiSpeedReached).Visible = False
                DGV_4.Rows(iIntSpeedReached).Visible = False
                DGV_4.Rows(iLoSpeedReached).Visible = False
                DGV_4.Rows(iRllSpdReached).Visible = False
                DGV_4.Rows(iSlowDnDist).Visible = False
                DGV_4.Rows(iIntSlowDnDist).Visible = False
                DGV_4.Rows(iLoSlowDnDist).Visible = False
                DGV_4.Rows(iRllSlowDnDist).Visible = False

                ConnectionForm.nbreOfFloors(ConnectionForm.liftNo - 1) -= 1

            End If
            '********** DZ Preopening ************************
            If dZInstalled Then
                DGV_0.Rows(iPreOpening).Visible = True
            Else
                DGV_0.Rows(iPreOpening).Visible = False
            End If

            ' Car call priority is hidden when the collective combo holds its third entry.
            DGV_2.Rows(iCarCallPriority).Visible = Not collectiveIsAPB

            ' On MZ_Version 1, group mode shows passenger capacity and door obstructed delay and
            ' hides call indication; other versions only toggle passenger capacity and leave the
            ' other two rows untouched.
            If ConnectionForm.MZ_Version = 1 Then
                If modeIsGroup Then
                    DGV_2.Rows(iPassengerCap).Visible = True
                    DGV_2.Rows(iCallIndication).Visible = False
                    DGV_0.Rows(iDoorObstructedDelay).Visible = True
                Else
                    DGV_2.Rows(iPassengerCap).Visible = False
                    DGV_2.Rows(iCallIndication).Visible = True
                    DGV_0.Rows(iDoorObstructedDelay).Visible = False
                End If
            Else
                DGV_2.Rows(iPassengerCap).Visible = modeIsGroup
            End If

            ' And binds tighter than Or, so the version 4 test only qualifies spares 3 and 4: a
            ' gong on spare 1 or 2 shows the gong time row on any version, while spare 3 or 4
            ' counts only on version 4.
            If spare1Gong Or spare2Gong Or (spare3Gong Or spare4Gong) And ConnectionForm.EvdelinVersion(ConnectionForm.liftNo - 1) = 4 Then
                DGV_3.Rows(iGongTime).Visible = True
            Else
                DGV_3.Rows(iGongTime).Visible = False
            End If

            ' RTCInstalled is not set by UpdateParamAffectingVisibility; these rows follow
            ' whatever value it holds when this runs.
            If RTCInstalled Then
                DGV_3.Rows(iAdjustDateTime).Visible = True
                DGV_3.Rows(iMaxTripsH).Visible = True
            Else
                DGV_3.Rows(iAdjustDateTime).Visible = False
                DGV_3.Rows(iMaxTripsH).Visible = False
            End If

            If DHCPConn Then
                DGV_5.Rows(iIP_Address).Visible = False
                DGV_5.Rows(iGateway).Visible = False
                DGV_5.Rows(iMask).Visible = False
            Else
                DGV_5.Rows(iIP_Address).Visible = True
                DGV_5.Rows(iGateway).Visible = True
                DGV_5.Rows(iMask).Visible = True
            End If

            If GSMModemInstalled Then
                DGV_5.Rows(iPhoneNumber).Visible = True
            Else
                DGV_5.Rows(iPhoneNumber).Visible = False
            End If

            ' The minimum floor count is lowered by one per pass but never below zero.
            If ConnectionForm.nbreOfFloorsMin > 0 Then
                ConnectionForm.nbreOfFloorsMin -= 1
            End If

            ' Releveling shows for a hydraulic drive or when the encoder flag is set; off version
            ' 4 that flag keeps the value from its last version 4 read.
            If (driveType = 1) Or encoderInstalled Then
                DGV_2.Rows(iReLeveling).Visible = True
            Else
                DGV_2.Rows(iReLeveling).Visible = False
            End If

            ' On version 4 the LCD contrast row gives way to Spare3 and Spare4; this final block
            ' decides those two rows whatever the VVVF section set.
            If ConnectionForm.EvdelinVersion(ConnectionForm.liftNo - 1) = 4 Then
                DGV_1.Rows(iLCD_Contrast).Visible = False
                DGV_1.Rows(iSpare3).Visible = True
                DGV_1.Rows(iSpare4).Visible = True
            Else
                DGV_1.Rows(iLCD_Contrast).Visible = True
                DGV_1.Rows(iSpare3).Visible = False
                DGV_1.Rows(iSpare4).Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Counts visible rows while walking the grid, so backgrounds alternate across what the user
    ''' sees rather than across row indexes.
    ''' </summary>
    Sub ColorDataGridView(ByRef DGV As DataGridView, ByVal paramNbre As Integer)
        Dim j As Integer
        Dim i As Integer = 0

        '******* Change the DAta grid view rows background color in the same tab ****************
        If DGV.Name = DGV_0.Name Then 'Story sensor
            ' For DGV_0, DGV_1 and DGV_2 the passed row count is replaced by the constant for the
            ' current MZ_Version (the _IST count on version 1); for any other grid the argument is
            ' used as given.
            paramNbre = IIf(ConnectionForm.MZ_Version = 1, Door_ParamNbre_IST, Door_ParamNbre)
        ElseIf DGV.Name = DGV_1.Name Then 'Drive sensor
            paramNbre = IIf(ConnectionForm.MZ_Version = 1, Drive_ParamNbre_IST, Drive_ParamNbre)
        ElseIf DGV.Name = DGV_2.Name Then 'Door sensor
            paramNbre = IIf(ConnectionForm.MZ_Version = 1, Site_ParamNbre_IST, Site_ParamNbre)
        End If

        For j = 0 To paramNbre - 1
            If DGV.Rows(j).Visible Then
                i += 1
            End If

            ' A hidden row takes the parity of the visible row before it; for example visible,
            ' hidden, visible rows give i = 1, 1, 2 and colors Silver, Silver, Gray, so the two
            ' visible rows still differ.
            If i Mod 2 = 0 Then
                DGV.Rows(j).DefaultCellStyle.BackColor = Color.Gray
                DGV.Rows(j).DefaultCellStyle.ForeColor = Color.White
            Else
                DGV.Rows(j).DefaultCellStyle.BackColor = Color.Silver
                DGV.Rows(j).DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        ' Locked rows are then painted pale over the alternating colors; the DZ and drive rows are
        ' greyed whenever the encoder flag is set, without a version check.
        If encoderInstalled Then
            If DGV.Name = DGV_0.Name Then 'Story sensor
                DGV.Rows(iDZ).DefaultCellStyle.BackColor = Color.WhiteSmoke
                DGV.Rows(iDZ).DefaultCellStyle.ForeColor = Color.LightGray

            ElseIf DGV.Name = DGV_1.Name Then 'Drive sensor
                DGV.Rows(iDrive).DefaultCellStyle.BackColor = Color.WhiteSmoke
                DGV.Rows(iDrive).DefaultCellStyle.ForeColor = Color.LightGray

            End If
        End If

        ' Pre-opening on DGV_0 is greyed when RllExist is set, matching the lock
        ' ParametersVisibility applies under the same flag.
        If RllExist And DGV.Name = DGV_0.Name Then
            DGV.Rows(iPreOpening).DefaultCellStyle.BackColor = Color.WhiteSmoke
            DGV.Rows(iPreOpening).DefaultCellStyle.ForeColor = Color.LightGray
        End If

        If DoorPreOpening And DGV.Name = DGV_2.Name Then
            DGV.Rows(iReLeveling).DefaultCellStyle.BackColor = Color.WhiteSmoke
            DGV.Rows(iReLeveling).DefaultCellStyle.ForeColor = Color.LightGray
        End If

    End Sub
End Class
