Partial Class SCADA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SCADA))
        Me.ZoomOut = New System.Windows.Forms.GroupBox
        Me.UC_ElevatorViewBS4 = New ObmeTec.UC_ElevatorViewBS
        Me.UC_ElevatorViewBS3 = New ObmeTec.UC_ElevatorViewBS
        Me.UC_ElevatorViewBS2 = New ObmeTec.UC_ElevatorViewBS
        Me.UC_ElevatorViewBS1 = New ObmeTec.UC_ElevatorViewBS
        Me.HallCall = New System.Windows.Forms.Panel
        Me.H1Call1 = New System.Windows.Forms.Label
        Me.H1Call2 = New System.Windows.Forms.Label
        Me.H1Call3 = New System.Windows.Forms.Label
        Me.H1Call4 = New System.Windows.Forms.Label
        Me.H1Call5 = New System.Windows.Forms.Label
        Me.H1Call6 = New System.Windows.Forms.Label
        Me.H1Call7 = New System.Windows.Forms.Label
        Me.H1Call8 = New System.Windows.Forms.Label
        Me.H1Call9 = New System.Windows.Forms.Label
        Me.H1Call10 = New System.Windows.Forms.Label
        Me.H1Call11 = New System.Windows.Forms.Label
        Me.H1Call12 = New System.Windows.Forms.Label
        Me.H1Call13 = New System.Windows.Forms.Label
        Me.H1Call14 = New System.Windows.Forms.Label
        Me.H1Call15 = New System.Windows.Forms.Label
        Me.H1Call16 = New System.Windows.Forms.Label
        Me.H1Call17 = New System.Windows.Forms.Label
        Me.H1Call18 = New System.Windows.Forms.Label
        Me.H1Call19 = New System.Windows.Forms.Label
        Me.H1Call20 = New System.Windows.Forms.Label
        Me.H1Call21 = New System.Windows.Forms.Label
        Me.H1Call22 = New System.Windows.Forms.Label
        Me.H1Call23 = New System.Windows.Forms.Label
        Me.H1Call24 = New System.Windows.Forms.Label
        Me.H1Call25 = New System.Windows.Forms.Label
        Me.H1Call26 = New System.Windows.Forms.Label
        Me.H1Call27 = New System.Windows.Forms.Label
        Me.H1Call28 = New System.Windows.Forms.Label
        Me.H1Call29 = New System.Windows.Forms.Label
        Me.H1Call30 = New System.Windows.Forms.Label
        Me.H1Call31 = New System.Windows.Forms.Label
        Me.H2Call0 = New System.Windows.Forms.Label
        Me.H2Call1 = New System.Windows.Forms.Label
        Me.H2Call2 = New System.Windows.Forms.Label
        Me.H2Call3 = New System.Windows.Forms.Label
        Me.H2Call4 = New System.Windows.Forms.Label
        Me.H2Call5 = New System.Windows.Forms.Label
        Me.H2Call6 = New System.Windows.Forms.Label
        Me.H2Call7 = New System.Windows.Forms.Label
        Me.H2Call8 = New System.Windows.Forms.Label
        Me.H2Call9 = New System.Windows.Forms.Label
        Me.H2Call10 = New System.Windows.Forms.Label
        Me.H2Call11 = New System.Windows.Forms.Label
        Me.H2Call12 = New System.Windows.Forms.Label
        Me.H2Call13 = New System.Windows.Forms.Label
        Me.H2Call14 = New System.Windows.Forms.Label
        Me.H2Call15 = New System.Windows.Forms.Label
        Me.H2Call16 = New System.Windows.Forms.Label
        Me.H2Call17 = New System.Windows.Forms.Label
        Me.H2Call18 = New System.Windows.Forms.Label
        Me.H2Call19 = New System.Windows.Forms.Label
        Me.H2Call20 = New System.Windows.Forms.Label
        Me.H2Call21 = New System.Windows.Forms.Label
        Me.H2Call22 = New System.Windows.Forms.Label
        Me.H2Call23 = New System.Windows.Forms.Label
        Me.H2Call24 = New System.Windows.Forms.Label
        Me.H2Call25 = New System.Windows.Forms.Label
        Me.H2Call26 = New System.Windows.Forms.Label
        Me.H2Call27 = New System.Windows.Forms.Label
        Me.H2Call28 = New System.Windows.Forms.Label
        Me.H2Call29 = New System.Windows.Forms.Label
        Me.H2Call30 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LiftsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametersLift4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewFaultsLift4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.UC_IOView4 = New ObmeTec.UC_IOView
        Me.UC_IOView3 = New ObmeTec.UC_IOView
        Me.UC_IOView2 = New ObmeTec.UC_IOView
        Me.UC_IOView1 = New ObmeTec.UC_IOView
        Me.MyGroupBox4 = New ObmeTec.myGroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.UC_Arrow4 = New ObmeTec.UC_Arrow
        Me.UC_FloorNo4 = New ObmeTec.UC_FloorNo
        Me.DoorReservation4 = New System.Windows.Forms.Label
        Me.Cam4 = New System.Windows.Forms.Label
        Me.Position4 = New System.Windows.Forms.Label
        Me.Speed4 = New System.Windows.Forms.Label
        Me.StatusDoor4 = New System.Windows.Forms.Label
        Me.LampLift4 = New System.Windows.Forms.Label
        Me.PanelCar4 = New System.Windows.Forms.Panel
        Me.Trips4 = New System.Windows.Forms.Label
        Me.NbreOfTrips4 = New System.Windows.Forms.Label
        Me.Homing4 = New System.Windows.Forms.Label
        Me.ReservationButton4 = New System.Windows.Forms.Label
        Me.C4Call24 = New System.Windows.Forms.Label
        Me.C4Call25 = New System.Windows.Forms.Label
        Me.C4Call26 = New System.Windows.Forms.Label
        Me.C4Call27 = New System.Windows.Forms.Label
        Me.C4Call28 = New System.Windows.Forms.Label
        Me.C4Call29 = New System.Windows.Forms.Label
        Me.C4Call30 = New System.Windows.Forms.Label
        Me.C4Call31 = New System.Windows.Forms.Label
        Me.C4Call16 = New System.Windows.Forms.Label
        Me.C4Call17 = New System.Windows.Forms.Label
        Me.C4Call18 = New System.Windows.Forms.Label
        Me.C4Call19 = New System.Windows.Forms.Label
        Me.C4Call20 = New System.Windows.Forms.Label
        Me.C4Call21 = New System.Windows.Forms.Label
        Me.C4Call22 = New System.Windows.Forms.Label
        Me.C4Call23 = New System.Windows.Forms.Label
        Me.C4Call8 = New System.Windows.Forms.Label
        Me.C4Call9 = New System.Windows.Forms.Label
        Me.C4Call10 = New System.Windows.Forms.Label
        Me.C4Call11 = New System.Windows.Forms.Label
        Me.C4Call12 = New System.Windows.Forms.Label
        Me.C4Call13 = New System.Windows.Forms.Label
        Me.C4Call14 = New System.Windows.Forms.Label
        Me.C4Call15 = New System.Windows.Forms.Label
        Me.C4Call0 = New System.Windows.Forms.Label
        Me.C4Call1 = New System.Windows.Forms.Label
        Me.C4Call2 = New System.Windows.Forms.Label
        Me.C4Call3 = New System.Windows.Forms.Label
        Me.C4Call4 = New System.Windows.Forms.Label
        Me.C4Call5 = New System.Windows.Forms.Label
        Me.C4Call6 = New System.Windows.Forms.Label
        Me.C4Call7 = New System.Windows.Forms.Label
        Me.StatusLift4 = New System.Windows.Forms.Label
        Me.OOSButton4 = New System.Windows.Forms.Label
        Me.DoorType4 = New System.Windows.Forms.Label
        Me.MyGroupBox3 = New ObmeTec.myGroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UC_Arrow3 = New ObmeTec.UC_Arrow
        Me.UC_FloorNo3 = New ObmeTec.UC_FloorNo
        Me.DoorReservation3 = New System.Windows.Forms.Label
        Me.Cam3 = New System.Windows.Forms.Label
        Me.Position3 = New System.Windows.Forms.Label
        Me.Speed3 = New System.Windows.Forms.Label
        Me.StatusDoor3 = New System.Windows.Forms.Label
        Me.LampLift3 = New System.Windows.Forms.Label
        Me.PanelCar3 = New System.Windows.Forms.Panel
        Me.Trips3 = New System.Windows.Forms.Label
        Me.NbreOfTrips3 = New System.Windows.Forms.Label
        Me.Homing3 = New System.Windows.Forms.Label
        Me.ReservationButton3 = New System.Windows.Forms.Label
        Me.C3Call24 = New System.Windows.Forms.Label
        Me.C3Call25 = New System.Windows.Forms.Label
        Me.C3Call26 = New System.Windows.Forms.Label
        Me.C3Call27 = New System.Windows.Forms.Label
        Me.C3Call28 = New System.Windows.Forms.Label
        Me.C3Call29 = New System.Windows.Forms.Label
        Me.C3Call30 = New System.Windows.Forms.Label
        Me.C3Call31 = New System.Windows.Forms.Label
        Me.C3Call16 = New System.Windows.Forms.Label
        Me.C3Call17 = New System.Windows.Forms.Label
        Me.C3Call18 = New System.Windows.Forms.Label
        Me.C3Call19 = New System.Windows.Forms.Label
        Me.C3Call20 = New System.Windows.Forms.Label
        Me.C3Call21 = New System.Windows.Forms.Label
        Me.C3Call22 = New System.Windows.Forms.Label
        Me.C3Call23 = New System.Windows.Forms.Label
        Me.C3Call8 = New System.Windows.Forms.Label
        Me.C3Call9 = New System.Windows.Forms.Label
        Me.C3Call10 = New System.Windows.Forms.Label
        Me.C3Call11 = New System.Windows.Forms.Label
        Me.C3Call12 = New System.Windows.Forms.Label
        Me.C3Call13 = New System.Windows.Forms.Label
        Me.C3Call14 = New System.Windows.Forms.Label
        Me.C3Call15 = New System.Windows.Forms.Label
        Me.C3Call0 = New System.Windows.Forms.Label
        Me.C3Call1 = New System.Windows.Forms.Label
        Me.C3Call2 = New System.Windows.Forms.Label
        Me.C3Call3 = New System.Windows.Forms.Label
        Me.C3Call4 = New System.Windows.Forms.Label
        Me.C3Call5 = New System.Windows.Forms.Label
        Me.C3Call6 = New System.Windows.Forms.Label
        Me.C3Call7 = New System.Windows.Forms.Label
        Me.StatusLift3 = New System.Windows.Forms.Label
        Me.OOSButton3 = New System.Windows.Forms.Label
        Me.DoorType3 = New System.Windows.Forms.Label
        Me.MyGroupBox2 = New ObmeTec.myGroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UC_Arrow2 = New ObmeTec.UC_Arrow
        Me.UC_FloorNo2 = New ObmeTec.UC_FloorNo
        Me.DoorReservation2 = New System.Windows.Forms.Label
        Me.Cam2 = New System.Windows.Forms.Label
        Me.Position2 = New System.Windows.Forms.Label
        Me.Speed2 = New System.Windows.Forms.Label
        Me.StatusDoor2 = New System.Windows.Forms.Label
        Me.LampLift2 = New System.Windows.Forms.Label
        Me.PanelCar2 = New System.Windows.Forms.Panel
        Me.Trips2 = New System.Windows.Forms.Label
        Me.NbreOfTrips2 = New System.Windows.Forms.Label
        Me.Homing2 = New System.Windows.Forms.Label
        Me.ReservationButton2 = New System.Windows.Forms.Label
        Me.C2Call24 = New System.Windows.Forms.Label
        Me.C2Call25 = New System.Windows.Forms.Label
        Me.C2Call26 = New System.Windows.Forms.Label
        Me.C2Call27 = New System.Windows.Forms.Label
        Me.C2Call28 = New System.Windows.Forms.Label
        Me.C2Call29 = New System.Windows.Forms.Label
        Me.C2Call30 = New System.Windows.Forms.Label
        Me.C2Call31 = New System.Windows.Forms.Label
        Me.C2Call16 = New System.Windows.Forms.Label
        Me.C2Call17 = New System.Windows.Forms.Label
        Me.C2Call18 = New System.Windows.Forms.Label
        Me.C2Call19 = New System.Windows.Forms.Label
        Me.C2Call20 = New System.Windows.Forms.Label
        Me.C2Call21 = New System.Windows.Forms.Label
        Me.C2Call22 = New System.Windows.Forms.Label
        Me.C2Call23 = New System.Windows.Forms.Label
        Me.C2Call8 = New System.Windows.Forms.Label
        Me.C2Call9 = New System.Windows.Forms.Label
        Me.C2Call10 = New System.Windows.Forms.Label
        Me.C2Call11 = New System.Windows.Forms.Label
        Me.C2Call12 = New System.Windows.Forms.Label
        Me.C2Call13 = New System.Windows.Forms.Label
        Me.C2Call14 = New System.Windows.Forms.Label
        Me.C2Call15 = New System.Windows.Forms.Label
        Me.C2Call0 = New System.Windows.Forms.Label
        Me.C2Call1 = New System.Windows.Forms.Label
        Me.C2Call2 = New System.Windows.Forms.Label
        Me.C2Call3 = New System.Windows.Forms.Label
        Me.C2Call4 = New System.Windows.Forms.Label
        Me.C2Call5 = New System.Windows.Forms.Label
        Me.C2Call6 = New System.Windows.Forms.Label
        Me.C2Call7 = New System.Windows.Forms.Label
        Me.StatusLift2 = New System.Windows.Forms.Label
        Me.OOSButton2 = New System.Windows.Forms.Label
        Me.DoorType2 = New System.Windows.Forms.Label
        Me.MyGroupBox1 = New ObmeTec.myGroupBox
        Me.DoorReservation1 = New System.Windows.Forms.Label
        Me.Cam1 = New System.Windows.Forms.Label
        Me.LampLift1 = New System.Windows.Forms.Label
        Me.Position1 = New System.Windows.Forms.Label
        Me.Speed1 = New System.Windows.Forms.Label
        Me.StatusDoor1 = New System.Windows.Forms.Label
        Me.PanelCar1 = New System.Windows.Forms.Panel
        Me.Trips1 = New System.Windows.Forms.Label
        Me.NbreOfTrips1 = New System.Windows.Forms.Label
        Me.ReservationButton1 = New System.Windows.Forms.Label
        Me.C1Call24 = New System.Windows.Forms.Label
        Me.C1Call25 = New System.Windows.Forms.Label
        Me.C1Call26 = New System.Windows.Forms.Label
        Me.C1Call27 = New System.Windows.Forms.Label
        Me.C1Call28 = New System.Windows.Forms.Label
        Me.C1Call29 = New System.Windows.Forms.Label
        Me.C1Call30 = New System.Windows.Forms.Label
        Me.C1Call31 = New System.Windows.Forms.Label
        Me.C1Call16 = New System.Windows.Forms.Label
        Me.C1Call17 = New System.Windows.Forms.Label
        Me.C1Call18 = New System.Windows.Forms.Label
        Me.C1Call19 = New System.Windows.Forms.Label
        Me.C1Call20 = New System.Windows.Forms.Label
        Me.C1Call21 = New System.Windows.Forms.Label
        Me.C1Call22 = New System.Windows.Forms.Label
        Me.C1Call23 = New System.Windows.Forms.Label
        Me.C1Call8 = New System.Windows.Forms.Label
        Me.C1Call9 = New System.Windows.Forms.Label
        Me.C1Call10 = New System.Windows.Forms.Label
        Me.C1Call11 = New System.Windows.Forms.Label
        Me.C1Call12 = New System.Windows.Forms.Label
        Me.C1Call13 = New System.Windows.Forms.Label
        Me.C1Call14 = New System.Windows.Forms.Label
        Me.C1Call15 = New System.Windows.Forms.Label
        Me.C1Call0 = New System.Windows.Forms.Label
        Me.C1Call1 = New System.Windows.Forms.Label
        Me.C1Call2 = New System.Windows.Forms.Label
        Me.C1Call3 = New System.Windows.Forms.Label
        Me.C1Call4 = New System.Windows.Forms.Label
        Me.C1Call5 = New System.Windows.Forms.Label
        Me.C1Call6 = New System.Windows.Forms.Label
        Me.C1Call7 = New System.Windows.Forms.Label
        Me.StatusLift1 = New System.Windows.Forms.Label
        Me.OOSButton1 = New System.Windows.Forms.Label
        Me.Homing1 = New System.Windows.Forms.Label
        Me.DoorType1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UC_Arrow1 = New ObmeTec.UC_Arrow
        Me.UC_FloorNo1 = New ObmeTec.UC_FloorNo
        Me.UC_IOView_IST1 = New ObmeTec.UC_IOView_IST
        Me.UC_IOView_IST2 = New ObmeTec.UC_IOView_IST
        Me.UC_IOView_IST3 = New ObmeTec.UC_IOView_IST
        Me.UC_IOView_IST4 = New ObmeTec.UC_IOView_IST
        Me.ZoomOut.SuspendLayout()
        Me.HallCall.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MyGroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelCar4.SuspendLayout()
        Me.MyGroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelCar3.SuspendLayout()
        Me.MyGroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelCar2.SuspendLayout()
        Me.MyGroupBox1.SuspendLayout()
        Me.PanelCar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ZoomOut
        '
        resources.ApplyResources(Me.ZoomOut, "ZoomOut")
        Me.ZoomOut.BackColor = System.Drawing.Color.LightSlateGray
        Me.ZoomOut.Controls.Add(Me.UC_ElevatorViewBS4)
        Me.ZoomOut.Controls.Add(Me.UC_ElevatorViewBS3)
        Me.ZoomOut.Controls.Add(Me.UC_ElevatorViewBS2)
        Me.ZoomOut.Controls.Add(Me.UC_ElevatorViewBS1)
        Me.ZoomOut.Controls.Add(Me.HallCall)
        Me.ZoomOut.ForeColor = System.Drawing.Color.White
        Me.ZoomOut.Name = "ZoomOut"
        Me.ZoomOut.TabStop = False
        '
        'UC_ElevatorViewBS4
        '
        Me.UC_ElevatorViewBS4.BackColor = System.Drawing.Color.Transparent
        Me.UC_ElevatorViewBS4.Basements = 0
        Me.UC_ElevatorViewBS4.CurrentFloor = 0
        Me.UC_ElevatorViewBS4.FirstStop = 0
        Me.UC_ElevatorViewBS4.FloorColor = System.Drawing.Color.DimGray
        Me.UC_ElevatorViewBS4.FloorNumber = 32
        Me.UC_ElevatorViewBS4.ForeColor = System.Drawing.Color.Black
        Me.UC_ElevatorViewBS4.LiftName = "Lift"
        Me.UC_ElevatorViewBS4.LiftNameColor = System.Drawing.Color.WhiteSmoke
        Me.UC_ElevatorViewBS4.LiftSizeBig = True
        resources.ApplyResources(Me.UC_ElevatorViewBS4, "UC_ElevatorViewBS4")
        Me.UC_ElevatorViewBS4.MaximumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS4.MinimumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS4.Name = "UC_ElevatorViewBS4"
        '
        'UC_ElevatorViewBS3
        '
        Me.UC_ElevatorViewBS3.BackColor = System.Drawing.Color.Transparent
        Me.UC_ElevatorViewBS3.Basements = 0
        Me.UC_ElevatorViewBS3.CurrentFloor = 0
        Me.UC_ElevatorViewBS3.FirstStop = 0
        Me.UC_ElevatorViewBS3.FloorColor = System.Drawing.Color.DimGray
        Me.UC_ElevatorViewBS3.FloorNumber = 32
        Me.UC_ElevatorViewBS3.ForeColor = System.Drawing.Color.Black
        Me.UC_ElevatorViewBS3.LiftName = "Lift"
        Me.UC_ElevatorViewBS3.LiftNameColor = System.Drawing.Color.WhiteSmoke
        Me.UC_ElevatorViewBS3.LiftSizeBig = True
        resources.ApplyResources(Me.UC_ElevatorViewBS3, "UC_ElevatorViewBS3")
        Me.UC_ElevatorViewBS3.MaximumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS3.MinimumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS3.Name = "UC_ElevatorViewBS3"
        '
        'UC_ElevatorViewBS2
        '
        Me.UC_ElevatorViewBS2.BackColor = System.Drawing.Color.Transparent
        Me.UC_ElevatorViewBS2.Basements = 0
        Me.UC_ElevatorViewBS2.CurrentFloor = 0
        Me.UC_ElevatorViewBS2.FirstStop = 0
        Me.UC_ElevatorViewBS2.FloorColor = System.Drawing.Color.DimGray
        Me.UC_ElevatorViewBS2.FloorNumber = 32
        Me.UC_ElevatorViewBS2.ForeColor = System.Drawing.Color.Black
        Me.UC_ElevatorViewBS2.LiftName = "Lift"
        Me.UC_ElevatorViewBS2.LiftNameColor = System.Drawing.Color.WhiteSmoke
        Me.UC_ElevatorViewBS2.LiftSizeBig = True
        resources.ApplyResources(Me.UC_ElevatorViewBS2, "UC_ElevatorViewBS2")
        Me.UC_ElevatorViewBS2.MaximumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS2.MinimumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS2.Name = "UC_ElevatorViewBS2"
        '
        'UC_ElevatorViewBS1
        '
        Me.UC_ElevatorViewBS1.BackColor = System.Drawing.Color.Transparent
        Me.UC_ElevatorViewBS1.Basements = 0
        Me.UC_ElevatorViewBS1.CurrentFloor = 0
        Me.UC_ElevatorViewBS1.FirstStop = 0
        Me.UC_ElevatorViewBS1.FloorColor = System.Drawing.Color.DimGray
        Me.UC_ElevatorViewBS1.FloorNumber = 32
        Me.UC_ElevatorViewBS1.ForeColor = System.Drawing.Color.Black
        Me.UC_ElevatorViewBS1.LiftName = "Lift"
        Me.UC_ElevatorViewBS1.LiftNameColor = System.Drawing.Color.WhiteSmoke
        Me.UC_ElevatorViewBS1.LiftSizeBig = True
        resources.ApplyResources(Me.UC_ElevatorViewBS1, "UC_ElevatorViewBS1")
        Me.UC_ElevatorViewBS1.MaximumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS1.MinimumSize = New System.Drawing.Size(2868, 40866)
        Me.UC_ElevatorViewBS1.Name = "UC_ElevatorViewBS1"
        '
        'HallCall
        '
        Me.HallCall.BackColor = System.Drawing.Color.Transparent
        Me.HallCall.Controls.Add(Me.H1Call1)
        Me.HallCall.Controls.Add(Me.H1Call2)
        Me.HallCall.Controls.Add(Me.H1Call3)
        Me.HallCall.Controls.Add(Me.H1Call4)
        Me.HallCall.Controls.Add(Me.H1Call5)
        Me.HallCall.Controls.Add(Me.H1Call6)
        Me.HallCall.Controls.Add(Me.H1Call7)
        Me.HallCall.Controls.Add(Me.H1Call8)
        Me.HallCall.Controls.Add(Me.H1Call9)
        Me.HallCall.Controls.Add(Me.H1Call10)
        Me.HallCall.Controls.Add(Me.H1Call11)
        Me.HallCall.Controls.Add(Me.H1Call12)
        Me.HallCall.Controls.Add(Me.H1Call13)
        Me.HallCall.Controls.Add(Me.H1Call14)
        Me.HallCall.Controls.Add(Me.H1Call15)
        Me.HallCall.Controls.Add(Me.H1Call16)
        Me.HallCall.Controls.Add(Me.H1Call17)
        Me.HallCall.Controls.Add(Me.H1Call18)
        Me.HallCall.Controls.Add(Me.H1Call19)
        Me.HallCall.Controls.Add(Me.H1Call20)
        Me.HallCall.Controls.Add(Me.H1Call21)
        Me.HallCall.Controls.Add(Me.H1Call22)
        Me.HallCall.Controls.Add(Me.H1Call23)
        Me.HallCall.Controls.Add(Me.H1Call24)
        Me.HallCall.Controls.Add(Me.H1Call25)
        Me.HallCall.Controls.Add(Me.H1Call26)
        Me.HallCall.Controls.Add(Me.H1Call27)
        Me.HallCall.Controls.Add(Me.H1Call28)
        Me.HallCall.Controls.Add(Me.H1Call29)
        Me.HallCall.Controls.Add(Me.H1Call30)
        Me.HallCall.Controls.Add(Me.H1Call31)
        Me.HallCall.Controls.Add(Me.H2Call0)
        Me.HallCall.Controls.Add(Me.H2Call1)
        Me.HallCall.Controls.Add(Me.H2Call2)
        Me.HallCall.Controls.Add(Me.H2Call3)
        Me.HallCall.Controls.Add(Me.H2Call4)
        Me.HallCall.Controls.Add(Me.H2Call5)
        Me.HallCall.Controls.Add(Me.H2Call6)
        Me.HallCall.Controls.Add(Me.H2Call7)
        Me.HallCall.Controls.Add(Me.H2Call8)
        Me.HallCall.Controls.Add(Me.H2Call9)
        Me.HallCall.Controls.Add(Me.H2Call10)
        Me.HallCall.Controls.Add(Me.H2Call11)
        Me.HallCall.Controls.Add(Me.H2Call12)
        Me.HallCall.Controls.Add(Me.H2Call13)
        Me.HallCall.Controls.Add(Me.H2Call14)
        Me.HallCall.Controls.Add(Me.H2Call15)
        Me.HallCall.Controls.Add(Me.H2Call16)
        Me.HallCall.Controls.Add(Me.H2Call17)
        Me.HallCall.Controls.Add(Me.H2Call18)
        Me.HallCall.Controls.Add(Me.H2Call19)
        Me.HallCall.Controls.Add(Me.H2Call20)
        Me.HallCall.Controls.Add(Me.H2Call21)
        Me.HallCall.Controls.Add(Me.H2Call22)
        Me.HallCall.Controls.Add(Me.H2Call23)
        Me.HallCall.Controls.Add(Me.H2Call24)
        Me.HallCall.Controls.Add(Me.H2Call25)
        Me.HallCall.Controls.Add(Me.H2Call26)
        Me.HallCall.Controls.Add(Me.H2Call27)
        Me.HallCall.Controls.Add(Me.H2Call28)
        Me.HallCall.Controls.Add(Me.H2Call29)
        Me.HallCall.Controls.Add(Me.H2Call30)
        resources.ApplyResources(Me.HallCall, "HallCall")
        Me.HallCall.Name = "HallCall"
        '
        'H1Call1
        '
        Me.H1Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call1, "H1Call1")
        Me.H1Call1.Name = "H1Call1"
        '
        'H1Call2
        '
        Me.H1Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call2, "H1Call2")
        Me.H1Call2.Name = "H1Call2"
        '
        'H1Call3
        '
        Me.H1Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call3, "H1Call3")
        Me.H1Call3.Name = "H1Call3"
        '
        'H1Call4
        '
        Me.H1Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call4, "H1Call4")
        Me.H1Call4.Name = "H1Call4"
        '
        'H1Call5
        '
        Me.H1Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call5, "H1Call5")
        Me.H1Call5.Name = "H1Call5"
        '
        'H1Call6
        '
        Me.H1Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call6, "H1Call6")
        Me.H1Call6.Name = "H1Call6"
        '
        'H1Call7
        '
        Me.H1Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call7, "H1Call7")
        Me.H1Call7.Name = "H1Call7"
        '
        'H1Call8
        '
        Me.H1Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call8, "H1Call8")
        Me.H1Call8.Name = "H1Call8"
        '
        'H1Call9
        '
        Me.H1Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call9, "H1Call9")
        Me.H1Call9.Name = "H1Call9"
        '
        'H1Call10
        '
        Me.H1Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call10, "H1Call10")
        Me.H1Call10.Name = "H1Call10"
        '
        'H1Call11
        '
        Me.H1Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call11, "H1Call11")
        Me.H1Call11.Name = "H1Call11"
        '
        'H1Call12
        '
        Me.H1Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call12, "H1Call12")
        Me.H1Call12.Name = "H1Call12"
        '
        'H1Call13
        '
        Me.H1Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call13, "H1Call13")
        Me.H1Call13.Name = "H1Call13"
        '
        'H1Call14
        '
        Me.H1Call14.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call14, "H1Call14")
        Me.H1Call14.Name = "H1Call14"
        '
        'H1Call15
        '
        Me.H1Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call15, "H1Call15")
        Me.H1Call15.Name = "H1Call15"
        '
        'H1Call16
        '
        Me.H1Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call16, "H1Call16")
        Me.H1Call16.Name = "H1Call16"
        '
        'H1Call17
        '
        Me.H1Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call17, "H1Call17")
        Me.H1Call17.Name = "H1Call17"
        '
        'H1Call18
        '
        Me.H1Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call18, "H1Call18")
        Me.H1Call18.Name = "H1Call18"
        '
        'H1Call19
        '
        Me.H1Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call19, "H1Call19")
        Me.H1Call19.Name = "H1Call19"
        '
        'H1Call20
        '
        Me.H1Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call20, "H1Call20")
        Me.H1Call20.Name = "H1Call20"
        '
        'H1Call21
        '
        Me.H1Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call21, "H1Call21")
        Me.H1Call21.Name = "H1Call21"
        '
        'H1Call22
        '
        Me.H1Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call22, "H1Call22")
        Me.H1Call22.Name = "H1Call22"
        '
        'H1Call23
        '
        Me.H1Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call23, "H1Call23")
        Me.H1Call23.Name = "H1Call23"
        '
        'H1Call24
        '
        Me.H1Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call24, "H1Call24")
        Me.H1Call24.Name = "H1Call24"
        '
        'H1Call25
        '
        Me.H1Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call25, "H1Call25")
        Me.H1Call25.Name = "H1Call25"
        '
        'H1Call26
        '
        Me.H1Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call26, "H1Call26")
        Me.H1Call26.Name = "H1Call26"
        '
        'H1Call27
        '
        Me.H1Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call27, "H1Call27")
        Me.H1Call27.Name = "H1Call27"
        '
        'H1Call28
        '
        Me.H1Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call28, "H1Call28")
        Me.H1Call28.Name = "H1Call28"
        '
        'H1Call29
        '
        Me.H1Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call29, "H1Call29")
        Me.H1Call29.Name = "H1Call29"
        '
        'H1Call30
        '
        Me.H1Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call30, "H1Call30")
        Me.H1Call30.Name = "H1Call30"
        '
        'H1Call31
        '
        Me.H1Call31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H1Call31, "H1Call31")
        Me.H1Call31.Name = "H1Call31"
        '
        'H2Call0
        '
        Me.H2Call0.BackColor = System.Drawing.Color.Transparent
        Me.H2Call0.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call0, "H2Call0")
        Me.H2Call0.Name = "H2Call0"
        '
        'H2Call1
        '
        Me.H2Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call1, "H2Call1")
        Me.H2Call1.Name = "H2Call1"
        '
        'H2Call2
        '
        Me.H2Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call2, "H2Call2")
        Me.H2Call2.Name = "H2Call2"
        '
        'H2Call3
        '
        Me.H2Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call3, "H2Call3")
        Me.H2Call3.Name = "H2Call3"
        '
        'H2Call4
        '
        Me.H2Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call4, "H2Call4")
        Me.H2Call4.Name = "H2Call4"
        '
        'H2Call5
        '
        Me.H2Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call5, "H2Call5")
        Me.H2Call5.Name = "H2Call5"
        '
        'H2Call6
        '
        Me.H2Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call6, "H2Call6")
        Me.H2Call6.Name = "H2Call6"
        '
        'H2Call7
        '
        Me.H2Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call7, "H2Call7")
        Me.H2Call7.Name = "H2Call7"
        '
        'H2Call8
        '
        Me.H2Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call8, "H2Call8")
        Me.H2Call8.Name = "H2Call8"
        '
        'H2Call9
        '
        Me.H2Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call9, "H2Call9")
        Me.H2Call9.Name = "H2Call9"
        '
        'H2Call10
        '
        Me.H2Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call10, "H2Call10")
        Me.H2Call10.Name = "H2Call10"
        '
        'H2Call11
        '
        Me.H2Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call11, "H2Call11")
        Me.H2Call11.Name = "H2Call11"
        '
        'H2Call12
        '
        Me.H2Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call12, "H2Call12")
        Me.H2Call12.Name = "H2Call12"
        '
        'H2Call13
        '
        Me.H2Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call13, "H2Call13")
        Me.H2Call13.Name = "H2Call13"
        '
        'H2Call14
        '
        Me.H2Call14.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call14, "H2Call14")
        Me.H2Call14.Name = "H2Call14"
        '
        'H2Call15
        '
        Me.H2Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call15, "H2Call15")
        Me.H2Call15.Name = "H2Call15"
        '
        'H2Call16
        '
        Me.H2Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call16, "H2Call16")
        Me.H2Call16.Name = "H2Call16"
        '
        'H2Call17
        '
        Me.H2Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call17, "H2Call17")
        Me.H2Call17.Name = "H2Call17"
        '
        'H2Call18
        '
        Me.H2Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call18, "H2Call18")
        Me.H2Call18.Name = "H2Call18"
        '
        'H2Call19
        '
        Me.H2Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call19, "H2Call19")
        Me.H2Call19.Name = "H2Call19"
        '
        'H2Call20
        '
        Me.H2Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call20, "H2Call20")
        Me.H2Call20.Name = "H2Call20"
        '
        'H2Call21
        '
        Me.H2Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call21, "H2Call21")
        Me.H2Call21.Name = "H2Call21"
        '
        'H2Call22
        '
        Me.H2Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call22, "H2Call22")
        Me.H2Call22.Name = "H2Call22"
        '
        'H2Call23
        '
        Me.H2Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call23, "H2Call23")
        Me.H2Call23.Name = "H2Call23"
        '
        'H2Call24
        '
        Me.H2Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call24, "H2Call24")
        Me.H2Call24.Name = "H2Call24"
        '
        'H2Call25
        '
        Me.H2Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call25, "H2Call25")
        Me.H2Call25.Name = "H2Call25"
        '
        'H2Call26
        '
        Me.H2Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call26, "H2Call26")
        Me.H2Call26.Name = "H2Call26"
        '
        'H2Call27
        '
        Me.H2Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call27, "H2Call27")
        Me.H2Call27.Name = "H2Call27"
        '
        'H2Call28
        '
        Me.H2Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call28, "H2Call28")
        Me.H2Call28.Name = "H2Call28"
        '
        'H2Call29
        '
        Me.H2Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call29, "H2Call29")
        Me.H2Call29.Name = "H2Call29"
        '
        'H2Call30
        '
        Me.H2Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.H2Call30, "H2Call30")
        Me.H2Call30.Name = "H2Call30"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionToolStripMenuItem, Me.ToolStripMenuItem1, Me.ParametersToolStripMenuItem, Me.ViewFaultsToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ConnectionToolStripMenuItem
        '
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        resources.ApplyResources(Me.ConnectionToolStripMenuItem, "ConnectionToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ParametersToolStripMenuItem
        '
        Me.ParametersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametersLift1ToolStripMenuItem, Me.ParametersLift2ToolStripMenuItem, Me.ParametersLift3ToolStripMenuItem, Me.ParametersLift4ToolStripMenuItem})
        Me.ParametersToolStripMenuItem.Name = "ParametersToolStripMenuItem"
        resources.ApplyResources(Me.ParametersToolStripMenuItem, "ParametersToolStripMenuItem")
        '
        'ParametersLift1ToolStripMenuItem
        '
        Me.ParametersLift1ToolStripMenuItem.Name = "ParametersLift1ToolStripMenuItem"
        resources.ApplyResources(Me.ParametersLift1ToolStripMenuItem, "ParametersLift1ToolStripMenuItem")
        '
        'ParametersLift2ToolStripMenuItem
        '
        Me.ParametersLift2ToolStripMenuItem.Name = "ParametersLift2ToolStripMenuItem"
        resources.ApplyResources(Me.ParametersLift2ToolStripMenuItem, "ParametersLift2ToolStripMenuItem")
        '
        'ParametersLift3ToolStripMenuItem
        '
        Me.ParametersLift3ToolStripMenuItem.Name = "ParametersLift3ToolStripMenuItem"
        resources.ApplyResources(Me.ParametersLift3ToolStripMenuItem, "ParametersLift3ToolStripMenuItem")
        '
        'ParametersLift4ToolStripMenuItem
        '
        Me.ParametersLift4ToolStripMenuItem.Name = "ParametersLift4ToolStripMenuItem"
        resources.ApplyResources(Me.ParametersLift4ToolStripMenuItem, "ParametersLift4ToolStripMenuItem")
        '
        'ViewFaultsToolStripMenuItem
        '
        Me.ViewFaultsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewFaultsLift1ToolStripMenuItem1, Me.ViewFaultsLift2ToolStripMenuItem, Me.ViewFaultsLift3ToolStripMenuItem, Me.ViewFaultsLift4ToolStripMenuItem})
        Me.ViewFaultsToolStripMenuItem.Name = "ViewFaultsToolStripMenuItem"
        resources.ApplyResources(Me.ViewFaultsToolStripMenuItem, "ViewFaultsToolStripMenuItem")
        '
        'ViewFaultsLift1ToolStripMenuItem1
        '
        Me.ViewFaultsLift1ToolStripMenuItem1.Name = "ViewFaultsLift1ToolStripMenuItem1"
        resources.ApplyResources(Me.ViewFaultsLift1ToolStripMenuItem1, "ViewFaultsLift1ToolStripMenuItem1")
        '
        'ViewFaultsLift2ToolStripMenuItem
        '
        Me.ViewFaultsLift2ToolStripMenuItem.Name = "ViewFaultsLift2ToolStripMenuItem"
        resources.ApplyResources(Me.ViewFaultsLift2ToolStripMenuItem, "ViewFaultsLift2ToolStripMenuItem")
        '
        'ViewFaultsLift3ToolStripMenuItem
        '
        Me.ViewFaultsLift3ToolStripMenuItem.Name = "ViewFaultsLift3ToolStripMenuItem"
        resources.ApplyResources(Me.ViewFaultsLift3ToolStripMenuItem, "ViewFaultsLift3ToolStripMenuItem")
        '
        'ViewFaultsLift4ToolStripMenuItem
        '
        Me.ViewFaultsLift4ToolStripMenuItem.Name = "ViewFaultsLift4ToolStripMenuItem"
        resources.ApplyResources(Me.ViewFaultsLift4ToolStripMenuItem, "ViewFaultsLift4ToolStripMenuItem")
        '
        'ConnectionToolStripMenuItem1
        '
        Me.ConnectionToolStripMenuItem1.Name = "ConnectionToolStripMenuItem1"
        resources.ApplyResources(Me.ConnectionToolStripMenuItem1, "ConnectionToolStripMenuItem1")
        '
        'LiftsToolStripMenuItem1
        '
        resources.ApplyResources(Me.LiftsToolStripMenuItem1, "LiftsToolStripMenuItem1")
        Me.LiftsToolStripMenuItem1.Name = "LiftsToolStripMenuItem1"
        '
        'ParametersToolStripMenuItem1
        '
        Me.ParametersToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametersLift1ToolStripMenuItem1, Me.ParametersLift2ToolStripMenuItem1, Me.ParametersLift3ToolStripMenuItem1, Me.ParametersLift4ToolStripMenuItem1})
        Me.ParametersToolStripMenuItem1.Name = "ParametersToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersToolStripMenuItem1, "ParametersToolStripMenuItem1")
        '
        'ParametersLift1ToolStripMenuItem1
        '
        Me.ParametersLift1ToolStripMenuItem1.Name = "ParametersLift1ToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersLift1ToolStripMenuItem1, "ParametersLift1ToolStripMenuItem1")
        '
        'ParametersLift2ToolStripMenuItem1
        '
        Me.ParametersLift2ToolStripMenuItem1.Name = "ParametersLift2ToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersLift2ToolStripMenuItem1, "ParametersLift2ToolStripMenuItem1")
        '
        'ParametersLift3ToolStripMenuItem1
        '
        Me.ParametersLift3ToolStripMenuItem1.Name = "ParametersLift3ToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersLift3ToolStripMenuItem1, "ParametersLift3ToolStripMenuItem1")
        '
        'ParametersLift4ToolStripMenuItem1
        '
        Me.ParametersLift4ToolStripMenuItem1.Name = "ParametersLift4ToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersLift4ToolStripMenuItem1, "ParametersLift4ToolStripMenuItem1")
        '
        'ViewFaultsToolStripMenuItem1
        '
        Me.ViewFaultsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewFaultsLift1ToolStripMenuItem, Me.ViewFaultsLift2ToolStripMenuItem1, Me.ViewFaultsLift3ToolStripMenuItem1, Me.ViewFaultsLift4ToolStripMenuItem1})
        Me.ViewFaultsToolStripMenuItem1.Name = "ViewFaultsToolStripMenuItem1"
        resources.ApplyResources(Me.ViewFaultsToolStripMenuItem1, "ViewFaultsToolStripMenuItem1")
        '
        'ViewFaultsLift1ToolStripMenuItem
        '
        Me.ViewFaultsLift1ToolStripMenuItem.Name = "ViewFaultsLift1ToolStripMenuItem"
        resources.ApplyResources(Me.ViewFaultsLift1ToolStripMenuItem, "ViewFaultsLift1ToolStripMenuItem")
        '
        'ViewFaultsLift2ToolStripMenuItem1
        '
        Me.ViewFaultsLift2ToolStripMenuItem1.Name = "ViewFaultsLift2ToolStripMenuItem1"
        resources.ApplyResources(Me.ViewFaultsLift2ToolStripMenuItem1, "ViewFaultsLift2ToolStripMenuItem1")
        '
        'ViewFaultsLift3ToolStripMenuItem1
        '
        Me.ViewFaultsLift3ToolStripMenuItem1.Name = "ViewFaultsLift3ToolStripMenuItem1"
        resources.ApplyResources(Me.ViewFaultsLift3ToolStripMenuItem1, "ViewFaultsLift3ToolStripMenuItem1")
        '
        'ViewFaultsLift4ToolStripMenuItem1
        '
        Me.ViewFaultsLift4ToolStripMenuItem1.Name = "ViewFaultsLift4ToolStripMenuItem1"
        resources.ApplyResources(Me.ViewFaultsLift4ToolStripMenuItem1, "ViewFaultsLift4ToolStripMenuItem1")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Spring = True
        '
        'UC_IOView4
        '
        resources.ApplyResources(Me.UC_IOView4, "UC_IOView4")
        Me.UC_IOView4.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView4.DzEn = True
        Me.UC_IOView4.EncoderEn = False
        Me.UC_IOView4.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView4.IName = "Input"
        Me.UC_IOView4.IO = 0
        Me.UC_IOView4.IO_OnOff = False
        Me.UC_IOView4.ISpare1 = "IP1"
        Me.UC_IOView4.ISpare2 = "IP2"
        Me.UC_IOView4.ISpare3 = "IP3"
        Me.UC_IOView4.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView4.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView4.Name = "UC_IOView4"
        Me.UC_IOView4.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView4.OName = "Output"
        Me.UC_IOView4.OSpare1 = "SOP1"
        Me.UC_IOView4.OSpare2 = "SOP2"
        Me.UC_IOView4.OSpare3 = "SOP3"
        Me.UC_IOView4.OSpare4 = "SOP4"
        Me.UC_IOView4.SwingDoor = False
        Me.UC_IOView4.V3_4 = False
        Me.UC_IOView4.VVVFEn = True
        '
        'UC_IOView3
        '
        resources.ApplyResources(Me.UC_IOView3, "UC_IOView3")
        Me.UC_IOView3.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView3.DzEn = True
        Me.UC_IOView3.EncoderEn = False
        Me.UC_IOView3.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView3.IName = "Input"
        Me.UC_IOView3.IO = 0
        Me.UC_IOView3.IO_OnOff = False
        Me.UC_IOView3.ISpare1 = "IP1"
        Me.UC_IOView3.ISpare2 = "IP2"
        Me.UC_IOView3.ISpare3 = "IP3"
        Me.UC_IOView3.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView3.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView3.Name = "UC_IOView3"
        Me.UC_IOView3.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView3.OName = "Output"
        Me.UC_IOView3.OSpare1 = "SOP1"
        Me.UC_IOView3.OSpare2 = "SOP2"
        Me.UC_IOView3.OSpare3 = "SOP3"
        Me.UC_IOView3.OSpare4 = "SOP4"
        Me.UC_IOView3.SwingDoor = False
        Me.UC_IOView3.V3_4 = False
        Me.UC_IOView3.VVVFEn = True
        '
        'UC_IOView2
        '
        resources.ApplyResources(Me.UC_IOView2, "UC_IOView2")
        Me.UC_IOView2.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView2.DzEn = True
        Me.UC_IOView2.EncoderEn = False
        Me.UC_IOView2.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView2.IName = "Input"
        Me.UC_IOView2.IO = 0
        Me.UC_IOView2.IO_OnOff = False
        Me.UC_IOView2.ISpare1 = "IP1"
        Me.UC_IOView2.ISpare2 = "IP2"
        Me.UC_IOView2.ISpare3 = "IP3"
        Me.UC_IOView2.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView2.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView2.Name = "UC_IOView2"
        Me.UC_IOView2.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView2.OName = "Output"
        Me.UC_IOView2.OSpare1 = "SOP1"
        Me.UC_IOView2.OSpare2 = "SOP2"
        Me.UC_IOView2.OSpare3 = "SOP3"
        Me.UC_IOView2.OSpare4 = "SOP4"
        Me.UC_IOView2.SwingDoor = False
        Me.UC_IOView2.V3_4 = False
        Me.UC_IOView2.VVVFEn = True
        '
        'UC_IOView1
        '
        resources.ApplyResources(Me.UC_IOView1, "UC_IOView1")
        Me.UC_IOView1.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView1.DzEn = True
        Me.UC_IOView1.EncoderEn = False
        Me.UC_IOView1.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView1.IName = "Input"
        Me.UC_IOView1.IO = 0
        Me.UC_IOView1.IO_OnOff = False
        Me.UC_IOView1.ISpare1 = "IP1"
        Me.UC_IOView1.ISpare2 = "IP2"
        Me.UC_IOView1.ISpare3 = "IP3"
        Me.UC_IOView1.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView1.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView1.Name = "UC_IOView1"
        Me.UC_IOView1.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView1.OName = "Output"
        Me.UC_IOView1.OSpare1 = "SOP1"
        Me.UC_IOView1.OSpare2 = "SOP2"
        Me.UC_IOView1.OSpare3 = "SOP3"
        Me.UC_IOView1.OSpare4 = "SOP4"
        Me.UC_IOView1.SwingDoor = False
        Me.UC_IOView1.V3_4 = False
        Me.UC_IOView1.VVVFEn = True
        '
        'MyGroupBox4
        '
        resources.ApplyResources(Me.MyGroupBox4, "MyGroupBox4")
        Me.MyGroupBox4.BackColor = System.Drawing.Color.LightSlateGray
        Me.MyGroupBox4.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox4.BorderThickness = 3
        Me.MyGroupBox4.Controls.Add(Me.Panel4)
        Me.MyGroupBox4.Controls.Add(Me.DoorReservation4)
        Me.MyGroupBox4.Controls.Add(Me.Cam4)
        Me.MyGroupBox4.Controls.Add(Me.Position4)
        Me.MyGroupBox4.Controls.Add(Me.Speed4)
        Me.MyGroupBox4.Controls.Add(Me.StatusDoor4)
        Me.MyGroupBox4.Controls.Add(Me.LampLift4)
        Me.MyGroupBox4.Controls.Add(Me.PanelCar4)
        Me.MyGroupBox4.Controls.Add(Me.DoorType4)
        Me.MyGroupBox4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox4.Name = "MyGroupBox4"
        Me.MyGroupBox4.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.UC_Arrow4)
        Me.Panel4.Controls.Add(Me.UC_FloorNo4)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'UC_Arrow4
        '
        Me.UC_Arrow4.Arrow = 6
        Me.UC_Arrow4.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.UC_Arrow4, "UC_Arrow4")
        Me.UC_Arrow4.MaximumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow4.MinimumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow4.Name = "UC_Arrow4"
        '
        'UC_FloorNo4
        '
        Me.UC_FloorNo4.BackColor = System.Drawing.Color.Black
        Me.UC_FloorNo4.FloorNumber = 0
        resources.ApplyResources(Me.UC_FloorNo4, "UC_FloorNo4")
        Me.UC_FloorNo4.MaximumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo4.MinimumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo4.Name = "UC_FloorNo4"
        '
        'DoorReservation4
        '
        Me.DoorReservation4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.DoorReservation4, "DoorReservation4")
        Me.DoorReservation4.Name = "DoorReservation4"
        '
        'Cam4
        '
        Me.Cam4.BackColor = System.Drawing.Color.Black
        Me.Cam4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Cam4, "Cam4")
        Me.Cam4.Name = "Cam4"
        '
        'Position4
        '
        resources.ApplyResources(Me.Position4, "Position4")
        Me.Position4.ForeColor = System.Drawing.Color.Gainsboro
        Me.Position4.Name = "Position4"
        '
        'Speed4
        '
        resources.ApplyResources(Me.Speed4, "Speed4")
        Me.Speed4.ForeColor = System.Drawing.Color.Gainsboro
        Me.Speed4.Name = "Speed4"
        '
        'StatusDoor4
        '
        resources.ApplyResources(Me.StatusDoor4, "StatusDoor4")
        Me.StatusDoor4.ForeColor = System.Drawing.Color.Black
        Me.StatusDoor4.Name = "StatusDoor4"
        '
        'LampLift4
        '
        resources.ApplyResources(Me.LampLift4, "LampLift4")
        Me.LampLift4.Name = "LampLift4"
        '
        'PanelCar4
        '
        Me.PanelCar4.BackColor = System.Drawing.Color.LightSlateGray
        Me.PanelCar4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCar4.Controls.Add(Me.Trips4)
        Me.PanelCar4.Controls.Add(Me.NbreOfTrips4)
        Me.PanelCar4.Controls.Add(Me.Homing4)
        Me.PanelCar4.Controls.Add(Me.ReservationButton4)
        Me.PanelCar4.Controls.Add(Me.C4Call24)
        Me.PanelCar4.Controls.Add(Me.C4Call25)
        Me.PanelCar4.Controls.Add(Me.C4Call26)
        Me.PanelCar4.Controls.Add(Me.C4Call27)
        Me.PanelCar4.Controls.Add(Me.C4Call28)
        Me.PanelCar4.Controls.Add(Me.C4Call29)
        Me.PanelCar4.Controls.Add(Me.C4Call30)
        Me.PanelCar4.Controls.Add(Me.C4Call31)
        Me.PanelCar4.Controls.Add(Me.C4Call16)
        Me.PanelCar4.Controls.Add(Me.C4Call17)
        Me.PanelCar4.Controls.Add(Me.C4Call18)
        Me.PanelCar4.Controls.Add(Me.C4Call19)
        Me.PanelCar4.Controls.Add(Me.C4Call20)
        Me.PanelCar4.Controls.Add(Me.C4Call21)
        Me.PanelCar4.Controls.Add(Me.C4Call22)
        Me.PanelCar4.Controls.Add(Me.C4Call23)
        Me.PanelCar4.Controls.Add(Me.C4Call8)
        Me.PanelCar4.Controls.Add(Me.C4Call9)
        Me.PanelCar4.Controls.Add(Me.C4Call10)
        Me.PanelCar4.Controls.Add(Me.C4Call11)
        Me.PanelCar4.Controls.Add(Me.C4Call12)
        Me.PanelCar4.Controls.Add(Me.C4Call13)
        Me.PanelCar4.Controls.Add(Me.C4Call14)
        Me.PanelCar4.Controls.Add(Me.C4Call15)
        Me.PanelCar4.Controls.Add(Me.C4Call0)
        Me.PanelCar4.Controls.Add(Me.C4Call1)
        Me.PanelCar4.Controls.Add(Me.C4Call2)
        Me.PanelCar4.Controls.Add(Me.C4Call3)
        Me.PanelCar4.Controls.Add(Me.C4Call4)
        Me.PanelCar4.Controls.Add(Me.C4Call5)
        Me.PanelCar4.Controls.Add(Me.C4Call6)
        Me.PanelCar4.Controls.Add(Me.C4Call7)
        Me.PanelCar4.Controls.Add(Me.StatusLift4)
        Me.PanelCar4.Controls.Add(Me.OOSButton4)
        resources.ApplyResources(Me.PanelCar4, "PanelCar4")
        Me.PanelCar4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCar4.Name = "PanelCar4"
        '
        'Trips4
        '
        resources.ApplyResources(Me.Trips4, "Trips4")
        Me.Trips4.ForeColor = System.Drawing.Color.Black
        Me.Trips4.Name = "Trips4"
        '
        'NbreOfTrips4
        '
        resources.ApplyResources(Me.NbreOfTrips4, "NbreOfTrips4")
        Me.NbreOfTrips4.ForeColor = System.Drawing.Color.Black
        Me.NbreOfTrips4.Name = "NbreOfTrips4"
        '
        'Homing4
        '
        Me.Homing4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Homing4, "Homing4")
        Me.Homing4.Name = "Homing4"
        '
        'ReservationButton4
        '
        Me.ReservationButton4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ReservationButton4, "ReservationButton4")
        Me.ReservationButton4.Name = "ReservationButton4"
        '
        'C4Call24
        '
        Me.C4Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call24, "C4Call24")
        Me.C4Call24.Name = "C4Call24"
        '
        'C4Call25
        '
        Me.C4Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call25, "C4Call25")
        Me.C4Call25.Name = "C4Call25"
        '
        'C4Call26
        '
        Me.C4Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call26, "C4Call26")
        Me.C4Call26.Name = "C4Call26"
        '
        'C4Call27
        '
        Me.C4Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call27, "C4Call27")
        Me.C4Call27.Name = "C4Call27"
        '
        'C4Call28
        '
        Me.C4Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call28, "C4Call28")
        Me.C4Call28.Name = "C4Call28"
        '
        'C4Call29
        '
        Me.C4Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call29, "C4Call29")
        Me.C4Call29.Name = "C4Call29"
        '
        'C4Call30
        '
        Me.C4Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call30, "C4Call30")
        Me.C4Call30.Name = "C4Call30"
        '
        'C4Call31
        '
        Me.C4Call31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call31, "C4Call31")
        Me.C4Call31.Name = "C4Call31"
        '
        'C4Call16
        '
        Me.C4Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call16, "C4Call16")
        Me.C4Call16.Name = "C4Call16"
        '
        'C4Call17
        '
        Me.C4Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call17, "C4Call17")
        Me.C4Call17.Name = "C4Call17"
        '
        'C4Call18
        '
        Me.C4Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call18, "C4Call18")
        Me.C4Call18.Name = "C4Call18"
        '
        'C4Call19
        '
        Me.C4Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call19, "C4Call19")
        Me.C4Call19.Name = "C4Call19"
        '
        'C4Call20
        '
        Me.C4Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call20, "C4Call20")
        Me.C4Call20.Name = "C4Call20"
        '
        'C4Call21
        '
        Me.C4Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call21, "C4Call21")
        Me.C4Call21.Name = "C4Call21"
        '
        'C4Call22
        '
        Me.C4Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call22, "C4Call22")
        Me.C4Call22.Name = "C4Call22"
        '
        'C4Call23
        '
        Me.C4Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call23, "C4Call23")
        Me.C4Call23.Name = "C4Call23"
        '
        'C4Call8
        '
        Me.C4Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call8, "C4Call8")
        Me.C4Call8.Name = "C4Call8"
        '
        'C4Call9
        '
        Me.C4Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call9, "C4Call9")
        Me.C4Call9.Name = "C4Call9"
        '
        'C4Call10
        '
        Me.C4Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call10, "C4Call10")
        Me.C4Call10.Name = "C4Call10"
        '
        'C4Call11
        '
        Me.C4Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call11, "C4Call11")
        Me.C4Call11.Name = "C4Call11"
        '
        'C4Call12
        '
        Me.C4Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call12, "C4Call12")
        Me.C4Call12.Name = "C4Call12"
        '
        'C4Call13
        '
        Me.C4Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call13, "C4Call13")
        Me.C4Call13.Name = "C4Call13"
        '
        'C4Call14
        '
        Me.C4Call14.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call14, "C4Call14")
        Me.C4Call14.Name = "C4Call14"
        '
        'C4Call15
        '
        Me.C4Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call15, "C4Call15")
        Me.C4Call15.Name = "C4Call15"
        '
        'C4Call0
        '
        Me.C4Call0.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call0, "C4Call0")
        Me.C4Call0.Name = "C4Call0"
        '
        'C4Call1
        '
        Me.C4Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call1, "C4Call1")
        Me.C4Call1.Name = "C4Call1"
        '
        'C4Call2
        '
        Me.C4Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call2, "C4Call2")
        Me.C4Call2.Name = "C4Call2"
        '
        'C4Call3
        '
        Me.C4Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call3, "C4Call3")
        Me.C4Call3.Name = "C4Call3"
        '
        'C4Call4
        '
        Me.C4Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call4, "C4Call4")
        Me.C4Call4.Name = "C4Call4"
        '
        'C4Call5
        '
        Me.C4Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call5, "C4Call5")
        Me.C4Call5.Name = "C4Call5"
        '
        'C4Call6
        '
        Me.C4Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call6, "C4Call6")
        Me.C4Call6.Name = "C4Call6"
        '
        'C4Call7
        '
        Me.C4Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C4Call7, "C4Call7")
        Me.C4Call7.Name = "C4Call7"
        '
        'StatusLift4
        '
        Me.StatusLift4.BackColor = System.Drawing.Color.LightSlateGray
        resources.ApplyResources(Me.StatusLift4, "StatusLift4")
        Me.StatusLift4.ForeColor = System.Drawing.Color.Black
        Me.StatusLift4.Name = "StatusLift4"
        '
        'OOSButton4
        '
        Me.OOSButton4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.OOSButton4, "OOSButton4")
        Me.OOSButton4.Name = "OOSButton4"
        '
        'DoorType4
        '
        Me.DoorType4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DoorType4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DoorType4, "DoorType4")
        Me.DoorType4.Name = "DoorType4"
        '
        'MyGroupBox3
        '
        resources.ApplyResources(Me.MyGroupBox3, "MyGroupBox3")
        Me.MyGroupBox3.BackColor = System.Drawing.Color.LightSlateGray
        Me.MyGroupBox3.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox3.BorderThickness = 3
        Me.MyGroupBox3.Controls.Add(Me.Panel3)
        Me.MyGroupBox3.Controls.Add(Me.DoorReservation3)
        Me.MyGroupBox3.Controls.Add(Me.Cam3)
        Me.MyGroupBox3.Controls.Add(Me.Position3)
        Me.MyGroupBox3.Controls.Add(Me.Speed3)
        Me.MyGroupBox3.Controls.Add(Me.StatusDoor3)
        Me.MyGroupBox3.Controls.Add(Me.LampLift3)
        Me.MyGroupBox3.Controls.Add(Me.PanelCar3)
        Me.MyGroupBox3.Controls.Add(Me.DoorType3)
        Me.MyGroupBox3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox3.Name = "MyGroupBox3"
        Me.MyGroupBox3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.UC_Arrow3)
        Me.Panel3.Controls.Add(Me.UC_FloorNo3)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'UC_Arrow3
        '
        Me.UC_Arrow3.Arrow = 6
        Me.UC_Arrow3.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.UC_Arrow3, "UC_Arrow3")
        Me.UC_Arrow3.MaximumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow3.MinimumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow3.Name = "UC_Arrow3"
        '
        'UC_FloorNo3
        '
        Me.UC_FloorNo3.BackColor = System.Drawing.Color.Black
        Me.UC_FloorNo3.FloorNumber = 0
        resources.ApplyResources(Me.UC_FloorNo3, "UC_FloorNo3")
        Me.UC_FloorNo3.MaximumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo3.MinimumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo3.Name = "UC_FloorNo3"
        '
        'DoorReservation3
        '
        Me.DoorReservation3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.DoorReservation3, "DoorReservation3")
        Me.DoorReservation3.Name = "DoorReservation3"
        '
        'Cam3
        '
        Me.Cam3.BackColor = System.Drawing.Color.Black
        Me.Cam3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Cam3, "Cam3")
        Me.Cam3.Name = "Cam3"
        '
        'Position3
        '
        resources.ApplyResources(Me.Position3, "Position3")
        Me.Position3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Position3.Name = "Position3"
        '
        'Speed3
        '
        resources.ApplyResources(Me.Speed3, "Speed3")
        Me.Speed3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Speed3.Name = "Speed3"
        '
        'StatusDoor3
        '
        resources.ApplyResources(Me.StatusDoor3, "StatusDoor3")
        Me.StatusDoor3.ForeColor = System.Drawing.Color.Black
        Me.StatusDoor3.Name = "StatusDoor3"
        '
        'LampLift3
        '
        resources.ApplyResources(Me.LampLift3, "LampLift3")
        Me.LampLift3.Name = "LampLift3"
        '
        'PanelCar3
        '
        Me.PanelCar3.BackColor = System.Drawing.Color.LightSlateGray
        Me.PanelCar3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCar3.Controls.Add(Me.Trips3)
        Me.PanelCar3.Controls.Add(Me.NbreOfTrips3)
        Me.PanelCar3.Controls.Add(Me.Homing3)
        Me.PanelCar3.Controls.Add(Me.ReservationButton3)
        Me.PanelCar3.Controls.Add(Me.C3Call24)
        Me.PanelCar3.Controls.Add(Me.C3Call25)
        Me.PanelCar3.Controls.Add(Me.C3Call26)
        Me.PanelCar3.Controls.Add(Me.C3Call27)
        Me.PanelCar3.Controls.Add(Me.C3Call28)
        Me.PanelCar3.Controls.Add(Me.C3Call29)
        Me.PanelCar3.Controls.Add(Me.C3Call30)
        Me.PanelCar3.Controls.Add(Me.C3Call31)
        Me.PanelCar3.Controls.Add(Me.C3Call16)
        Me.PanelCar3.Controls.Add(Me.C3Call17)
        Me.PanelCar3.Controls.Add(Me.C3Call18)
        Me.PanelCar3.Controls.Add(Me.C3Call19)
        Me.PanelCar3.Controls.Add(Me.C3Call20)
        Me.PanelCar3.Controls.Add(Me.C3Call21)
        Me.PanelCar3.Controls.Add(Me.C3Call22)
        Me.PanelCar3.Controls.Add(Me.C3Call23)
        Me.PanelCar3.Controls.Add(Me.C3Call8)
        Me.PanelCar3.Controls.Add(Me.C3Call9)
        Me.PanelCar3.Controls.Add(Me.C3Call10)
        Me.PanelCar3.Controls.Add(Me.C3Call11)
        Me.PanelCar3.Controls.Add(Me.C3Call12)
        Me.PanelCar3.Controls.Add(Me.C3Call13)
        Me.PanelCar3.Controls.Add(Me.C3Call14)
        Me.PanelCar3.Controls.Add(Me.C3Call15)
        Me.PanelCar3.Controls.Add(Me.C3Call0)
        Me.PanelCar3.Controls.Add(Me.C3Call1)
        Me.PanelCar3.Controls.Add(Me.C3Call2)
        Me.PanelCar3.Controls.Add(Me.C3Call3)
        Me.PanelCar3.Controls.Add(Me.C3Call4)
        Me.PanelCar3.Controls.Add(Me.C3Call5)
        Me.PanelCar3.Controls.Add(Me.C3Call6)
        Me.PanelCar3.Controls.Add(Me.C3Call7)
        Me.PanelCar3.Controls.Add(Me.StatusLift3)
        Me.PanelCar3.Controls.Add(Me.OOSButton3)
        resources.ApplyResources(Me.PanelCar3, "PanelCar3")
        Me.PanelCar3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCar3.Name = "PanelCar3"
        '
        'Trips3
        '
        resources.ApplyResources(Me.Trips3, "Trips3")
        Me.Trips3.ForeColor = System.Drawing.Color.Black
        Me.Trips3.Name = "Trips3"
        '
        'NbreOfTrips3
        '
        resources.ApplyResources(Me.NbreOfTrips3, "NbreOfTrips3")
        Me.NbreOfTrips3.ForeColor = System.Drawing.Color.Black
        Me.NbreOfTrips3.Name = "NbreOfTrips3"
        '
        'Homing3
        '
        Me.Homing3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Homing3, "Homing3")
        Me.Homing3.Name = "Homing3"
        '
        'ReservationButton3
        '
        Me.ReservationButton3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ReservationButton3, "ReservationButton3")
        Me.ReservationButton3.Name = "ReservationButton3"
        '
        'C3Call24
        '
        Me.C3Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call24, "C3Call24")
        Me.C3Call24.Name = "C3Call24"
        '
        'C3Call25
        '
        Me.C3Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call25, "C3Call25")
        Me.C3Call25.Name = "C3Call25"
        '
        'C3Call26
        '
        Me.C3Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call26, "C3Call26")
        Me.C3Call26.Name = "C3Call26"
        '
        'C3Call27
        '
        Me.C3Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call27, "C3Call27")
        Me.C3Call27.Name = "C3Call27"
        '
        'C3Call28
        '
        Me.C3Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call28, "C3Call28")
        Me.C3Call28.Name = "C3Call28"
        '
        'C3Call29
        '
        Me.C3Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call29, "C3Call29")
        Me.C3Call29.Name = "C3Call29"
        '
        'C3Call30
        '
        Me.C3Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call30, "C3Call30")
        Me.C3Call30.Name = "C3Call30"
        '
        'C3Call31
        '
        Me.C3Call31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call31, "C3Call31")
        Me.C3Call31.Name = "C3Call31"
        '
        'C3Call16
        '
        Me.C3Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call16, "C3Call16")
        Me.C3Call16.Name = "C3Call16"
        '
        'C3Call17
        '
        Me.C3Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call17, "C3Call17")
        Me.C3Call17.Name = "C3Call17"
        '
        'C3Call18
        '
        Me.C3Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call18, "C3Call18")
        Me.C3Call18.Name = "C3Call18"
        '
        'C3Call19
        '
        Me.C3Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call19, "C3Call19")
        Me.C3Call19.Name = "C3Call19"
        '
        'C3Call20
        '
        Me.C3Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call20, "C3Call20")
        Me.C3Call20.Name = "C3Call20"
        '
        'C3Call21
        '
        Me.C3Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call21, "C3Call21")
        Me.C3Call21.Name = "C3Call21"
        '
        'C3Call22
        '
        Me.C3Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call22, "C3Call22")
        Me.C3Call22.Name = "C3Call22"
        '
        'C3Call23
        '
        Me.C3Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call23, "C3Call23")
        Me.C3Call23.Name = "C3Call23"
        '
        'C3Call8
        '
        Me.C3Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call8, "C3Call8")
        Me.C3Call8.Name = "C3Call8"
        '
        'C3Call9
        '
        Me.C3Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call9, "C3Call9")
        Me.C3Call9.Name = "C3Call9"
        '
        'C3Call10
        '
        Me.C3Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call10, "C3Call10")
        Me.C3Call10.Name = "C3Call10"
        '
        'C3Call11
        '
        Me.C3Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call11, "C3Call11")
        Me.C3Call11.Name = "C3Call11"
        '
        'C3Call12
        '
        Me.C3Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call12, "C3Call12")
        Me.C3Call12.Name = "C3Call12"
        '
        'C3Call13
        '
        Me.C3Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call13, "C3Call13")
        Me.C3Call13.Name = "C3Call13"
        '
        'C3Call14
        '
        Me.C3Call14.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call14, "C3Call14")
        Me.C3Call14.Name = "C3Call14"
        '
        'C3Call15
        '
        Me.C3Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call15, "C3Call15")
        Me.C3Call15.Name = "C3Call15"
        '
        'C3Call0
        '
        Me.C3Call0.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call0, "C3Call0")
        Me.C3Call0.Name = "C3Call0"
        '
        'C3Call1
        '
        Me.C3Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call1, "C3Call1")
        Me.C3Call1.Name = "C3Call1"
        '
        'C3Call2
        '
        Me.C3Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call2, "C3Call2")
        Me.C3Call2.Name = "C3Call2"
        '
        'C3Call3
        '
        Me.C3Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call3, "C3Call3")
        Me.C3Call3.Name = "C3Call3"
        '
        'C3Call4
        '
        Me.C3Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call4, "C3Call4")
        Me.C3Call4.Name = "C3Call4"
        '
        'C3Call5
        '
        Me.C3Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call5, "C3Call5")
        Me.C3Call5.Name = "C3Call5"
        '
        'C3Call6
        '
        Me.C3Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call6, "C3Call6")
        Me.C3Call6.Name = "C3Call6"
        '
        'C3Call7
        '
        Me.C3Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C3Call7, "C3Call7")
        Me.C3Call7.Name = "C3Call7"
        '
        'StatusLift3
        '
        Me.StatusLift3.BackColor = System.Drawing.Color.LightSlateGray
        resources.ApplyResources(Me.StatusLift3, "StatusLift3")
        Me.StatusLift3.ForeColor = System.Drawing.Color.Black
        Me.StatusLift3.Name = "StatusLift3"
        '
        'OOSButton3
        '
        Me.OOSButton3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.OOSButton3, "OOSButton3")
        Me.OOSButton3.Name = "OOSButton3"
        '
        'DoorType3
        '
        Me.DoorType3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DoorType3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DoorType3, "DoorType3")
        Me.DoorType3.Name = "DoorType3"
        '
        'MyGroupBox2
        '
        resources.ApplyResources(Me.MyGroupBox2, "MyGroupBox2")
        Me.MyGroupBox2.BackColor = System.Drawing.Color.LightSlateGray
        Me.MyGroupBox2.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox2.BorderThickness = 3
        Me.MyGroupBox2.Controls.Add(Me.Panel2)
        Me.MyGroupBox2.Controls.Add(Me.DoorReservation2)
        Me.MyGroupBox2.Controls.Add(Me.Cam2)
        Me.MyGroupBox2.Controls.Add(Me.Position2)
        Me.MyGroupBox2.Controls.Add(Me.Speed2)
        Me.MyGroupBox2.Controls.Add(Me.StatusDoor2)
        Me.MyGroupBox2.Controls.Add(Me.LampLift2)
        Me.MyGroupBox2.Controls.Add(Me.PanelCar2)
        Me.MyGroupBox2.Controls.Add(Me.DoorType2)
        Me.MyGroupBox2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox2.Name = "MyGroupBox2"
        Me.MyGroupBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.UC_Arrow2)
        Me.Panel2.Controls.Add(Me.UC_FloorNo2)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'UC_Arrow2
        '
        Me.UC_Arrow2.Arrow = 6
        Me.UC_Arrow2.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.UC_Arrow2, "UC_Arrow2")
        Me.UC_Arrow2.MaximumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow2.MinimumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow2.Name = "UC_Arrow2"
        '
        'UC_FloorNo2
        '
        Me.UC_FloorNo2.BackColor = System.Drawing.Color.Black
        Me.UC_FloorNo2.FloorNumber = 0
        resources.ApplyResources(Me.UC_FloorNo2, "UC_FloorNo2")
        Me.UC_FloorNo2.MaximumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo2.MinimumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo2.Name = "UC_FloorNo2"
        '
        'DoorReservation2
        '
        Me.DoorReservation2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.DoorReservation2, "DoorReservation2")
        Me.DoorReservation2.Name = "DoorReservation2"
        '
        'Cam2
        '
        Me.Cam2.BackColor = System.Drawing.Color.Black
        Me.Cam2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Cam2, "Cam2")
        Me.Cam2.Name = "Cam2"
        '
        'Position2
        '
        resources.ApplyResources(Me.Position2, "Position2")
        Me.Position2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Position2.Name = "Position2"
        '
        'Speed2
        '
        resources.ApplyResources(Me.Speed2, "Speed2")
        Me.Speed2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Speed2.Name = "Speed2"
        '
        'StatusDoor2
        '
        resources.ApplyResources(Me.StatusDoor2, "StatusDoor2")
        Me.StatusDoor2.ForeColor = System.Drawing.Color.Black
        Me.StatusDoor2.Name = "StatusDoor2"
        '
        'LampLift2
        '
        resources.ApplyResources(Me.LampLift2, "LampLift2")
        Me.LampLift2.Name = "LampLift2"
        '
        'PanelCar2
        '
        Me.PanelCar2.BackColor = System.Drawing.Color.LightSlateGray
        Me.PanelCar2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCar2.Controls.Add(Me.Trips2)
        Me.PanelCar2.Controls.Add(Me.NbreOfTrips2)
        Me.PanelCar2.Controls.Add(Me.Homing2)
        Me.PanelCar2.Controls.Add(Me.ReservationButton2)
        Me.PanelCar2.Controls.Add(Me.C2Call24)
        Me.PanelCar2.Controls.Add(Me.C2Call25)
        Me.PanelCar2.Controls.Add(Me.C2Call26)
        Me.PanelCar2.Controls.Add(Me.C2Call27)
        Me.PanelCar2.Controls.Add(Me.C2Call28)
        Me.PanelCar2.Controls.Add(Me.C2Call29)
        Me.PanelCar2.Controls.Add(Me.C2Call30)
        Me.PanelCar2.Controls.Add(Me.C2Call31)
        Me.PanelCar2.Controls.Add(Me.C2Call16)
        Me.PanelCar2.Controls.Add(Me.C2Call17)
        Me.PanelCar2.Controls.Add(Me.C2Call18)
        Me.PanelCar2.Controls.Add(Me.C2Call19)
        Me.PanelCar2.Controls.Add(Me.C2Call20)
        Me.PanelCar2.Controls.Add(Me.C2Call21)
        Me.PanelCar2.Controls.Add(Me.C2Call22)
        Me.PanelCar2.Controls.Add(Me.C2Call23)
        Me.PanelCar2.Controls.Add(Me.C2Call8)
        Me.PanelCar2.Controls.Add(Me.C2Call9)
        Me.PanelCar2.Controls.Add(Me.C2Call10)
        Me.PanelCar2.Controls.Add(Me.C2Call11)
        Me.PanelCar2.Controls.Add(Me.C2Call12)
        Me.PanelCar2.Controls.Add(Me.C2Call13)
        Me.PanelCar2.Controls.Add(Me.C2Call14)
        Me.PanelCar2.Controls.Add(Me.C2Call15)
        Me.PanelCar2.Controls.Add(Me.C2Call0)
        Me.PanelCar2.Controls.Add(Me.C2Call1)
        Me.PanelCar2.Controls.Add(Me.C2Call2)
        Me.PanelCar2.Controls.Add(Me.C2Call3)
        Me.PanelCar2.Controls.Add(Me.C2Call4)
        Me.PanelCar2.Controls.Add(Me.C2Call5)
        Me.PanelCar2.Controls.Add(Me.C2Call6)
        Me.PanelCar2.Controls.Add(Me.C2Call7)
        Me.PanelCar2.Controls.Add(Me.StatusLift2)
        Me.PanelCar2.Controls.Add(Me.OOSButton2)
        resources.ApplyResources(Me.PanelCar2, "PanelCar2")
        Me.PanelCar2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCar2.Name = "PanelCar2"
        '
        'Trips2
        '
        resources.ApplyResources(Me.Trips2, "Trips2")
        Me.Trips2.ForeColor = System.Drawing.Color.Black
        Me.Trips2.Name = "Trips2"
        '
        'NbreOfTrips2
        '
        resources.ApplyResources(Me.NbreOfTrips2, "NbreOfTrips2")
        Me.NbreOfTrips2.ForeColor = System.Drawing.Color.Black
        Me.NbreOfTrips2.Name = "NbreOfTrips2"
        '
        'Homing2
        '
        Me.Homing2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Homing2, "Homing2")
        Me.Homing2.Name = "Homing2"
        '
        'ReservationButton2
        '
        Me.ReservationButton2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ReservationButton2, "ReservationButton2")
        Me.ReservationButton2.Name = "ReservationButton2"
        '
        'C2Call24
        '
        Me.C2Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call24, "C2Call24")
        Me.C2Call24.Name = "C2Call24"
        '
        'C2Call25
        '
        Me.C2Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call25, "C2Call25")
        Me.C2Call25.Name = "C2Call25"
        '
        'C2Call26
        '
        Me.C2Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call26, "C2Call26")
        Me.C2Call26.Name = "C2Call26"
        '
        'C2Call27
        '
        Me.C2Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call27, "C2Call27")
        Me.C2Call27.Name = "C2Call27"
        '
        'C2Call28
        '
        Me.C2Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call28, "C2Call28")
        Me.C2Call28.Name = "C2Call28"
        '
        'C2Call29
        '
        Me.C2Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call29, "C2Call29")
        Me.C2Call29.Name = "C2Call29"
        '
        'C2Call30
        '
        Me.C2Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call30, "C2Call30")
        Me.C2Call30.Name = "C2Call30"
        '
        'C2Call31
        '
        Me.C2Call31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call31, "C2Call31")
        Me.C2Call31.Name = "C2Call31"
        '
        'C2Call16
        '
        Me.C2Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call16, "C2Call16")
        Me.C2Call16.Name = "C2Call16"
        '
        'C2Call17
        '
        Me.C2Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call17, "C2Call17")
        Me.C2Call17.Name = "C2Call17"
        '
        'C2Call18
        '
        Me.C2Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call18, "C2Call18")
        Me.C2Call18.Name = "C2Call18"
        '
        'C2Call19
        '
        Me.C2Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call19, "C2Call19")
        Me.C2Call19.Name = "C2Call19"
        '
        'C2Call20
        '
        Me.C2Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call20, "C2Call20")
        Me.C2Call20.Name = "C2Call20"
        '
        'C2Call21
        '
        Me.C2Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call21, "C2Call21")
        Me.C2Call21.Name = "C2Call21"
        '
        'C2Call22
        '
        Me.C2Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call22, "C2Call22")
        Me.C2Call22.Name = "C2Call22"
        '
        'C2Call23
        '
        Me.C2Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call23, "C2Call23")
        Me.C2Call23.Name = "C2Call23"
        '
        'C2Call8
        '
        Me.C2Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call8, "C2Call8")
        Me.C2Call8.Name = "C2Call8"
        '
        'C2Call9
        '
        Me.C2Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call9, "C2Call9")
        Me.C2Call9.Name = "C2Call9"
        '
        'C2Call10
        '
        Me.C2Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call10, "C2Call10")
        Me.C2Call10.Name = "C2Call10"
        '
        'C2Call11
        '
        Me.C2Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call11, "C2Call11")
        Me.C2Call11.Name = "C2Call11"
        '
        'C2Call12
        '
        Me.C2Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call12, "C2Call12")
        Me.C2Call12.Name = "C2Call12"
        '
        'C2Call13
        '
        Me.C2Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call13, "C2Call13")
        Me.C2Call13.Name = "C2Call13"
        '
        'C2Call14
        '
        Me.C2Call14.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call14, "C2Call14")
        Me.C2Call14.Name = "C2Call14"
        '
        'C2Call15
        '
        Me.C2Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call15, "C2Call15")
        Me.C2Call15.Name = "C2Call15"
        '
        'C2Call0
        '
        Me.C2Call0.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call0, "C2Call0")
        Me.C2Call0.Name = "C2Call0"
        '
        'C2Call1
        '
        Me.C2Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call1, "C2Call1")
        Me.C2Call1.Name = "C2Call1"
        '
        'C2Call2
        '
        Me.C2Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call2, "C2Call2")
        Me.C2Call2.Name = "C2Call2"
        '
        'C2Call3
        '
        Me.C2Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call3, "C2Call3")
        Me.C2Call3.Name = "C2Call3"
        '
        'C2Call4
        '
        Me.C2Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call4, "C2Call4")
        Me.C2Call4.Name = "C2Call4"
        '
        'C2Call5
        '
        Me.C2Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call5, "C2Call5")
        Me.C2Call5.Name = "C2Call5"
        '
        'C2Call6
        '
        Me.C2Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call6, "C2Call6")
        Me.C2Call6.Name = "C2Call6"
        '
        'C2Call7
        '
        Me.C2Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C2Call7, "C2Call7")
        Me.C2Call7.Name = "C2Call7"
        '
        'StatusLift2
        '
        Me.StatusLift2.BackColor = System.Drawing.Color.LightSlateGray
        resources.ApplyResources(Me.StatusLift2, "StatusLift2")
        Me.StatusLift2.ForeColor = System.Drawing.Color.Black
        Me.StatusLift2.Name = "StatusLift2"
        '
        'OOSButton2
        '
        Me.OOSButton2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.OOSButton2, "OOSButton2")
        Me.OOSButton2.Name = "OOSButton2"
        '
        'DoorType2
        '
        Me.DoorType2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DoorType2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DoorType2, "DoorType2")
        Me.DoorType2.Name = "DoorType2"
        '
        'MyGroupBox1
        '
        resources.ApplyResources(Me.MyGroupBox1, "MyGroupBox1")
        Me.MyGroupBox1.BackColor = System.Drawing.Color.LightSlateGray
        Me.MyGroupBox1.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox1.BorderThickness = 3
        Me.MyGroupBox1.CausesValidation = False
        Me.MyGroupBox1.Controls.Add(Me.DoorReservation1)
        Me.MyGroupBox1.Controls.Add(Me.Cam1)
        Me.MyGroupBox1.Controls.Add(Me.LampLift1)
        Me.MyGroupBox1.Controls.Add(Me.Position1)
        Me.MyGroupBox1.Controls.Add(Me.Speed1)
        Me.MyGroupBox1.Controls.Add(Me.StatusDoor1)
        Me.MyGroupBox1.Controls.Add(Me.PanelCar1)
        Me.MyGroupBox1.Controls.Add(Me.DoorType1)
        Me.MyGroupBox1.Controls.Add(Me.Panel1)
        Me.MyGroupBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MyGroupBox1.Name = "MyGroupBox1"
        Me.MyGroupBox1.TabStop = False
        '
        'DoorReservation1
        '
        Me.DoorReservation1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.DoorReservation1, "DoorReservation1")
        Me.DoorReservation1.Name = "DoorReservation1"
        '
        'Cam1
        '
        Me.Cam1.BackColor = System.Drawing.Color.Black
        Me.Cam1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Cam1, "Cam1")
        Me.Cam1.Name = "Cam1"
        '
        'LampLift1
        '
        resources.ApplyResources(Me.LampLift1, "LampLift1")
        Me.LampLift1.Name = "LampLift1"
        '
        'Position1
        '
        resources.ApplyResources(Me.Position1, "Position1")
        Me.Position1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Position1.Name = "Position1"
        '
        'Speed1
        '
        resources.ApplyResources(Me.Speed1, "Speed1")
        Me.Speed1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Speed1.Name = "Speed1"
        '
        'StatusDoor1
        '
        resources.ApplyResources(Me.StatusDoor1, "StatusDoor1")
        Me.StatusDoor1.ForeColor = System.Drawing.Color.Black
        Me.StatusDoor1.Name = "StatusDoor1"
        '
        'PanelCar1
        '
        Me.PanelCar1.BackColor = System.Drawing.Color.LightSlateGray
        Me.PanelCar1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCar1.Controls.Add(Me.Trips1)
        Me.PanelCar1.Controls.Add(Me.NbreOfTrips1)
        Me.PanelCar1.Controls.Add(Me.ReservationButton1)
        Me.PanelCar1.Controls.Add(Me.C1Call24)
        Me.PanelCar1.Controls.Add(Me.C1Call25)
        Me.PanelCar1.Controls.Add(Me.C1Call26)
        Me.PanelCar1.Controls.Add(Me.C1Call27)
        Me.PanelCar1.Controls.Add(Me.C1Call28)
        Me.PanelCar1.Controls.Add(Me.C1Call29)
        Me.PanelCar1.Controls.Add(Me.C1Call30)
        Me.PanelCar1.Controls.Add(Me.C1Call31)
        Me.PanelCar1.Controls.Add(Me.C1Call16)
        Me.PanelCar1.Controls.Add(Me.C1Call17)
        Me.PanelCar1.Controls.Add(Me.C1Call18)
        Me.PanelCar1.Controls.Add(Me.C1Call19)
        Me.PanelCar1.Controls.Add(Me.C1Call20)
        Me.PanelCar1.Controls.Add(Me.C1Call21)
        Me.PanelCar1.Controls.Add(Me.C1Call22)
        Me.PanelCar1.Controls.Add(Me.C1Call23)
        Me.PanelCar1.Controls.Add(Me.C1Call8)
        Me.PanelCar1.Controls.Add(Me.C1Call9)
        Me.PanelCar1.Controls.Add(Me.C1Call10)
        Me.PanelCar1.Controls.Add(Me.C1Call11)
        Me.PanelCar1.Controls.Add(Me.C1Call12)
        Me.PanelCar1.Controls.Add(Me.C1Call13)
        Me.PanelCar1.Controls.Add(Me.C1Call14)
        Me.PanelCar1.Controls.Add(Me.C1Call15)
        Me.PanelCar1.Controls.Add(Me.C1Call0)
        Me.PanelCar1.Controls.Add(Me.C1Call1)
        Me.PanelCar1.Controls.Add(Me.C1Call2)
        Me.PanelCar1.Controls.Add(Me.C1Call3)
        Me.PanelCar1.Controls.Add(Me.C1Call4)
        Me.PanelCar1.Controls.Add(Me.C1Call5)
        Me.PanelCar1.Controls.Add(Me.C1Call6)
        Me.PanelCar1.Controls.Add(Me.C1Call7)
        Me.PanelCar1.Controls.Add(Me.StatusLift1)
        Me.PanelCar1.Controls.Add(Me.OOSButton1)
        Me.PanelCar1.Controls.Add(Me.Homing1)
        resources.ApplyResources(Me.PanelCar1, "PanelCar1")
        Me.PanelCar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCar1.Name = "PanelCar1"
        '
        'Trips1
        '
        resources.ApplyResources(Me.Trips1, "Trips1")
        Me.Trips1.ForeColor = System.Drawing.Color.Black
        Me.Trips1.Name = "Trips1"
        '
        'NbreOfTrips1
        '
        resources.ApplyResources(Me.NbreOfTrips1, "NbreOfTrips1")
        Me.NbreOfTrips1.ForeColor = System.Drawing.Color.Black
        Me.NbreOfTrips1.Name = "NbreOfTrips1"
        '
        'ReservationButton1
        '
        Me.ReservationButton1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ReservationButton1, "ReservationButton1")
        Me.ReservationButton1.Name = "ReservationButton1"
        '
        'C1Call24
        '
        Me.C1Call24.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call24, "C1Call24")
        Me.C1Call24.Name = "C1Call24"
        '
        'C1Call25
        '
        Me.C1Call25.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call25, "C1Call25")
        Me.C1Call25.Name = "C1Call25"
        '
        'C1Call26
        '
        Me.C1Call26.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call26, "C1Call26")
        Me.C1Call26.Name = "C1Call26"
        '
        'C1Call27
        '
        Me.C1Call27.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call27, "C1Call27")
        Me.C1Call27.Name = "C1Call27"
        '
        'C1Call28
        '
        Me.C1Call28.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call28, "C1Call28")
        Me.C1Call28.Name = "C1Call28"
        '
        'C1Call29
        '
        Me.C1Call29.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call29, "C1Call29")
        Me.C1Call29.Name = "C1Call29"
        '
        'C1Call30
        '
        Me.C1Call30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call30, "C1Call30")
        Me.C1Call30.Name = "C1Call30"
        '
        'C1Call31
        '
        Me.C1Call31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call31, "C1Call31")
        Me.C1Call31.Name = "C1Call31"
        '
        'C1Call16
        '
        Me.C1Call16.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call16, "C1Call16")
        Me.C1Call16.Name = "C1Call16"
        '
        'C1Call17
        '
        Me.C1Call17.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call17, "C1Call17")
        Me.C1Call17.Name = "C1Call17"
        '
        'C1Call18
        '
        Me.C1Call18.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call18, "C1Call18")
        Me.C1Call18.Name = "C1Call18"
        '
        'C1Call19
        '
        Me.C1Call19.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call19, "C1Call19")
        Me.C1Call19.Name = "C1Call19"
        '
        'C1Call20
        '
        Me.C1Call20.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call20, "C1Call20")
        Me.C1Call20.Name = "C1Call20"
        '
        'C1Call21
        '
        Me.C1Call21.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call21, "C1Call21")
        Me.C1Call21.Name = "C1Call21"
        '
        'C1Call22
        '
        Me.C1Call22.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call22, "C1Call22")
        Me.C1Call22.Name = "C1Call22"
        '
        'C1Call23
        '
        Me.C1Call23.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call23, "C1Call23")
        Me.C1Call23.Name = "C1Call23"
        '
        'C1Call8
        '
        Me.C1Call8.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call8, "C1Call8")
        Me.C1Call8.Name = "C1Call8"
        '
        'C1Call9
        '
        Me.C1Call9.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call9, "C1Call9")
        Me.C1Call9.Name = "C1Call9"
        '
        'C1Call10
        '
        Me.C1Call10.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call10, "C1Call10")
        Me.C1Call10.Name = "C1Call10"
        '
        'C1Call11
        '
        Me.C1Call11.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call11, "C1Call11")
        Me.C1Call11.Name = "C1Call11"
        '
        'C1Call12
        '
        Me.C1Call12.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call12, "C1Call12")
        Me.C1Call12.Name = "C1Call12"
        '
        'C1Call13
        '
        Me.C1Call13.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call13, "C1Call13")
        Me.C1Call13.Name = "C1Call13"
        '
        'C1Call14
        '
        Me.C1Call14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.C1Call14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.C1Call14, "C1Call14")
        Me.C1Call14.Name = "C1Call14"
        '
        'C1Call15
        '
        Me.C1Call15.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call15, "C1Call15")
        Me.C1Call15.Name = "C1Call15"
        '
        'C1Call0
        '
        Me.C1Call0.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call0, "C1Call0")
        Me.C1Call0.Name = "C1Call0"
        '
        'C1Call1
        '
        Me.C1Call1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call1, "C1Call1")
        Me.C1Call1.Name = "C1Call1"
        '
        'C1Call2
        '
        Me.C1Call2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call2, "C1Call2")
        Me.C1Call2.Name = "C1Call2"
        '
        'C1Call3
        '
        Me.C1Call3.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call3, "C1Call3")
        Me.C1Call3.Name = "C1Call3"
        '
        'C1Call4
        '
        Me.C1Call4.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call4, "C1Call4")
        Me.C1Call4.Name = "C1Call4"
        '
        'C1Call5
        '
        Me.C1Call5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call5, "C1Call5")
        Me.C1Call5.Name = "C1Call5"
        '
        'C1Call6
        '
        Me.C1Call6.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call6, "C1Call6")
        Me.C1Call6.Name = "C1Call6"
        '
        'C1Call7
        '
        Me.C1Call7.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.C1Call7, "C1Call7")
        Me.C1Call7.Name = "C1Call7"
        '
        'StatusLift1
        '
        Me.StatusLift1.BackColor = System.Drawing.Color.LightSlateGray
        resources.ApplyResources(Me.StatusLift1, "StatusLift1")
        Me.StatusLift1.ForeColor = System.Drawing.Color.Black
        Me.StatusLift1.Name = "StatusLift1"
        '
        'OOSButton1
        '
        Me.OOSButton1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.OOSButton1, "OOSButton1")
        Me.OOSButton1.Name = "OOSButton1"
        '
        'Homing1
        '
        Me.Homing1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Homing1, "Homing1")
        Me.Homing1.Name = "Homing1"
        '
        'DoorType1
        '
        Me.DoorType1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DoorType1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DoorType1, "DoorType1")
        Me.DoorType1.Name = "DoorType1"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.UC_Arrow1)
        Me.Panel1.Controls.Add(Me.UC_FloorNo1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'UC_Arrow1
        '
        Me.UC_Arrow1.Arrow = 6
        Me.UC_Arrow1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.UC_Arrow1, "UC_Arrow1")
        Me.UC_Arrow1.MaximumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow1.MinimumSize = New System.Drawing.Size(44, 50)
        Me.UC_Arrow1.Name = "UC_Arrow1"
        '
        'UC_FloorNo1
        '
        Me.UC_FloorNo1.BackColor = System.Drawing.Color.Black
        Me.UC_FloorNo1.FloorNumber = 0
        resources.ApplyResources(Me.UC_FloorNo1, "UC_FloorNo1")
        Me.UC_FloorNo1.MaximumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo1.MinimumSize = New System.Drawing.Size(76, 50)
        Me.UC_FloorNo1.Name = "UC_FloorNo1"
        '
        'UC_IOView_IST1
        '
        resources.ApplyResources(Me.UC_IOView_IST1, "UC_IOView_IST1")
        Me.UC_IOView_IST1.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView_IST1.DzEn = True
        Me.UC_IOView_IST1.EncoderEn = False
        Me.UC_IOView_IST1.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView_IST1.IName = "Input"
        Me.UC_IOView_IST1.IO = 0
        Me.UC_IOView_IST1.IO_OnOff = False
        Me.UC_IOView_IST1.ISpare1 = "IP1"
        Me.UC_IOView_IST1.ISpare2 = "IP2"
        Me.UC_IOView_IST1.ISpare3 = "IP3"
        Me.UC_IOView_IST1.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST1.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST1.Name = "UC_IOView_IST1"
        Me.UC_IOView_IST1.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView_IST1.OName = "Output"
        Me.UC_IOView_IST1.OSpare1 = "SOP1"
        Me.UC_IOView_IST1.OSpare2 = "SOP2"
        Me.UC_IOView_IST1.OSpare3 = "SOP3"
        Me.UC_IOView_IST1.OSpare4 = "SOP4"
        Me.UC_IOView_IST1.SwingDoor = False
        Me.UC_IOView_IST1.V3_4 = False
        Me.UC_IOView_IST1.VVVFEn = False
        '
        'UC_IOView_IST2
        '
        resources.ApplyResources(Me.UC_IOView_IST2, "UC_IOView_IST2")
        Me.UC_IOView_IST2.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView_IST2.DzEn = True
        Me.UC_IOView_IST2.EncoderEn = False
        Me.UC_IOView_IST2.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView_IST2.IName = "Input"
        Me.UC_IOView_IST2.IO = 0
        Me.UC_IOView_IST2.IO_OnOff = False
        Me.UC_IOView_IST2.ISpare1 = "IP1"
        Me.UC_IOView_IST2.ISpare2 = "IP2"
        Me.UC_IOView_IST2.ISpare3 = "IP3"
        Me.UC_IOView_IST2.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST2.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST2.Name = "UC_IOView_IST2"
        Me.UC_IOView_IST2.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView_IST2.OName = "Output"
        Me.UC_IOView_IST2.OSpare1 = "SOP1"
        Me.UC_IOView_IST2.OSpare2 = "SOP2"
        Me.UC_IOView_IST2.OSpare3 = "SOP3"
        Me.UC_IOView_IST2.OSpare4 = "SOP4"
        Me.UC_IOView_IST2.SwingDoor = False
        Me.UC_IOView_IST2.V3_4 = False
        Me.UC_IOView_IST2.VVVFEn = False
        '
        'UC_IOView_IST3
        '
        resources.ApplyResources(Me.UC_IOView_IST3, "UC_IOView_IST3")
        Me.UC_IOView_IST3.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView_IST3.DzEn = True
        Me.UC_IOView_IST3.EncoderEn = False
        Me.UC_IOView_IST3.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView_IST3.IName = "Input"
        Me.UC_IOView_IST3.IO = 0
        Me.UC_IOView_IST3.IO_OnOff = False
        Me.UC_IOView_IST3.ISpare1 = "IP1"
        Me.UC_IOView_IST3.ISpare2 = "IP2"
        Me.UC_IOView_IST3.ISpare3 = "IP3"
        Me.UC_IOView_IST3.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST3.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST3.Name = "UC_IOView_IST3"
        Me.UC_IOView_IST3.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView_IST3.OName = "Output"
        Me.UC_IOView_IST3.OSpare1 = "SOP1"
        Me.UC_IOView_IST3.OSpare2 = "SOP2"
        Me.UC_IOView_IST3.OSpare3 = "SOP3"
        Me.UC_IOView_IST3.OSpare4 = "SOP4"
        Me.UC_IOView_IST3.SwingDoor = False
        Me.UC_IOView_IST3.V3_4 = False
        Me.UC_IOView_IST3.VVVFEn = False
        '
        'UC_IOView_IST4
        '
        resources.ApplyResources(Me.UC_IOView_IST4, "UC_IOView_IST4")
        Me.UC_IOView_IST4.BackColor = System.Drawing.Color.Transparent
        Me.UC_IOView_IST4.DzEn = True
        Me.UC_IOView_IST4.EncoderEn = False
        Me.UC_IOView_IST4.IColor = System.Drawing.Color.DarkRed
        Me.UC_IOView_IST4.IName = "Input"
        Me.UC_IOView_IST4.IO = 0
        Me.UC_IOView_IST4.IO_OnOff = False
        Me.UC_IOView_IST4.ISpare1 = "IP1"
        Me.UC_IOView_IST4.ISpare2 = "IP2"
        Me.UC_IOView_IST4.ISpare3 = "IP3"
        Me.UC_IOView_IST4.MaximumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST4.MinimumSize = New System.Drawing.Size(710, 105)
        Me.UC_IOView_IST4.Name = "UC_IOView_IST4"
        Me.UC_IOView_IST4.OColor = System.Drawing.Color.SteelBlue
        Me.UC_IOView_IST4.OName = "Output"
        Me.UC_IOView_IST4.OSpare1 = "SOP1"
        Me.UC_IOView_IST4.OSpare2 = "SOP2"
        Me.UC_IOView_IST4.OSpare3 = "SOP3"
        Me.UC_IOView_IST4.OSpare4 = "SOP4"
        Me.UC_IOView_IST4.SwingDoor = False
        Me.UC_IOView_IST4.V3_4 = False
        Me.UC_IOView_IST4.VVVFEn = False
        '
        'SCADA
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.UC_IOView_IST4)
        Me.Controls.Add(Me.UC_IOView_IST3)
        Me.Controls.Add(Me.UC_IOView_IST2)
        Me.Controls.Add(Me.UC_IOView_IST1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ZoomOut)
        Me.Controls.Add(Me.UC_IOView4)
        Me.Controls.Add(Me.UC_IOView3)
        Me.Controls.Add(Me.UC_IOView2)
        Me.Controls.Add(Me.UC_IOView1)
        Me.Controls.Add(Me.MyGroupBox4)
        Me.Controls.Add(Me.MyGroupBox3)
        Me.Controls.Add(Me.MyGroupBox2)
        Me.Controls.Add(Me.MyGroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Name = "SCADA"
        Me.ZoomOut.ResumeLayout(False)
        Me.HallCall.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MyGroupBox4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.PanelCar4.ResumeLayout(False)
        Me.PanelCar4.PerformLayout()
        Me.MyGroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PanelCar3.ResumeLayout(False)
        Me.PanelCar3.PerformLayout()
        Me.MyGroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PanelCar2.ResumeLayout(False)
        Me.PanelCar2.PerformLayout()
        Me.MyGroupBox1.ResumeLayout(False)
        Me.PanelCar1.ResumeLayout(False)
        Me.PanelCar1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
