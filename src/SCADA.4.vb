Imports System.EventArgs
Imports System.Object
Imports Microsoft.Office.Interop
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Xml.XPath


Partial Public Class SCADA
    Inherits System.Windows.Forms.Form

    'car call
    Private Sub C2Call16_Click(sender As Object, e As EventArgs) Handles C2Call16.Click
        ' Car calls pass a zero-based car index, which is one less than the digit in the control
        ' name. C2 is car 1, C3 is car 2 and C4 is car 3. The floor argument is the number in the
        ' name, unchanged.
        ConnectionForm.ClickingOnCarCall(1, 16)
    End Sub

    ''' <summary>
    ''' C2Call17 has the same shape as every handler in this class. Its Handles clause binds it to
    ''' exactly one designer control, and it ignores sender and e. Both arguments are literals, so
    ''' the mapping from button to call is held entirely in the numbers written here.
    ''' </summary>
    Private Sub C2Call17_Click(sender As Object, e As EventArgs) Handles C2Call17.Click
        ' Trace for C2Call17: the digit 2 minus one gives car index 1, and the floor stays 17. The
        ' call goes out as (1, 17).
        ConnectionForm.ClickingOnCarCall(1, 17)
    End Sub
    ''' <summary>
    ''' A Handles clause needs a matching WithEvents control. If C2Call18 is deleted from the form,
    ''' this handler must be deleted too, or the class no longer compiles.
    ''' </summary>
    Private Sub C2Call18_Click(sender As Object, e As EventArgs) Handles C2Call18.Click
        ' No handler checks or clamps its floor before passing it on. Any range rule for floors is
        ' left to ClickingOnCarCall.
        ConnectionForm.ClickingOnCarCall(1, 18)
    End Sub

    ''' <summary>
    ''' C2Call19 sends (1, 19). Only the floor literal changes from one C2 handler to the next.
    ''' </summary>
    Private Sub C2Call19_Click(sender As Object, e As EventArgs) Handles C2Call19.Click
        ConnectionForm.ClickingOnCarCall(1, 19)
    End Sub
    ''' <summary>
    ''' Two-digit names pass their whole number. C2Call20 sends floor 20, not 2 and not 0.
    ''' </summary>
    Private Sub C2Call20_Click(sender As Object, e As EventArgs) Handles C2Call20.Click
        ConnectionForm.ClickingOnCarCall(1, 20)
    End Sub

    ''' <summary>
    ''' Keep each handler's literals in step with its name when copying one. A handler copied from
    ''' C2Call20 and renamed to C2Call21 still sends floor 20 until the second argument is edited.
    ''' </summary>
    Private Sub C2Call21_Click(sender As Object, e As EventArgs) Handles C2Call21.Click
        ConnectionForm.ClickingOnCarCall(1, 21)
    End Sub
    Private Sub C2Call22_Click(sender As Object, e As EventArgs) Handles C2Call22.Click
        ConnectionForm.ClickingOnCarCall(1, 22)
    End Sub

    ''' <summary>
    ''' C2Call23 gives car 2 - 1 = 1 and floor 23.
    ''' </summary>
    Private Sub C2Call23_Click(sender As Object, e As EventArgs) Handles C2Call23.Click
        ConnectionForm.ClickingOnCarCall(1, 23)
    End Sub
    Private Sub C2Call24_Click(sender As Object, e As EventArgs) Handles C2Call24.Click
        ConnectionForm.ClickingOnCarCall(1, 24)
    End Sub

    ''' <summary>
    ''' Each click makes exactly one call. Clicking the same button twice calls ClickingOnCarCall
    ''' twice with identical arguments, and nothing here filters repeats.
    ''' </summary>
    Private Sub C2Call25_Click(sender As Object, e As EventArgs) Handles C2Call25.Click
        ConnectionForm.ClickingOnCarCall(1, 25)
    End Sub
    Private Sub C2Call26_Click(sender As Object, e As EventArgs) Handles C2Call26.Click
        ConnectionForm.ClickingOnCarCall(1, 26)
    End Sub

    ''' <summary>
    ''' C2Call27 sends (1, 27). The car index stays 1 for every handler named C2.
    ''' </summary>
    Private Sub C2Call27_Click(sender As Object, e As EventArgs) Handles C2Call27.Click
        ConnectionForm.ClickingOnCarCall(1, 27)
    End Sub
    Private Sub C2Call28_Click(sender As Object, e As EventArgs) Handles C2Call28.Click
        ConnectionForm.ClickingOnCarCall(1, 28)
    End Sub

    ''' <summary>
    ''' WinForms raises Click on the UI thread. ClickingOnCarCall therefore runs on that thread, and
    ''' a long-running call would hold up the form until it returns.
    ''' </summary>
    Private Sub C2Call29_Click(sender As Object, e As EventArgs) Handles C2Call29.Click
        ConnectionForm.ClickingOnCarCall(1, 29)
    End Sub
    Private Sub C2Call30_Click(sender As Object, e As EventArgs) Handles C2Call30.Click
        ConnectionForm.ClickingOnCarCall(1, 30)
    End Sub

    ''' <summary>
    ''' C2Call31 is the highest car-1 floor sent from this class. C3 and C4 also stop at floor 31,
    ''' so all three cars share the same top floor here.
    ''' </summary>
    Private Sub C2Call31_Click(sender As Object, e As EventArgs) Handles C2Call31.Click
        ConnectionForm.ClickingOnCarCall(1, 31)
    End Sub
    '3
    Private Sub C3Call0_Click(sender As Object, e As EventArgs) Handles C3Call0.Click
        ' From here on the car index is 2. Floors again run 0 to 31, so when a button is added or
        ' renamed, both arguments must match its name.
        ConnectionForm.ClickingOnCarCall(2, 0)
    End Sub
    ''' <summary>
    ''' C3Call1 traces to car 3 - 1 = 2 and floor 1, giving (2, 1).
    ''' </summary>
    Private Sub C3Call1_Click(sender As Object, e As EventArgs) Handles C3Call1.Click
        ConnectionForm.ClickingOnCarCall(2, 1)
    End Sub
    Private Sub C3Call2_Click(sender As Object, e As EventArgs) Handles C3Call2.Click
        ConnectionForm.ClickingOnCarCall(2, 2)
    End Sub

    ''' <summary>
    ''' C3Call3 sends (2, 3). This is the same floor as C4Call3 but a different car index, so the
    ''' two buttons reach different cars.
    ''' </summary>
    Private Sub C3Call3_Click(sender As Object, e As EventArgs) Handles C3Call3.Click
        ConnectionForm.ClickingOnCarCall(2, 3)
    End Sub
    Private Sub C3Call4_Click(sender As Object, e As EventArgs) Handles C3Call4.Click
        ConnectionForm.ClickingOnCarCall(2, 4)
    End Sub
    Private Sub C3Call5_Click(sender As Object, e As EventArgs) Handles C3Call5.Click
        ConnectionForm.ClickingOnCarCall(2, 5)
    End Sub

    ''' <summary>
    ''' C3Call6 sends (2, 6).
    ''' </summary>
    Private Sub C3Call6_Click(sender As Object, e As EventArgs) Handles C3Call6.Click
        ConnectionForm.ClickingOnCarCall(2, 6)
    End Sub
    Private Sub C3Call7_Click(sender As Object, e As EventArgs) Handles C3Call7.Click
        ConnectionForm.ClickingOnCarCall(2, 7)
    End Sub
    Private Sub C3Call8_Click(sender As Object, e As EventArgs) Handles C3Call8.Click
        ConnectionForm.ClickingOnCarCall(2, 8)
    End Sub

    Private Sub C3Call9_Click(sender As Object, e As EventArgs) Handles C3Call9.Click
        ConnectionForm.ClickingOnCarCall(2, 9)
    End Sub
    ''' <summary>
    ''' C3Call10 is the first two-digit C3 name. It passes 10 whole, so floors 0 to 9 and 10 to 31
    ''' follow one rule.
    ''' </summary>
    Private Sub C3Call10_Click(sender As Object, e As EventArgs) Handles C3Call10.Click
        ConnectionForm.ClickingOnCarCall(2, 10)
    End Sub
    Private Sub C3Call11_Click(sender As Object, e As EventArgs) Handles C3Call11.Click
        ConnectionForm.ClickingOnCarCall(2, 11)
    End Sub
    Private Sub C3Call12_Click(sender As Object, e As EventArgs) Handles C3Call12.Click
        ConnectionForm.ClickingOnCarCall(2, 12)
    End Sub

    ''' <summary>
    ''' C3Call13 gives (2, 13). A wrong first argument here would put the call on another car with
    ''' no error raised.
    ''' </summary>
    Private Sub C3Call13_Click(sender As Object, e As EventArgs) Handles C3Call13.Click
        ConnectionForm.ClickingOnCarCall(2, 13)
    End Sub
    Private Sub C3Call14_Click(sender As Object, e As EventArgs) Handles C3Call14.Click
        ConnectionForm.ClickingOnCarCall(2, 14)
    End Sub
    Private Sub C3Call15_Click(sender As Object, e As EventArgs) Handles C3Call15.Click
        ConnectionForm.ClickingOnCarCall(2, 15)
    End Sub

    ''' <summary>
    ''' C3Call16 sends (2, 16). It matches C2Call16's floor, but its car index is one higher because
    ''' its digit is one higher.
    ''' </summary>
    Private Sub C3Call16_Click(sender As Object, e As EventArgs) Handles C3Call16.Click
        ConnectionForm.ClickingOnCarCall(2, 16)
    End Sub
    Private Sub C3Call17_Click(sender As Object, e As EventArgs) Handles C3Call17.Click
        ConnectionForm.ClickingOnCarCall(2, 17)
    End Sub
    Private Sub C3Call18_Click(sender As Object, e As EventArgs) Handles C3Call18.Click
        ConnectionForm.ClickingOnCarCall(2, 18)
    End Sub

    Private Sub C3Call19_Click(sender As Object, e As EventArgs) Handles C3Call19.Click
        ConnectionForm.ClickingOnCarCall(2, 19)
    End Sub
    ''' <summary>
    ''' C3Call20 traces as digit 3 minus one = car 2, floor 20.
    ''' </summary>
    Private Sub C3Call20_Click(sender As Object, e As EventArgs) Handles C3Call20.Click
        ConnectionForm.ClickingOnCarCall(2, 20)
    End Sub
    Private Sub C3Call21_Click(sender As Object, e As EventArgs) Handles C3Call21.Click
        ConnectionForm.ClickingOnCarCall(2, 21)
    End Sub

    Private Sub C3Call22_Click(sender As Object, e As EventArgs) Handles C3Call22.Click
        ConnectionForm.ClickingOnCarCall(2, 22)
    End Sub
    Private Sub C3Call23_Click(sender As Object, e As EventArgs) Handles C3Call23.Click
        ConnectionForm.ClickingOnCarCall(2, 23)
    End Sub
    Private Sub C3Call24_Click(sender As Object, e As EventArgs) Handles C3Call24.Click
        ConnectionForm.ClickingOnCarCall(2, 24)
    End Sub

    ''' <summary>
    ''' C3Call25 sends (2, 25).
    ''' </summary>
    Private Sub C3Call25_Click(sender As Object, e As EventArgs) Handles C3Call25.Click
        ConnectionForm.ClickingOnCarCall(2, 25)
    End Sub
    Private Sub C3Call26_Click(sender As Object, e As EventArgs) Handles C3Call26.Click
        ConnectionForm.ClickingOnCarCall(2, 26)
    End Sub
    Private Sub C3Call27_Click(sender As Object, e As EventArgs) Handles C3Call27.Click
        ConnectionForm.ClickingOnCarCall(2, 27)
    End Sub

    Private Sub C3Call28_Click(sender As Object, e As EventArgs) Handles C3Call28.Click
        ConnectionForm.ClickingOnCarCall(2, 28)
    End Sub
    Private Sub C3Call29_Click(sender As Object, e As EventArgs) Handles C3Call29.Click
        ConnectionForm.ClickingOnCarCall(2, 29)
    End Sub
    Private Sub C3Call30_Click(sender As Object, e As EventArgs) Handles C3Call30.Click
        ConnectionForm.ClickingOnCarCall(2, 30)
    End Sub
    ''' <summary>
    ''' C3Call31 closes car 2's run at 32 handlers, floors 0 through 31, with none missing in
    ''' between.
    ''' </summary>
    Private Sub C3Call31_Click(sender As Object, e As EventArgs) Handles C3Call31.Click
        ConnectionForm.ClickingOnCarCall(2, 31)
    End Sub
    '4
    Private Sub C4Call0_Click(sender As Object, e As EventArgs) Handles C4Call0.Click
        ' Car index 3 is the highest car index any handler here passes, which fits a group of four
        ' cars numbered 0 to 3.
        ConnectionForm.ClickingOnCarCall(3, 0)
    End Sub
    ''' <summary>
    ''' C4Call1 gives car 4 - 1 = 3 and floor 1, so it sends (3, 1).
    ''' </summary>
    Private Sub C4Call1_Click(sender As Object, e As EventArgs) Handles C4Call1.Click
        ConnectionForm.ClickingOnCarCall(3, 1)
    End Sub
    Private Sub C4Call2_Click(sender As Object, e As EventArgs) Handles C4Call2.Click
        ConnectionForm.ClickingOnCarCall(3, 2)
    End Sub

    ''' <summary>
    ''' C4Call3 sends (3, 3). Here the car index and the floor happen to be equal, but they come
    ''' from different parts of the name.
    ''' </summary>
    Private Sub C4Call3_Click(sender As Object, e As EventArgs) Handles C4Call3.Click
        ConnectionForm.ClickingOnCarCall(3, 3)
    End Sub
    Private Sub C4Call4_Click(sender As Object, e As EventArgs) Handles C4Call4.Click
        ConnectionForm.ClickingOnCarCall(3, 4)
    End Sub
    Private Sub C4Call5_Click(sender As Object, e As EventArgs) Handles C4Call5.Click
        ConnectionForm.ClickingOnCarCall(3, 5)
    End Sub

    ''' <summary>
    ''' C4Call6 sends (3, 6).
    ''' </summary>
    Private Sub C4Call6_Click(sender As Object, e As EventArgs) Handles C4Call6.Click
        ConnectionForm.ClickingOnCarCall(3, 6)
    End Sub
    Private Sub C4Call7_Click(sender As Object, e As EventArgs) Handles C4Call7.Click
        ConnectionForm.ClickingOnCarCall(3, 7)
    End Sub
    Private Sub C4Call8_Click(sender As Object, e As EventArgs) Handles C4Call8.Click
        ConnectionForm.ClickingOnCarCall(3, 8)
    End Sub

    Private Sub C4Call9_Click(sender As Object, e As EventArgs) Handles C4Call9.Click
        ConnectionForm.ClickingOnCarCall(3, 9)
    End Sub
    ''' <summary>
    ''' C4Call10 passes floor 10 whole, the same as the other two-digit names.
    ''' </summary>
    Private Sub C4Call10_Click(sender As Object, e As EventArgs) Handles C4Call10.Click
        ConnectionForm.ClickingOnCarCall(3, 10)
    End Sub
    Private Sub C4Call11_Click(sender As Object, e As EventArgs) Handles C4Call11.Click
        ConnectionForm.ClickingOnCarCall(3, 11)
    End Sub
    Private Sub C4Call12_Click(sender As Object, e As EventArgs) Handles C4Call12.Click
        ConnectionForm.ClickingOnCarCall(3, 12)
    End Sub

    ''' <summary>
    ''' C4Call13 sends (3, 13).
    ''' </summary>
    Private Sub C4Call13_Click(sender As Object, e As EventArgs) Handles C4Call13.Click
        ConnectionForm.ClickingOnCarCall(3, 13)
    End Sub
    Private Sub C4Call14_Click(sender As Object, e As EventArgs) Handles C4Call14.Click
        ConnectionForm.ClickingOnCarCall(3, 14)
    End Sub
    Private Sub C4Call15_Click(sender As Object, e As EventArgs) Handles C4Call15.Click
        ConnectionForm.ClickingOnCarCall(3, 15)
    End Sub

    ''' <summary>
    ''' C4Call16 sends (3, 16). Car indices 1, 2 and 3 all appear for floor 16 in this class, one
    ''' for each of C2, C3 and C4.
    ''' </summary>
    Private Sub C4Call16_Click(sender As Object, e As EventArgs) Handles C4Call16.Click
        ConnectionForm.ClickingOnCarCall(3, 16)
    End Sub
    Private Sub C4Call17_Click(sender As Object, e As EventArgs) Handles C4Call17.Click
        ConnectionForm.ClickingOnCarCall(3, 17)
    End Sub
    Private Sub C4Call18_Click(sender As Object, e As EventArgs) Handles C4Call18.Click
        ConnectionForm.ClickingOnCarCall(3, 18)
    End Sub

    Private Sub C4Call19_Click(sender As Object, e As EventArgs) Handles C4Call19.Click
        ConnectionForm.ClickingOnCarCall(3, 19)
    End Sub
    ''' <summary>
    ''' C4Call20 traces as digit 4 minus one = car 3, floor 20.
    ''' </summary>
    Private Sub C4Call20_Click(sender As Object, e As EventArgs) Handles C4Call20.Click
        ConnectionForm.ClickingOnCarCall(3, 20)
    End Sub
    Private Sub C4Call21_Click(sender As Object, e As EventArgs) Handles C4Call21.Click
        ConnectionForm.ClickingOnCarCall(3, 21)
    End Sub

    Private Sub C4Call22_Click(sender As Object, e As EventArgs) Handles C4Call22.Click
        ConnectionForm.ClickingOnCarCall(3, 22)
    End Sub
    Private Sub C4Call23_Click(sender As Object, e As EventArgs) Handles C4Call23.Click
        ConnectionForm.ClickingOnCarCall(3, 23)
    End Sub
    Private Sub C4Call24_Click(sender As Object, e As EventArgs) Handles C4Call24.Click
        ConnectionForm.ClickingOnCarCall(3, 24)
    End Sub

    ''' <summary>
    ''' C4Call25 sends (3, 25).
    ''' </summary>
    Private Sub C4Call25_Click(sender As Object, e As EventArgs) Handles C4Call25.Click
        ConnectionForm.ClickingOnCarCall(3, 25)
    End Sub
    Private Sub C4Call26_Click(sender As Object, e As EventArgs) Handles C4Call26.Click
        ConnectionForm.ClickingOnCarCall(3, 26)
    End Sub
    Private Sub C4Call27_Click(sender As Object, e As EventArgs) Handles C4Call27.Click
        ConnectionForm.ClickingOnCarCall(3, 27)
    End Sub

    Private Sub C4Call28_Click(sender As Object, e As EventArgs) Handles C4Call28.Click
        ConnectionForm.ClickingOnCarCall(3, 28)
    End Sub
    Private Sub C4Call29_Click(sender As Object, e As EventArgs) Handles C4Call29.Click
        ConnectionForm.ClickingOnCarCall(3, 29)
    End Sub
    Private Sub C4Call30_Click(sender As Object, e As EventArgs) Handles C4Call30.Click
        ConnectionForm.ClickingOnCarCall(3, 30)
    End Sub
    ''' <summary>
    ''' C4Call31 is the last car-call handler. Across C3 and C4 each car has 32 floor buttons, so
    ''' every car-call handler in the class passes a car index of 1 to 3 and a floor of 0 to 31.
    ''' </summary>
    Private Sub C4Call31_Click(sender As Object, e As EventArgs) Handles C4Call31.Click
        ConnectionForm.ClickingOnCarCall(3, 31)
    End Sub
    'hall call
    Private Sub H2Call0_Click(sender As Object, e As EventArgs) Handles H2Call0.Click
        ' Hall calls pass the digit in the name as their first argument (H2 passes 2), unlike car
        ' calls, which subtract one. A car-call handler copied here must have that argument
        ' changed.
        ConnectionForm.ClickingOnHallCall(2, 0)
    End Sub
    ''' <summary>
    ''' H2Call1 sends (2, 1). The digit 2 goes through unchanged, with no subtraction as there is
    ''' for car calls.
    ''' </summary>
    Private Sub H2Call1_Click(sender As Object, e As EventArgs) Handles H2Call1.Click
        ConnectionForm.ClickingOnHallCall(2, 1)
    End Sub
    Private Sub H2Call2_Click(sender As Object, e As EventArgs) Handles H2Call2.Click
        ConnectionForm.ClickingOnHallCall(2, 2)
    End Sub

    ''' <summary>
    ''' H2Call3 sends (2, 3). Like the car-call handlers, it ignores sender and e and relies only on
    ''' its literals.
    ''' </summary>
    Private Sub H2Call3_Click(sender As Object, e As EventArgs) Handles H2Call3.Click
        ConnectionForm.ClickingOnHallCall(2, 3)
    End Sub
    Private Sub H2Call4_Click(sender As Object, e As EventArgs) Handles H2Call4.Click
        ConnectionForm.ClickingOnHallCall(2, 4)
    End Sub
    Private Sub H2Call5_Click(sender As Object, e As EventArgs) Handles H2Call5.Click
        ConnectionForm.ClickingOnHallCall(2, 5)
    End Sub

    ''' <summary>
    ''' H2Call6 sends (2, 6). Floor numbering for hall calls starts at 0, as it does for car calls.
    ''' </summary>
    Private Sub H2Call6_Click(sender As Object, e As EventArgs) Handles H2Call6.Click
        ConnectionForm.ClickingOnHallCall(2, 6)
    End Sub
    Private Sub H2Call7_Click(sender As Object, e As EventArgs) Handles H2Call7.Click
        ConnectionForm.ClickingOnHallCall(2, 7)
    End Sub
    Private Sub H2Call8_Click(sender As Object, e As EventArgs) Handles H2Call8.Click
        ConnectionForm.ClickingOnHallCall(2, 8)
    End Sub

    Private Sub H2Call9_Click(sender As Object, e As EventArgs) Handles H2Call9.Click
        ConnectionForm.ClickingOnHallCall(2, 9)
    End Sub
    ''' <summary>
    ''' H2Call10 passes the whole two-digit floor number, so it sends (2, 10).
    ''' </summary>
    Private Sub H2Call10_Click(sender As Object, e As EventArgs) Handles H2Call10.Click
        ConnectionForm.ClickingOnHallCall(2, 10)
    End Sub
    Private Sub H2Call11_Click(sender As Object, e As EventArgs) Handles H2Call11.Click
        ConnectionForm.ClickingOnHallCall(2, 11)
    End Sub
    Private Sub H2Call12_Click(sender As Object, e As EventArgs) Handles H2Call12.Click
        ConnectionForm.ClickingOnHallCall(2, 12)
    End Sub

    ''' <summary>
    ''' H2Call13 sends (2, 13).
    ''' </summary>
    Private Sub H2Call13_Click(sender As Object, e As EventArgs) Handles H2Call13.Click
        ConnectionForm.ClickingOnHallCall(2, 13)
    End Sub
    Private Sub H2Call14_Click(sender As Object, e As EventArgs) Handles H2Call14.Click
        ConnectionForm.ClickingOnHallCall(2, 14)
    End Sub
    Private Sub H2Call15_Click(sender As Object, e As EventArgs) Handles H2Call15.Click
        ConnectionForm.ClickingOnHallCall(2, 15)
    End Sub

    ''' <summary>
    ''' Each click calls ClickingOnHallCall once. A repeated click repeats the call with the same
    ''' arguments, and nothing here suppresses repeats.
    ''' </summary>
    Private Sub H2Call16_Click(sender As Object, e As EventArgs) Handles H2Call16.Click
        ConnectionForm.ClickingOnHallCall(2, 16)
    End Sub
    Private Sub H2Call17_Click(sender As Object, e As EventArgs) Handles H2Call17.Click
        ConnectionForm.ClickingOnHallCall(2, 17)
    End Sub
    Private Sub H2Call18_Click(sender As Object, e As EventArgs) Handles H2Call18.Click
        ConnectionForm.ClickingOnHallCall(2, 18)
    End Sub

    Private Sub H2Call19_Click(sender As Object, e As EventArgs) Handles H2Call19.Click
        ConnectionForm.ClickingOnHallCall(2, 19)
    End Sub
    ''' <summary>
    ''' H2Call20 sends (2, 20).
    ''' </summary>
    Private Sub H2Call20_Click(sender As Object, e As EventArgs) Handles H2Call20.Click
        ConnectionForm.ClickingOnHallCall(2, 20)
    End Sub
    Private Sub H2Call21_Click(sender As Object, e As EventArgs) Handles H2Call21.Click
        ConnectionForm.ClickingOnHallCall(2, 21)
    End Sub

    Private Sub H2Call22_Click(sender As Object, e As EventArgs) Handles H2Call22.Click
        ConnectionForm.ClickingOnHallCall(2, 22)
    End Sub
    Private Sub H2Call23_Click(sender As Object, e As EventArgs) Handles H2Call23.Click
        ConnectionForm.ClickingOnHallCall(2, 23)
    End Sub
    Private Sub H2Call24_Click(sender As Object, e As EventArgs) Handles H2Call24.Click
        ConnectionForm.ClickingOnHallCall(2, 24)
    End Sub

    ''' <summary>
    ''' H2Call25 sends (2, 25). No handler checks the floor before the call.
    ''' </summary>
    Private Sub H2Call25_Click(sender As Object, e As EventArgs) Handles H2Call25.Click
        ConnectionForm.ClickingOnHallCall(2, 25)
    End Sub
    Private Sub H2Call26_Click(sender As Object, e As EventArgs) Handles H2Call26.Click
        ConnectionForm.ClickingOnHallCall(2, 26)
    End Sub
    Private Sub H2Call27_Click(sender As Object, e As EventArgs) Handles H2Call27.Click
        ConnectionForm.ClickingOnHallCall(2, 27)
    End Sub

    Private Sub H2Call28_Click(sender As Object, e As EventArgs) Handles H2Call28.Click
        ConnectionForm.ClickingOnHallCall(2, 28)
    End Sub
    Private Sub H2Call29_Click(sender As Object, e As EventArgs) Handles H2Call29.Click
        ConnectionForm.ClickingOnHallCall(2, 29)
    End Sub
    ''' <summary>
    ''' H2Call30 is the last H2 handler in this class. No H2Call31 appears, so floor 31 has only the
    ''' H1 button, just as floor 0 has only the H2 button.
    ''' </summary>
    Private Sub H2Call30_Click(sender As Object, e As EventArgs) Handles H2Call30.Click
        ConnectionForm.ClickingOnHallCall(2, 30)
    End Sub

    ''' <summary>
    ''' H1 handlers pass 1 and cover floors 1 to 31, while the H2 handlers above cover floors 0 to
    ''' 30. In both, the floor is the number in the control name.
    ''' </summary>
    Private Sub H1Call1_Click(sender As Object, e As EventArgs) Handles H1Call1.Click
        ' H1Call1 sends (1, 1). The first argument is the digit in the name, not that digit minus
        ' one.
        ConnectionForm.ClickingOnHallCall(1, 1)
    End Sub
    ''' <summary>
    ''' H1Call2 sends (1, 2).
    ''' </summary>
    Private Sub H1Call2_Click(sender As Object, e As EventArgs) Handles H1Call2.Click
        ConnectionForm.ClickingOnHallCall(1, 2)
    End Sub
    Private Sub H1Call3_Click(sender As Object, e As EventArgs) Handles H1Call3.Click
        ConnectionForm.ClickingOnHallCall(1, 3)
    End Sub

    ''' <summary>
    ''' H1Call4 sends (1, 4). Floors 1 to 30 have both an H1 and an H2 handler, and the two differ
    ''' only in their first argument.
    ''' </summary>
    Private Sub H1Call4_Click(sender As Object, e As EventArgs) Handles H1Call4.Click
        ConnectionForm.ClickingOnHallCall(1, 4)
    End Sub
    Private Sub H1Call5_Click(sender As Object, e As EventArgs) Handles H1Call5.Click
        ConnectionForm.ClickingOnHallCall(1, 5)
    End Sub
    Private Sub H1Call6_Click(sender As Object, e As EventArgs) Handles H1Call6.Click
        ConnectionForm.ClickingOnHallCall(1, 6)
    End Sub

    Private Sub H1Call7_Click(sender As Object, e As EventArgs) Handles H1Call7.Click
        ConnectionForm.ClickingOnHallCall(1, 7)
    End Sub
    Private Sub H1Call8_Click(sender As Object, e As EventArgs) Handles H1Call8.Click
        ConnectionForm.ClickingOnHallCall(1, 8)
    End Sub
    Private Sub H1Call9_Click(sender As Object, e As EventArgs) Handles H1Call9.Click
        ConnectionForm.ClickingOnHallCall(1, 9)
    End Sub

    ''' <summary>
    ''' H1Call10 sends (1, 10).
    ''' </summary>
    Private Sub H1Call10_Click(sender As Object, e As EventArgs) Handles H1Call10.Click
        ConnectionForm.ClickingOnHallCall(1, 10)
    End Sub
    Private Sub H1Call11_Click(sender As Object, e As EventArgs) Handles H1Call11.Click
        ConnectionForm.ClickingOnHallCall(1, 11)
    End Sub
    Private Sub H1Call12_Click(sender As Object, e As EventArgs) Handles H1Call12.Click
        ConnectionForm.ClickingOnHallCall(1, 12)
    End Sub

    Private Sub H1Call13_Click(sender As Object, e As EventArgs) Handles H1Call13.Click
        ConnectionForm.ClickingOnHallCall(1, 13)
    End Sub
    Private Sub H1Call14_Click(sender As Object, e As EventArgs) Handles H1Call14.Click
        ConnectionForm.ClickingOnHallCall(1, 14)
    End Sub
    Private Sub H1Call15_Click(sender As Object, e As EventArgs) Handles H1Call15.Click
        ConnectionForm.ClickingOnHallCall(1, 15)
    End Sub

    ''' <summary>
    ''' H1Call16 sends (1, 16). Copying this body into an H2 handler means changing the first
    ''' argument from 1 to 2.
    ''' </summary>
    Private Sub H1Call16_Click(sender As Object, e As EventArgs) Handles H1Call16.Click
        ConnectionForm.ClickingOnHallCall(1, 16)
    End Sub
    Private Sub H1Call17_Click(sender As Object, e As EventArgs) Handles H1Call17.Click
        ConnectionForm.ClickingOnHallCall(1, 17)
    End Sub
    Private Sub H1Call18_Click(sender As Object, e As EventArgs) Handles H1Call18.Click
        ConnectionForm.ClickingOnHallCall(1, 18)
    End Sub

    Private Sub H1Call19_Click(sender As Object, e As EventArgs) Handles H1Call19.Click
        ConnectionForm.ClickingOnHallCall(1, 19)
    End Sub
    Private Sub H1Call20_Click(sender As Object, e As EventArgs) Handles H1Call20.Click
        ConnectionForm.ClickingOnHallCall(1, 20)
    End Sub
    Private Sub H1Call21_Click(sender As Object, e As EventArgs) Handles H1Call21.Click
        ConnectionForm.ClickingOnHallCall(1, 21)
    End Sub

    ''' <summary>
    ''' H1Call22 sends (1, 22).
    ''' </summary>
    Private Sub H1Call22_Click(sender As Object, e As EventArgs) Handles H1Call22.Click
        ConnectionForm.ClickingOnHallCall(1, 22)
    End Sub
    Private Sub H1Call23_Click(sender As Object, e As EventArgs) Handles H1Call23.Click
        ConnectionForm.ClickingOnHallCall(1, 23)
    End Sub
    Private Sub H1Call24_Click(sender As Object, e As EventArgs) Handles H1Call24.Click
        ConnectionForm.ClickingOnHallCall(1, 24)
    End Sub

    Private Sub H1Call25_Click(sender As Object, e As EventArgs) Handles H1Call25.Click
        ConnectionForm.ClickingOnHallCall(1, 25)
    End Sub
    Private Sub H1Call26_Click(sender As Object, e As EventArgs) Handles H1Call26.Click
        ConnectionForm.ClickingOnHallCall(1, 26)
    End Sub
    Private Sub H1Call27_Click(sender As Object, e As EventArgs) Handles H1Call27.Click
        ConnectionForm.ClickingOnHallCall(1, 27)
    End Sub

    ''' <summary>
    ''' H1Call28 sends (1, 28).
    ''' </summary>
    Private Sub H1Call28_Click(sender As Object, e As EventArgs) Handles H1Call28.Click
        ConnectionForm.ClickingOnHallCall(1, 28)
    End Sub
    Private Sub H1Call29_Click(sender As Object, e As EventArgs) Handles H1Call29.Click
        ConnectionForm.ClickingOnHallCall(1, 29)
    End Sub
    Private Sub H1Call30_Click(sender As Object, e As EventArgs) Handles H1Call30.Click
        ConnectionForm.ClickingOnHallCall(1, 30)
    End Sub

    ''' <summary>
    ''' H1Call31 is the top H1 floor and has no H2 partner. Together, H1 and H2 cover floors 0 to 31
    ''' with 62 handlers.
    ''' </summary>
    Private Sub H1Call31_Click(sender As Object, e As EventArgs) Handles H1Call31.Click
        ConnectionForm.ClickingOnHallCall(1, 31)
    End Sub
    'hub request
    Private Sub ReservationButton1_Click(sender As Object, e As EventArgs) Handles ReservationButton1.Click
        ' Each car has three consecutive request slots: slot = (car - 1) * 3 + mode. The modes are
        ' out-of-service 0, reservation 1 and door reservation 2. So ReservationButton1 sends 1.
        ConnectionForm.HubRequestbtnpushed(1, True)
    End Sub
    ''' <summary>
    ''' Reservation is mode 1, the middle slot of each car's block of three.
    ''' </summary>
    Private Sub ReservationButton2_Click(sender As Object, e As EventArgs) Handles ReservationButton2.Click
        ' ReservationButton2 gives (2 - 1) * 3 + 1 = 4. Every handler in this group passes True,
        ' so these buttons only raise requests and none of them withdraws one.
        ConnectionForm.HubRequestbtnpushed(4, True)
    End Sub
    ''' <summary>
    ''' Reservation slots run 1, 4, 7, 10, stepping by 3 because each car's block is three slots
    ''' wide.
    ''' </summary>
    Private Sub ReservationButton3_Click(sender As Object, e As EventArgs) Handles ReservationButton3.Click
        ' ReservationButton3 gives (3 - 1) * 3 + 1 = 7.
        ConnectionForm.HubRequestbtnpushed(7, True)
    End Sub
    ''' <summary>
    ''' A mistyped slot here would land in another car's block or another mode with no error. Slot
    ''' 9, for example, would send car 4's out-of-service request instead.
    ''' </summary>
    Private Sub ReservationButton4_Click(sender As Object, e As EventArgs) Handles ReservationButton4.Click
        ' ReservationButton4 gives (4 - 1) * 3 + 1 = 10.
        ConnectionForm.HubRequestbtnpushed(10, True)
    End Sub

    ''' <summary>
    ''' Out-of-service takes the first slot of each car's block of three: 0, 3, 6 and 9.
    ''' </summary>
    Private Sub OOSButton1_Click(sender As Object, e As EventArgs) Handles OOSButton1.Click
        ' OOSButton1 gives (1 - 1) * 3 + 0 = 0.
        ConnectionForm.HubRequestbtnpushed(0, True)
    End Sub
    Private Sub OOSButton2_Click(sender As Object, e As EventArgs) Handles OOSButton2.Click
        ' OOSButton2 gives (2 - 1) * 3 + 0 = 3.
        ConnectionForm.HubRequestbtnpushed(3, True)
    End Sub
    Private Sub OOSButton3_Click(sender As Object, e As EventArgs) Handles OOSButton3.Click
        ' OOSButton3 gives (3 - 1) * 3 + 0 = 6.
        ConnectionForm.HubRequestbtnpushed(6, True)
    End Sub
    Private Sub OOSButton4_Click(sender As Object, e As EventArgs) Handles OOSButton4.Click
        ' OOSButton4 gives (4 - 1) * 3 + 0 = 9. Like every hub handler, it passes True, so this
        ' button raises an out-of-service request but cannot withdraw it.
        ConnectionForm.HubRequestbtnpushed(9, True)
    End Sub


    ''' <summary>
    ''' DoorReservation1 gives (1 - 1) * 3 + 2 = 2.
    ''' </summary>
    Private Sub DoorReservation1_Click(sender As Object, e As EventArgs) Handles DoorReservation1.Click
        ' Door reservation takes the last slot of each block: 2, 5, 8 and 11. Slot 11 is the
        ' highest slot any button here sends.
        ConnectionForm.HubRequestbtnpushed(2, True)
    End Sub
    Private Sub DoorReservation2_Click(sender As Object, e As EventArgs) Handles DoorReservation2.Click
        ' DoorReservation2 gives (2 - 1) * 3 + 2 = 5.
        ConnectionForm.HubRequestbtnpushed(5, True)
    End Sub
    Private Sub DoorReservation3_Click(sender As Object, e As EventArgs) Handles DoorReservation3.Click
        ' DoorReservation3 gives (3 - 1) * 3 + 2 = 8.
        ConnectionForm.HubRequestbtnpushed(8, True)
    End Sub
    Private Sub DoorReservation4_Click(sender As Object, e As EventArgs) Handles DoorReservation4.Click
        ' DoorReservation4 gives (4 - 1) * 3 + 2 = 11. The three groups of four buttons fill slots
        ' 0 to 11, each exactly once.
        ConnectionForm.HubRequestbtnpushed(11, True)
    End Sub

    ''' <summary>
    ''' Pressing a homing label only changes its picture. The request itself is set only in the
    ''' Click handler.
    ''' </summary>
    Private Sub Homing1_MouseDown(sender As Object, e As MouseEventArgs) Handles Homing1.MouseDown
        Homing1.Image = My.Resources.HomingOn2
    End Sub
    ''' <summary>
    ''' MouseUp restores the off image. All four homing labels use the same HomingOn2/HomingOff2
    ''' pair, so changing either resource changes every car's button.
    ''' </summary>
    Private Sub Homing1_MouseUp(sender As Object, e As MouseEventArgs) Handles Homing1.MouseUp
        Homing1.Image = My.Resources.HomingOff2
    End Sub
    Private Sub Homing1_Click(sender As Object, e As EventArgs) Handles Homing1.Click
        ' HomingReq is indexed by zero-based car, like car calls, so Homing1 writes slot 0. This
        ' class only ever sets the flag to True, so clicking again while it is already set changes
        ' nothing here.
        ConnectionForm.HomingReq(0) = True
    End Sub
    ''' <summary>
    ''' Homing2's handlers work the same way as Homing1's. MouseDown and MouseUp only swap the
    ''' picture, and Click alone writes HomingReq.
    ''' </summary>
    Private Sub Homing2_MouseDown(sender As Object, e As MouseEventArgs) Handles Homing2.MouseDown
        ' The pressed picture lasts only while the mouse button is held down. It does not reflect
        ' whether HomingReq(1) is already True.
        Homing2.Image = My.Resources.HomingOn2
    End Sub
    ''' <summary>
    ''' The control captures the mouse on press, so MouseUp still reaches this handler if the
    ''' pointer is released outside the label, and the off image is restored.
    ''' </summary>
    Private Sub Homing2_MouseUp(sender As Object, e As MouseEventArgs) Handles Homing2.MouseUp
        Homing2.Image = My.Resources.HomingOff2
    End Sub
    ''' <summary>
    ''' Homing2 is car index 1, following the car-call rule of the name's digit minus one: 2 - 1 =
    ''' 1.
    ''' </summary>
    Private Sub Homing2_Click(sender As Object, e As EventArgs) Handles Homing2.Click
        ' Homing2 writes slot 1.
        ConnectionForm.HomingReq(1) = True
    End Sub
    ''' <summary>
    ''' Homing3 swaps to the same HomingOn2 resource as the other homing labels.
    ''' </summary>
    Private Sub Homing3_MouseDown(sender As Object, e As MouseEventArgs) Handles Homing3.MouseDown
        Homing3.Image = My.Resources.HomingOn2
    End Sub
    ''' <summary>
    ''' Homing3_MouseUp restores HomingOff2. A label missing this handler would stay in the pressed
    ''' picture after release.
    ''' </summary>
    Private Sub Homing3_MouseUp(sender As Object, e As MouseEventArgs) Handles Homing3.MouseUp
        Homing3.Image = My.Resources.HomingOff2
    End Sub
    ''' <summary>
    ''' Homing3 gives 3 - 1 = 2. This index must match the car whose slot HomingReq should set.
    ''' </summary>
    Private Sub Homing3_Click(sender As Object, e As EventArgs) Handles Homing3.Click
        ' Homing3 writes slot 2.
        ConnectionForm.HomingReq(2) = True
    End Sub
    ''' <summary>
    ''' Homing4's press picture works independently of its Click handler.
    ''' </summary>
    Private Sub Homing4_MouseDown(sender As Object, e As MouseEventArgs) Handles Homing4.MouseDown
        Homing4.Image = My.Resources.HomingOn2
    End Sub
    ''' <summary>
    ''' Homing4_MouseUp returns the label to the off picture.
    ''' </summary>
    Private Sub Homing4_MouseUp(sender As Object, e As MouseEventArgs) Handles Homing4.MouseUp
        Homing4.Image = My.Resources.HomingOff2
    End Sub
    ''' <summary>
    ''' HomingReq must have at least four elements, because this handler writes index 3. A smaller
    ''' array would throw when Homing4 is clicked.
    ''' </summary>
    Private Sub Homing4_Click(sender As Object, e As EventArgs) Handles Homing4.Click
        ' Homing4 writes slot 3, the last of the four car slots.
        ConnectionForm.HomingReq(3) = True
    End Sub

End Class
