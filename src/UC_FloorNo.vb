''' <summary>
''' Shows an integer floor number on two groups of sixteen LED controls. Setting FloorNumber stores
''' the value in mFloor and raises myEventNumber, which the control handles itself in
''' _NumberAnimation to redraw. That handler splits the value into a tens character and a units
''' digit. ToLedNumber turns each one into a 16-bit mask from a fixed table. LedNbD and LedNbU then
''' set the visibility of floorLed1–16 and floorLed17–32 from the mask bits.
''' </summary>
Public Class UC_FloorNo
    Protected mFloor As Integer = 0

    Public Event myEventNumber As EventHandler
    ''' <summary>
    ''' Overrides must call the base method, or myEventNumber is never raised and the control's own
    ''' redraw handler does not run.
    ''' </summary>
    Protected Overridable Sub OnNumberChanged(ByVal e As EventArgs)
        RaiseEvent myEventNumber(Me, e)
    End Sub

    Public Property FloorNumber() As Integer
        Set(ByVal value As Integer)
            mFloor = value
            ' Raised on every set, even when the value is unchanged, so each assignment redraws
            ' the display.
            Call OnNumberChanged(New System.EventArgs)
        End Set
        Get
            Return mFloor
        End Get
    End Property

    ''' <summary>
    ''' Maps 0–9 to digit masks and 10 and 11 to two extra patterns; any other input gives 0, which
    ''' hides every LED in the group.
    ''' </summary>
    Private Function ToLedNumber(ByRef number As Integer) As Integer
        If number < 0 Then
            Return 0
        End If
        If number > 11 Then
            Return 0
        End If
        Select Case number
            Case 0
                Return &HFE7F
            Case 1
                Return &H8A28
            Case 2
                Return &HF7EF
            Case 3
                Return &HFBEF
            Case 4
                Return &H8BF9
            Case 5
                Return &HFBDF
            Case 6
                Return &HFFDF
            Case 7
                Return &H8A2F
            Case 8
                Return &HFFFF
            Case 9
                Return &HFBFF
            Case 10
                Return &H380
            Case 11
                Return &H3C0
            Case Else
                Return 0
        End Select
    End Function

    Private Sub LedNbD(ByVal ledMask As Integer)
        ' Bit n of ledMask drives floorLed(n+1); a nonzero And result converts to True, so &H8000
        ' shows floorLed16.
        Me.floorLed1.Visible = ledMask And &H1
        Me.floorLed2.Visible = ledMask And &H2
        Me.floorLed3.Visible = ledMask And &H4
        Me.floorLed4.Visible = ledMask And &H8
        Me.floorLed5.Visible = ledMask And &H10
        Me.floorLed6.Visible = ledMask And &H20
        Me.floorLed7.Visible = ledMask And &H40
        Me.floorLed8.Visible = ledMask And &H80
        Me.floorLed9.Visible = ledMask And &H100
        Me.floorLed10.Visible = ledMask And &H200
        Me.floorLed11.Visible = ledMask And &H400
        Me.floorLed12.Visible = ledMask And &H800
        Me.floorLed13.Visible = ledMask And &H1000
        Me.floorLed14.Visible = ledMask And &H2000
        Me.floorLed15.Visible = ledMask And &H4000
        Me.floorLed16.Visible = ledMask And &H8000
    End Sub

    ''' <summary>
    ''' Uses the same bit layout as LedNbD, but for floorLed17 to floorLed32, the units position.
    ''' </summary>
    Private Sub LedNbU(ByVal ledMask As Integer)
        Me.floorLed17.Visible = ledMask And &H1
        Me.floorLed18.Visible = ledMask And &H2
        Me.floorLed19.Visible = ledMask And &H4
        Me.floorLed20.Visible = ledMask And &H8
        Me.floorLed21.Visible = ledMask And &H10
        Me.floorLed22.Visible = ledMask And &H20
        Me.floorLed23.Visible = ledMask And &H40
        Me.floorLed24.Visible = ledMask And &H80
        Me.floorLed25.Visible = ledMask And &H100
        Me.floorLed26.Visible = ledMask And &H200
        Me.floorLed27.Visible = ledMask And &H400
        Me.floorLed28.Visible = ledMask And &H800
        Me.floorLed29.Visible = ledMask And &H1000
        Me.floorLed30.Visible = ledMask And &H2000
        Me.floorLed31.Visible = ledMask And &H4000
        Me.floorLed32.Visible = ledMask And &H8000
    End Sub

    Private Sub _NumberAnimation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.myEventNumber
        ' Only -9 to 99 fit in two positions; for 42, the tens group gets ToLedNumber(4) and the
        ' units group gets ToLedNumber(2).
        If mFloor > -10 And mFloor < 100 Then
            If mFloor < 0 Then
                LedNbD(ToLedNumber(10))
                ' The units digit uses the magnitude of mFloor, and mFloor keeps its sign,
                ' so FloorNumber reads back what was set: setting -3 leaves -3.
            Else
                LedNbD(ToLedNumber(mFloor \ 10))
            End If
            LedNbU(ToLedNumber(Math.Abs(mFloor) Mod 10))
        Else
            ' Out-of-range values such as 150 or -10 show pattern 11 in both positions.
            LedNbD(ToLedNumber(11))
            LedNbU(ToLedNumber(11))
        End If
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
