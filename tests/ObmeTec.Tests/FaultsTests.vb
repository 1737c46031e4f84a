Imports System.ComponentModel
Imports System.IO
Imports NPOI.HSSF.UserModel

''' <summary>
''' A lift's fault log through SCADA's View Faults and the Faults window, against the stand-in's
''' four records of LiftData.txt.
''' </summary>
Public Class FaultsTests

    ''' <summary>A fresh stand-in (its full log), SCADA, View Faults: returns the Faults window once shown.</summary>
    Private Shared Function OpenFaults() As Faults
        Hub.Stop()
        Hub.ConnectToScada(1)
        Ui.Run(Sub() Hub.Forms().SCADA.ViewFaultsToolStripMenuItem.PerformClick())
        Assert.True(Ui.WaitFor(Function() Hub.Forms().Faults.Visible, 10), "no Faults window")
        Return Ui.Run(Function() Hub.Forms().Faults)
    End Function

    Private Shared Function Rows(ByVal w As Faults) As String()
        Return Ui.Run(Function() w.FaultsDGV.Rows.Cast(Of DataGridViewRow)().Select(
                          Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))).ToArray())
    End Function

    <Fact>
    Public Sub ViewFaultsListsTheLiftsFaultLog()
        Dim w = OpenFaults()
        ' Number, fault text, floor, and day / month hour : minutes (the lift has a clock, p62 = 1).
        Assert.Equal(New String() {
                     "1|EOS-UP Fault|2|14 / 6         10 : 30  AM",
                     "2|Emergency Stop|0|14 / 6         11 : 05  AM",
                     "3|Fail to close door|5|15 / 6         3 : 45  PM",
                     "4|Car is jammed|7|16 / 6         8 : 00  AM"}, Rows(w))
        Assert.True(Ui.Run(Function() w.FaultsDGV.Columns(3).Visible))
        ' Save and Erase stay below the list at the forms' designed font size (fonts.conf).
        Assert.False(Ui.Run(Function() w.FaultsDGV.Bounds.IntersectsWith(w.SaveFaultsbtn.Bounds) Or w.FaultsDGV.Bounds.IntersectsWith(w.EraseFaultsbtn.Bounds)))
        Hub.Disconnect()
    End Sub

    <Fact>
    Public Sub SaveFaultsWritesTheListToAnXlsFile()
        Dim w = OpenFaults()
        Dim xls = Path.Combine(Path.GetTempPath(), "faults-" & Guid.NewGuid().ToString("N") & ".xls")
        ' What the save dialog does on OK: its FileName set, then its FileOk event.
        Ui.Run(Sub()
                   w.SaveFileDialog1.FileName = xls
                   GetType(FileDialog).GetMethod("OnFileOk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.SaveFileDialog1, {New CancelEventArgs()})
               End Sub)
        Dim grid = Rows(w)
        Hub.Disconnect()
        Dim sheet = New HSSFWorkbook(New MemoryStream(File.ReadAllBytes(xls))).GetSheetAt(0)
        File.Delete(xls)
        Dim row = Function(r As Integer) If(sheet.GetRow(r - 1) Is Nothing, "", String.Join("|", sheet.GetRow(r - 1).Cells.Select(Function(c) c.ToString())))
        Assert.Equal("HUB ID|HUB001", row(1))
        Assert.Equal("Board Address|1", row(2))
        Assert.Equal("Fault No|Fault Message|Floor No|Date & Time", row(6))
        Assert.Equal(4, grid.Length)
        Assert.Equal(grid, {row(8), row(9), row(10), row(11)})
        Assert.Equal("", row(12))
    End Sub

    <Fact>
    Public Sub EraseFaultsEmptiesTheLogAndClosesTheWindow()
        Dim w = OpenFaults()
        Dim sent = Hub.Count("lift 1 <- 22")
        Ui.Run(Sub() w.EraseFaultsbtn.PerformClick())
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() = "Faults Erased !", 5))
        Assert.Equal(sent + 1, Hub.Count("lift 1 <- 22"))
        Assert.False(Ui.Run(Function() w.Visible))
        ' The box closes itself after about 2 s; viewing again finds the log empty.
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() Is Nothing, 10), "the box did not close itself")
        Ui.Run(Sub() Hub.Forms().SCADA.ViewFaultsToolStripMenuItem.PerformClick())
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() = "No Faults Found !", 5))
        Assert.True(Ui.WaitFor(Function() Ui.BoxText() Is Nothing, 10), "the box did not close itself")
        Hub.Disconnect()
    End Sub
End Class
