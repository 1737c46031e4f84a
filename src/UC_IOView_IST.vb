''' <summary>
''' Lamp panel for controller inputs and outputs. Set the option flags and colours first, then push
''' each signal as IO_OnOff followed by IO.
''' </summary>
Public Class UC_IOView_IST
    Inherits System.Windows.Forms.UserControl
    Protected mIO As Integer
    Protected mOn As Boolean
    Protected mIColor As Color
    Protected mOColor As Color
    Protected mIName As String
    Protected mOName As String
    Protected mOSpare1 As String
    Protected mOSpare2 As String
    Protected mOSpare3 As String
    Protected mOSpare4 As String
    Protected mISpare1 As String
    Protected mISpare2 As String
    Protected mISpare3 As String
    Protected mEncoderEn As Boolean
    Protected mSwingDoor As Boolean
    Protected mVVVfEn As Boolean
    Protected mDzEn As Boolean
    ''' <summary>
    ''' When false, the extra outputs O9 and O10 and their SOP3 and SOP4 labels are hidden.
    ''' </summary>
    Protected mV3_4 As Boolean
    ''' <summary>
    ''' myEvent covers colours and names, myEventIO a signal change, and myEventEnDis the option
    ''' flags. Each is raised on every set, even when the value is unchanged, and the control
    ''' handles all three itself.
    ''' </summary>
    Public Event myEvent As EventHandler
    Public Event myEventIO As EventHandler
    Public Event myEventEnDis As EventHandler
    ''' <summary>
    ''' These defaults are only stored; nothing is drawn from them until a property setter raises an
    ''' event.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mIO = 0
        mOn = False
        mIColor = Color.Orange
        mOColor = Color.Orange
        mIName = "In"
        mOName = "Out"
        mOSpare1 = "SOP1"
        mOSpare2 = "SOP2"
        mOSpare3 = "SOP3"
        mOSpare4 = "SOP4"
        mISpare1 = "IP1"
        mISpare2 = "IP2"
        mISpare3 = "IP3"
        InitializeComponent()
    End Sub
    Protected Overridable Sub OnChanged(ByVal e As EventArgs) 'The function OnChanged do not return any value
        RaiseEvent myEvent(Me, e) ' action to raise your customized event here 
    End Sub
    Protected Overridable Sub OnIOChanged(ByVal e As EventArgs) 'The function OnIOChanged do not return any value
        RaiseEvent myEventIO(Me, e) ' action to raise your customized event here 
    End Sub
    Protected Overridable Sub OnEnDisChanged(ByVal e As EventArgs) 'The function OnEnDisChanged do not return any value
        RaiseEvent myEventEnDis(Me, e) ' action to raise your customized event here 
    End Sub


    Public Property IO() As Integer   'This property allows you to get/set the data
        Get
            Return mIO
        End Get
        Set(ByVal value As Integer)
            ' Values outside 0 to 46 are dropped without notice: mIO keeps its old number and no
            ' lamp is redrawn.
            If value < 0 Then Exit Property 'If the value is smaller than 0 (which is illegal) then exit property
            If value > 46 Then Exit Property
            ' Setting the same number again still raises myEventIO, and that is how a new IO_OnOff
            ' value for that signal gets shown.
            mIO = value
            OnIOChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    ''' <summary>
    ''' Setting this raises no event and redraws nothing. ChangeIO reads it only when IO is next
    ''' set, so assign it before IO. For example, IO_OnOff = True and then IO = 24 fills O0 red.
    ''' </summary>
    Public Property IO_OnOff() As Boolean   'This property allows you to get/set the data
        Get
            Return mOn
        End Get
        Set(ByVal value As Boolean)
            mOn = value
        End Set
    End Property
    Public Property EncoderEn() As Boolean   'This property allows you to get/set the data
        Get
            Return mEncoderEn
        End Get
        Set(ByVal value As Boolean)
            mEncoderEn = value
            OnEnDisChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property SwingDoor() As Boolean   'This property allows you to get/set the data
        Get
            Return mSwingDoor
        End Get
        Set(ByVal value As Boolean)
            mSwingDoor = value
            OnEnDisChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property VVVFEn() As Boolean   'This property allows you to get/set the data
        Get
            Return mVVVfEn
        End Get
        Set(ByVal value As Boolean)
            mVVVfEn = value
            OnEnDisChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property DzEn() As Boolean   'This property allows you to get/set the data
        Get
            Return mDzEn
        End Get
        Set(ByVal value As Boolean)
            mDzEn = value
            OnEnDisChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property V3_4() As Boolean   'This property allows you to get/set the data
        Get
            Return mV3_4
        End Get
        Set(ByVal value As Boolean)
            mV3_4 = value
            OnEnDisChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property IColor() As Color   'This property allows you to get/set the data
        Get
            Return mIColor
        End Get
        Set(ByVal value As Color)
            mIColor = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OColor() As Color   'This property allows you to get/set the data
        Get
            Return mOColor
        End Get
        Set(ByVal value As Color)
            mOColor = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property IName() As String   'This property allows you to get/set the data
        Get
            Return mIName
        End Get
        Set(ByVal value As String)
            mIName = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OName() As String   'This property allows you to get/set the data
        Get
            Return mOName
        End Get
        Set(ByVal value As String)
            mOName = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OSpare1() As String   'This property allows you to get/set the data
        Get
            Return mOSpare1
        End Get
        Set(ByVal value As String)
            mOSpare1 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OSpare2() As String   'This property allows you to get/set the data
        Get
            Return mOSpare2
        End Get
        Set(ByVal value As String)
            mOSpare2 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OSpare3() As String   'This property allows you to get/set the data
        Get
            Return mOSpare3
        End Get
        Set(ByVal value As String)
            mOSpare3 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property OSpare4() As String   'This property allows you to get/set the data
        Get
            Return mOSpare4
        End Get
        Set(ByVal value As String)
            mOSpare4 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property ISpare1() As String   'This property allows you to get/set the data
        Get
            Return mISpare1
        End Get
        Set(ByVal value As String)
            mISpare1 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property ISpare2() As String   'This property allows you to get/set the data
        Get
            Return mISpare2
        End Get
        Set(ByVal value As String)
            mISpare2 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property
    Public Property ISpare3() As String   'This property allows you to get/set the data
        Get
            Return mISpare3
        End Get
        Set(ByVal value As String)
            mISpare3 = value
            OnChanged(New System.EventArgs) ' This will invoke the event when the property is changed.
        End Set
    End Property

    ''' <summary>
    ''' Maps a controller signal number to its lamp. The numbering does not follow lamp order: 15 is
    ''' I0, 0 is I17, 24 is O0. Numbers with no case, such as 7 and 32 to 43, change nothing. A lamp
    ''' whose option gate is closed keeps whatever fill it last had.
    ''' </summary>
    Private Sub ChangeIO(ByVal num As Integer)
        Select Case num
            Case 15
                If Not mEncoderEn Then
                    ' IIf evaluates both colours and returns Object, so this assignment depends on
                    ' implicit conversion back to Color.
                    I0.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 14
                If Not mEncoderEn Then
                    I1.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 13
                I2.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 12
                I3.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 8
                I4.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 4
                I5.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 9
                I6.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 10
                I7.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 11
                I8.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 23
                I9.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 22
                I10.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 21
                I11.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 20
                I12.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 16
                If Not mSwingDoor Then
                    I13.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 17
                I14.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 18
                I15.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 19
                ' Signals 19 and 2 (I16 and I19) are shown only when the drive is enabled.
                ' ChangeEnDis greys the same two lamps when it is off.
                If mVVVfEn Then
                    I16.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 0
                If mDzEn Then
                    I17.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 1
                I18.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 2
                If mVVVfEn Then
                    I19.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
                End If
            Case 3
                I20.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 6
                I21.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 5
                I22.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 24
                O0.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 25
                O1.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 31
                O2.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 30
                O3.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 29
                O4.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 28
                O5.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 26
                O6.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 27
                O7.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 44
                O8.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 45
                O9.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
            Case 46
                O10.FillColor = IIf(IO_OnOff, System.Drawing.Color.Red, System.Drawing.Color.Black)
        End Select
    End Sub
    ''' <summary>
    ''' The Else branches are the only place I0, I1, I13, I16, I17 and I19 get the input colour,
    ''' because IOCol never sets them. A new IColor reaches these lamps only when one of the option
    ''' properties is set afterwards.
    ''' </summary>
    Private Sub ChangeEnDis()
        If mEncoderEn Then
            Me.I0.BorderColor = System.Drawing.Color.LightPink
            Me.NameI0.ForeColor = System.Drawing.Color.LightPink
            Me.I1.BorderColor = System.Drawing.Color.LightPink
            Me.NameI1.ForeColor = System.Drawing.Color.LightPink
        Else
            Me.I0.BorderColor = mIColor
            Me.NameI0.ForeColor = mIColor
            Me.I1.BorderColor = mIColor
            Me.NameI1.ForeColor = mIColor
        End If
        If mSwingDoor Then
            Me.I13.BorderColor = System.Drawing.Color.LightPink
            Me.NameI13.ForeColor = System.Drawing.Color.LightPink
        Else
            Me.I13.BorderColor = mIColor
            Me.NameI13.ForeColor = mIColor
        End If
        If Not mVVVfEn Then
            Me.I16.BorderColor = System.Drawing.Color.LightPink
            Me.NameI16.ForeColor = System.Drawing.Color.LightPink
            Me.I19.BorderColor = System.Drawing.Color.LightPink
            Me.IP1.ForeColor = System.Drawing.Color.LightPink
        Else
            Me.I16.BorderColor = mIColor
            Me.NameI16.ForeColor = mIColor
            Me.I19.BorderColor = mIColor
            Me.IP1.ForeColor = mIColor
        End If
        If Not mDzEn Then
            Me.I17.BorderColor = System.Drawing.Color.LightPink
            Me.NameI17.ForeColor = System.Drawing.Color.LightPink
        Else
            Me.I17.BorderColor = mIColor
            Me.NameI17.ForeColor = mIColor
        End If
        ' O9, O10 and their labels are hidden rather than greyed when V3_4 is off.
        If Not V3_4 Then
            Me.O9.Visible = False
            Me.SOP3.Visible = False
            Me.O10.Visible = False
            Me.SOP4.Visible = False
        Else
            Me.O9.Visible = True
            Me.SOP3.Visible = True
            Me.O10.Visible = True
            Me.SOP4.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sets border colours for lamps with no option gate. O8 is always coloured; O9 and O10 only
    ''' while V3_4 is true.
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
        I12.BorderColor = mIColor
        I14.BorderColor = mIColor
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
        ' O9 and O10 are recoloured only while V3_4 is true. If V3_4 is turned on later, they keep
        ' their earlier border until a colour or name property is set again.
        If V3_4 Then
            O9.BorderColor = mOColor
            O10.BorderColor = mOColor
        End If
    End Sub
    ''' <summary>
    ''' Runs whenever a colour or name property is set, and never from the constructor. Until then
    ''' the designer texts ("Input", "Output") and black borders show, not the defaults "In", "Out"
    ''' and Orange.
    ''' </summary>
    Private Sub _IOInitialisation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.myEvent
        TitleI.Text = mIName
        TitleI.ForeColor = mIColor
        TitleO.Text = mOName
        TitleO.ForeColor = mOColor
        SOP1.Text = mOSpare1
        SOP2.Text = mOSpare2
        ' SOP3 and SOP4 texts are also applied only while V3_4 is true, so set V3_4 before OSpare3
        ' and OSpare4.
        If V3_4 Then
            SOP3.Text = mOSpare3
            SOP4.Text = mOSpare4
        End If
        IP1.Text = mISpare1
        IP2.Text = mISpare2
        IP3.Text = mISpare3
        IOCol()
    End Sub
    Private Sub _EnDisAnimation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.myEventEnDis
        ChangeEnDis()
    End Sub
    Private Sub _IOAnimation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.myEventIO
        ChangeIO(mIO)
    End Sub

End Class
