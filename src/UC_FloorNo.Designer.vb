<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_FloorNo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.floorLed3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed11 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed12 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed15 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed14 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed13 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed16 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed10 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed9 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed25 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed24 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed23 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed26 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed32 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed29 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed30 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed31 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed28 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed27 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed21 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed22 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed20 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed17 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed18 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.floorLed19 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SuspendLayout()
        '
        'floorLed3
        '
        Me.floorLed3.BackColor = System.Drawing.Color.Transparent
        Me.floorLed3.FillColor = System.Drawing.Color.Red
        Me.floorLed3.FillGradientColor = System.Drawing.Color.White
        Me.floorLed3.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed3.Location = New System.Drawing.Point(20, 7)
        Me.floorLed3.Name = "floorLed3"
        Me.floorLed3.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed3.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed2
        '
        Me.floorLed2.BackColor = System.Drawing.Color.Transparent
        Me.floorLed2.FillColor = System.Drawing.Color.Red
        Me.floorLed2.FillGradientColor = System.Drawing.Color.White
        Me.floorLed2.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed2.Location = New System.Drawing.Point(13, 7)
        Me.floorLed2.Name = "floorLed2"
        Me.floorLed2.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed2.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed1
        '
        Me.floorLed1.BackColor = System.Drawing.Color.Transparent
        Me.floorLed1.FillColor = System.Drawing.Color.Red
        Me.floorLed1.FillGradientColor = System.Drawing.Color.White
        Me.floorLed1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed1.Location = New System.Drawing.Point(6, 8)
        Me.floorLed1.Name = "floorLed1"
        Me.floorLed1.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed1.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed4
        '
        Me.floorLed4.BackColor = System.Drawing.Color.Transparent
        Me.floorLed4.FillColor = System.Drawing.Color.Red
        Me.floorLed4.FillGradientColor = System.Drawing.Color.White
        Me.floorLed4.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed4.Location = New System.Drawing.Point(27, 8)
        Me.floorLed4.Name = "floorLed4"
        Me.floorLed4.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed4.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed6
        '
        Me.floorLed6.BackColor = System.Drawing.Color.Transparent
        Me.floorLed6.FillColor = System.Drawing.Color.Red
        Me.floorLed6.FillGradientColor = System.Drawing.Color.White
        Me.floorLed6.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed6.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed6.Location = New System.Drawing.Point(27, 14)
        Me.floorLed6.Name = "floorLed6"
        Me.floorLed6.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed6.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed5
        '
        Me.floorLed5.BackColor = System.Drawing.Color.Transparent
        Me.floorLed5.FillColor = System.Drawing.Color.Red
        Me.floorLed5.FillGradientColor = System.Drawing.Color.White
        Me.floorLed5.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed5.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed5.Location = New System.Drawing.Point(6, 14)
        Me.floorLed5.Name = "floorLed5"
        Me.floorLed5.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed5.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed11
        '
        Me.floorLed11.BackColor = System.Drawing.Color.Transparent
        Me.floorLed11.FillColor = System.Drawing.Color.Red
        Me.floorLed11.FillGradientColor = System.Drawing.Color.White
        Me.floorLed11.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed11.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed11.Location = New System.Drawing.Point(6, 28)
        Me.floorLed11.Name = "floorLed11"
        Me.floorLed11.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed11.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed12
        '
        Me.floorLed12.BackColor = System.Drawing.Color.Transparent
        Me.floorLed12.FillColor = System.Drawing.Color.Red
        Me.floorLed12.FillGradientColor = System.Drawing.Color.White
        Me.floorLed12.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed12.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed12.Location = New System.Drawing.Point(27, 28)
        Me.floorLed12.Name = "floorLed12"
        Me.floorLed12.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed12.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed15
        '
        Me.floorLed15.BackColor = System.Drawing.Color.Transparent
        Me.floorLed15.FillColor = System.Drawing.Color.Red
        Me.floorLed15.FillGradientColor = System.Drawing.Color.White
        Me.floorLed15.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed15.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed15.Location = New System.Drawing.Point(20, 35)
        Me.floorLed15.Name = "floorLed15"
        Me.floorLed15.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed15.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed14
        '
        Me.floorLed14.BackColor = System.Drawing.Color.Transparent
        Me.floorLed14.FillColor = System.Drawing.Color.Red
        Me.floorLed14.FillGradientColor = System.Drawing.Color.White
        Me.floorLed14.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed14.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed14.Location = New System.Drawing.Point(13, 35)
        Me.floorLed14.Name = "floorLed14"
        Me.floorLed14.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed14.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed13
        '
        Me.floorLed13.BackColor = System.Drawing.Color.Transparent
        Me.floorLed13.FillColor = System.Drawing.Color.Red
        Me.floorLed13.FillGradientColor = System.Drawing.Color.White
        Me.floorLed13.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed13.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed13.Location = New System.Drawing.Point(6, 34)
        Me.floorLed13.Name = "floorLed13"
        Me.floorLed13.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed13.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed16
        '
        Me.floorLed16.BackColor = System.Drawing.Color.Transparent
        Me.floorLed16.FillColor = System.Drawing.Color.Red
        Me.floorLed16.FillGradientColor = System.Drawing.Color.White
        Me.floorLed16.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed16.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed16.Location = New System.Drawing.Point(27, 34)
        Me.floorLed16.Name = "floorLed16"
        Me.floorLed16.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed16.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed10
        '
        Me.floorLed10.BackColor = System.Drawing.Color.Transparent
        Me.floorLed10.FillColor = System.Drawing.Color.Red
        Me.floorLed10.FillGradientColor = System.Drawing.Color.White
        Me.floorLed10.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed10.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed10.Location = New System.Drawing.Point(27, 21)
        Me.floorLed10.Name = "floorLed10"
        Me.floorLed10.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed10.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed7
        '
        Me.floorLed7.BackColor = System.Drawing.Color.Transparent
        Me.floorLed7.FillColor = System.Drawing.Color.Red
        Me.floorLed7.FillGradientColor = System.Drawing.Color.White
        Me.floorLed7.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed7.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed7.Location = New System.Drawing.Point(6, 21)
        Me.floorLed7.Name = "floorLed7"
        Me.floorLed7.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed7.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed8
        '
        Me.floorLed8.BackColor = System.Drawing.Color.Transparent
        Me.floorLed8.FillColor = System.Drawing.Color.Red
        Me.floorLed8.FillGradientColor = System.Drawing.Color.White
        Me.floorLed8.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed8.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed8.Location = New System.Drawing.Point(13, 21)
        Me.floorLed8.Name = "floorLed8"
        Me.floorLed8.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed8.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed9
        '
        Me.floorLed9.BackColor = System.Drawing.Color.Transparent
        Me.floorLed9.FillColor = System.Drawing.Color.Red
        Me.floorLed9.FillGradientColor = System.Drawing.Color.White
        Me.floorLed9.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed9.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed9.Location = New System.Drawing.Point(20, 21)
        Me.floorLed9.Name = "floorLed9"
        Me.floorLed9.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed9.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed25
        '
        Me.floorLed25.BackColor = System.Drawing.Color.Transparent
        Me.floorLed25.FillColor = System.Drawing.Color.Red
        Me.floorLed25.FillGradientColor = System.Drawing.Color.White
        Me.floorLed25.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed25.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed25.Location = New System.Drawing.Point(53, 21)
        Me.floorLed25.Name = "floorLed25"
        Me.floorLed25.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed25.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed24
        '
        Me.floorLed24.BackColor = System.Drawing.Color.Transparent
        Me.floorLed24.FillColor = System.Drawing.Color.Red
        Me.floorLed24.FillGradientColor = System.Drawing.Color.White
        Me.floorLed24.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed24.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed24.Location = New System.Drawing.Point(46, 21)
        Me.floorLed24.Name = "floorLed24"
        Me.floorLed24.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed24.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed23
        '
        Me.floorLed23.BackColor = System.Drawing.Color.Transparent
        Me.floorLed23.FillColor = System.Drawing.Color.Red
        Me.floorLed23.FillGradientColor = System.Drawing.Color.White
        Me.floorLed23.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed23.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed23.Location = New System.Drawing.Point(39, 21)
        Me.floorLed23.Name = "floorLed23"
        Me.floorLed23.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed23.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed26
        '
        Me.floorLed26.BackColor = System.Drawing.Color.Transparent
        Me.floorLed26.FillColor = System.Drawing.Color.Red
        Me.floorLed26.FillGradientColor = System.Drawing.Color.White
        Me.floorLed26.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed26.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed26.Location = New System.Drawing.Point(60, 21)
        Me.floorLed26.Name = "floorLed26"
        Me.floorLed26.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed26.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed32
        '
        Me.floorLed32.BackColor = System.Drawing.Color.Transparent
        Me.floorLed32.FillColor = System.Drawing.Color.Red
        Me.floorLed32.FillGradientColor = System.Drawing.Color.White
        Me.floorLed32.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed32.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed32.Location = New System.Drawing.Point(60, 34)
        Me.floorLed32.Name = "floorLed32"
        Me.floorLed32.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed32.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed29
        '
        Me.floorLed29.BackColor = System.Drawing.Color.Transparent
        Me.floorLed29.FillColor = System.Drawing.Color.Red
        Me.floorLed29.FillGradientColor = System.Drawing.Color.White
        Me.floorLed29.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed29.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed29.Location = New System.Drawing.Point(39, 34)
        Me.floorLed29.Name = "floorLed29"
        Me.floorLed29.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed29.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed30
        '
        Me.floorLed30.BackColor = System.Drawing.Color.Transparent
        Me.floorLed30.FillColor = System.Drawing.Color.Red
        Me.floorLed30.FillGradientColor = System.Drawing.Color.White
        Me.floorLed30.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed30.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed30.Location = New System.Drawing.Point(46, 35)
        Me.floorLed30.Name = "floorLed30"
        Me.floorLed30.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed30.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed31
        '
        Me.floorLed31.BackColor = System.Drawing.Color.Transparent
        Me.floorLed31.FillColor = System.Drawing.Color.Red
        Me.floorLed31.FillGradientColor = System.Drawing.Color.White
        Me.floorLed31.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed31.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed31.Location = New System.Drawing.Point(53, 35)
        Me.floorLed31.Name = "floorLed31"
        Me.floorLed31.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed31.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed28
        '
        Me.floorLed28.BackColor = System.Drawing.Color.Transparent
        Me.floorLed28.FillColor = System.Drawing.Color.Red
        Me.floorLed28.FillGradientColor = System.Drawing.Color.White
        Me.floorLed28.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed28.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed28.Location = New System.Drawing.Point(60, 28)
        Me.floorLed28.Name = "floorLed28"
        Me.floorLed28.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed28.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed27
        '
        Me.floorLed27.BackColor = System.Drawing.Color.Transparent
        Me.floorLed27.FillColor = System.Drawing.Color.Red
        Me.floorLed27.FillGradientColor = System.Drawing.Color.White
        Me.floorLed27.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed27.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed27.Location = New System.Drawing.Point(39, 28)
        Me.floorLed27.Name = "floorLed27"
        Me.floorLed27.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed27.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed21
        '
        Me.floorLed21.BackColor = System.Drawing.Color.Transparent
        Me.floorLed21.FillColor = System.Drawing.Color.Red
        Me.floorLed21.FillGradientColor = System.Drawing.Color.White
        Me.floorLed21.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed21.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed21.Location = New System.Drawing.Point(39, 14)
        Me.floorLed21.Name = "floorLed21"
        Me.floorLed21.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed21.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed22
        '
        Me.floorLed22.BackColor = System.Drawing.Color.Transparent
        Me.floorLed22.FillColor = System.Drawing.Color.Red
        Me.floorLed22.FillGradientColor = System.Drawing.Color.White
        Me.floorLed22.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed22.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed22.Location = New System.Drawing.Point(60, 14)
        Me.floorLed22.Name = "floorLed22"
        Me.floorLed22.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed22.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed20
        '
        Me.floorLed20.BackColor = System.Drawing.Color.Transparent
        Me.floorLed20.FillColor = System.Drawing.Color.Red
        Me.floorLed20.FillGradientColor = System.Drawing.Color.White
        Me.floorLed20.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed20.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed20.Location = New System.Drawing.Point(60, 8)
        Me.floorLed20.Name = "floorLed20"
        Me.floorLed20.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed20.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed17
        '
        Me.floorLed17.BackColor = System.Drawing.Color.Transparent
        Me.floorLed17.FillColor = System.Drawing.Color.Red
        Me.floorLed17.FillGradientColor = System.Drawing.Color.White
        Me.floorLed17.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed17.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed17.Location = New System.Drawing.Point(39, 8)
        Me.floorLed17.Name = "floorLed17"
        Me.floorLed17.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed17.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed18
        '
        Me.floorLed18.BackColor = System.Drawing.Color.Transparent
        Me.floorLed18.FillColor = System.Drawing.Color.Red
        Me.floorLed18.FillGradientColor = System.Drawing.Color.White
        Me.floorLed18.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed18.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed18.Location = New System.Drawing.Point(46, 7)
        Me.floorLed18.Name = "floorLed18"
        Me.floorLed18.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed18.Size = New System.Drawing.Size(7, 7)
        '
        'floorLed19
        '
        Me.floorLed19.BackColor = System.Drawing.Color.Transparent
        Me.floorLed19.FillColor = System.Drawing.Color.Red
        Me.floorLed19.FillGradientColor = System.Drawing.Color.White
        Me.floorLed19.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.floorLed19.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.floorLed19.Location = New System.Drawing.Point(53, 7)
        Me.floorLed19.Name = "floorLed19"
        Me.floorLed19.SelectionColor = System.Drawing.Color.Transparent
        Me.floorLed19.Size = New System.Drawing.Size(7, 7)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.floorLed19, Me.floorLed18, Me.floorLed17, Me.floorLed20, Me.floorLed22, Me.floorLed21, Me.floorLed27, Me.floorLed28, Me.floorLed31, Me.floorLed30, Me.floorLed29, Me.floorLed32, Me.floorLed26, Me.floorLed23, Me.floorLed24, Me.floorLed25, Me.floorLed9, Me.floorLed8, Me.floorLed7, Me.floorLed10, Me.floorLed16, Me.floorLed13, Me.floorLed14, Me.floorLed15, Me.floorLed12, Me.floorLed11, Me.floorLed5, Me.floorLed6, Me.floorLed4, Me.floorLed1, Me.floorLed2, Me.floorLed3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(75, 50)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'UC_FloorNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(75, 50)
        Me.MinimumSize = New System.Drawing.Size(75, 50)
        Me.Name = "UC_FloorNo"
        Me.Size = New System.Drawing.Size(75, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents floorLed3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed6 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed11 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed12 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed15 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed14 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed13 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed16 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed10 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed7 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed8 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed9 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed25 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed24 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed23 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed26 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed32 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed29 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed30 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed31 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed28 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed27 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed21 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed22 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed20 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed17 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed18 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents floorLed19 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer

End Class
