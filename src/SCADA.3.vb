Partial Public Class SCADA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the compact or the full layout from the lift count, once, when the form first loads.
    ''' </summary>
    Private Sub SCADA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The flag is raised before ResizeDisplay runs. Anything that reads it during the resize
        ' therefore already sees the SCADA form as loaded.
        ConnectionForm.SCADAFormLoaded = True

        ' The threshold is two lifts. Three or four lifts pass False and get the full layout.
        If (ConnectionForm.nbreOfPresentLifts > 2) Then
            ConnectionForm.ResizeDisplay(False)
        ElseIf (ConnectionForm.nbreOfPresentLifts <= 2) Then
            ' This branch takes every count the first test rejects, so exactly one call is made. A
            ' count of zero or one also passes True.
            ConnectionForm.ResizeDisplay(True)
        End If
    End Sub

    ''' <summary>
    ''' Closing this screen ends the whole program rather than only hiding it.
    ''' </summary>
    Private Sub SCADA1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Application.Exit stops every message loop and closes all open forms, ConnectionForm
        ' included. Without it the process could keep running with no visible window.
        Application.Exit()
    End Sub
#Region "PICTRUE BOX CLICKING EVENTS" 'Lift1 ; lift2; lift3; lift4

    'When clicking on car call 1 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call0.Click
        ' The first argument is the zero-based lift index, taken from the number after C minus
        ' one. The second is the zero-based call index, which equals the number at the end of the
        ' control name. The comment's "car call 1" is therefore index 0.
        ConnectionForm.ClickingOnCarCall(0, 0)
    End Sub

    'When clicking on car call 2 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call1.Click
        ' For example, C1Call1 is lift index 0 with call index 1, the second button of the first
        ' lift.
        ConnectionForm.ClickingOnCarCall(0, 1)
    End Sub

    'When clicking on car call 3 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call2.Click
        ConnectionForm.ClickingOnCarCall(0, 2)
    End Sub

    'When clicking on car call 4 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call3.Click
        ConnectionForm.ClickingOnCarCall(0, 3)
    End Sub

    'When clicking on car call 5 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call4.Click
        ConnectionForm.ClickingOnCarCall(0, 4)
    End Sub

    'When clicking on car call 6 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call5.Click
        ConnectionForm.ClickingOnCarCall(0, 5)
    End Sub

    'When clicking on car call 7 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call6.Click
        ConnectionForm.ClickingOnCarCall(0, 6)
    End Sub

    'When clicking on car call 8 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call7.Click
        ConnectionForm.ClickingOnCarCall(0, 7)
    End Sub

    'When clicking on car call 9 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call8.Click
        ConnectionForm.ClickingOnCarCall(0, 8)
    End Sub

    'When clicking on car call 10 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call9.Click
        ConnectionForm.ClickingOnCarCall(0, 9)
    End Sub

    'When clicking on car call 11 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call10.Click
        ConnectionForm.ClickingOnCarCall(0, 10)
    End Sub

    'When clicking on car call 12 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call11.Click
        ConnectionForm.ClickingOnCarCall(0, 11)
    End Sub

    'When clicking on car call 13 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call12.Click
        ConnectionForm.ClickingOnCarCall(0, 12)
    End Sub

    'When clicking on car call 14 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call13.Click
        ConnectionForm.ClickingOnCarCall(0, 13)
    End Sub

    'When clicking on car call 15 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call14.Click
        ConnectionForm.ClickingOnCarCall(0, 14)
    End Sub

    'When clicking on car call 16 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call15.Click
        ConnectionForm.ClickingOnCarCall(0, 15)
    End Sub
    'When clicking on car call 17 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call16.Click
        ' The call index stays equal to the control-name suffix here too. C1Call16 sends 16, which
        ' is the seventeenth floor.
        ConnectionForm.ClickingOnCarCall(0, 16)
    End Sub

    'When clicking on car call 18 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call17.Click
        ConnectionForm.ClickingOnCarCall(0, 17)
    End Sub

    'When clicking on car call 19 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call18.Click
        ConnectionForm.ClickingOnCarCall(0, 18)
    End Sub

    'When clicking on car call 20 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call19.Click
        ConnectionForm.ClickingOnCarCall(0, 19)
    End Sub

    'When clicking on car call 21 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call20.Click
        ConnectionForm.ClickingOnCarCall(0, 20)
    End Sub

    'When clicking on car call 22 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call21.Click
        ConnectionForm.ClickingOnCarCall(0, 21)
    End Sub

    'When clicking on car call 23 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call22.Click
        ConnectionForm.ClickingOnCarCall(0, 22)
    End Sub

    'When clicking on car call 24 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call23.Click
        ConnectionForm.ClickingOnCarCall(0, 23)
    End Sub

    'When clicking on car call 25 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call24.Click
        ConnectionForm.ClickingOnCarCall(0, 24)
    End Sub

    'When clicking on car call 26 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call25.Click
        ConnectionForm.ClickingOnCarCall(0, 25)
    End Sub
    'When clicking on car call 27 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call26.Click
        ConnectionForm.ClickingOnCarCall(0, 26)
    End Sub

    'When clicking on car call 28 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call27.Click
        ConnectionForm.ClickingOnCarCall(0, 27)
    End Sub

    'When clicking on car call 29 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call28.Click
        ConnectionForm.ClickingOnCarCall(0, 28)
    End Sub

    'When clicking on car call 30 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call29.Click
        ConnectionForm.ClickingOnCarCall(0, 29)
    End Sub
    'When clicking on car call 31 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call30.Click
        ConnectionForm.ClickingOnCarCall(0, 30)
    End Sub
    'When clicking on car call 32 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C1Call31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Call31.Click
        ' This is the last button of the first lift. Lift index 0 sends call indices 0 to 31,
        ' thirty-two in all, so the receiver must accept call indices up to 31 for it.
        ConnectionForm.ClickingOnCarCall(0, 31)
    End Sub


    '*************************************************************************************************************************
    '*************************************************************************************************************************


    'When clicking on car call 1 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call0.Click
        ' The handlers for the second lift start here. The lift index becomes 1, and the call
        ' index starts again at 0.
        ConnectionForm.ClickingOnCarCall(1, 0)
    End Sub

    'When clicking on car call 2 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call1.Click
        ' For example, C2Call1 sends (1, 1), the second button of the second lift. It is not the
        ' same call as C1Call1, which sends (0, 1).
        ConnectionForm.ClickingOnCarCall(1, 1)
    End Sub

    'When clicking on car call 3 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call2.Click
        ConnectionForm.ClickingOnCarCall(1, 2)
    End Sub

    'When clicking on car call 4 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call3.Click
        ConnectionForm.ClickingOnCarCall(1, 3)
    End Sub

    'When clicking on car call 5 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call4.Click
        ConnectionForm.ClickingOnCarCall(1, 4)
    End Sub

    'When clicking on car call 6 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call5.Click
        ConnectionForm.ClickingOnCarCall(1, 5)
    End Sub

    'When clicking on car call 7 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call6.Click
        ConnectionForm.ClickingOnCarCall(1, 6)
    End Sub

    'When clicking on car call 8 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call7.Click
        ConnectionForm.ClickingOnCarCall(1, 7)
    End Sub

    'When clicking on car call 9 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call8.Click
        ConnectionForm.ClickingOnCarCall(1, 8)
    End Sub

    'When clicking on car call 10 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call9.Click
        ConnectionForm.ClickingOnCarCall(1, 9)
    End Sub

    'When clicking on car call 11 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call10.Click
        ConnectionForm.ClickingOnCarCall(1, 10)
    End Sub

    'When clicking on car call 12 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call11.Click
        ConnectionForm.ClickingOnCarCall(1, 11)
    End Sub

    'When clicking on car call 13 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call12.Click
        ConnectionForm.ClickingOnCarCall(1, 12)
    End Sub

    'When clicking on car call 14 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call13.Click
        ConnectionForm.ClickingOnCarCall(1, 13)
    End Sub

    'When clicking on car call 15 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call14.Click
        ConnectionForm.ClickingOnCarCall(1, 14)
    End Sub


    'When clicking on car call 16 ==> this event function is called passing carcall id and lift id as parameters
    Private Sub C2Call15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2Call15.Click
        ' This is the last button of the second lift. Lift index 1 sends call indices 0 to 15
        ' only, sixteen in all, half the range of the first lift. A button added above this one
        ' needs its own handler that passes lift index 1 and the next call index.
        ConnectionForm.ClickingOnCarCall(1, 15)
    End Sub


#End Region

End Class
