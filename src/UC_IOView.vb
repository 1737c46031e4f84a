''' <summary>
''' A user control that draws lamps for a set of inputs and outputs and their labels, driven
''' entirely by property setters. Setters for colours, titles and spare labels raise myEvent, which
''' rewrites the titles, spare labels and lamp borders. Setting IO raises myEventIO, which fills the
''' one lamp mapped to that index red or black according to IO_OnOff. The feature flags raise
''' myEventEnDis, which draws disabled lamps in light pink and shows or hides the two extra outputs.
''' IO_OnOff raises nothing, so it must be set before IO for the new state to be drawn.
''' </summary>
Public Class UC_IOView


    ''' <summary>
    ''' Index of the last lamp changed, kept within 0 to 46 by the IO setter; ChangeIO reads it when
    ''' myEventIO fires.
    ''' </summary>
    Protected mIO As Integer = 0
    ''' <summary>
    ''' On or off state to draw with the next IO assignment; it is read only inside ChangeIO.
    ''' </summary>
    Protected mOn As Boolean = False
    ''' <summary>
    ''' Colour for the input title and borders of enabled input lamps; mOColor does the same for
    ''' outputs.
    ''' </summary>
    Protected mIColor As Color = Color.Orange
    Protected mOColor As Color = Color.Orange
    Protected mIName As String = "In"
    Protected mOName As String = "Out"
    ''' <summary>
    ''' Text for the spare labels SOP1 to SOP4 and IP1 to IP3, written to those labels by
    ''' _IOInitialisation.
    ''' </summary>
    Protected mOSpare1 As String = "SOP1"
    Protected mOSpare2 As String = "SOP2"
    Protected mOSpare3 As String = "SOP3"
    Protected mOSpare4 As String = "SOP4"
    Protected mISpare1 As String = "IP1"
    Protected mISpare2 As String = "IP2"
    Protected mISpare3 As String = "IP3"




    ''' <summary>
    ''' Feature flags read by ChangeEnDis for styling and by ChangeIO to skip lamps of disabled
    ''' features.
    ''' </summary>
    Protected mEncoderEn As Boolean
    Protected mSwingDoor As Boolean
    Protected mVVVfEn As Boolean
    Protected mDzEn As Boolean
    Protected mV3_4 As Boolean
    ''' <summary>
    ''' myEvent redraws names and colours, myEventIO redraws one lamp, and myEventEnDis redraws the
    ''' enable and disable styling; each is handled inside this class.
    ''' </summary>
    Event myEvent As EventHandler
    Event myEventIO As EventHandler
    Event myEventEnDis As EventHandler

    ''' <summary>
    ''' The constructor raises none of the three events, so labels and colours stay as
    ''' InitializeComponent left them until a setter runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overridable Sub OnChanged(ByVal e As EventArgs)
        RaiseEvent myEvent(Me, e)
    End Sub
    Protected Overridable Sub OnIOChanged(ByVal e As EventArgs)
        RaiseEvent myEventIO(Me, e)
    End Sub
    Protected Overridable Sub OnEnDisChanged(ByVal e As EventArgs)
        RaiseEvent myEventEnDis(Me, e)
    End Sub

    '===== Properties ===== All the Property Must be inside this sub ======
    '-----  Index ---------------------
    Public Property IO() As Integer
        Get
            IO = mIO
        End Get

        Set(ByVal Value As Integer)
            ' Values below 0 or above 46 are dropped silently, with no state change and no event;
            ' for example IO = 47 leaves the old index and every lamp as they were.
            If Value < 0 Then
            ElseIf Value > 46 Then
            Else
                mIO = Value
                ' Raised even when the value is unchanged, so assigning the same index again
                ' redraws that lamp with the current IO_OnOff.
                OnIOChanged(New EventArgs())
            End If

        End Set
    End Property

    '------ ON or OFF ---------------------
    Public Property IO_OnOff() As Boolean
        Get
            IO_OnOff = mOn
        End Get

        Set(ByVal Value As Boolean)           ' Boolean = True/False
            ' No event is raised, so the change shows only at the next IO assignment; for example
            ' IO_OnOff = True followed by IO = 13 turns I2 red.
            mOn = Value
        End Set
    End Property


    '----  Enable and Disable the Encoder and Swing Door ------

    Public Property EncoderEn() As Boolean
        Get
            EncoderEn = mEncoderEn
        End Get
        Set(ByVal Value As Boolean)
            mEncoderEn = Value
            ' Each flag setter reruns the whole of ChangeEnDis, so all flag styling is reapplied,
            ' not only this one.
            OnEnDisChanged(New EventArgs())
        End Set
    End Property

    Public Property SwingDoor() As Boolean
        Get
            SwingDoor = mSwingDoor
        End Get
        Set(ByVal Value As Boolean)
            mSwingDoor = Value
            OnEnDisChanged(New EventArgs())
        End Set
    End Property

    Public Property VVVFEn() As Boolean
        Get
            VVVFEn = mVVVfEn
        End Get
        Set(ByVal Value As Boolean)
            mVVVfEn = Value
            OnEnDisChanged(New EventArgs())
        End Set
    End Property

    Public Property DzEn() As Boolean
        Get
            DzEn = mDzEn
        End Get
        Set(ByVal Value As Boolean)
            mDzEn = Value
            OnEnDisChanged(New EventArgs())
        End Set
    End Property

    Public Property V3_4() As Boolean
        Get
            V3_4 = mV3_4
        End Get
        Set(ByVal Value As Boolean)
            mV3_4 = Value
            OnEnDisChanged(New EventArgs())
        End Set
    End Property

    '---------------------------------------------
    '---------- Colour -------------------
    Public Property IColor() As Color
        Get
            IColor = mIColor
        End Get
        Set(ByVal Value As Color)
            ' Raising myEvent reruns _IOInitialisation, which recolours the title and the lamps
            ' covered by IOCol; the lamps styled by ChangeEnDis keep the old colour until a flag
            ' setter runs.
            mIColor = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    Public Property OColor() As Color
        Get
            OColor = mOColor
        End Get
        Set(ByVal Value As Color)


            mOColor = Value
            OnChanged(New EventArgs())

        End Set
    End Property

    '-----------NAME ------------
    ' != when input = 0 
    Public Property IName() As String
        Get
            IName = mIName
        End Get
        Set(ByVal Value As String)
            ' Every name and spare label setter raises myEvent, so each one rewrites all titles,
            ' labels and colours.
            mIName = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    ' != when output = 1
    Public Property OName() As String
        Get
            OName = mOName
        End Get
        Set(ByVal Value As String)
            mOName = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    ' != Spare for output =1
    Public Property OSpare1() As String
        Get
            OSpare1 = mOSpare1
        End Get
        Set(ByVal Value As String)
            mOSpare1 = Value
            OnChanged(New EventArgs())
        End Set
    End Property

    Public Property OSpare2() As String
        Get
            OSpare2 = mOSpare2
        End Get
        Set(ByVal Value As String)
            mOSpare2 = Value
            OnChanged(New EventArgs())
        End Set
    End Property

    Public Property OSpare3() As String
        Get
            OSpare3 = mOSpare3
        End Get
        Set(ByVal Value As String)
            mOSpare3 = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    Public Property OSpare4() As String
        Get
            OSpare4 = mOSpare4
        End Get
        Set(ByVal Value As String)
            mOSpare4 = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    ' != Spare input =0
    Public Property ISpare1() As String
        Get
            ISpare1 = mISpare1
        End Get
        Set(ByVal Value As String)
            mISpare1 = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    Public Property ISpare2() As String
        Get
            ISpare2 = mISpare2
        End Get
        Set(ByVal Value As String)
            mISpare2 = Value
            OnChanged(New EventArgs())
        End Set
    End Property
    Public Property ISpare3() As String
        Get
            ISpare3 = mISpare3
        End Get
        Set(ByVal Value As String)
            mISpare3 = Value
            OnChanged(New EventArgs())
        End Set
    End Property


    '----Change the lamp of one IO----- for example SDFS IO
    Private Sub ChangeIO(ByVal num As Integer)
        '===== Input light All Inputs and outputs are not Open  =======================================
        Select Case num
            ' Indexes do not follow lamp order; for example 15 goes to I0 and 0 goes to I17. Index
            ' 7 and indexes 32 to 43 pass the IO range check but match no case, so nothing is
            ' drawn for them.
            Case 15  'SDFS_UP 
                ' While the encoder is enabled, I0 and I1 are left alone so their fill does not
                ' change while drawn as disabled.
                If mEncoderEn = False Then
                    ' IIf evaluates both colours and returns an Object, which is converted back to
                    ' a Color for FillColor: red when on, black when off.
                    I0.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 14  'SDFS_DN
                If mEncoderEn = False Then
                    I1.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 13  'EOS_UP
                I2.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 12  'EOS_DN
                I3.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 8  'INSP_UP
                I4.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 4  'INSP_DN
                I5.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 9  'INSP_EN
                I6.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 10  'RSV
                I7.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 11  'STP
                I8.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 23  'CONT_RDY
                I9.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 22  'SFTY_ON
                I10.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 21  'RE_OPN
                I11.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 20  'CLSE
                ' The three door lamps I12 to I14 are skipped while mSwingDoor is True, the same
                ' condition ChangeEnDis uses to draw them disabled.
                If mSwingDoor = False Then  ' Only when Door is not Swing
                    I12.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 16 ' LS_EO
                If mSwingDoor = False Then
                    I13.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 17 ' LS_EC
                If mSwingDoor = False Then
                    I14.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 18  ' FULL
                I15.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 19   ' VVVF_BR
                ' The VVVF and DZ lamps have the opposite polarity: they update only while their
                ' flag is True.
                If mVVVfEn = True Then
                    I16.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 0  'DZ
                If mDzEn = True Then
                    I17.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 1  'RATED SPEED
                I18.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 2  'DRIVE_EN
                If mVVVfEn = True Then
                    I19.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
                End If
            Case 3  ' VVVF_PWR_ON
                I20.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 6 ' HC_SW_EN
                I21.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 5 ' TLK_IN
                I22.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            ' Unmatched indexes fall through here so the output Select can try them.
            Case Else : Exit Select
        End Select

        '===== Output light All Inputs and outputs are not Open  =======================================

        Select Case num
            Case 24 ' Light
                O0.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 25
                O1.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 31  ' V_NOR_CLSE
                O2.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 30  'V_NOR_LOW
                O3.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 29  'V_NOR_HI
                O4.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 28  'V_NOR_UP
                O5.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 26
                O6.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 27  ' V_NOR_CLOS
                O7.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 44  ' V_SLow
                O8.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            ' O9 and O10 are filled even when V3_4 is False; they are just hidden by ChangeEnDis
            ' at that moment.
            Case 45 ' V3_4
                O9.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case 46  'SPARE
                O10.FillColor = IIf(IO_OnOff = True, Color.Red, Color.Black)
            Case Else : Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Encoder and swing door lamps count as disabled when their flag is True, while VVVF and DZ
    ''' lamps count as disabled when their flag is False. Disabled lamps get light pink borders and
    ''' labels; enabled ones get mIColor.
    ''' </summary>
    Private Sub ChangeEnDis()
        '------------------------------------------Encoder -------------------------------------------------
        If mEncoderEn = True Then
            I0.BorderColor = Color.LightPink
            NameI0.ForeColor = Color.LightPink
            I1.BorderColor = Color.LightPink
            NameI1.ForeColor = Color.LightPink
        Else
            I0.BorderColor = mIColor
            NameI0.ForeColor = mIColor
            I1.BorderColor = mIColor
            NameI1.ForeColor = mIColor
        End If
        '---------------------------------------------Swing Door ---------------------------------------------------
        If mSwingDoor = True Then
            I12.BorderColor = Color.LightPink
            NameI12.ForeColor = Color.LightPink
            I13.BorderColor = Color.LightPink
            NameI13.ForeColor = Color.LightPink
            I14.BorderColor = Color.LightPink
            NameI14.ForeColor = Color.LightPink
        Else
            I12.BorderColor = mIColor
            NameI12.ForeColor = mIColor
            I13.BorderColor = mIColor
            NameI13.ForeColor = mIColor
            I14.BorderColor = mIColor
            NameI14.ForeColor = mIColor
        End If

        '---------------------------------------------VVVF and DZ and HCSwitch ---------------------------------------------------
        If mVVVfEn = False Then
            I16.BorderColor = Color.LightPink
            NameI16.ForeColor = Color.LightPink
            I19.BorderColor = Color.LightPink
            ' The IP1 spare label is coloured with the VVVF group together with lamp I19, which
            ' has no label of its own in this block.
            IP1.ForeColor = Color.LightPink
        Else
            I16.BorderColor = mIColor
            NameI16.ForeColor = mIColor
            I19.BorderColor = mIColor
            IP1.ForeColor = mIColor
        End If
        '---------------------------------------------VVVF and dz and HCSwitch ---------------------------------------------------
        If mDzEn = False Then
            I17.BorderColor = Color.LightPink
            NameI17.ForeColor = Color.LightPink
        Else
            I17.BorderColor = mIColor
            NameI17.ForeColor = mIColor
        End If
        '----------------------------------------------------------------------------------
        If V3_4 = False Then
            O9.Visible = False
            SOP3.Visible = False
            O10.Visible = False
            SOP4.Visible = False
        Else
            O9.Visible = True
            SOP3.Visible = True
            O10.Visible = True
            SOP4.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Borders only for lamps that ChangeEnDis does not style. I0, I1, I12 to I14, I16, I17 and I19
    ''' are left out so this routine never overwrites their disabled pink.
    ''' </summary>
    Private Sub IOCol()
        I2.BorderColor = mIColor
        I3.BorderColor = mIColor
        I4.BorderColor = mIColor
        I5.BorderColor = mIColor
        I6.BorderColor = mIColor
        I7.BorderColor = mIColor
        I8.BorderColor = mIColor
        I9.BorderColor = mIColor
        I10.BorderColor = mIColor
        I11.BorderColor = mIColor
        I15.BorderColor = mIColor
        I18.BorderColor = mIColor
        I20.BorderColor = mIColor
        I21.BorderColor = mIColor
        I22.BorderColor = mIColor

        O0.BorderColor = mOColor
        O1.BorderColor = mOColor
        O2.BorderColor = mOColor
        O3.BorderColor = mOColor
        O4.BorderColor = mOColor
        O5.BorderColor = mOColor
        O6.BorderColor = mOColor
        O7.BorderColor = mOColor
        O8.BorderColor = mOColor
        ' If V3_4 is turned on later, O9 and O10 keep their earlier border colour until the next
        ' myEvent.
        If V3_4 = True Then
            O9.BorderColor = mOColor
            O10.BorderColor = mOColor
        End If

    End Sub
    ''' <summary>
    ''' Runs on every myEvent, which is raised by each colour, name and spare label setter.
    ''' </summary>
    Private Sub _IOInitialisation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.myEvent

        TitleI.Text = mIName
        TitleI.ForeColor = mIColor
        TitleO.Text = mOName
        TitleO.ForeColor = mOColor
        SOP1.Text = mOSpare1
        SOP2.Text = mOSpare2
        ' SOP3 and SOP4 text is refreshed only while V3_4 is True; a change made while they are
        ' hidden appears after V3_4 is on and another myEvent fires.
        If V3_4 = True Then
            SOP3.Text = mOSpare3
            SOP4.Text = mOSpare4
        End If
        IP1.Text = mISpare1
        IP2.Text = mISpare2
        IP3.Text = mISpare3
        IOCol()

    End Sub

    Private Sub _EnDisAnimation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.myEventEnDis
        Call ChangeEnDis()

    End Sub
    ''' <summary>
    ''' mIO has already been stored by the IO setter, so ChangeIO draws the newly assigned index.
    ''' </summary>
    Private Sub _IOAnimation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.myEventIO
        Call ChangeIO(mIO)

    End Sub

End Class
