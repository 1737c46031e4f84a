''' <summary>
''' A user control that lights a chosen arrow pattern on a grid of thirty LED controls. Setting
''' Arrow validates the index, stores it in mArrow and raises myEventArrow through OnArrowChanged.
''' The control handles its own event in _ArrowAnimation, which turns the index into a 30-bit mask
''' with ToLedArrow. LedArrow then shows or hides each LED from one bit of that mask.
''' </summary>
Public Class UC_Arrow
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Starts at 6, but only the Arrow setter raises the event, so the LEDs are not redrawn until
    ''' Arrow is first set.
    ''' </summary>
    Protected mArrow As Integer = 6
    Public Event myEventArrow As EventHandler

    ''' <summary>
    ''' Derived classes that override this must call the base method, or the LEDs stop following
    ''' Arrow.
    ''' </summary>
    Protected Overridable Sub OnArrowChanged(ByVal e As System.EventArgs)
        RaiseEvent myEventArrow(Me, e)

    End Sub

    Public Property Arrow() As Integer

        Get
            Return mArrow
        End Get
        Set(ByVal Value As Integer)
            ' Values below -1 land in the empty branch and, like values above 18, leave mArrow
            ' unchanged with no event. Any value from -1 to 18 is stored and redrawn, even if it
            ' equals the current one.
            If Value < -1 Then
            ElseIf Value > 18 Then
                Exit Property
            Else
                mArrow = Value
                OnArrowChanged(New System.EventArgs())
            End If
        End Set
    End Property

    Private Function ToLedArrow(ByRef number As Integer) As Integer
        ' Any index outside 0 to 18, including the -1 the setter accepts, yields mask 0, which
        ' hides every LED.
        If number < 0 Then
            Return 0
        ElseIf number > 18 Then
            Return 0
        End If

        Select Case number
            Case 0
                Return 14747712
            Case 1
                Return 14815680
            Case 2
                Return 10955072
            Case 3
                Return 4565
            Case 4
                Return 146084
            Case 5
                Return 138565060
            Case 6
                Return 149590148
            Case 7
                Return 1054998528
            Case 8
                Return 32968704
            Case 9
                Return 1030272
            Case 10
                Return 32196
            Case 11
                Return 134218734
            Case 12
                Return 473956383
            Case 13
                Return 4575
            Case 14
                Return 146400
            Case 15
                Return 4684800
            Case 16
                Return 149913600
            Case 17
                Return 502267908
            Case 18
                Return 1040187534
            Case Else
                Return 0
        End Select
    End Function

    Private Sub LedArrow(ByRef ledMask As Integer)
        ' A set bit gives a nonzero Integer, which the implicit Boolean conversion treats as True.
        ' For example, mask 5 sets bits 0 and 2, so only led1 and led3 are shown. Bits 30 and 31
        ' drive no LED.
        Me.led1.Visible = ledMask And &H1  '0
        Me.led2.Visible = ledMask And &H2
        Me.led3.Visible = ledMask And &H4
        Me.led4.Visible = ledMask And &H8
        Me.led5.Visible = ledMask And &H10
        Me.led6.Visible = ledMask And &H20
        Me.led7.Visible = ledMask And &H40
        Me.led8.Visible = ledMask And &H80

        Me.led9.Visible = ledMask And &H100   '8
        Me.led10.Visible = ledMask And &H200     '9
        Me.led11.Visible = ledMask And &H400
        Me.led12.Visible = ledMask And &H800
        Me.led13.Visible = ledMask And &H1000
        Me.led14.Visible = ledMask And &H2000
        Me.led15.Visible = ledMask And &H4000
        Me.led16.Visible = ledMask And &H8000     '15

        Me.led17.Visible = ledMask And &H10000   '16
        Me.led18.Visible = ledMask And &H20000
        Me.led19.Visible = ledMask And &H40000
        Me.led20.Visible = ledMask And &H80000
        Me.led21.Visible = ledMask And &H100000
        Me.led22.Visible = ledMask And &H200000
        Me.led23.Visible = ledMask And &H400000
        Me.led24.Visible = ledMask And &H800000   '23

        Me.led25.Visible = ledMask And &H1000000   '24
        Me.led26.Visible = ledMask And &H2000000
        Me.led27.Visible = ledMask And &H4000000
        Me.led28.Visible = ledMask And &H8000000
        Me.led29.Visible = ledMask And &H10000000
        Me.led30.Visible = ledMask And &H20000000   '29
    End Sub

    ''' <summary>
    ''' Because this handles the control's own event, every accepted Arrow assignment redraws the
    ''' LEDs.
    ''' </summary>
    Private Sub _ArrowAnimation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.myEventArrow
        Me.LedArrow(ToLedArrow(mArrow))
    End Sub

End Class
