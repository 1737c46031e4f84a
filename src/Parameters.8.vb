Imports System.ComponentModel


Partial Public Class Parameters
    Inherits System.Windows.Forms.Form


#Region "      GLOBAL VARIABLES"




#End Region

#Region "      METHODS"

    ''' <summary>
    ''' Locks the value cell (column 1) of a fixed list of rows in DGV_0, DGV_1, DGV_2 and DGV_4 and
    ''' greys the whole row with a WhiteSmoke background and LightGray text. MakeThemAccessible
    ''' unlocks the same list, so a row added here must also be added there, or it stays locked for
    ''' good.
    ''' </summary>
    Public Sub MakeSomeNotAccessible()
        ' canSelectFirstCell is set by the CellLeave handlers of DGV_0 to DGV_3. Once the user has
        ' left a cell, selection moves back to each grid's first cell before any rows are locked.
        If canSelectFirstCell Then recommendedSelection()

        ' The i-prefixed fields are row indexes into their grid. Only the value cell in column 1
        ' becomes read-only, while the colours apply to the entire row.
        DGV_4(1, iUpdateCounter).ReadOnly = True
        DGV_4.Rows(iUpdateCounter).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iUpdateCounter).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iOffsetApplied).ReadOnly = True
        DGV_4.Rows(iOffsetApplied).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iOffsetApplied).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_2(1, iBasements).ReadOnly = True
        DGV_2.Rows(iBasements).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_2.Rows(iBasements).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_2(1, iCollective).ReadOnly = True
        DGV_2.Rows(iCollective).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_2.Rows(iCollective).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_2(1, iCarCallPriority).ReadOnly = True
        DGV_2.Rows(iCarCallPriority).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_2.Rows(iCarCallPriority).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iEncoder).ReadOnly = True
        DGV_1.Rows(iEncoder).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iEncoder).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iPulseRevolution).ReadOnly = True
        DGV_4.Rows(iPulseRevolution).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iPulseRevolution).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iRoping).ReadOnly = True
        DGV_4.Rows(iRoping).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iRoping).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iNominalRPM).ReadOnly = True
        DGV_4.Rows(iNominalRPM).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iNominalRPM).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iMachineSpeed).ReadOnly = True
        DGV_4.Rows(iMachineSpeed).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iMachineSpeed).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iHiSpeedReached).ReadOnly = True
        DGV_4.Rows(iHiSpeedReached).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iHiSpeedReached).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iIntSpeedReached).ReadOnly = True
        DGV_4.Rows(iIntSpeedReached).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iIntSpeedReached).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iLoSpeedReached).ReadOnly = True
        DGV_4.Rows(iLoSpeedReached).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iLoSpeedReached).DefaultCellStyle.ForeColor = Color.LightGray

        ' For this row the whole row is made read-only rather than the single cell, and
        ' MakeThemAccessible clears it at row level too.
        DGV_4.Rows(iRllSpdReached).ReadOnly = True
        DGV_4.Rows(iRllSpdReached).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iRllSpdReached).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iSlowDnDist).ReadOnly = True
        DGV_4.Rows(iSlowDnDist).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iSlowDnDist).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iIntSlowDnDist).ReadOnly = True
        DGV_4.Rows(iIntSlowDnDist).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iIntSlowDnDist).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_4(1, iLoSlowDnDist).ReadOnly = True
        DGV_4.Rows(iLoSlowDnDist).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iLoSlowDnDist).DefaultCellStyle.ForeColor = Color.LightGray

        ' As with iRllSpdReached, this row is locked and unlocked as a whole row.
        DGV_4.Rows(iRllSlowDnDist).ReadOnly = True
        DGV_4.Rows(iRllSlowDnDist).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_4.Rows(iRllSlowDnDist).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_2(1, iExtensionBoards).ReadOnly = True
        DGV_2.Rows(iExtensionBoards).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_2.Rows(iExtensionBoards).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_2(1, iMode).ReadOnly = True
        DGV_2.Rows(iMode).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_2.Rows(iMode).DefaultCellStyle.ForeColor = Color.LightGray

        ' The drive row is always locked here, but MakeThemAccessible reopens it only when
        ' encoderInstalled is False.
        DGV_1(1, iDrive).ReadOnly = True
        DGV_1.Rows(iDrive).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iDrive).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iIntSpeed).ReadOnly = True
        DGV_1.Rows(iIntSpeed).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iIntSpeed).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iHomingSpeed).ReadOnly = True
        DGV_1.Rows(iHomingSpeed).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iHomingSpeed).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iSpare1).ReadOnly = True
        DGV_1.Rows(iSpare1).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iSpare1).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iSpare2).ReadOnly = True
        DGV_1.Rows(iSpare2).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iSpare2).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iSpare3).ReadOnly = True
        DGV_1.Rows(iSpare3).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iSpare3).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_1(1, iSpare4).ReadOnly = True
        DGV_1.Rows(iSpare4).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_1.Rows(iSpare4).DefaultCellStyle.ForeColor = Color.LightGray

        DGV_0(1, iDoorType).ReadOnly = True
        DGV_0.Rows(iDoorType).DefaultCellStyle.BackColor = Color.WhiteSmoke
        DGV_0.Rows(iDoorType).DefaultCellStyle.ForeColor = Color.LightGray

        ' Factory settings cannot be applied while the rows are locked. Refresh repaints the form
        ' so the grey rows show at once.
        FactorySettingsbtn.Enabled = False
        Refresh()
    End Sub

    ''' <summary>
    ''' Reverses MakeSomeNotAccessible by clearing ReadOnly on the same cells, except that the drive
    ''' row depends on encoderInstalled. The grey rows are not recoloured one by one; the four grids
    ''' are handed to ColorDataGridView afterwards, and the factory settings button is re-enabled.
    ''' </summary>
    Public Sub MakeThemAccessible()

        If canSelectFirstCell Then recommendedSelection()

        DGV_4(1, iUpdateCounter).ReadOnly = False

        DGV_4(1, iOffsetApplied).ReadOnly = False

        DGV_2(1, iBasements).ReadOnly = False

        DGV_2(1, iCollective).ReadOnly = False

        DGV_2(1, iCarCallPriority).ReadOnly = False

        DGV_1(1, iEncoder).ReadOnly = False

        DGV_4(1, iPulseRevolution).ReadOnly = False

        DGV_4(1, iRoping).ReadOnly = False

        DGV_4(1, iNominalRPM).ReadOnly = False

        DGV_4(1, iMachineSpeed).ReadOnly = False

        DGV_4(1, iHiSpeedReached).ReadOnly = False

        DGV_4(1, iIntSpeedReached).ReadOnly = False

        DGV_4(1, iLoSpeedReached).ReadOnly = False

        DGV_4.Rows(iRllSpdReached).ReadOnly = False

        DGV_4(1, iSlowDnDist).ReadOnly = False

        DGV_4(1, iIntSlowDnDist).ReadOnly = False

        DGV_4(1, iLoSlowDnDist).ReadOnly = False

        DGV_4.Rows(iRllSlowDnDist).ReadOnly = False

        DGV_2(1, iExtensionBoards).ReadOnly = False

        DGV_2(1, iMode).ReadOnly = False

        ' While an encoder is installed, the drive row stays read-only even after an unlock.
        If Not encoderInstalled Then
            DGV_1(1, iDrive).ReadOnly = False
        End If

        DGV_1(1, iIntSpeed).ReadOnly = False

        DGV_1(1, iHomingSpeed).ReadOnly = False

        DGV_1(1, iSpare1).ReadOnly = False

        DGV_1(1, iSpare2).ReadOnly = False

        DGV_1(1, iSpare3).ReadOnly = False

        DGV_1(1, iSpare4).ReadOnly = False

        DGV_0(1, iDoorType).ReadOnly = False

        ' Row styling is passed to ColorDataGridView per grid, together with that grid's parameter
        ' count, after all ReadOnly flags are cleared.
        ColorDataGridView(DGV_0, Door_ParamNbre)
        ColorDataGridView(DGV_1, Drive_ParamNbre)
        ColorDataGridView(DGV_2, Site_ParamNbre)
        ColorDataGridView(DGV_4, DAP_ParamNbre)
        FactorySettingsbtn.Enabled = True

    End Sub

    ''' <summary>
    ''' Selects column 0 of the first row in each grid, but row 3 in DGV_5. DGV_0 to DGV_3 are
    ''' indexed without a check, so they must hold at least one row, and DGV_5 at least four;
    ''' otherwise the indexer throws. DGV_4, DGV_DAP and DGV_FloorPos are touched only when they
    ''' have rows and their first row is visible.
    ''' </summary>
    Public Sub recommendedSelection()
        DGV_0(0, 0).Selected = True
        DGV_1(0, 0).Selected = True
        DGV_2(0, 0).Selected = True
        DGV_3(0, 0).Selected = True
        DGV_5(0, 3).Selected = True
        If DGV_4.RowCount <> 0 Then
            If DGV_4.Rows(0).Visible Then DGV_4(0, 0).Selected = True
        End If
        If DGV_DAP.RowCount <> 0 Then
            If DGV_DAP.Rows(0).Visible Then DGV_DAP(0, 0).Selected = True
        End If
        If DGV_FloorPos.RowCount <> 0 Then
            If DGV_FloorPos.Rows(0).Visible Then DGV_FloorPos(0, 0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Encodes or decodes a parameter buffer with a repeating XOR key and guards it with a two-byte
    ''' CRC trailer (Hi, then Lo). On save, the array grows by two bytes, the data is XORed, and
    ''' then the CRC of the encoded data is written into the last two bytes. On load, the CRC is
    ''' checked first and the data is decoded only if it matches. The array is passed ByRef because
    ''' ReDim Preserve replaces it.
    ''' </summary>
    Public Sub LockUnlock(ByRef tabBytes() As Byte)
        Dim iMdp, lgRepMdp As Integer
        Dim lgDonnees As Integer = tabBytes.Length
        Dim i As Integer

        If save Then
            ' The upper bound becomes lgDonnees + 1, so 100 data bytes become 102, with indexes
            ' 100 and 101 free for the CRC. lgDonnees is then 102, and every loop to lgDonnees - 3
            ' (99) covers exactly the data bytes.
            ReDim Preserve tabBytes(lgDonnees + 1)
            lgDonnees = lgDonnees + 2
        Else
            ' The CRC is checked only when neither save nor loaded is set. With loaded True, the
            ' bytes are XORed without any check.
            If Not loaded Then
                ' The CRC state lives in ConnectionForm.CRCHi and CRCLo. It is seeded with &HFF
                ' each and fed one byte at a time, using the same seed as the save path, so a
                ' buffer written here reproduces its own trailer.
                ConnectionForm.CRCHi = &HFF
                ConnectionForm.CRCLo = &HFF
                For i = 0 To lgDonnees - 3
                    ConnectionForm.CRCGeneration((tabBytes(i)))
                Next
                fileIsCorrupted = False
                ' A buffer of two bytes or fewer has no data in front of the trailer and is
                ' rejected. For lengths 0 and 1, the CRC loop above does not run at all.
                If lgDonnees > 2 Then
                    If ConnectionForm.CRCHi <> tabBytes(lgDonnees - 2) Or ConnectionForm.CRCLo <> tabBytes(lgDonnees - 1) Then
                        fileIsCorrupted = True
                    End If
                Else
                    fileIsCorrupted = True
                End If
                ' On failure the method returns with the buffer still encoded, and fileIsCorrupted
                ' stays True for the caller to test.
                If fileIsCorrupted Then MsgBox("This File is corrupted or is not a parameters File !!!", MsgBoxStyle.Critical, "Error") : Exit Sub
            End If
        End If
        ' Each data byte is XORed with lockByte, whose index wraps modulo the key length. With a
        ' 4-byte key, bytes 0 to 5 use key bytes 0, 1, 2, 3, 0, 1. Because XOR undoes itself, this
        ' one loop both encodes and decodes. The two trailer bytes are never XORed.
        iMdp = 0
        lgRepMdp = lockByte.Length
        For i = 0 To lgDonnees - 3
            tabBytes(i) = lockByte(iMdp) Xor tabBytes(i)
            iMdp = (iMdp + 1) Mod lgRepMdp
        Next
        ' The CRC is taken over the encoded bytes, which matches the load path, where the check
        ' runs before decoding.
        If save Then
            ConnectionForm.CRCHi = &HFF
            ConnectionForm.CRCLo = &HFF
            For i = 0 To lgDonnees - 3
                ConnectionForm.CRCGeneration((tabBytes(i)))
            Next
            tabBytes(lgDonnees - 2) = ConnectionForm.CRCHi
            tabBytes(lgDonnees - 1) = ConnectionForm.CRCLo
        End If
    End Sub

