''' <summary>The serial connection types: the port or modem scan (WMI, stood in for off Windows).</summary>
Public Class SerialTests

    <Fact>
    Public Sub EachSerialTypeShowsWhatTheScanFound()
        Hub.Disconnect()
        Try
            For Each pick In New Func(Of ConnectionForm, RadioButton)() {
                    Function(f) f.btnRS232Check, Function(f) f.btnUSBCheck, Function(f) f.btnLineModemCheck, Function(f) f.btnGSMCheck}
                Ui.Run(Sub() pick(Ui.Form()).Checked = True)
                ' The scan runs every 600 ms; the list leaves "Searching for Ports ..." once it has run.
                Assert.True(Ui.WaitFor(Function() Ui.Form().lstCOMPorts.Text <> "Searching for Ports ...", 5))
                Dim found = Ui.Run(Function() New Object() {Ui.Form().lstCOMPorts.Items.Count, Ui.Form().lstCOMPorts.Text, Ui.Form().btnConnect.Enabled})
                If CInt(found(0)) = 0 Then Assert.Equal(New Object() {0, "Ports Not Found", False}, found)
            Next
        Finally
            Ui.Run(Sub() Ui.Form().btnEthernetCheck.Checked = True)
        End Try
    End Sub
End Class
