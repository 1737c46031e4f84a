''' <summary>
''' Draws a vertical lift shaft of up to 32 floor labels, Floor0 at the bottom to Floor31 at the
''' top, and lights the label of the current floor. Each property setter stores its value in a
''' protected field and raises one of two events that the class handles itself. CurrentFloor goes
''' through myEventCurrentFloor to _LiftAnimation, which builds a one-bit mask for CurrFloor. Every
''' other property goes through myEvent to _LiftInitialisation, which rebuilds the title,
''' visibility, label texts and layout in that order. Nothing is redrawn until a setter runs, so the
''' labels keep whatever state they had before the first property assignment.
''' </summary>
Public Class UC_ElevatorViewBS
    ''' <summary>
    ''' Zero-based index of the lit label, where 0 is Floor0 at the bottom; values outside 0 to 31
    ''' light no label at all, because ToCurrentFloor turns them into an empty mask.
    ''' </summary>
    Protected mCurrentFloor As Integer = 0
    ''' <summary>
    ''' Back colour of the lit label, read through FloorColor by CurrFloor only when CurrentFloor is
    ''' assigned, so a new colour reaches the lit label at the next CurrentFloor assignment.
    ''' </summary>
    Protected mFloorColor As Color = Color.Orange
    Protected mLiftNameColor As Color = Color.Orange
    Protected mLiftName As String = "Lift"
    ''' <summary>
    ''' Count of visible labels, counted up from Floor0, and also the divisor for the label height
    ''' in ResizeLift; the default of 32 shows every label.
    ''' </summary>
    Protected mFloorNumber As Integer = 32
    ''' <summary>
    ''' Number of lowest labels that NumFloors numbers with negative values, counting down from -1
    ''' just below the ground label.
    ''' </summary>
    Protected mBasements As Integer = 0
    ''' <summary>
    ''' Added to the text of every label at or above ground, meaning the label whose index equals
    ''' Basements and all labels above it.
    ''' </summary>
    Protected mFirstStop As Integer = 0
    ''' <summary>
    ''' Chooses between the two fixed layouts in ResizeLift: True gives a control 550 pixels high
    ''' and False gives one 380 pixels high.
    ''' </summary>
    Protected mSizeBig As Boolean = False
    ''' <summary>
    ''' Fonts currently assigned to the labels and to the title; ResizeLift keeps them here so it
    ''' can dispose of them when it installs the next pair.
    ''' </summary>
    Private mLabelsFont As Font
    Private mTitleFont As Font


    ''' <summary>
    ''' Raised for every property change except CurrentFloor and handled by _LiftInitialisation
    ''' below, which redraws title, texts, visibility and layout.
    ''' </summary>
    Event myEvent As EventHandler
    ''' <summary>
    ''' Raised only by the CurrentFloor setter and handled by _LiftAnimation, which recolours the
    ''' labels without touching layout or texts.
    ''' </summary>
    Event myEventCurrentFloor As EventHandler
    ''' <summary>
    ''' Overridable hook; a derived class that overrides it without calling this base method stops
    ''' the event, and with it all recolouring of the labels.
    ''' </summary>
    Protected Overridable Sub OnCurrentFloorChanged(ByVal e As System.EventArgs)
        RaiseEvent myEventCurrentFloor(Me, e)
    End Sub
    ''' <summary>
    ''' Overridable hook; a derived override that skips this base call stops every rebuild of title,
    ''' label texts and layout.
    ''' </summary>
    Protected Overridable Sub OnOtherChanged(ByVal e As System.EventArgs)
        RaiseEvent myEvent(Me, e)
    End Sub

#Region "User properties"
    ''' <summary>
    ''' Setters raise their event on every assignment, whether or not the value changed, so each
    ''' assignment of a layout property runs the full rebuild.
    ''' </summary>
    Public Property LiftSizeBig As Boolean
        Get
            Return mSizeBig
        End Get
        Set(ByVal value As Boolean)
            mSizeBig = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Only this property raises myEventCurrentFloor, so assigning it is the one way to move the
    ''' lit label; it changes no layout, so it can be set at each step of the car.
    ''' </summary>
    Public Property CurrentFloor As Integer
        Get
            Return mCurrentFloor
        End Get
        Set(ByVal value As Integer)
            mCurrentFloor = value
            OnCurrentFloorChanged(New System.EventArgs)
        End Set
    End Property

    Public Property LiftName As String
        Get
            Return mLiftName
        End Get
        Set(ByVal value As String)
            mLiftName = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Applied as the title's ForeColor on the rebuild that this setter triggers.
    ''' </summary>
    Public Property LiftNameColor As Color
        Get
            Return mLiftNameColor
        End Get
        Set(ByVal value As Color)
            mLiftNameColor = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The rebuild this setter triggers does not call CurrFloor, so the new colour shows on the lit
    ''' label only after CurrentFloor is next assigned.
    ''' </summary>
    Public Property FloorColor As Color
        Get
            Return mFloorColor
        End Get
        Set(ByVal value As Color)
            mFloorColor = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Changing this both shows or hides labels and changes their height; a count of 0 or less
    ''' hides every label.
    ''' </summary>
    Public Property FloorNumber As Integer
        Get
            Return mFloorNumber
        End Get
        Set(ByVal value As Integer)
            mFloorNumber = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Shifts the number on every label; for example 2 turns the bottom three labels into -2, -1
    ''' and FirstStop.
    ''' </summary>
    Public Property Basements As Integer
        Get
            Return mBasements
        End Get
        Set(ByVal value As Integer)
            mBasements = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

    Public Property FirstStop As Integer
        Get
            Return mFirstStop
        End Get
        Set(ByVal value As Integer)
            mFirstStop = value
            OnOtherChanged(New System.EventArgs)
        End Set
    End Property