#End Region

#Region "      HANDLE EVENTS"

    ''' <summary>
    ''' The DataGridView reuses its editing control from cell to cell, so RemoveHandler before
    ''' AddHandler keeps exactly one subscription. Without it, each edit would add another call of
    ''' the handler. The control is kept in combo0 so CellEndEdit can read its text.
    ''' </summary>
    Private Sub DGV_0_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV_0.EditingControlShowing
        Select Case DGV_0.CurrentCell.RowIndex
            Case iDoorType, iDZ, iPreOpening

                combo0 = TryCast(e.Control, ComboBox)
                If combo0 IsNot Nothing Then
                    RemoveHandler combo0.SelectedIndexChanged, AddressOf ComboBox0_SelectedIndexChanged
                    AddHandler combo0.SelectedIndexChanged, AddressOf ComboBox0_SelectedIndexChanged
                End If

            Case iAutodoorOperation

                ' DropDown style lets the user type a value that is not in the list, and
                ' TextChanged is hooked so the typed text is seen while editing.
                combo0 = DirectCast(e.Control, ComboBox)
                combo0.DropDownStyle = ComboBoxStyle.DropDown
                If combo0 IsNot Nothing Then
                    RemoveHandler combo0.SelectedIndexChanged, AddressOf ComboBox0_SelectedIndexChanged
                    AddHandler combo0.SelectedIndexChanged, AddressOf ComboBox0_SelectedIndexChanged
                    RemoveHandler combo0.TextChanged, AddressOf ComboBox0_TextChanged
                    AddHandler combo0.TextChanged, AddressOf ComboBox0_TextChanged
                End If
        End Select
        ' The blue background applies to the editing control only for the duration of this edit.
        e.CellStyle.BackColor = Color.LightSkyBlue
    End Sub

    ''' <summary>
    ''' This flag lets the next lock or unlock reset the selection through recommendedSelection.
    ''' </summary>
    Private Sub DGV_0_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_0.CellLeave
        canSelectFirstCell = True
    End Sub

    ''' <summary>
    ''' Resolves the typed auto-door value, then calls DGVparamToBuffParam. Every CellEndEdit and
    ''' CellClick handler here ends with that call.
    ''' </summary>
    Private Sub DGV_0_CellEndEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_0.CellEndEdit

        ' parsedValue is a shared field, and TryParse sets it to 0 when the text is not an
        ' integer.
        If combo0 IsNot Nothing Then Integer.TryParse(combo0.Text, parsedValue)

        If DGV_0.CurrentCell.RowIndex = iAutodoorOperation Then
            ' With correct True, text "35" parses, so 35 is written into Items(1) and chosen,
            ' while text "abc" falls back to Items(0). With correct False, 20 is stored instead,
            ' whatever was typed.
            If (correct And Not Integer.TryParse(combo0.Text, parsedValue)) Then
                combocell14.Value = combocell14.Items(0)
            Else
                If Not correct Then parsedValue = 20
                combocell14.Items(1) = parsedValue
                combocell14.Value = parsedValue
            End If
        End If
        DGVparamToBuffParam()

    End Sub

    ''' <summary>
    ''' Same handler pattern as DGV_0. Only the listed rows get the SelectedIndexChanged hook, kept
    ''' to one subscription.
    ''' </summary>
    Private Sub DGV_1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV_1.EditingControlShowing
        Select Case DGV_1.CurrentCell.RowIndex
            Case iDrive, iEncoder, iSpare1, iSpare2, iSpare3, iSpare4
                combo1 = TryCast(e.Control, ComboBox)
                If combo1 IsNot Nothing Then
                    RemoveHandler combo1.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
                    AddHandler combo1.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
                End If
        End Select

        e.CellStyle.BackColor = Color.LightSkyBlue

    End Sub

    Private Sub DGV_1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_1.CellLeave
        canSelectFirstCell = True
    End Sub

    ''' <summary>
    ''' Edits in DGV_1 need no post-processing beyond the buffer update.
    ''' </summary>
    Private Sub DGV_1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_1.CellEndEdit
        DGVparamToBuffParam()
    End Sub

    ''' <summary>
    ''' Collective and mode rows are fixed-list combos. The re-levelling row becomes a typed
    ''' dropdown only when driveType is 2, so with other drive types it is edited like a plain row.
    ''' </summary>
    Private Sub DGV_2_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV_2.EditingControlShowing
        Select Case DGV_2.CurrentCell.RowIndex
            Case iCollective, iMode
                combo2 = TryCast(e.Control, ComboBox)
                If combo2 IsNot Nothing Then
                    RemoveHandler combo2.SelectedIndexChanged, AddressOf ComboBox2_SelectedIndexChanged
                    AddHandler combo2.SelectedIndexChanged, AddressOf ComboBox2_SelectedIndexChanged
                End If
            Case iReLeveling
                If driveType = 2 Then
                    combo2 = DirectCast(e.Control, ComboBox)
                    combo2.DropDownStyle = ComboBoxStyle.DropDown
                    If combo2 IsNot Nothing Then
                        RemoveHandler combo2.SelectedIndexChanged, AddressOf ComboBox2_SelectedIndexChanged
                        AddHandler combo2.SelectedIndexChanged, AddressOf ComboBox2_SelectedIndexChanged
                        RemoveHandler combo2.TextChanged, AddressOf ComboBox2_TextChanged
                        AddHandler combo2.TextChanged, AddressOf ComboBox2_TextChanged
                    End If
                End If
        End Select
        e.CellStyle.BackColor = Color.LightSkyBlue
    End Sub

    Private Sub DGV_2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_2.CellLeave
        canSelectFirstCell = True
    End Sub

    ''' <summary>
    ''' The row is read from CurrentCell before anything else, because the cases below depend on it.
    ''' </summary>
    Private Sub DGV_2_CellEndEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_2.CellEndEdit
        Dim rowIndex As Integer = DGV_2.CurrentCell.RowIndex
        If combo2 IsNot Nothing Then Integer.TryParse(combo2.Text, parsedValue)

        Select Case rowIndex
            Case iReLeveling
                If driveType = 2 Then
                    ' The match is a case-insensitive prefix test, so typing the start of the
                    ' Items(0) text picks Items(0), and so does empty text, since every string
                    ' starts with "". Text matching neither item is taken as a number and stored
                    ' as Items(2). For example, "15" becomes 15, and a non-number becomes 0.
                    If Not correct Or (correct And combo2.Items(0).ToString.ToLower.StartsWith(combo2.Text.ToLower)) Then
                        combocell8.Value = combocell8.Items(0)
                    ElseIf correct And combo2.Items(1).ToString.ToLower.StartsWith(combo2.Text.ToLower) Then
                        combocell8.Value = combocell8.Items(1)
                    Else
                        combocell8.Items(2) = parsedValue
                        combocell8.Value = parsedValue
                    End If
                End If

            Case iBoardAddress
                ' When the typed address differs from ConnectionForm.liftNo, the change is flagged
                ' on ConnectionForm and the new address is kept in newBoardAdressNotSavedYet. The
                ' cell Value is an Object, so the comparison is made at run time.
                If ConnectionForm.liftNo <> DGV_2(1, iBoardAddress).Value Then
                    ConnectionForm.boardAddressChanged = True
                    newBoardAdressNotSavedYet = DGV_2(1, iBoardAddress).Value
                End If
        End Select
        DGVparamToBuffParam()
    End Sub

    ''' <summary>
    ''' Clicking the name column (0) of the elapsed-days or max-trips row zeroes that row's counter.
    ''' The buffer is updated on every click, whichever cell was clicked.
    ''' </summary>
    Private Sub DGV_3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_3.CellClick
        If DGV_3.CurrentCell.ColumnIndex = 0 Then
            If DGV_3.CurrentCell.RowIndex = iElapsedCntOfDays Then
                DGV_3(1, iElapsedCntOfDays).Value = 0
            ElseIf DGV_3.CurrentCell.RowIndex = iMaxTripsH Then
                DGV_3(1, iMaxTripsH).Value = 0
            End If
        End If
        DGVparamToBuffParam()

    End Sub

    ''' <summary>
    ''' Main landing, error count and car-jammed delay are typed dropdowns. The row after main
    ''' landing and the two password rows are text boxes; the company name is capped at 16
    ''' characters and the isn_93c86 row at 5. The RTC device uses a fixed list. In every case the
    ''' handlers are hooked only once.
    ''' </summary>
    Private Sub DGV_3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV_3.EditingControlShowing
        Select Case DGV_3.CurrentCell.RowIndex
            Case iMainLanding, iMaxCntOfErr, iCarJammedDelay
                combo3 = DirectCast(e.Control, ComboBox)
                combo3.DropDownStyle = ComboBoxStyle.DropDown
                If combo3 IsNot Nothing Then
                    RemoveHandler combo3.SelectedIndexChanged, AddressOf ComboBox3_SelectedIndexChanged
                    AddHandler combo3.SelectedIndexChanged, AddressOf ComboBox3_SelectedIndexChanged
                    RemoveHandler combo3.TextChanged, AddressOf ComboBox3_TextChanged
                    AddHandler combo3.TextChanged, AddressOf ComboBox3_TextChanged
                End If
            ' iMainLanding + 1 is the row directly below the main landing row, edited as text.
            Case iMainLanding + 1, iClientPass, iUserPass
                textbo3 = TryCast(e.Control, TextBox)
                If textbo3 IsNot Nothing Then
                    RemoveHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                    AddHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                End If
            Case iCompanyName
                textbo3 = DirectCast(e.Control, TextBox)
                textbo3.MaxLength = 16
                If textbo3 IsNot Nothing Then
                    RemoveHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                    AddHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                End If
            Case isn_93c86
                textbo3 = DirectCast(e.Control, TextBox)
                textbo3.MaxLength = 5
                If textbo3 IsNot Nothing Then
                    RemoveHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                    AddHandler textbo3.TextChanged, AddressOf TextBox3_TextChanged
                End If
            Case iRTCDevice
                combo3 = TryCast(e.Control, ComboBox)
                If combo3 IsNot Nothing Then
                    RemoveHandler combo3.SelectedIndexChanged, AddressOf ComboBox3_SelectedIndexChanged
                    AddHandler combo3.SelectedIndexChanged, AddressOf ComboBox3_SelectedIndexChanged
                End If
        End Select

        e.CellStyle.BackColor = Color.LightSkyBlue

    End Sub

    ''' <summary>
    ''' Same as the other grids: leaving a cell lets the next lock or unlock reselect the first
    ''' cells.
    ''' </summary>
    Private Sub DGV_3_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_3.CellLeave
        canSelectFirstCell = True
    End Sub


#End Region

End Class
