Imports System.IO

''' <summary>The saved HUB records of the connection screen (HUB_EthernetRecords.xls in the working folder).</summary>
Public Class RecordsTests

    ' keybd_event of the user32 stand-in, to answer the delete confirmation as a user does with Enter.
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Byte, ByVal dwExtraInfo As Byte)

    ''' <summary>
    ''' Opens the add dialog through the connection screen's button and fills it in on the UI
    ''' thread. Post is used rather than Run because Addbtn can open a modal message box, as the
    ''' refused duplicate below does, and a waiting Invoke would then block the test. Callers
    ''' therefore learn the outcome only by polling with Ui.WaitFor.
    ''' </summary>
    Private Shared Sub AddRecord(ByVal id As String, ByVal description As String)
        Ui.Post(Sub()
                    Ui.Form().btnAddRecord.PerformClick()
                    Dim r = Hub.Forms().Records
                    r.HUB_ID_Text.Text = id
                    r.Description_Text.Text = description
                    r.Addbtn.PerformClick()
                End Sub)
    End Sub

    ''' <summary>Leaves the connection screen and the working folder without records for the next test.</summary>
    Private Shared Sub ForgetRecords()
        ' Clears the count and both combo boxes together on the UI thread, so the count and the
        ' two lists stay the same length. A later test that starts without the file then inherits
        ' none of the items added here.
        Ui.Run(Sub()
                   Dim f = Ui.Form()
                   f.NbreOfRecords = 0
                   f.Combo_IDs.Items.Clear()
                   f.Combo_Descr.Items.Clear()
               End Sub)
        ' Runs outside the UI thread because it touches only the file. File.Delete does nothing
        ' when the file is already absent.
        File.Delete(ConnectionForm.EthernetRecordsFile)
    End Sub

    <Fact>
    Public Sub StartReadsTheSavedRecordsIntoBothBoxes()
        ' Two tab-separated ID and description lines, each ending in LF. The expected screen shows
        ' the first record in both boxes, two items, and the Ethernet choice ticked.
        File.WriteAllText(ConnectionForm.EthernetRecordsFile, "HUB001" & vbTab & "Tower A" & vbLf & "HUB002" & vbTab & "Tower B" & vbLf)
        Try
            Dim shown = Ui.Run(Function()
                                   ' A new instance is used, not Ui.Form(), so that its start-up
                                   ' load reads this file. Using disposes it once the values are
                                   ' taken, which leaves the shared screen untouched.
                                   Using f As New ConnectionForm()
                                       f.Show()
                                       Return New Object() {f.Combo_IDs.Text, f.Combo_Descr.Text, f.Combo_IDs.Items.Count, f.btnEthernetCheck.Checked}
                                   End Using
                               End Function)
            ' The values are boxed as Object so Assert.Equal can compare a String, an Integer and
            ' a Boolean element by element.
            Assert.Equal(New Object() {"HUB001", "Tower A", 2, True}, shown)
        Finally
            File.Delete(ConnectionForm.EthernetRecordsFile)
        End Try
    End Sub

    <Fact>
    Public Sub AddWritesOneLineAndRefusesADuplicate()
        ' Disconnecting first makes the record buttons usable, and deleting the file makes the
        ' one-line check at the end exact.
        Hub.Disconnect()
        File.Delete(ConnectionForm.EthernetRecordsFile)
        ' "HUB01" has five characters, so Add must stay disabled. Run is enough here because the
        ' dialog is only read and closed and no box opens.
        Assert.False(Ui.Run(Function()
                                Ui.Form().btnAddRecord.PerformClick()
                                Dim r = Hub.Forms().Records
                                r.HUB_ID_Text.Text = "HUB01"
                                r.Description_Text.Text = "Tower"
                                Dim enabled = r.Addbtn.Enabled
                                r.Close()
                                Return enabled
                            End Function), "Add needs a 6-character ID")
        Try
            AddRecord("HUB009", "Tower C")
            ' Success shows as the dialog closing and the ID appearing in the list, within 10 s.
            Assert.True(Ui.WaitFor(Function() Not Hub.Forms().Records.Visible And Ui.Form().Combo_IDs.Items.Contains("HUB009"), 10))
            ' This is the same ID in lower case, so the refusal shows that duplicates are matched
            ' without regard to case.
            AddRecord("hub009", "Tower C")
            ' "Add Failed" closes itself; the dialog stays open and the file keeps one line.
            Assert.True(Ui.WaitFor(Function() Hub.Forms().Records.Visible, 5))
            ' The 3 s pause lets the self-closing box go away before the dialog is closed from the
            ' UI thread.
            Threading.Thread.Sleep(3000)
            Ui.Run(Sub() Hub.Forms().Records.Close())
            ' ReadAllLines drops the final line break, so a single element means the refused add
            ' wrote nothing.
            Assert.Equal(New String() {"HUB009" & vbTab & "Tower C"}, File.ReadAllLines(ConnectionForm.EthernetRecordsFile))
        Finally
            ForgetRecords()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteAfterConfirmationRewritesTheFileAndBoxesStayPaired()
        Hub.Disconnect()
        File.Delete(ConnectionForm.EthernetRecordsFile)
        Try
            AddRecord("HUB001", "Tower A")
            ' Each add waits for the dialog to close before the next one, so the second button
            ' click never meets a dialog that is still open.
            Assert.True(Ui.WaitFor(Function() Not Hub.Forms().Records.Visible, 10))
            AddRecord("HUB002", "Tower B")
            Assert.True(Ui.WaitFor(Function() Not Hub.Forms().Records.Visible, 10))
            ' Choosing a description moves the ID box to the same record.
            Assert.Equal("HUB002", Ui.Run(Function()
                                              ' Index 1 is the second record added, HUB002, so the
                                              ' ID box must move to it.
                                              Ui.Form().Combo_Descr.SelectedIndex = 1
                                              Return Ui.Form().Combo_IDs.Text
                                          End Function))
            ' Post is used because delete asks for confirmation in a modal box, and Run would
            ' block until that box closed.
            Ui.Post(Sub()
                        Ui.Form().Combo_IDs.SelectedIndex = 0
                        Ui.Form().btnDeleteRecord.PerformClick()
                    End Sub)
            ' The 1.5 s pause lets the confirmation box open and take focus before the key is
            ' sent.
            Threading.Thread.Sleep(1500)
            ' The key goes down and then up, since dwFlags 2 releases it, so the box's default
            ' button answers.
            keybd_event(&HD, 0, 0, 0)
            keybd_event(&HD, 0, 2, 0)
            ' NbreOfRecords falling to 1 marks the delete as finished. The file must then hold
            ' only the remaining record.
            Assert.True(Ui.WaitFor(Function() Ui.Form().NbreOfRecords = 1, 10))
            Assert.Equal(New String() {"HUB002" & vbTab & "Tower B"}, File.ReadAllLines(ConnectionForm.EthernetRecordsFile))
            Assert.Equal(New Object() {"HUB002", "Tower B"}, Ui.Run(Function() New Object() {Ui.Form().Combo_IDs.Text, Ui.Form().Combo_Descr.Text}))
            ' A typed IP, which no record holds (typing leaves no item selected, as Mono's ComboBox does only when told):
            ' nothing is deleted and the boxes go back to the first record.
            Ui.Post(Sub()
                        ' Clearing the selection first stops the typed text from being taken as
                        ' the chosen item.
                        Ui.Form().Combo_IDs.SelectedIndex = -1
                        Ui.Form().Combo_IDs.Text = "127.0.0.1"
                        Ui.Form().btnDeleteRecord.PerformClick()
                    End Sub)
            Threading.Thread.Sleep(1500)
            keybd_event(&HD, 0, 0, 0)
            keybd_event(&HD, 0, 2, 0)
            ' The ID box returning to HUB002, now the first and only record, shows the reset.
            Assert.True(Ui.WaitFor(Function() Ui.Form().Combo_IDs.Text = "HUB002", 10))
            Assert.Equal(New String() {"HUB002" & vbTab & "Tower B"}, File.ReadAllLines(ConnectionForm.EthernetRecordsFile))
        Finally
            ForgetRecords()
        End Try
    End Sub

    <Fact>
    Public Sub TypedIdOrIpIsCheckedAgain()
        Hub.Disconnect()
        ' All four texts are set within one UI call, and each state is read right after its
        ' assignment. The test therefore depends on the check running during the Text assignment
        ' itself, without any message pumping.
        Dim states = Ui.Run(Function()
                                Dim f = Ui.Form()
                                Dim seen As New List(Of Object)
                                For Each typed In {"127.0.0.1", "300.0.0.1", "HUB-01", "HUB001"}
                                    f.Combo_IDs.Text = typed
                                    seen.Add(f.btnConnect.Enabled And f.Combo_IDs.ForeColor <> Color.Red)
                                Next
                                Return seen
                            End Function)
        ' The expected results are a valid IP accepted, an IP with an octet of 300 refused,
        ' "HUB-01" refused, and a six-character ID accepted.
        Assert.Equal(New Object() {True, False, False, True}, states)
    End Sub
End Class
