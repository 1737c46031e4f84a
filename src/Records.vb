''' <summary>
''' A dialog that adds one HUB record (an ID and a description) to the record lists held on
''' ConnectionForm. Add is enabled only while the ID is exactly six characters long and the
''' description is not empty. On Add, the input is first checked against the stored records. A new
''' record is then written at index NbreOfRecords, appended to the file and to both combo boxes, and
''' only after that is the count incremented.
''' </summary>
Public Class Records

    Private Sub Records_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Add starts disabled until the TextChanged checks below pass.
        Addbtn.Enabled = False
        HUB_ID_Text.Text = ""
        Description_Text.Text = ""
    End Sub

    Private Sub Cancelbtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelbtn.Click
        Close()
    End Sub

    Private Sub Addbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Addbtn.Click

        ' i is a Byte, so it can hold only 0 to 255.
        Dim i As Byte

        If ConnectionForm.NbreOfRecords > 0 Then
            For i = 0 To ConnectionForm.NbreOfRecords - 1
                ' A record counts as a duplicate only if both fields match: the upper-cased ID,
                ' and the description exactly, with case. So "ab12cd"/"Lab" matches a stored
                ' "AB12CD"/"Lab", while "AB12CD"/"lab" is added.
                If (ConnectionForm.records_Array_CloneToSearch(i) = HUB_ID_Text.Text.ToUpper And ConnectionForm.records_Array(1, i) = Description_Text.Text) Then
                    ConnectionForm.ShowAutomaticMsgBox("Add Failed: Record already available", MsgBoxStyle.Exclamation, "Records")
                    Exit Sub
                End If
            Next
        End If

        ' Row 0 keeps the ID as typed, while the clone array keeps an upper-cased copy for the
        ' search above.
        ConnectionForm.records_Array(0, ConnectionForm.NbreOfRecords) = HUB_ID_Text.Text
        ConnectionForm.records_Array(1, ConnectionForm.NbreOfRecords) = Description_Text.Text
        ConnectionForm.records_Array_CloneToSearch(ConnectionForm.NbreOfRecords) = HUB_ID_Text.Text.ToUpper()

        ' Append mode adds one tab-separated, LF-terminated line per record.
        My.Computer.FileSystem.WriteAllText("HUB_EthernetRecords.xls", HUB_ID_Text.Text & vbTab & Description_Text.Text & vbLf, True)
        ConnectionForm.Combo_IDs.Items.Add(HUB_ID_Text.Text)
        ConnectionForm.Combo_Descr.Items.Add(Description_Text.Text)
        ConnectionForm.NbreOfRecords = ConnectionForm.NbreOfRecords + 1
        ConnectionForm.ShowAutomaticMsgBox("Add Successful", MsgBoxStyle.Exclamation, "Records")

        ' Items(0) exists here because one item was just added.
        ConnectionForm.Combo_IDs.Text = ConnectionForm.Combo_IDs.Items(0)
        ConnectionForm.Combo_Descr.Text = ConnectionForm.Combo_Descr.Items(0)

        Close()
    End Sub

    Private Sub HUB_ID_Text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HUB_ID_Text.TextChanged
        ' Both TextChanged handlers apply the same rule, so Add reflects both boxes whichever one
        ' was edited last.
        If HUB_ID_Text.Text.Length = 6 And Description_Text.Text <> "" Then Addbtn.Enabled = True Else Addbtn.Enabled = False
    End Sub

    Private Sub Description_Text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Description_Text.TextChanged
        If HUB_ID_Text.Text.Length = 6 And Description_Text.Text <> "" Then Addbtn.Enabled = True Else Addbtn.Enabled = False
    End Sub

    Private Sub Addbtn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Addbtn.MouseEnter
        Addbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Addbtn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Addbtn.MouseLeave
        Addbtn.ForeColor = Color.Black
    End Sub

    Private Sub Cancelbtn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelbtn.MouseEnter
        Cancelbtn.ForeColor = Color.Crimson
    End Sub

    Private Sub Cancelbtn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelbtn.MouseLeave
        Cancelbtn.ForeColor = Color.Black
    End Sub
End Class
