' Decodes the current lift's fault log from ConnectionForm's byte buffer into a grid, four bytes
' per fault, then sizes the form and centres its buttons according to a per-lift parameter. The
' form stays hidden until the grid is filled. If decoding throws, it asks ConnectionForm for
' another read, while retries remain, and closes. Saving opens SaveFileDialog, whose FileOk
' handler writes the visible columns to an Excel workbook. Erase only raises a per-lift request
' flag, and ApplyEraseFaults empties the grid and closes the form.
Imports System.IO


Public Class Faults
    Const NbreMaxOfFaults As Integer = 99

    Dim faultsBuffLength As Integer
    Dim sw As StreamWriter
    Dim rtcinst As Boolean

    Private Sub Faults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        Text = ""
        If ConnectionForm.nbreOfPresentLifts > 1 Then Text = "Lift " + ConnectionForm.liftNo.ToString
        Text = Text + " Faults"
        SaveFaultsbtn.Enabled = True
        ' The grid gets nb blank rows up front, and records are written into them by index k. A
        ' buffer holding more than nb records makes the indexer throw, which sends control to the
        ' Catch path.
        FaultsDGV.Rows.Add(ConnectionForm.nb)
        faultsBuffLength = ConnectionForm.faultsBuff.Length
        Dim k As Integer = 0
        Dim i As Integer = 0
        Try
            ' Records are 4 bytes, and any trailing remainder is ignored. For a length of 10, i
            ' takes 0 and 4, giving 2 rows.
            While i <= faultsBuffLength - 4
                FaultsDGV(0, k).Value = k + 1
                ' Bit 4 of the second byte selects PM.
                Dim faultClockMeridian As String = IIf((ConnectionForm.faultsBuff(i + 1) And 16) = 16, "PM", "AM")
                ' The low 5 bits of the fourth byte index the fault text table, so the index is 0
                ' to 31.
                FaultsDGV(1, k).Value = ConnectionForm.TabOfPossibleFaults(ConnectionForm.faultsBuff(i + 3) And &H1F)
                ' This is a 5-bit index: the low 2 bits of byte 3 are the high part and the top 3
                ' bits of byte 4 are the low part. For byte 3 = 2 and byte 4 = &H60, the index is
                ' 2*8 + 3 = 19.
                Dim floorIndex As Integer = (ConnectionForm.faultsBuff(i + 2) And 3) * 8 + (ConnectionForm.faultsBuff(i + 3) And 224) / 32
                Dim floorNumber As Integer = floorIndex - ConnectionForm.basements
                ' Basements are subtracted first. Only non-negative floors are shifted by this
                ' lift's first stop, so basement floors show as negative numbers.
                FaultsDGV(2, k).Value = floorNumber + IIf(floorNumber >= 0, ConnectionForm.firstStop(ConnectionForm.liftNo - 1), 0)

                ' The first value takes the low 2 bits of byte 1 over the top 3 bits of byte 2,
                ' giving a 5-bit number. After the slash come bits 2 to 5 of byte 1, then the low
                ' 4 bits of byte 2 before the colon.
                FaultsDGV(3, k).Value = ((ConnectionForm.faultsBuff(i) And 3) * 8 + (ConnectionForm.faultsBuff(i + 1) And 224) / 32).ToString + " / " + ((ConnectionForm.faultsBuff(i) And 60) / 4).ToString + "         " + (ConnectionForm.faultsBuff(i + 1) And 15).ToString + " : "

                ' The top 6 bits of byte 3 give 0 to 63, padded to two digits. The low 2 bits of
                ' that byte belong to the floor.
                Dim secondes As Integer = (ConnectionForm.faultsBuff(i + 2) And 252) / 4
                If secondes < 10 Then FaultsDGV(3, k).Value += "0"
                FaultsDGV(3, k).Value = FaultsDGV(3, k).Value + secondes.ToString + "  " + faultClockMeridian

                k += 1
                i += 4
            End While

        Catch ex As Exception
            ' Any exception aborts the load. While trials remain, the counter is bumped, a re-view
            ' is requested for this lift and its package count is reset. Once the maximum is
            ' reached, the form simply closes.
            If ConnectionForm.trialViewFaults < ConnectionForm.trialViewFaultsMax Then
                ConnectionForm.trialViewFaults += 1
                ConnectionForm.ViewFaultsReq(ConnectionForm.liftNo - 1) = True
                ConnectionForm.faultPackageNbre(ConnectionForm.liftNo - 1) = 0
            End If
            Me.Close()
            Return
        End Try
        Dim formSize As New Size(Me.Width, Me.Height)
        Dim gridSize As New Size(FaultsDGV.Width, FaultsDGV.Height)
        Dim NewBtnLocation As New Point(0, 417)

        ' A value of 1 shows the time column and widens both form and grid. Otherwise the column
        ' is hidden and the form is narrow.
        rtcinst = ConnectionForm.AllParamAllLifts(ConnectionForm.liftNo - 1, Parameters.xram_installed) = 1
        If rtcinst Then
            FaultsDGV.Columns(3).Visible = True
            formSize.Width = 485
            Me.Size = formSize
            gridSize.Width = 478
            FaultsDGV.Size = gridSize
        Else
            FaultsDGV.Columns(3).Visible = False
            formSize.Width = 255
            Me.Size = formSize
            gridSize.Width = 248
            FaultsDGV.Size = gridSize
        End If

        ' For a width of 485 and buttons 75 wide, the offset is (485 - 150)/4 - 2 = 81.75, which
        ' stores as 82. Erase then sits at 3*82 + 75 = 321.
        NewBtnLocation.X = (Me.Width - SaveFaultsbtn.Width * 2) / 4 - 2
        SaveFaultsbtn.Location = NewBtnLocation
        NewBtnLocation.X = 3 * NewBtnLocation.X + SaveFaultsbtn.Width
        EraseFaultsbtn.Location = NewBtnLocation

        FaultsDGV.Item(0, 0).Selected = False
        Me.Show()
        SCADA.MyGroupBox1.Refresh()
        SCADA.MyGroupBox2.Refresh()
        SCADA.MyGroupBox3.Refresh()
        SCADA.MyGroupBox4.Refresh()
    End Sub

    Private Sub Faults_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        SCADA.MyGroupBox1.Refresh()
        SCADA.MyGroupBox2.Refresh()
        SCADA.MyGroupBox3.Refresh()
        SCADA.MyGroupBox4.Refresh()
    End Sub

    ''' <summary>
    ''' The menu comes back only when no retry is pending, meaning the counter is 0 or has reached
    ''' its maximum.
    ''' </summary>
    Private Sub Faults_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SCADA.refreshMyGroupBoxes = True
        If (ConnectionForm.trialViewFaults = 0) Or (ConnectionForm.trialViewFaults = ConnectionForm.trialViewFaultsMax) Then SCADA.MenuStrip1.Enabled = True
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

        ' Excel is created outside Try so that Finally quits it even when writing or saving fails.
        Dim excelApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Try
        Dim Sheet As Microsoft.Office.Interop.Excel.Sheets
        Dim Wbk As Microsoft.Office.Interop.Excel.Workbook
        Dim workbooks As Microsoft.Office.Interop.Excel.Workbooks

        workbooks = excelApp.Workbooks
        Wbk = workbooks.Add(Microsoft.Office.Interop.Excel.XlWBATemplate.xlWBATWorksheet)
        Sheet = Wbk.Worksheets

        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Sheet.Item(1)

        ws.Rows(6, Type.Missing).Cells.Font.Bold = True
        ws.Cells(1, 1).Font.Bold = True
        ws.Cells(2, 1).Font.Bold = True
        ws.Columns(1, Type.Missing).columnwidth = 15
        ws.Columns(2, Type.Missing).columnwidth = 20
        ws.Columns(3, Type.Missing).columnwidth = 10
        ws.Columns(4, Type.Missing).columnwidth = 20
        ws.Cells.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft


        ' Rows 1 and 2 hold the header fields, row 6 the column titles, and data starts at row 8.
        ws.Cells(1, 1) = "HUB ID"

        Dim hubIdent As String = ""
        Dim pos As Integer = 0
        ' Six consecutive parameter bytes starting at Hub_ID are turned into characters.
        For pos = 0 To 5
            hubIdent += Chr(ConnectionForm.buffParam(ConnectionForm.liftNo - 1, Parameters.Hub_ID + pos))
        Next
        ws.Cells(1, 2) = hubIdent

        ws.Cells(2, 1) = "Board Address"
        ws.Cells(2, 2) = ConnectionForm.AllParamAllLifts(ConnectionForm.liftNo - 1, Parameters.BoardAddress).ToString

        ' When the time column is hidden, the last column is left out of the export.
        For i As Object = 0 To IIf(rtcinst, FaultsDGV.ColumnCount - 1, FaultsDGV.ColumnCount - 2)
            ws.Cells(6, i + 1) = FaultsDGV.Columns.Item(i).HeaderText
            For j As Integer = 0 To FaultsDGV.RowCount - 1
                ws.Cells(j + 8, i + 1) = FaultsDGV.Item(i, j).Value.ToString
            Next

        Next i
        Wbk.SaveAs(Path.GetFullPath(SaveFileDialog1.FileName))
        Finally
            excelApp.Quit()
        End Try
    End Sub

    Private Sub SaveFaultsbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFaultsbtn.Click
        SaveFileDialog1.Filter = "Faults File (*.xls)|*.xls"
        SaveFileDialog1.Title = "Save a Faults File"
        ' The default name combines the lift number with the current month, day, hour, minute and
        ' AM/PM. Confirming the dialog raises FileOk, which does the export.
        SaveFileDialog1.FileName = "Lift" + ConnectionForm.liftNo.ToString + " " + Now.ToString("MM-dd hh-mm tt")
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub EraseFaultsbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseFaultsbtn.Click
        ' This only flags the request and leaves the grid unchanged.
        ConnectionForm.EraseFaultsReq(ConnectionForm.liftNo - 1) = True
    End Sub

    ''' <summary>
    ''' Resets the grid to nb blank rows, disables Save so empty data cannot be exported, and closes
    ''' the form.
    ''' </summary>
    Sub ApplyEraseFaults()
        SaveFaultsbtn.Enabled = False
        FaultsDGV.Rows.Clear()
        FaultsDGV.Rows.Add(ConnectionForm.nb)
        Me.Close()
    End Sub


    Private Sub SaveFaultsbtn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveFaultsbtn.MouseEnter
        SaveFaultsbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub SaveFaultsbtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveFaultsbtn.MouseLeave
        SaveFaultsbtn.ForeColor = Color.Black
    End Sub

    Private Sub EraseFaultsbtn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles EraseFaultsbtn.MouseEnter
        EraseFaultsbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub EraseFaultsbtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EraseFaultsbtn.MouseLeave
        EraseFaultsbtn.ForeColor = Color.Black
    End Sub

End Class