#End Region

#Region "User procedures"

    ''' <summary>
    ''' Maps a floor index to a UInteger with only bit number set, for example 3 gives 8 and 31
    ''' gives 2147483648; indexes below 0 or above 31 return 0, which CurrFloor treats as no lit
    ''' floor.
    ''' </summary>
    Private Function ToCurrentFloor(ByRef number As Integer) As UInteger
        If number < 0 Then
            Return 0
        End If
        If number > 31 Then
            Return 0
        End If

        Select Case number
            Case 0
                Return 1
            Case 1
                Return 2
            Case 2
                Return 4
            Case 3
                Return 8
            Case 4
                Return 16
            Case 5
                Return 32
            Case 6
                Return 64
            Case 7
                Return 128
            Case 8
                Return 256
            Case 9
                Return 512
            Case 10
                Return 1024
            Case 11
                Return 2048
            Case 12
                Return 4096
            Case 13
                Return 8192
            Case 14
                Return 16384
            Case 15
                Return 32768
            Case 16
                Return 65536
            Case 17
                Return 131072
            Case 18
                Return 262144
            Case 19
                Return 524288
            Case 20
                Return 1048576
            Case 21
                Return 2097152
            Case 22
                Return 4194304
            Case 23
                Return 8388608
            Case 24
                Return 16777216
            Case 25
                Return 33554432
            Case 26
                Return 67108864
            Case 27
                Return 134217728
            Case 28
                Return 268435456
            Case 29
                Return 536870912
            Case 30
                Return 1073741824
            Case 31
                ' The UI suffix types the literal as UInteger, since 2 to the power 31 is past the
                ' Integer range.
                Return 2147483648UI
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Bit n of floorMask lights label Floor n. Every label is set on each call, so the previously
    ''' lit label goes back to DarkGray with black text. A zero mask clears the whole shaft.
    ''' </summary>
    Private Sub CurrFloor(ByVal floorMask As UInteger)
        ' Each label tests its own bit independently, so a mask with several bits set would light
        ' several labels; ToCurrentFloor only ever produces a single bit.
        Dim curr_floor_n As UInteger
        curr_floor_n = floorMask

        'floor value is 0
        If (curr_floor_n And 1) <> 0 Then
            ' Lit labels take FloorColor as read through the property at call time, with white
            ' text for contrast against it.
            Floor0.BackColor = FloorColor
            Floor0.ForeColor = Color.White
        Else
            Floor0.BackColor = Color.DarkGray
            Floor0.ForeColor = Color.Black
        End If
        'flor value is 1
        If (curr_floor_n And 2) <> 0 Then
            Floor1.BackColor = FloorColor
            Floor1.ForeColor = Color.White
        Else
            Floor1.BackColor = Color.DarkGray
            Floor1.ForeColor = Color.Black
        End If
        'floor value is 2
        If (curr_floor_n And 4) <> 0 Then
            Floor2.BackColor = FloorColor
            Floor2.ForeColor = Color.White
        Else
            Floor2.BackColor = Color.DarkGray
            Floor2.ForeColor = Color.Black
        End If
        'floor value is 3
        If (curr_floor_n And 8) <> 0 Then
            Floor3.BackColor = FloorColor
            Floor3.ForeColor = Color.White
        Else
            Floor3.BackColor = Color.DarkGray
            Floor3.ForeColor = Color.Black
        End If
        'floor value is 4
        If (curr_floor_n And 16) <> 0 Then
            Floor4.BackColor = FloorColor
            Floor4.ForeColor = Color.White
        Else
            Floor4.BackColor = Color.DarkGray
            Floor4.ForeColor = Color.Black
        End If
        'floor value is 5
        If (curr_floor_n And 32) <> 0 Then
            Floor5.BackColor = FloorColor
            Floor5.ForeColor = Color.White
        Else
            Floor5.BackColor = Color.DarkGray
            Floor5.ForeColor = Color.Black
        End If
        'floor value is 6
        If (curr_floor_n And 64) <> 0 Then
            Floor6.BackColor = FloorColor
            Floor6.ForeColor = Color.White
        Else
            Floor6.BackColor = Color.DarkGray
            Floor6.ForeColor = Color.Black
        End If
        'floor value is 7
        If (curr_floor_n And 128) <> 0 Then
            Floor7.BackColor = FloorColor
            Floor7.ForeColor = Color.White
        Else
            Floor7.BackColor = Color.DarkGray
            Floor7.ForeColor = Color.Black
        End If
        'floor value is 8
        If (curr_floor_n And 256) <> 0 Then
            Floor8.BackColor = FloorColor
            Floor8.ForeColor = Color.White
        Else
            Floor8.BackColor = Color.DarkGray
            Floor8.ForeColor = Color.Black
        End If
        'floor value is 9
        If (curr_floor_n And 512) <> 0 Then
            Floor9.BackColor = FloorColor
            Floor9.ForeColor = Color.White
        Else
            Floor9.BackColor = Color.DarkGray
            Floor9.ForeColor = Color.Black
        End If
        'floor value is 10
        If (curr_floor_n And 1024) <> 0 Then
            Floor10.BackColor = FloorColor
            Floor10.ForeColor = Color.White
        Else
            Floor10.BackColor = Color.DarkGray
            Floor10.ForeColor = Color.Black
        End If
        'flor value is 11
        If (curr_floor_n And 2048) <> 0 Then
            Floor11.BackColor = FloorColor
            Floor11.ForeColor = Color.White
        Else
            Floor11.BackColor = Color.DarkGray
            Floor11.ForeColor = Color.Black
        End If
        'floor value is 12
        If (curr_floor_n And 4096) <> 0 Then
            Floor12.BackColor = FloorColor
            Floor12.ForeColor = Color.White
        Else
            Floor12.BackColor = Color.DarkGray
            Floor12.ForeColor = Color.Black
        End If
        'floor value is 13
        If (curr_floor_n And 8192) <> 0 Then
            Floor13.BackColor = FloorColor
            Floor13.ForeColor = Color.White
        Else
            Floor13.BackColor = Color.DarkGray
            Floor13.ForeColor = Color.Black
        End If
        'floor value is 14
        If (curr_floor_n And 16384) <> 0 Then
            Floor14.BackColor = FloorColor
            Floor14.ForeColor = Color.White
        Else
            Floor14.BackColor = Color.DarkGray
            Floor14.ForeColor = Color.Black
        End If
        'floor value is 15
        If (curr_floor_n And 32768) <> 0 Then
            Floor15.BackColor = FloorColor
            Floor15.ForeColor = Color.White
        Else
            Floor15.BackColor = Color.DarkGray
            Floor15.ForeColor = Color.Black
        End If
        'floor value is 16
        If (curr_floor_n And 65536) <> 0 Then
            Floor16.BackColor = FloorColor
            Floor16.ForeColor = Color.White
        Else
            Floor16.BackColor = Color.DarkGray
            Floor16.ForeColor = Color.Black
        End If
        'floor value is 17
        If (curr_floor_n And 131072) <> 0 Then
            Floor17.BackColor = FloorColor
            Floor17.ForeColor = Color.White
        Else
            Floor17.BackColor = Color.DarkGray
            Floor17.ForeColor = Color.Black
        End If
        'floor value is 18
        If (curr_floor_n And 262144) <> 0 Then
            Floor18.BackColor = FloorColor
            Floor18.ForeColor = Color.White
        Else
            Floor18.BackColor = Color.DarkGray
            Floor18.ForeColor = Color.Black
        End If
        'floor value is 19
        If (curr_floor_n And 524288) <> 0 Then
            Floor19.BackColor = FloorColor
            Floor19.ForeColor = Color.White
        Else
            Floor19.BackColor = Color.DarkGray
            Floor19.ForeColor = Color.Black
        End If
        'floor value is 20
        If (curr_floor_n And 1048576) <> 0 Then
            Floor20.BackColor = FloorColor
            Floor20.ForeColor = Color.White
        Else
            Floor20.BackColor = Color.DarkGray
            Floor20.ForeColor = Color.Black
        End If
        'floor value is 21
        If (curr_floor_n And 2097152) <> 0 Then
            Floor21.BackColor = FloorColor
            Floor21.ForeColor = Color.White
        Else
            Floor21.BackColor = Color.DarkGray
            Floor21.ForeColor = Color.Black
        End If
        'floor value is 22
        If (curr_floor_n And 4194304) <> 0 Then
            Floor22.BackColor = FloorColor
            Floor22.ForeColor = Color.White
        Else
            Floor22.BackColor = Color.DarkGray
            Floor22.ForeColor = Color.Black
        End If
        'floor value is 23
        If (curr_floor_n And 8388608) <> 0 Then
            Floor23.BackColor = FloorColor
            Floor23.ForeColor = Color.White
        Else
            Floor23.BackColor = Color.DarkGray
            Floor23.ForeColor = Color.Black
        End If
        'floor value is 24
        If (curr_floor_n And 16777216) <> 0 Then
            Floor24.BackColor = FloorColor
            Floor24.ForeColor = Color.White
        Else
            Floor24.BackColor = Color.DarkGray
            Floor24.ForeColor = Color.Black
        End If
        'floor value is 25
        If (curr_floor_n And 33554432) <> 0 Then
            Floor25.BackColor = FloorColor
            Floor25.ForeColor = Color.White
        Else
            Floor25.BackColor = Color.DarkGray
            Floor25.ForeColor = Color.Black
        End If
        'floor value is 26
        If (curr_floor_n And 67108864) <> 0 Then
            Floor26.BackColor = FloorColor
            Floor26.ForeColor = Color.White
        Else
            Floor26.BackColor = Color.DarkGray
            Floor26.ForeColor = Color.Black
        End If
        'floor value is 27
        If (curr_floor_n And 134217728) <> 0 Then
            Floor27.BackColor = FloorColor
            Floor27.ForeColor = Color.White
        Else
            Floor27.BackColor = Color.DarkGray
            Floor27.ForeColor = Color.Black
        End If
        'floor value is 28
        If (curr_floor_n And 268435456) <> 0 Then
            Floor28.BackColor = FloorColor
            Floor28.ForeColor = Color.White
        Else
            Floor28.BackColor = Color.DarkGray
            Floor28.ForeColor = Color.Black
        End If
        'floor value is 29
        If (curr_floor_n And 536870912) <> 0 Then
            Floor29.BackColor = FloorColor
            Floor29.ForeColor = Color.White
        Else
            Floor29.BackColor = Color.DarkGray
            Floor29.ForeColor = Color.Black
        End If
        'flor value is 30
        If (curr_floor_n And 1073741824) <> 0 Then
            Floor30.BackColor = FloorColor
            Floor30.ForeColor = Color.White
        Else
            Floor30.BackColor = Color.DarkGray
            Floor30.ForeColor = Color.Black
        End If
        'floor value is 31
        If (curr_floor_n And &H80000000) <> 0 Then
            Floor31.BackColor = FloorColor
            Floor31.ForeColor = Color.White
        Else
            Floor31.BackColor = Color.DarkGray
            Floor31.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Label n is shown only when num &gt; n, so num = 5 shows Floor0 to Floor4 and hides the rest,
    ''' while any num of 32 or more shows all labels.
    ''' </summary>
    Private Sub FloorNumberAD(ByVal num As Integer)

        Floor0.Visible = (num > 0)
        Floor1.Visible = (num > 1)
        Floor2.Visible = (num > 2)
        Floor3.Visible = (num > 3)
        Floor4.Visible = (num > 4)
        Floor5.Visible = (num > 5)
        Floor6.Visible = (num > 6)
        Floor7.Visible = (num > 7)
        Floor8.Visible = (num > 8)
        Floor9.Visible = (num > 9)
        Floor10.Visible = (num > 10)
        Floor11.Visible = (num > 11)
        Floor12.Visible = (num > 12)
        Floor13.Visible = (num > 13)
        Floor14.Visible = (num > 14)
        Floor15.Visible = (num > 15)
        Floor16.Visible = (num > 16)
        Floor17.Visible = (num > 17)
        Floor18.Visible = (num > 18)
        Floor19.Visible = (num > 19)
        Floor20.Visible = (num > 20)
        Floor21.Visible = (num > 21)
        Floor22.Visible = (num > 22)
        Floor23.Visible = (num > 23)
        Floor24.Visible = (num > 24)
        Floor25.Visible = (num > 25)
        Floor26.Visible = (num > 26)
        Floor27.Visible = (num > 27)
        Floor28.Visible = (num > 28)
        Floor29.Visible = (num > 29)
        Floor30.Visible = (num > 30)
        Floor31.Visible = (num > 31)

    End Sub

    ''' <summary>
    ''' Numbers the labels so the label at index Basements reads FirstStop and those below it count
    ''' down through negative numbers, taking the values from the Basements and FirstStop
    ''' properties. Example with Basements 2 and FirstStop 1: Floor0 reads -2, Floor1 -1, Floor2 1,
    ''' Floor3 2.
    ''' </summary>
    Private Sub NumFloors(ByVal mBasements, ByVal mFirstStop)

        ' Holds the offset from ground of the label being filled; negative offsets are basements
        ' and get no FirstStop added.
        Dim label_text As Integer
        label_text = 0 - Basements
        ' IIf returns Object, so the sum is evaluated late-bound and its Integer result is
        ' converted to the label text; both IIf branches are always evaluated, which is harmless
        ' with these plain values.
        Floor0.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 1 - Basements
        Floor1.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 2 - Basements
        Floor2.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 3 - Basements
        Floor3.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 4 - Basements
        Floor4.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 5 - Basements
        Floor5.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 6 - Basements
        Floor6.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 7 - Basements
        Floor7.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        label_text = 8 - Basements
        Floor8.Text = label_text + IIf((label_text >= 0), FirstStop, 0)
        ' From Floor9 up, the same sign test is written inline, so the text matches the pattern
        ' above for any Basements value.
        Floor9.Text = 9 - Basements + IIf((9 - Basements >= 0), FirstStop, 0)
        Floor10.Text = 10 - Basements + IIf((10 - Basements >= 0), FirstStop, 0)
        Floor11.Text = 11 - Basements + IIf((11 - Basements >= 0), FirstStop, 0)
        Floor12.Text = 12 - Basements + IIf((12 - Basements >= 0), FirstStop, 0)
        Floor13.Text = 13 - Basements + IIf((13 - Basements >= 0), FirstStop, 0)
        Floor14.Text = 14 - Basements + IIf((14 - Basements >= 0), FirstStop, 0)
        Floor15.Text = 15 - Basements + IIf((15 - Basements >= 0), FirstStop, 0)
        Floor16.Text = 16 - Basements + IIf((16 - Basements >= 0), FirstStop, 0)
        Floor17.Text = 17 - Basements + IIf((17 - Basements >= 0), FirstStop, 0)
        Floor18.Text = 18 - Basements + IIf((18 - Basements >= 0), FirstStop, 0)
        Floor19.Text = 19 - Basements + IIf((19 - Basements >= 0), FirstStop, 0)
        Floor20.Text = 20 - Basements + IIf((20 - Basements >= 0), FirstStop, 0)
        Floor21.Text = 21 - Basements + IIf((21 - Basements >= 0), FirstStop, 0)
        Floor22.Text = 22 - Basements + IIf((22 - Basements >= 0), FirstStop, 0)
        Floor23.Text = 23 - Basements + IIf((23 - Basements >= 0), FirstStop, 0)
        Floor24.Text = 24 - Basements + IIf((24 - Basements >= 0), FirstStop, 0)
        Floor25.Text = 25 - Basements + IIf((25 - Basements >= 0), FirstStop, 0)
        Floor26.Text = 26 - Basements + IIf((26 - Basements >= 0), FirstStop, 0)
        Floor27.Text = 27 - Basements + IIf((27 - Basements >= 0), FirstStop, 0)
        Floor28.Text = 28 - Basements + IIf((28 - Basements >= 0), FirstStop, 0)
        Floor29.Text = 29 - Basements + IIf((29 - Basements >= 0), FirstStop, 0)
        Floor30.Text = 30 - Basements + IIf((30 - Basements >= 0), FirstStop, 0)
        Floor31.Text = 31 - Basements + IIf((31 - Basements >= 0), FirstStop, 0)

    End Sub

    ''' <summary>
    ''' Lays out the control for the chosen size: pins the control's size, puts the title on a base
    ''' line near the bottom and stacks the 32 labels upward from it, each one step above the last,
    ''' then swaps in new fonts.
    ''' </summary>
    Private Sub ResizeLift()
        Dim labels_size, lift_size As Size
        Dim lbls_location As New Point(2, 0)
        Dim lbls_rest As Integer
        Dim labels_font As Font
        'propietati Floor data
        Dim lift_title_size As Size
        Dim lift_title_font As Font

        ' With 32 floors, 480 / 32 = 15 gives labels 15 high and 45 wide, since heights under 30
        ' triple the width, stepped 16 pixels apart; with 12 floors, 480 / 12 = 40 gives labels 40
        ' by 80.
        If mSizeBig Then
            lift_title_size.Width = 61
            lift_title_size.Height = 29
            lift_title_font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            labels_font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            lbls_location.Y = 518
            ' The / operator gives a Double, capped at 40 and rounded to Integer when stored; with
            ' a FloorNumber of 0 the division yields infinity, so the cap of 40 applies.
            labels_size.Height = IIf((480 / mFloorNumber > 40), 40, 480 / mFloorNumber)
            labels_size.Width = labels_size.Height * IIf(labels_size.Height < 30, 3, 2)
            ' One pixel more than the label height leaves a one-pixel gap between neighbouring
            ' labels.
            lbls_rest = labels_size.Height + 1

            lift_size.Width = labels_size.Width + 5
            lift_size.Height = 550

            ' Equal minimum, maximum and current sizes pin the control, so a container cannot
            ' stretch it away from this layout.
            Me.MinimumSize = lift_size
            Me.MaximumSize = lift_size
            Me.Size = lift_size

        Else
            lift_title_size.Width = 46
            lift_title_size.Height = 19
            lift_title_font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            labels_font = New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
            lbls_location.Y = 348
            lbls_rest = 11
            ' The small layout keeps a fixed 11-pixel step and always makes labels three times as
            ' wide as high; with 32 floors, 310 / 32 = 9.6875 rounds to a height of 10 and a width
            ' of 30, and Floor0 lands at Y 337.
            labels_size.Height = IIf((310 / mFloorNumber > 20), 20, 310 / mFloorNumber)
            labels_size.Width = labels_size.Height * 3

            lift_size.Width = labels_size.Width + 5
            lift_size.Height = 380

            Me.MinimumSize = lift_size
            Me.MaximumSize = lift_size
            Me.Size = lift_size
        End If


        ' Centres the title over the label column, using the title's width as it stands before the
        ' next lines resize it; / gives a Double that is rounded into the Integer X, while Y stays
        ' on the base line of 518 or 348.
        lbls_location.X = (labels_size.Width - LiftTitle.Size.Width) / 2
        LiftTitle.Location = lbls_location
        LiftTitle.Size = lift_title_size
        LiftTitle.Font = lift_title_font

        ' Labels start at X 8 and step upward from the title's Y, so Floor0 sits one step above
        ' the title and each higher index one more step above that; in the big layout with 32
        ' floors, Floor31 ends at Y 6.
        lbls_location.X = 8
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor0.Location = lbls_location
        Me.Floor0.Size = labels_size
        Floor0.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor1.Location = lbls_location
        Me.Floor1.Size = labels_size
        Floor1.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor2.Location = lbls_location
        Me.Floor2.Size = labels_size
        Floor2.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor3.Location = lbls_location
        Me.Floor3.Size = labels_size
        Floor3.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor4.Location = lbls_location
        Me.Floor4.Size = labels_size
        Floor4.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor5.Location = lbls_location
        Me.Floor5.Size = labels_size
        Floor5.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor6.Location = lbls_location
        Me.Floor6.Size = labels_size
        Floor6.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor7.Location = lbls_location
        Me.Floor7.Size = labels_size
        Floor7.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor8.Location = lbls_location
        Me.Floor8.Size = labels_size
        Floor8.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor9.Location = lbls_location
        Me.Floor9.Size = labels_size
        Floor9.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor10.Location = lbls_location
        Me.Floor10.Size = labels_size
        Floor10.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor11.Location = lbls_location
        Me.Floor11.Size = labels_size
        Floor11.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor12.Location = lbls_location
        Me.Floor12.Size = labels_size
        Floor12.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor13.Location = lbls_location
        Me.Floor13.Size = labels_size
        Floor13.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor14.Location = lbls_location
        Me.Floor14.Size = labels_size
        Floor14.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor15.Location = lbls_location
        Me.Floor15.Size = labels_size
        Floor15.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor16.Location = lbls_location
        Me.Floor16.Size = labels_size
        Floor16.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor17.Location = lbls_location
        Me.Floor17.Size = labels_size
        Floor17.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor18.Location = lbls_location
        Me.Floor18.Size = labels_size
        Floor18.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor19.Location = lbls_location
        Me.Floor19.Size = labels_size
        Floor19.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor20.Location = lbls_location
        Me.Floor20.Size = labels_size
        Floor20.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor21.Location = lbls_location
        Me.Floor21.Size = labels_size
        Floor21.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor22.Location = lbls_location
        Me.Floor22.Size = labels_size
        Floor22.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor23.Location = lbls_location
        Me.Floor23.Size = labels_size
        Floor23.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor24.Location = lbls_location
        Me.Floor24.Size = labels_size
        Floor24.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor25.Location = lbls_location
        Me.Floor25.Size = labels_size
        Floor25.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor26.Location = lbls_location
        Me.Floor26.Size = labels_size
        Floor26.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor27.Location = lbls_location
        Me.Floor27.Size = labels_size
        Floor27.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor28.Location = lbls_location
        Me.Floor28.Size = labels_size
        Floor28.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor29.Location = lbls_location
        Me.Floor29.Size = labels_size
        Floor29.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor30.Location = lbls_location
        Me.Floor30.Size = labels_size
        Floor30.Font = labels_font
        lbls_location.Y = lbls_location.Y - lbls_rest
        Me.Floor31.Location = lbls_location
        Me.Floor31.Size = labels_size
        Floor31.Font = labels_font
        ' Old fonts are disposed only after every label and the title hold the new ones, so no
        ' control is left using a disposed font; the new pair is kept for the next call.
        If mLabelsFont IsNot Nothing Then mLabelsFont.Dispose()
        If mTitleFont IsNot Nothing Then mTitleFont.Dispose()
        mLabelsFont = labels_font
        mTitleFont = lift_title_font

    End Sub

#End Region

    ''' <summary>
    ''' Runs on every change except CurrentFloor; visibility is set before the layout, and the lit
    ''' label is not recoloured here.
    ''' </summary>
    Private Sub _LiftInitialisation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.myEvent
        LiftTitle.ForeColor = mLiftNameColor
        LiftTitle.Text = mLiftName
        FloorNumberAD(mFloorNumber)
        NumFloors(mBasements, mFirstStop)
        ResizeLift()
    End Sub
    ''' <summary>
    ''' Recolours only; a CurrentFloor at or above FloorNumber still marks its label as lit, but
    ''' that label stays hidden, so no visible label is shown as lit.
    ''' </summary>
    Private Sub _LiftAnimation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.myEventCurrentFloor
        CurrFloor(ToCurrentFloor(mCurrentFloor))
    End Sub

End Class
