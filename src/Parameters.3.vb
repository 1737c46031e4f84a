' Sets up the parameter grids. DGV_0 to DGV_5 each get a label column and a value column, a row
' count chosen from ConnectionForm.MZ_Version, and then a fixed sequence. That sequence writes a
' label into column 0 and places a prepared combo, numeric, button or date cell into column 1. A
' running counter, iCount, walks each grid from row 0, and each row's index is copied into a field
' named after its parameter, so those fields keep every parameter's zero-based row. The version
' picks both the row count and the optional rows, so each version's sequence must fit its row
' count. DGV_FloorPos and DGV_DAP get 32 rows labelled Floor 0 to Floor 31.
Imports System.IO.Ports
Imports Microsoft.Office.Interop

Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds all eight grids in one pass. Every filling block below indexes rows that the With
    ''' blocks at the top have already added, so those With blocks must stay ahead of the filling
    ''' code.
    ''' </summary>
    Sub InitializeDataGridView()

        ' Row cursor shared by every section. It is reset to 0 at the start of each grid's section
        ' and increased by one before each later row, so right after a row is written it equals
        ' that row's index.
        Dim iCount As Integer = 0

        ' MZ parameters
        With Me.DGV_0
            ' Columns.Add with a name and a header text creates text box columns. Any value cell
            ' that is not replaced below, such as the Delay or Client Password rows, is therefore
            ' edited as plain text.
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' Read-only before the rows come: Mono starts editing the first cell when they are added.
            .Columns(0).ReadOnly = True

            ' In version 1 the DGV_0 sequence writes 11 rows (indexes 0 to 10), and in version 0
            ' it writes 12 (0 to 11). The difference is that version 0 has two door rows where
            ' version 1 has one. Door_ParamNbre_IST must therefore be at least 11 and
            ' Door_ParamNbre at least 12.
            If ConnectionForm.MZ_Version = 1 Then
                .Rows.Add(Door_ParamNbre_IST)
            ElseIf ConnectionForm.MZ_Version = 0 Then
                .Rows.Add(Door_ParamNbre)
            End If

            ' Label and value widths add up to 457 pixels; the same pair of widths is repeated for
            ' DGV_1 to DGV_5.
            .Columns(0).Width = 200
            ' Sorting is switched off on both columns. A sort would reorder rows, while the index
            ' fields filled below name rows by position, so every stored index would then point at
            ' the wrong parameter.
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257

        End With

        ' MC parameters
        With Me.DGV_1
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' In version 1 DGV_1 gets 13 rows (0 to 12). Version 0 adds the Ramp to stop row for
            ' 14 rows, so Drive_ParamNbre_IST must be at least 13 and Drive_ParamNbre at least 14.
            If ConnectionForm.MZ_Version = 1 Then
                .Rows.Add(Drive_ParamNbre_IST)
            ElseIf ConnectionForm.MZ_Version = 0 Then
                .Rows.Add(Drive_ParamNbre)
            End If

            .Columns(0).Width = 200
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257
        End With
        ' MicroMotion parameters
        With Me.DGV_2
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' DGV_2 gets 14 rows in version 0 and 17 in version 1, where three extra rows are
            ' inserted. Site_ParamNbre and Site_ParamNbre_IST must cover those counts.
            If ConnectionForm.MZ_Version = 1 Then
                .Rows.Add(Site_ParamNbre_IST)
            ElseIf ConnectionForm.MZ_Version = 0 Then
                .Rows.Add(Site_ParamNbre)
            End If
            .Columns(0).Width = 200
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257
        End With
        ' Loops
        With Me.DGV_3
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' The DGV_3 sequence has no version branches and always writes 21 rows (0 to 20), so
            ' General_ParamNbre must be at least 21.
            .Rows.Add(General_ParamNbre)

            .Columns(0).Width = 200
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257
        End With
        ' MicroMove
        With Me.DGV_4
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' DGV_4 always gets 14 rows (0 to 13), counting the hidden offset row, so
            ' DAP_ParamNbre must be at least 14.
            .Rows.Add(DAP_ParamNbre)

            .Columns(0).Width = 200
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257
        End With
        ' Mtce
        With Me.DGV_5
            .Columns.Add("Parameters", "Parameters")
            .Columns.Add("Values", "Values")
            ' DGV_5 always gets 7 rows (0 to 6), so Connection_ParamNbre must be at least 7.
            .Rows.Add(Connection_ParamNbre)

            .Columns(0).Width = 200
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 257
        End With

        ' Loop variables used only by the DGV_DAP labelling loop near the end.
        Dim col_Index, row_Index As Integer

        ' No columns are added to DGV_DAP here, yet columns 0 to 4 are used, so the grid must
        ' already have at least five columns when this runs.
        With Me.DGV_DAP
            ' The DAP loop below writes rows 0 to 31, so this count must be at least 32.
            .Rows.Add(32)

            ' All five DAP columns are made unsortable for the same reason as the parameter
            ' columns: a sort would move Floor rows away from the positions the loop labels.
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        ' Front position

        With Me.DGV_FloorPos
            ' DGV_FloorPos likewise gets no columns here but uses columns 0 to 2. Its 32 rows
            ' match the Floor 0 to Floor 31 blocks further down, one block per row.
            .Rows.Add(32)

            ' Column 0 carries the Floor labels and is made read-only; columns 1 and 2 take the
            ' per-floor numeric cells.
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        ' ******** MZ *********

        iDoorType = iCount : combocell17.FlatStyle = FlatStyle.Flat
        ' A combo cell accepts only values found among its items. "½ Automatic " ends with a space
        ' that is part of the item, so a matching value must include that trailing space.
        combocell17.Items.AddRange(New Object() {"Swinging", "Automatic", "½ Automatic "})
        ' Assigning a cell object to Item replaces the default text box cell at that position.
        ' Each row can then use its own editor type while sharing one Values column, and the label
        ' in column 0 stays a plain text cell.
        Me.DGV_0.Item(0, iCount).Value = "Door Type"
        Me.DGV_0.Item(1, iCount) = combocell17

        ' Each block first advances iCount and then stores it in that parameter's field, so
        ' iParkingDoor = 1 here. Inserting or removing a block shifts the stored index of every
        ' later row in the same grid.
        iCount += 1 : iParkingDoor = iCount
        Me.DGV_0.Item(0, iCount).Value = "Parking Door"
        combocell1.FlatStyle = FlatStyle.Flat
        combocell1.Items.AddRange(New Object() {"Closed", "Opened"})
        Me.DGV_0.Item(1, iCount) = combocell1

        ' The colon makes the increment run before the If, so row 2 is taken in both versions.
        ' Version 1 fills it with the obstruction delay and stops; version 0 fills it with the
        ' nudging switch and then takes row 3 as well.
        iCount += 1 : If ConnectionForm.MZ_Version = 1 Then
            iDoorObstructedDelay = iCount
            Me.DGV_0.Item(0, iCount).Value = "Door Obstructed (sec)"
            Me.DGV_0.Item(1, iCount) = numcell3
            ' Tooltips only display the accepted range; nothing in this method limits what can be
            ' typed into the numeric cells.
            Me.DGV_0.Item(1, iCount).ToolTipText = "5..99"
        ElseIf ConnectionForm.MZ_Version = 0 Then
            iDoorNudging = iCount
            Me.DGV_0.Item(0, iCount).Value = "Door Nudging/Obst (sec)"
            combocell2.FlatStyle = FlatStyle.Flat
            combocell2.Items.AddRange(New Object() {"Disabled", "Enabled"})
            Me.DGV_0.Item(1, iCount) = combocell2

            iCount += 1 : iDoorNudgingDelay = iCount
            Me.DGV_0.Item(0, iCount).Value = "Door Nudging Delay (sec)"
            ' numcell3 appears in both branches, but only one branch runs per call, so the cell is
            ' placed once. In version 0 it sits at row 3 instead of row 2.
            Me.DGV_0.Item(1, iCount) = numcell3
            Me.DGV_0.Item(1, iCount).ToolTipText = "5..99"
        End If

        ' The version shift shows from here on. iCamCloseDelay is 3 in version 1 and 4 in version
        ' 0, and every later DGV_0 index is one higher in version 0 in the same way, ending with
        ' iPreOpening at 10 or 11.
        iCount += 1 : iCamCloseDelay = iCount
        Me.DGV_0.Item(0, iCount).Value = "Cam close delay (sec)"
        Me.DGV_0.Item(1, iCount) = numcell9
        Me.DGV_0.Item(1, iCount).ToolTipText = "0.0 to 7.5"

        iCount += 1 : iCamEngageTime = iCount
        Me.DGV_0.Item(0, iCount).Value = "Cam engage time (sec)"
        Me.DGV_0.Item(1, iCount) = numcell10
        Me.DGV_0.Item(1, iCount).ToolTipText = "5 to 99"

        iCount += 1 : iAutodoorOperation = iCount
        Me.DGV_0.Item(0, iCount).Value = "Auto Door Operation"
        combocell14.FlatStyle = FlatStyle.Flat
        combocell14.Items.AddRange(New Object() {"Dis", "20"})
        Me.DGV_0.Item(1, iCount) = combocell14
        Me.DGV_0.Item(1, iCount).ToolTipText = "5 to 99"

        iCount += 1 : iPermanentClose = iCount
        combocell18.FlatStyle = FlatStyle.Flat
        combocell18.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.DGV_0.Item(0, iCount).Value = "Permanent Close"
        Me.DGV_0.Item(1, iCount) = combocell18

        iCount += 1 : iReOpn = iCount
        combocell19.FlatStyle = FlatStyle.Flat
        combocell19.Items.AddRange(New Object() {"nc", "no"})
        Me.DGV_0.Item(0, iCount).Value = "Re-OPN i/p"
        Me.DGV_0.Item(1, iCount) = combocell19

        iCount += 1 : iResetTimeOnReOpen = iCount
        combocell20.FlatStyle = FlatStyle.Flat
        combocell20.Items.AddRange(New Object() {"N", "Y"})
        Me.DGV_0.Item(0, iCount).Value = "Reset time on re-opn"
        Me.DGV_0.Item(1, iCount) = combocell20

        iCount += 1 : iDZ = iCount
        combocell21.FlatStyle = FlatStyle.Flat
        combocell21.Items.AddRange(New Object() {"None", "Installed"})
        Me.DGV_0.Item(0, iCount).Value = "Door Zone"
        Me.DGV_0.Item(1, iCount) = combocell21

        iCount += 1 : iPreOpening = iCount
        combocell22.FlatStyle = FlatStyle.Flat
        combocell22.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.DGV_0.Item(0, iCount).Value = "Pre-opening"
        Me.DGV_0.Item(1, iCount) = combocell22

        ' ******* MC PARAMETERS *********
        iCount = 0
        ' DGV_1 starts again at row 0, so iDrive equals 0 whatever the version.
        iDrive = iCount
        combocell30.FlatStyle = FlatStyle.Flat
        combocell30.Items.AddRange(New Object() {"AC 2speed", "Hydraulic", "VVVF"})
        Me.DGV_1.Item(0, iCount).Value = "Drive"
        Me.DGV_1.Item(1, iCount) = combocell30

        iCount += 1 : iEncoder = iCount
        combocell26.FlatStyle = FlatStyle.Flat
        combocell26.Items.AddRange(New Object() {"None", "Installed"})
        Me.DGV_1.Item(0, iCount).Value = "Encoder"
        Me.DGV_1.Item(1, iCount) = combocell26

        iCount += 1 : iHydraulicStartTime = iCount
        Me.DGV_1.Item(0, iCount).Value = "Hydraulic Star Time (sec)"
        Me.DGV_1.Item(1, iCount) = numcell4
        Me.DGV_1.Item(1, iCount).ToolTipText = "0.0 to 9.9"

        iCount += 1 : iVVVFStartDelay = iCount
        Me.DGV_1.Item(0, iCount).Value = "VVVF Start Delay (sec)"
        Me.DGV_1.Item(1, iCount) = numcell5
        Me.DGV_1.Item(1, iCount).ToolTipText = "-9.9 to 9.9"

        iCount += 1 : iVVVFStopDelay = iCount
        Me.DGV_1.Item(0, iCount).Value = "VVVF/Hyd Stop Delay (sec)"
        Me.DGV_1.Item(1, iCount) = numcell6
        Me.DGV_1.Item(1, iCount).ToolTipText = "-9.9 to 9.9"

        iCount += 1 : iInspectionSpeed = iCount
        combocell15.FlatStyle = FlatStyle.Flat
        combocell15.Items.AddRange(New Object() {"Lo", "Hi"})
        Me.DGV_1.Item(0, iCount).Value = "Inspection Speed"
        Me.DGV_1.Item(1, iCount) = combocell15

        ' Unlike the DGV_0 branch, the increment sits inside the If, so version 1 skips the row
        ' entirely without leaving a gap. In version 1 iRampToStop is not assigned by this method.
        If ConnectionForm.MZ_Version = 0 Then
            iCount += 1 : iRampToStop = iCount
            combocell16.FlatStyle = FlatStyle.Flat
            combocell16.Items.AddRange(New Object() {"Disable", "Enable"})
            Me.DGV_1.Item(0, iCount).Value = "Ramp to stop w Insp"
            Me.DGV_1.Item(1, iCount) = combocell16
        End If

        ' iIntSpeed is 6 in version 1 and 7 in version 0 because of the optional row above. The
        ' same offset of one carries through the remaining DGV_1 indexes.
        iCount += 1 : iIntSpeed = iCount
        combocell31.FlatStyle = FlatStyle.Flat
        combocell31.Items.AddRange(New Object() {"None", "1FL", "2FL"})
        Me.DGV_1.Item(0, iCount).Value = "Intermediat Speed"
        Me.DGV_1.Item(1, iCount) = combocell31

        iCount += 1 : iHomingSpeed = iCount
        combocell32.FlatStyle = FlatStyle.Flat
        combocell32.Items.AddRange(New Object() {"Hi", "Int", "Insp"})
        Me.DGV_1.Item(0, iCount).Value = "Homing Speed"
        Me.DGV_1.Item(1, iCount) = combocell32

        iCount += 1 : iSpare1 = iCount
        combocell33.FlatStyle = FlatStyle.Flat
        ' The Spare1 list has eight items and lacks "Hyd Up Valve", which Spare2 to Spare4
        ' include. The same item position therefore names different outputs: index 4 is "Out Of
        ' Serv." here but "Hyd Up Valve" in Spare2.
        combocell33.Items.AddRange(New Object() {"Int.speed", "Base Block", "Gong", "Fan", "Out Of Serv.", "Door Buzzer", "Insp Mode", "Evac Mode"})
        Me.DGV_1.Item(0, iCount).Value = "Spare1"
        Me.DGV_1.Item(1, iCount) = combocell33

        iCount += 1 : iSpare2 = iCount
        combocell34.FlatStyle = FlatStyle.Flat
        ' Spare2 to Spare4 use the same nine-item list, but each gets its own combo cell object,
        ' so each row keeps its own selection.
        combocell34.Items.AddRange(New Object() {"Int.speed", "Base Block", "Gong", "Fan", "Hyd Up Valve", "Out Of Serv.", "Door Buzzer", "Insp Mode", "Evac Mode"})
        Me.DGV_1.Item(0, iCount).Value = "Spare2"
        Me.DGV_1.Item(1, iCount) = combocell34

        iCount += 1 : iSpare3 = iCount
        combocell35.FlatStyle = FlatStyle.Flat
        combocell35.Items.AddRange(New Object() {"Int.speed", "Base Block", "Gong", "Fan", "Hyd Up Valve", "Out Of Serv.", "Door Buzzer", "Insp Mode", "Evac Mode"})
        Me.DGV_1.Item(0, iCount).Value = "Spare3"
        Me.DGV_1.Item(1, iCount) = combocell35

        iCount += 1 : iSpare4 = iCount
        combocell36.FlatStyle = FlatStyle.Flat
        combocell36.Items.AddRange(New Object() {"Int.speed", "Base Block", "Gong", "Fan", "Hyd Up Valve", "Out Of Serv.", "Door Buzzer", "Insp Mode", "Evac Mode"})
        Me.DGV_1.Item(0, iCount).Value = "Spare4"
        Me.DGV_1.Item(1, iCount) = combocell36

        iCount += 1 : iLCD_Contrast = iCount
        Me.DGV_1.Item(0, iCount).Value = "LCD contrast"
        ' LCD contrast is the last DGV_1 row: index 12 in version 1, 13 in version 0.
        Me.DGV_1.Item(1, iCount) = numcell27
        Me.DGV_1.Item(1, iCount).ToolTipText = "35 to 250"


        ' ****** DGV_2 PARAMETERS ******
        iCount = 0

        ' DGV_2 restarts at row 0; its first five rows, PTC Detection to Contactor start del, have
        ' the same indexes in both versions.
        iPTCDetection = iCount
        combocell5.Items.AddRange(New Object() {"Disabled", "Enabled"})
        combocell5.FlatStyle = FlatStyle.Flat
        Me.DGV_2.Item(0, iCount).Value = "PTC Detection"
        Me.DGV_2.Item(1, iCount) = combocell5

        iCount += 1 : iLightInverted = iCount
        combocell7.Items.AddRange(New Object() {"Disabled", "Enabled"})
        combocell7.FlatStyle = FlatStyle.Flat
        Me.DGV_2.Item(0, iCount).Value = "Light Inverted"
        Me.DGV_2.Item(1, iCount) = combocell7

        iCount += 1 : iReLeveling = iCount
        combocell8.FlatStyle = FlatStyle.Flat
        combocell8.Items.AddRange(New Object() {"Always", "Selective"})
        Me.DGV_2.Item(0, iCount).Value = "Re-leveling (mm)"
        Me.DGV_2.Item(1, iCount) = combocell8

        iCount += 1 : iEOSDuringInsp = iCount
        combocell9.FlatStyle = FlatStyle.Flat
        combocell9.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.DGV_2.Item(0, iCount).Value = "EOS During Insp"
        Me.DGV_2.Item(1, iCount) = combocell9

        iCount += 1 : iContactorStartDel = iCount
        Me.DGV_2.Item(0, iCount).Value = "Contactor start del (sec)"
        Me.DGV_2.Item(1, iCount) = numcell11
        Me.DGV_2.Item(1, iCount).ToolTipText = "0.0 to 7.5"

        ' These three rows exist only in version 1 and push every following DGV_2 row down by
        ' three. For example, iBasements is 5 in version 0 and 8 in version 1.
        If ConnectionForm.MZ_Version = 1 Then
            iCount += 1 : iArrowsType = iCount
            combocell42.FlatStyle = FlatStyle.Flat
            combocell42.Items.AddRange(New Object() {"Standard", "During Run"})
            Me.DGV_2.Item(0, iCount).Value = "Arrows type"
            Me.DGV_2.Item(1, iCount) = combocell42

            iCount += 1 : iCarJammedFlt = iCount
            combocell43.FlatStyle = FlatStyle.Flat
            combocell43.Items.AddRange(New Object() {"Level 2", "Level 3"})
            Me.DGV_2.Item(0, iCount).Value = "Car jammed fault"
            Me.DGV_2.Item(1, iCount) = combocell43

            iCount += 1 : iCallIndication = iCount
            combocell44.FlatStyle = FlatStyle.Flat
            combocell44.Items.AddRange(New Object() {"Flicker", "Constant"})
            Me.DGV_2.Item(0, iCount).Value = "Call indication"
            Me.DGV_2.Item(1, iCount) = combocell44
        End If

        iCount += 1 : iBasements = iCount
        Me.DGV_2.Item(0, iCount).Value = "Basements"
        Me.DGV_2.Item(1, iCount) = numcell14
        Me.DGV_2.Item(1, iCount).ToolTipText = "0 to 9"

        iCount += 1 : iFirstStop = iCount
        combocell23.FlatStyle = FlatStyle.Flat
        combocell23.Items.AddRange(New Object() {"0", "1"})
        Me.DGV_2.Item(0, iCount).Value = "First Stop"
        Me.DGV_2.Item(1, iCount) = combocell23

        iCount += 1 : iCollective = iCount
        combocell24.FlatStyle = FlatStyle.Flat
        combocell24.Items.AddRange(New Object() {"Full", "Down", "APB", "MUL-Dn", "MUL-F"})
        Me.DGV_2.Item(0, iCount).Value = "Collective"
        Me.DGV_2.Item(1, iCount) = combocell24

        iCount += 1 : iCarCallPriority = iCount
        combocell25.FlatStyle = FlatStyle.Flat
        combocell25.Items.AddRange(New Object() {"N", "Y"})
        Me.DGV_2.Item(0, iCount).Value = "CarCall priority"
        Me.DGV_2.Item(1, iCount) = combocell25

        iCount += 1 : iExtensionBoards = iCount
        combocell28.FlatStyle = FlatStyle.Flat
        ' The items are ordered so that the item index equals the board count: "None" is index 0
        ' and "3" is index 3.
        combocell28.Items.AddRange(New Object() {"None", "1", "2", "3"})
        Me.DGV_2.Item(0, iCount).Value = "Extension Boards"
        Me.DGV_2.Item(1, iCount) = combocell28

        iCount += 1 : iMode = iCount
        combocell29.FlatStyle = FlatStyle.Flat
        combocell29.Items.AddRange(New Object() {"Simplex", "Group"})
        Me.DGV_2.Item(0, iCount).Value = "Mode"
        Me.DGV_2.Item(1, iCount) = combocell29

        iCount += 1 : iPassengerCap = iCount
        Me.DGV_2.Item(0, iCount).Value = "Passenger Capacity"
        Me.DGV_2.Item(1, iCount) = numcell24
        Me.DGV_2.Item(1, iCount).ToolTipText = "1 to 99"

        iCount += 1 : iDisplayType = iCount
        combocell37.FlatStyle = FlatStyle.Flat
        combocell37.Items.AddRange(New Object() {"Gray", "Binary", "Enhanced"})
        Me.DGV_2.Item(0, iCount).Value = "Display type"
        Me.DGV_2.Item(1, iCount) = combocell37

        iCount += 1 : iBoardAddress = iCount
        Me.DGV_2.Item(0, iCount).Value = "Board Address"
        Me.DGV_2.Item(1, iCount) = numcell26
        ' Board Address is the last DGV_2 row, at index 13 in version 0 or 16 in version 1.
        Me.DGV_2.Item(1, iCount).ToolTipText = "1 to 4"

        ' ******** LOOPS *********
        iCount = 0

        ' DGV_3 has no version-dependent rows, so its indexes are fixed: iLightTime is 0 and
        ' iAdjustDateTime, the last, is 20.
        iLightTime = iCount
        Me.DGV_3.Item(0, iCount).Value = "Light Time (sec)"
        Me.DGV_3.Item(1, iCount) = numcell1
        Me.DGV_3.Item(1, iCount).ToolTipText = "5 to 99 sec"

        iCount += 1 : iFloorStoppingTime = iCount
        Me.DGV_3.Item(0, iCount).Value = "Floor Stopping Time (sec)"
        Me.DGV_3.Item(1, iCount) = numcell2
        Me.DGV_3.Item(1, iCount).ToolTipText = "1.0 to 9.9 sec"

        iCount += 1 : iGongTime = iCount
        Me.DGV_3.Item(0, iCount).Value = "Gong Time (sec)"
        Me.DGV_3.Item(1, iCount) = numcell7
        Me.DGV_3.Item(1, iCount).ToolTipText = "0.0 to 7.5"

        iCount += 1 : iMinimumLoad = iCount
        combocell3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        combocell3.FlatStyle = FlatStyle.Flat
        Me.DGV_3.Item(0, iCount).Value = "Minimum Load"
        Me.DGV_3.Item(1, iCount) = combocell3

        iCount += 1 : iMainLanding = iCount
        Me.DGV_3.Item(0, iCount).Value = "Main Landing"
        combocell4.FlatStyle = FlatStyle.Flat
        combocell4.Items.AddRange(New Object() {"None", "0"})
        Me.DGV_3.Item(1, iCount) = combocell4
        Me.DGV_3.Item(1, iCount).ToolTipText = "None or 0 to 31"

        iCount += 1 : iMainLandingDelay = iCount
        ' The Delay row keeps the default text box value cell, so its min:sec value is typed as
        ' text. Only this label is right-aligned; the other labels keep the default alignment.
        Me.DGV_3.Item(0, iCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DGV_3.Item(0, iCount).Value = "Delay (min:sec)"
        ' vbLf puts the two accepted notations on separate tooltip lines: one uses a colon and the
        ' other a comma between minutes and seconds.
        Me.DGV_3.Item(1, iCount).ToolTipText = "0 : 10 to 9 : 59" & vbLf & "0 , 10 to 9 , 59"

        iCount += 1 : iPowerOnHoming = iCount
        combocell6.Items.AddRange(New Object() {"Disabled", "Enabled", "NoDZ"})
        combocell6.FlatStyle = FlatStyle.Flat
        Me.DGV_3.Item(0, iCount).Value = "Power On Homing"
        Me.DGV_3.Item(1, iCount) = combocell6

        iCount += 1 : iTimeRestrict = iCount
        Me.DGV_3.Item(0, iCount).Value = "Time Restrict"
        combocell11.FlatStyle = FlatStyle.Flat
        combocell11.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.DGV_3.Item(1, iCount) = combocell11

        iCount += 1 : iElapsedCntOfDays = iCount
        ' A button cell replaces the label cell in column 0. The button's caption is the cell
        ' value, so this text is what the button shows.
        buttonCell1.Value = "Elapsed Cnt Of Days (Reset)"
        Me.DGV_3.Item(0, iCount) = buttonCell1
        Me.DGV_3.Item(0, iCount).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DGV_3.Item(0, iCount).Style.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        ' Making the whole row read-only also locks its value cell, which keeps the default text
        ' box cell because none is assigned to it.
        Me.DGV_3.Rows(iCount).ReadOnly = True

        iCount += 1 : iPresetCntOfDay = iCount
        Me.DGV_3.Item(0, iCount).Value = "Preset Count Of Days"
        Me.DGV_3.Item(1, iCount) = numcell13
        Me.DGV_3.Item(1, iCount).ToolTipText = "1 to 999"

        iCount += 1 : iMaxCntOfErr = iCount
        Me.DGV_3.Item(0, iCount).Value = "Max. Count Off Err."
        combocell12.FlatStyle = FlatStyle.Flat
        combocell12.Items.AddRange(New Object() {"None", "10"})
        Me.DGV_3.Item(1, iCount) = combocell12
        Me.DGV_3.Item(1, iCount).ToolTipText = "1..99"

        iCount += 1 : iCarJammedDelay = iCount
        Me.DGV_3.Item(0, iCount).Value = "Car jammed delay"
        combocell13.FlatStyle = FlatStyle.Flat
        combocell13.Items.AddRange(New Object() {"Dis", "25"})
        Me.DGV_3.Item(1, iCount) = combocell13
        Me.DGV_3.Item(1, iCount).ToolTipText = "5 to 99"

        iCount += 1 : iTotalTrips = iCount
        Me.DGV_3.Item(0, iCount).Value = "Total Trips"
        Me.DGV_3.Item(1, iCount) = numcell25
        Me.DGV_3.Item(1, iCount).ToolTipText = "0 to 999999"

        iCount += 1 : iLanguage = iCount
        combocell38.FlatStyle = FlatStyle.Flat
        ' The language list depends on the version, so item positions do not carry over between
        ' versions. Index 2 is "Greek" in version 1 but "Arabic" in version 0.
        If ConnectionForm.MZ_Version = 1 Then
            combocell38.Items.AddRange(New Object() {"English", "French", "Greek", "Greek 2"})
        ElseIf ConnectionForm.MZ_Version = 0 Then
            combocell38.Items.AddRange(New Object() {"English", "French", "Arabic"})
        End If
        Me.DGV_3.Item(0, iCount).Value = "Language"
        Me.DGV_3.Item(1, iCount) = combocell38

        iCount += 1 : iClientPass = iCount
        Me.DGV_3.Item(0, iCount).Value = "Client Password"
        ' The custom numeric format pads to at least six digits, so 42 shows as "000042" and
        ' 123456 as "123456". It applies only when the cell value is numeric; a string value is
        ' shown unchanged.
        Me.DGV_3.Item(1, iCount).Style.Format = "######000000"
        Me.DGV_3.Item(1, iCount).ToolTipText = "6 characters ( default = 000000 )"

        iCount += 1 : iUserPass = iCount
        Me.DGV_3.Item(0, iCount).Value = "User Password"
        Me.DGV_3.Item(1, iCount).Style.Format = "######000000"
        Me.DGV_3.Item(1, iCount).ToolTipText = "6 characters ( default = 000000 )"

        iCount += 1 : isn_93c86 = iCount
        ' Same padding idea with five zeros: 42 shows as "00042", and longer numbers show all
        ' their digits.
        Me.DGV_3.Item(1, iCount).Style.Format = "#####00000"
        ' The run of spaces in the label pushes "AR" toward the right of the 200-pixel label
        ' column, next to the left-aligned value set below.
        Me.DGV_3.Item(0, iCount).Value = "Board Serial Number                          AR"
        Me.DGV_3.Item(1, iCount).ToolTipText = "5 Characters"
        Me.DGV_3.Item(1, iCount).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        iCount += 1 : iCompanyName = iCount
        Me.DGV_3.Item(0, iCount).Value = "Co."
        ' Co. keeps the default text box cell. The tooltip states 16 characters, but this method
        ' sets no input length on the cell.
        Me.DGV_3.Item(1, iCount).ToolTipText = "16 Characters"

        iCount += 1 : iRTCDevice = iCount
        combocell39.FlatStyle = FlatStyle.Flat
        combocell39.Items.AddRange(New Object() {"None", "Installed"})
        Me.DGV_3.Item(0, iCount).Value = "RTC Device"
        Me.DGV_3.Item(1, iCount) = combocell39

        iCount += 1 : iMaxTripsH = iCount
        ' Same button-row pattern as Elapsed Cnt Of Days: the caption comes from the cell value
        ' and the row is then made read-only.
        buttoncell2.Value = "Max Trips/h (Reset)"
        Me.DGV_3.Item(0, iCount) = buttoncell2
        Me.DGV_3.Item(0, iCount).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DGV_3.Item(0, iCount).Style.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.DGV_3.Rows(iCount).ReadOnly = True

        iCount += 1 : iAdjustDateTime = iCount
        Me.DGV_3.Item(0, iCount).Value = "Adjust Date/Time"
        ' Adjust Date/Time is the last DGV_3 row, at index 20, and takes the prepared datetime1
        ' cell instead of a text cell.
        Me.DGV_3.Item(1, iCount) = datetime1

        ' ******** MM *********
        iCount = 0

        ' DGV_4 restarts at row 0: Update Counter is row 0 and Rll SlowDown dist. ends the grid at
        ' row 13.
        iUpdateCounter = iCount
        Me.DGV_4.Item(0, iCount).Value = "Update Counter"
        combocell10.FlatStyle = FlatStyle.Flat
        combocell10.Items.AddRange(New Object() {"Always", "At Stop", "At Start"})
        Me.DGV_4.Item(1, iCount) = combocell10

        iCount += 1 : iOffsetApplied = iCount
        Me.DGV_4.Item(0, iCount).Value = "Offset Applied (m)"
        Me.DGV_4.Item(1, iCount) = numcell12
        Me.DGV_4.Item(1, iCount).ToolTipText = "-9.999 to 9.999"
        ' Hiding the offset row does not remove it. It still uses index 1 and holds numcell12, so
        ' Pulses/Revolution stays at row 2 whether or not the row is visible.
        Me.DGV_4.Rows(iCount).Visible = False

        iCount += 1 : iPulseRevolution = iCount
        Me.DGV_4.Item(0, iCount).Value = "Pulses/Revolution"
        Me.DGV_4.Item(1, iCount) = numcell15
        Me.DGV_4.Item(1, iCount).ToolTipText = "1 to 9999"

        iCount += 1 : iRoping = iCount
        combocell27.FlatStyle = FlatStyle.Flat
        ' Roping items are ratio strings such as "2:1", and a value placed in this cell has to
        ' match one of the three strings exactly.
        combocell27.Items.AddRange(New Object() {"1:1", "2:1", "4:1"})
        Me.DGV_4.Item(0, iCount).Value = "Roping"
        Me.DGV_4.Item(1, iCount) = combocell27

        iCount += 1 : iNominalRPM = iCount
        Me.DGV_4.Item(0, iCount).Value = "Nominal RPM"
        Me.DGV_4.Item(1, iCount) = numcell16
        Me.DGV_4.Item(1, iCount).ToolTipText = "1 to 9999"

        iCount += 1 : iMachineSpeed = iCount
        Me.DGV_4.Item(0, iCount).Value = "Machine Speed (m/s)"
        Me.DGV_4.Item(1, iCount) = numcell17
        Me.DGV_4.Item(1, iCount).ToolTipText = "0.001 to 9.999"

        iCount += 1 : iHiSpeedReached = iCount
        Me.DGV_4.Item(0, iCount).Value = "HiSpd reached (m)"
        Me.DGV_4.Item(1, iCount) = numcell18
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iIntSpeedReached = iCount
        Me.DGV_4.Item(0, iCount).Value = "IntSpd reached (m)"
        Me.DGV_4.Item(1, iCount) = numcell19
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iLoSpeedReached = iCount
        Me.DGV_4.Item(0, iCount).Value = "LoSpd reached (m)"
        Me.DGV_4.Item(1, iCount) = numcell20
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iRllSpdReached = iCount
        Me.DGV_4.Item(0, iCount).Value = "RllSpd reached (m)"
        Me.DGV_4.Item(1, iCount) = numcell28
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iSlowDnDist = iCount
        Me.DGV_4.Item(0, iCount).Value = "SlowDown dist. (m)"
        Me.DGV_4.Item(1, iCount) = numcell21
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iIntSlowDnDist = iCount
        Me.DGV_4.Item(0, iCount).Value = "Int SlowDown dist. (m)"
        Me.DGV_4.Item(1, iCount) = numcell22
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iLoSlowDnDist = iCount
        Me.DGV_4.Item(0, iCount).Value = "Lo SlowDown dist. (m)"
        Me.DGV_4.Item(1, iCount) = numcell23
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"

        iCount += 1 : iRllSlowDnDist = iCount
        Me.DGV_4.Item(0, iCount).Value = "Rll SlowDown dist. reached (m)"
        Me.DGV_4.Item(1, iCount) = numcell29
        Me.DGV_4.Item(1, iCount).ToolTipText = "0 to 9.999"


        ' ******* FLOOR FRONT POSITION ADJUSTMENTS ********
        iCount = 0
        ' Each floor block fills one row. Column 1 gets numcellMFA followed by the floor as two
        ' digits and a 0, and column 2 gets the same name ending in 1, so floor 0 uses
        ' numcellMFA000 and numcellMFA001.
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 0"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA000
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA001
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        ' Each following block repeats the pattern one row down, and the label number, the row
        ' index and the digits in the cell names always agree. For example, Floor 10 is row 10
        ' with numcellMFA100 and numcellMFA101.
        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 1"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA010
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA011
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 2"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA020
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA021
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 3"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA030
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA031
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 4"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA040
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA041
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 5"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA050
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA051
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 6"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA060
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA061
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 7"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA070
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA071
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 8"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA080
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA081
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 9"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA090
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA091
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 10"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA100
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA101
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 11"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA110
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA111
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 12"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA120
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA121
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 13"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA130
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA131
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 14"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA140
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA141
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 15"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA150
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA151
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 16"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA160
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA161
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 17"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA170
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA171
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 18"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA180
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA181
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 19"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA190
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA191
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        ' In numcellMFA200 the floor is "20" and the final 0 is the column digit, so this cell
        ' feeds column 1 of row 20 and numcellMFA201 feeds column 2.
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 20"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA200
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA201
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 21"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA210
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA211
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 22"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA220
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA221
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 23"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA230
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA231
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 24"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA240
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA241
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 25"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA250
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA251
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 26"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA260
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA261
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 27"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA270
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA271
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 28"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA280
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA281
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 29"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA290
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA291
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 30"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA300
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA301
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        iCount += 1
        ' Floor 31 fills row 31, the last of the 32 rows added to DGV_FloorPos. Another floor
        ' block would need a larger row count there.
        Me.DGV_FloorPos.Item(0, iCount).Value = "Floor 31"
        Me.DGV_FloorPos.Item(1, iCount) = numcellMFA310
        Me.DGV_FloorPos.Item(2, iCount) = numcellMFA311
        Me.DGV_FloorPos.Item(1, iCount).ToolTipText = "-99.999 to 99.999"
        Me.DGV_FloorPos.Item(2, iCount).ToolTipText = "-99.999 to 99.999"

        ' ******* DAP *********
        With Me.DGV_DAP
            ' The upper bound is inclusive: rows 0 to 31 are filled, 32 rows. Columns 1
            ' to 4 get the "0.000" format, so 2.5 shows as "2.500". Label column 0 is left
            ' unformatted.
            For row_Index = 0 To 31
                ' Labels are built from the loop index, so row 7 reads "Floor 7", matching the
                ' label DGV_FloorPos uses for the same row.
                .Item(0, row_Index).Value = "Floor " & row_Index.ToString
                For col_Index = 1 To 4
                    .Item(col_Index, row_Index).Style.Format = "0.000"
                Next
            Next
        End With


        ' Reset for DGV_5; there are no version branches in this section, so its indexes are the
        ' same in both versions.
        iCount = 0
        iIP_Address = iCount
        ' IP Adress, Gateway, Mask, HUB ID and Phone Number get only a label. Their value cells
        ' stay the default text box cells of the Values column, so addresses and numbers are
        ' edited as plain text.
        DGV_5.Item(0, iCount).Value = "IP Adress"

        iCount += 1 : iGateway = iCount
        DGV_5.Item(0, iCount).Value = "Gateway"

        iCount += 1 : iMask = iCount
        DGV_5.Item(0, iCount).Value = "Mask"

        iCount += 1 : iDHCP = iCount
        combocell40.FlatStyle = FlatStyle.Flat
        combocell40.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.DGV_5.Item(0, iCount).Value = "DHCP"
        ' DHCP and Modem Type are the only DGV_5 rows given combo cells; DHCP takes row 3.
        Me.DGV_5.Item(1, iCount) = combocell40

        iCount += 1 : iHub_ID = iCount
        Me.DGV_5.Item(0, iCount).Value = "HUB ID"

        iCount += 1 : iModemInstalled = iCount
        combocell41.FlatStyle = FlatStyle.Flat
        combocell41.Items.AddRange(New Object() {"Not Installed", "Line Modem", "GSM Modem"})
        Me.DGV_5.Item(0, iCount).Value = "Modem Type"
        Me.DGV_5.Item(1, iCount) = combocell41

        iCount += 1 : iPhoneNumber = iCount
        ' Phone Number closes DGV_5 at row 6, the seventh and last row this section writes.
        Me.DGV_5.Item(0, iCount).Value = "Phone Number"


    End Sub

End Class
