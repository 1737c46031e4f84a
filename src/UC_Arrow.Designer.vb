<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_Arrow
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
        Me.led13 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led12 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led11 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led14 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led15 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led25 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led24 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led21 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led22 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led23 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led30 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led29 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led26 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led27 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led28 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led20 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led19 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led16 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led17 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led18 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led9 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led10 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.led3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SuspendLayout()
        '
        'led13
        '
        Me.led13.BackColor = System.Drawing.Color.Transparent
        Me.led13.FillColor = System.Drawing.Color.Red
        Me.led13.FillGradientColor = System.Drawing.Color.White
        Me.led13.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led13.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led13.Location = New System.Drawing.Point(18, 17)
        Me.led13.Name = "led13"
        Me.led13.SelectionColor = System.Drawing.Color.Transparent
        Me.led13.Size = New System.Drawing.Size(8, 8)
        '
        'led12
        '
        Me.led12.BackColor = System.Drawing.Color.Transparent
        Me.led12.FillColor = System.Drawing.Color.Red
        Me.led12.FillGradientColor = System.Drawing.Color.White
        Me.led12.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led12.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led12.Location = New System.Drawing.Point(11, 17)
        Me.led12.Name = "led12"
        Me.led12.SelectionColor = System.Drawing.Color.Transparent
        Me.led12.Size = New System.Drawing.Size(8, 8)
        '
        'led11
        '
        Me.led11.BackColor = System.Drawing.Color.Transparent
        Me.led11.FillColor = System.Drawing.Color.Red
        Me.led11.FillGradientColor = System.Drawing.Color.White
        Me.led11.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led11.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led11.Location = New System.Drawing.Point(4, 17)
        Me.led11.Name = "led11"
        Me.led11.SelectionColor = System.Drawing.Color.Transparent
        Me.led11.Size = New System.Drawing.Size(8, 8)
        '
        'led14
        '
        Me.led14.BackColor = System.Drawing.Color.Transparent
        Me.led14.FillColor = System.Drawing.Color.Red
        Me.led14.FillGradientColor = System.Drawing.Color.White
        Me.led14.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led14.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led14.Location = New System.Drawing.Point(25, 17)
        Me.led14.Name = "led14"
        Me.led14.SelectionColor = System.Drawing.Color.Transparent
        Me.led14.Size = New System.Drawing.Size(8, 8)
        '
        'led15
        '
        Me.led15.BackColor = System.Drawing.Color.Transparent
        Me.led15.FillColor = System.Drawing.Color.Red
        Me.led15.FillGradientColor = System.Drawing.Color.White
        Me.led15.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led15.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led15.Location = New System.Drawing.Point(32, 17)
        Me.led15.Name = "led15"
        Me.led15.SelectionColor = System.Drawing.Color.Transparent
        Me.led15.Size = New System.Drawing.Size(8, 8)
        '
        'led25
        '
        Me.led25.BackColor = System.Drawing.Color.Transparent
        Me.led25.FillColor = System.Drawing.Color.Red
        Me.led25.FillGradientColor = System.Drawing.Color.White
        Me.led25.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led25.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led25.Location = New System.Drawing.Point(32, 31)
        Me.led25.Name = "led25"
        Me.led25.SelectionColor = System.Drawing.Color.Transparent
        Me.led25.Size = New System.Drawing.Size(8, 8)
        '
        'led24
        '
        Me.led24.BackColor = System.Drawing.Color.Transparent
        Me.led24.FillColor = System.Drawing.Color.Red
        Me.led24.FillGradientColor = System.Drawing.Color.White
        Me.led24.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led24.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led24.Location = New System.Drawing.Point(25, 31)
        Me.led24.Name = "led24"
        Me.led24.SelectionColor = System.Drawing.Color.Transparent
        Me.led24.Size = New System.Drawing.Size(8, 8)
        '
        'led21
        '
        Me.led21.BackColor = System.Drawing.Color.Transparent
        Me.led21.FillColor = System.Drawing.Color.Red
        Me.led21.FillGradientColor = System.Drawing.Color.White
        Me.led21.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led21.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led21.Location = New System.Drawing.Point(4, 31)
        Me.led21.Name = "led21"
        Me.led21.SelectionColor = System.Drawing.Color.Transparent
        Me.led21.Size = New System.Drawing.Size(8, 8)
        '
        'led22
        '
        Me.led22.BackColor = System.Drawing.Color.Transparent
        Me.led22.FillColor = System.Drawing.Color.Red
        Me.led22.FillGradientColor = System.Drawing.Color.White
        Me.led22.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led22.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led22.Location = New System.Drawing.Point(11, 31)
        Me.led22.Name = "led22"
        Me.led22.SelectionColor = System.Drawing.Color.Transparent
        Me.led22.Size = New System.Drawing.Size(8, 8)
        '
        'led23
        '
        Me.led23.BackColor = System.Drawing.Color.Transparent
        Me.led23.FillColor = System.Drawing.Color.Red
        Me.led23.FillGradientColor = System.Drawing.Color.White
        Me.led23.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led23.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led23.Location = New System.Drawing.Point(18, 31)
        Me.led23.Name = "led23"
        Me.led23.SelectionColor = System.Drawing.Color.Transparent
        Me.led23.Size = New System.Drawing.Size(8, 8)
        '
        'led30
        '
        Me.led30.BackColor = System.Drawing.Color.Transparent
        Me.led30.FillColor = System.Drawing.Color.Red
        Me.led30.FillGradientColor = System.Drawing.Color.White
        Me.led30.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led30.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led30.Location = New System.Drawing.Point(32, 38)
        Me.led30.Name = "led30"
        Me.led30.SelectionColor = System.Drawing.Color.Transparent
        Me.led30.Size = New System.Drawing.Size(8, 8)
        '
        'led29
        '
        Me.led29.BackColor = System.Drawing.Color.Transparent
        Me.led29.FillColor = System.Drawing.Color.Red
        Me.led29.FillGradientColor = System.Drawing.Color.White
        Me.led29.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led29.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led29.Location = New System.Drawing.Point(25, 38)
        Me.led29.Name = "led29"
        Me.led29.SelectionColor = System.Drawing.Color.Transparent
        Me.led29.Size = New System.Drawing.Size(8, 8)
        '
        'led26
        '
        Me.led26.BackColor = System.Drawing.Color.Transparent
        Me.led26.FillColor = System.Drawing.Color.Red
        Me.led26.FillGradientColor = System.Drawing.Color.White
        Me.led26.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led26.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led26.Location = New System.Drawing.Point(4, 38)
        Me.led26.Name = "led26"
        Me.led26.SelectionColor = System.Drawing.Color.Transparent
        Me.led26.Size = New System.Drawing.Size(8, 8)
        '
        'led27
        '
        Me.led27.BackColor = System.Drawing.Color.Transparent
        Me.led27.FillColor = System.Drawing.Color.Red
        Me.led27.FillGradientColor = System.Drawing.Color.White
        Me.led27.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led27.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led27.Location = New System.Drawing.Point(11, 38)
        Me.led27.Name = "led27"
        Me.led27.SelectionColor = System.Drawing.Color.Transparent
        Me.led27.Size = New System.Drawing.Size(8, 8)
        '
        'led28
        '
        Me.led28.BackColor = System.Drawing.Color.Transparent
        Me.led28.FillColor = System.Drawing.Color.Red
        Me.led28.FillGradientColor = System.Drawing.Color.White
        Me.led28.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led28.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led28.Location = New System.Drawing.Point(18, 38)
        Me.led28.Name = "led28"
        Me.led28.SelectionColor = System.Drawing.Color.Transparent
        Me.led28.Size = New System.Drawing.Size(8, 8)
        '
        'led20
        '
        Me.led20.BackColor = System.Drawing.Color.Transparent
        Me.led20.FillColor = System.Drawing.Color.Red
        Me.led20.FillGradientColor = System.Drawing.Color.White
        Me.led20.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led20.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led20.Location = New System.Drawing.Point(32, 24)
        Me.led20.Name = "led20"
        Me.led20.SelectionColor = System.Drawing.Color.Transparent
        Me.led20.Size = New System.Drawing.Size(8, 8)
        '
        'led19
        '
        Me.led19.BackColor = System.Drawing.Color.Transparent
        Me.led19.FillColor = System.Drawing.Color.Red
        Me.led19.FillGradientColor = System.Drawing.Color.White
        Me.led19.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led19.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led19.Location = New System.Drawing.Point(25, 24)
        Me.led19.Name = "led19"
        Me.led19.SelectionColor = System.Drawing.Color.Transparent
        Me.led19.Size = New System.Drawing.Size(8, 8)
        '
        'led16
        '
        Me.led16.BackColor = System.Drawing.Color.Transparent
        Me.led16.FillColor = System.Drawing.Color.Red
        Me.led16.FillGradientColor = System.Drawing.Color.White
        Me.led16.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led16.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led16.Location = New System.Drawing.Point(4, 24)
        Me.led16.Name = "led16"
        Me.led16.SelectionColor = System.Drawing.Color.Transparent
        Me.led16.Size = New System.Drawing.Size(8, 8)
        '
        'led17
        '
        Me.led17.BackColor = System.Drawing.Color.Transparent
        Me.led17.FillColor = System.Drawing.Color.Red
        Me.led17.FillGradientColor = System.Drawing.Color.White
        Me.led17.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led17.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led17.Location = New System.Drawing.Point(11, 24)
        Me.led17.Name = "led17"
        Me.led17.SelectionColor = System.Drawing.Color.Transparent
        Me.led17.Size = New System.Drawing.Size(8, 8)
        '
        'led18
        '
        Me.led18.BackColor = System.Drawing.Color.Transparent
        Me.led18.FillColor = System.Drawing.Color.Red
        Me.led18.FillGradientColor = System.Drawing.Color.White
        Me.led18.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led18.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led18.Location = New System.Drawing.Point(18, 24)
        Me.led18.Name = "led18"
        Me.led18.SelectionColor = System.Drawing.Color.Transparent
        Me.led18.Size = New System.Drawing.Size(8, 8)
        '
        'led8
        '
        Me.led8.BackColor = System.Drawing.Color.Transparent
        Me.led8.FillColor = System.Drawing.Color.Red
        Me.led8.FillGradientColor = System.Drawing.Color.White
        Me.led8.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led8.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led8.Location = New System.Drawing.Point(18, 10)
        Me.led8.Name = "led8"
        Me.led8.SelectionColor = System.Drawing.Color.Transparent
        Me.led8.Size = New System.Drawing.Size(8, 8)
        '
        'led7
        '
        Me.led7.BackColor = System.Drawing.Color.Transparent
        Me.led7.FillColor = System.Drawing.Color.Red
        Me.led7.FillGradientColor = System.Drawing.Color.White
        Me.led7.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led7.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led7.Location = New System.Drawing.Point(11, 10)
        Me.led7.Name = "led7"
        Me.led7.SelectionColor = System.Drawing.Color.Transparent
        Me.led7.Size = New System.Drawing.Size(8, 8)
        '
        'led6
        '
        Me.led6.BackColor = System.Drawing.Color.Transparent
        Me.led6.FillColor = System.Drawing.Color.Red
        Me.led6.FillGradientColor = System.Drawing.Color.White
        Me.led6.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led6.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led6.Location = New System.Drawing.Point(4, 10)
        Me.led6.Name = "led6"
        Me.led6.SelectionColor = System.Drawing.Color.Transparent
        Me.led6.Size = New System.Drawing.Size(8, 8)
        '
        'led9
        '
        Me.led9.BackColor = System.Drawing.Color.Transparent
        Me.led9.FillColor = System.Drawing.Color.Red
        Me.led9.FillGradientColor = System.Drawing.Color.White
        Me.led9.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led9.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led9.Location = New System.Drawing.Point(25, 10)
        Me.led9.Name = "led9"
        Me.led9.SelectionColor = System.Drawing.Color.Transparent
        Me.led9.Size = New System.Drawing.Size(8, 8)
        '
        'led10
        '
        Me.led10.BackColor = System.Drawing.Color.Transparent
        Me.led10.FillColor = System.Drawing.Color.Red
        Me.led10.FillGradientColor = System.Drawing.Color.White
        Me.led10.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led10.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led10.Location = New System.Drawing.Point(32, 10)
        Me.led10.Name = "led10"
        Me.led10.SelectionColor = System.Drawing.Color.Transparent
        Me.led10.Size = New System.Drawing.Size(8, 8)
        '
        'led5
        '
        Me.led5.BackColor = System.Drawing.Color.Transparent
        Me.led5.FillColor = System.Drawing.Color.Red
        Me.led5.FillGradientColor = System.Drawing.Color.White
        Me.led5.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led5.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led5.Location = New System.Drawing.Point(32, 3)
        Me.led5.Name = "led5"
        Me.led5.SelectionColor = System.Drawing.Color.Transparent
        Me.led5.Size = New System.Drawing.Size(8, 8)
        '
        'led4
        '
        Me.led4.BackColor = System.Drawing.Color.Transparent
        Me.led4.FillColor = System.Drawing.Color.Red
        Me.led4.FillGradientColor = System.Drawing.Color.White
        Me.led4.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led4.Location = New System.Drawing.Point(25, 3)
        Me.led4.Name = "led4"
        Me.led4.SelectionColor = System.Drawing.Color.Transparent
        Me.led4.Size = New System.Drawing.Size(8, 8)
        '
        'led1
        '
        Me.led1.BackColor = System.Drawing.Color.Transparent
        Me.led1.FillColor = System.Drawing.Color.Red
        Me.led1.FillGradientColor = System.Drawing.Color.White
        Me.led1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led1.Location = New System.Drawing.Point(4, 3)
        Me.led1.Name = "led1"
        Me.led1.SelectionColor = System.Drawing.Color.Transparent
        Me.led1.Size = New System.Drawing.Size(8, 8)
        '
        'led2
        '
        Me.led2.BackColor = System.Drawing.Color.Transparent
        Me.led2.FillColor = System.Drawing.Color.Red
        Me.led2.FillGradientColor = System.Drawing.Color.White
        Me.led2.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led2.Location = New System.Drawing.Point(11, 3)
        Me.led2.Name = "led2"
        Me.led2.SelectionColor = System.Drawing.Color.Transparent
        Me.led2.Size = New System.Drawing.Size(8, 8)
        '
        'led3
        '
        Me.led3.BackColor = System.Drawing.Color.Transparent
        Me.led3.FillColor = System.Drawing.Color.Red
        Me.led3.FillGradientColor = System.Drawing.Color.White
        Me.led3.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        Me.led3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.led3.Location = New System.Drawing.Point(18, 3)
        Me.led3.Name = "led3"
        Me.led3.SelectionColor = System.Drawing.Color.Transparent
        Me.led3.Size = New System.Drawing.Size(8, 8)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.led3, Me.led2, Me.led1, Me.led4, Me.led5, Me.led10, Me.led9, Me.led6, Me.led7, Me.led8, Me.led18, Me.led17, Me.led16, Me.led19, Me.led20, Me.led28, Me.led27, Me.led26, Me.led29, Me.led30, Me.led23, Me.led22, Me.led21, Me.led24, Me.led25, Me.led15, Me.led14, Me.led11, Me.led12, Me.led13})
        Me.ShapeContainer1.Size = New System.Drawing.Size(45, 50)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'UC_Arrow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(45, 50)
        Me.MinimumSize = New System.Drawing.Size(45, 50)
        Me.Name = "UC_Arrow"
        Me.Size = New System.Drawing.Size(45, 50)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents led13 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led12 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led11 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led14 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led15 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led25 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led24 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led21 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led22 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led23 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led30 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led29 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led26 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led27 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led28 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led20 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led19 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led16 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led17 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led18 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led8 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led7 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led6 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led9 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led10 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents led3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer

End Class
