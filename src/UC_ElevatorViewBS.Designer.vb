<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_ElevatorViewBS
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
        Me.Floor0 = New System.Windows.Forms.Label()
        Me.Floor1 = New System.Windows.Forms.Label()
        Me.Floor2 = New System.Windows.Forms.Label()
        Me.Floor26 = New System.Windows.Forms.Label()
        Me.Floor3 = New System.Windows.Forms.Label()
        Me.Floor31 = New System.Windows.Forms.Label()
        Me.Floor4 = New System.Windows.Forms.Label()
        Me.Floor30 = New System.Windows.Forms.Label()
        Me.Floor5 = New System.Windows.Forms.Label()
        Me.Floor29 = New System.Windows.Forms.Label()
        Me.Floor6 = New System.Windows.Forms.Label()
        Me.Floor28 = New System.Windows.Forms.Label()
        Me.Floor7 = New System.Windows.Forms.Label()
        Me.Floor27 = New System.Windows.Forms.Label()
        Me.Floor8 = New System.Windows.Forms.Label()
        Me.Floor25 = New System.Windows.Forms.Label()
        Me.Floor9 = New System.Windows.Forms.Label()
        Me.Floor24 = New System.Windows.Forms.Label()
        Me.Floor10 = New System.Windows.Forms.Label()
        Me.Floor23 = New System.Windows.Forms.Label()
        Me.Floor11 = New System.Windows.Forms.Label()
        Me.Floor22 = New System.Windows.Forms.Label()
        Me.Floor12 = New System.Windows.Forms.Label()
        Me.Floor21 = New System.Windows.Forms.Label()
        Me.Floor13 = New System.Windows.Forms.Label()
        Me.Floor20 = New System.Windows.Forms.Label()
        Me.Floor14 = New System.Windows.Forms.Label()
        Me.Floor19 = New System.Windows.Forms.Label()
        Me.Floor15 = New System.Windows.Forms.Label()
        Me.Floor18 = New System.Windows.Forms.Label()
        Me.Floor16 = New System.Windows.Forms.Label()
        Me.Floor17 = New System.Windows.Forms.Label()
        Me.LiftTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Floor0
        '
        Me.Floor0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor0.BackColor = System.Drawing.Color.DarkGray
        Me.Floor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor0.Location = New System.Drawing.Point(8, 342)
        Me.Floor0.Name = "Floor0"
        Me.Floor0.Size = New System.Drawing.Size(30, 10)
        Me.Floor0.TabIndex = 124
        Me.Floor0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor1
        '
        Me.Floor1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor1.BackColor = System.Drawing.Color.DarkGray
        Me.Floor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor1.Location = New System.Drawing.Point(8, 332)
        Me.Floor1.Name = "Floor1"
        Me.Floor1.Size = New System.Drawing.Size(30, 10)
        Me.Floor1.TabIndex = 123
        Me.Floor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor2
        '
        Me.Floor2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor2.BackColor = System.Drawing.Color.DarkGray
        Me.Floor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor2.Location = New System.Drawing.Point(8, 321)
        Me.Floor2.Name = "Floor2"
        Me.Floor2.Size = New System.Drawing.Size(30, 10)
        Me.Floor2.TabIndex = 122
        Me.Floor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor26
        '
        Me.Floor26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor26.BackColor = System.Drawing.Color.DarkGray
        Me.Floor26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor26.Location = New System.Drawing.Point(8, 57)
        Me.Floor26.Name = "Floor26"
        Me.Floor26.Size = New System.Drawing.Size(30, 10)
        Me.Floor26.TabIndex = 97
        Me.Floor26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor3
        '
        Me.Floor3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor3.BackColor = System.Drawing.Color.DarkGray
        Me.Floor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor3.Location = New System.Drawing.Point(8, 310)
        Me.Floor3.Name = "Floor3"
        Me.Floor3.Size = New System.Drawing.Size(30, 10)
        Me.Floor3.TabIndex = 121
        Me.Floor3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor31
        '
        Me.Floor31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor31.BackColor = System.Drawing.Color.DarkGray
        Me.Floor31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor31.Location = New System.Drawing.Point(8, 2)
        Me.Floor31.Name = "Floor31"
        Me.Floor31.Size = New System.Drawing.Size(30, 10)
        Me.Floor31.TabIndex = 92
        Me.Floor31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor4
        '
        Me.Floor4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor4.BackColor = System.Drawing.Color.DarkGray
        Me.Floor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor4.Location = New System.Drawing.Point(8, 299)
        Me.Floor4.Name = "Floor4"
        Me.Floor4.Size = New System.Drawing.Size(30, 10)
        Me.Floor4.TabIndex = 120
        Me.Floor4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor30
        '
        Me.Floor30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor30.BackColor = System.Drawing.Color.DarkGray
        Me.Floor30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor30.Location = New System.Drawing.Point(8, 13)
        Me.Floor30.Name = "Floor30"
        Me.Floor30.Size = New System.Drawing.Size(30, 10)
        Me.Floor30.TabIndex = 93
        Me.Floor30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor5
        '
        Me.Floor5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor5.BackColor = System.Drawing.Color.DarkGray
        Me.Floor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor5.Location = New System.Drawing.Point(8, 288)
        Me.Floor5.Name = "Floor5"
        Me.Floor5.Size = New System.Drawing.Size(30, 10)
        Me.Floor5.TabIndex = 119
        Me.Floor5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor29
        '
        Me.Floor29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor29.BackColor = System.Drawing.Color.DarkGray
        Me.Floor29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor29.Location = New System.Drawing.Point(8, 24)
        Me.Floor29.Name = "Floor29"
        Me.Floor29.Size = New System.Drawing.Size(30, 10)
        Me.Floor29.TabIndex = 94
        Me.Floor29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor6
        '
        Me.Floor6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor6.BackColor = System.Drawing.Color.DarkGray
        Me.Floor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor6.Location = New System.Drawing.Point(8, 277)
        Me.Floor6.Name = "Floor6"
        Me.Floor6.Size = New System.Drawing.Size(30, 10)
        Me.Floor6.TabIndex = 118
        Me.Floor6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor28
        '
        Me.Floor28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor28.BackColor = System.Drawing.Color.DarkGray
        Me.Floor28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor28.Location = New System.Drawing.Point(8, 35)
        Me.Floor28.Name = "Floor28"
        Me.Floor28.Size = New System.Drawing.Size(30, 10)
        Me.Floor28.TabIndex = 95
        Me.Floor28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor7
        '
        Me.Floor7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor7.BackColor = System.Drawing.Color.DarkGray
        Me.Floor7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor7.Location = New System.Drawing.Point(8, 266)
        Me.Floor7.Name = "Floor7"
        Me.Floor7.Size = New System.Drawing.Size(30, 10)
        Me.Floor7.TabIndex = 117
        Me.Floor7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor27
        '
        Me.Floor27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor27.BackColor = System.Drawing.Color.DarkGray
        Me.Floor27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor27.Location = New System.Drawing.Point(8, 46)
        Me.Floor27.Name = "Floor27"
        Me.Floor27.Size = New System.Drawing.Size(30, 10)
        Me.Floor27.TabIndex = 96
        Me.Floor27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor8
        '
        Me.Floor8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor8.BackColor = System.Drawing.Color.DarkGray
        Me.Floor8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor8.Location = New System.Drawing.Point(8, 255)
        Me.Floor8.Name = "Floor8"
        Me.Floor8.Size = New System.Drawing.Size(30, 10)
        Me.Floor8.TabIndex = 116
        Me.Floor8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor25
        '
        Me.Floor25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor25.BackColor = System.Drawing.Color.DarkGray
        Me.Floor25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor25.Location = New System.Drawing.Point(8, 68)
        Me.Floor25.Name = "Floor25"
        Me.Floor25.Size = New System.Drawing.Size(30, 10)
        Me.Floor25.TabIndex = 99
        Me.Floor25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor9
        '
        Me.Floor9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor9.BackColor = System.Drawing.Color.DarkGray
        Me.Floor9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor9.Location = New System.Drawing.Point(8, 244)
        Me.Floor9.Name = "Floor9"
        Me.Floor9.Size = New System.Drawing.Size(30, 10)
        Me.Floor9.TabIndex = 115
        Me.Floor9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor24
        '
        Me.Floor24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor24.BackColor = System.Drawing.Color.DarkGray
        Me.Floor24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor24.Location = New System.Drawing.Point(8, 79)
        Me.Floor24.Name = "Floor24"
        Me.Floor24.Size = New System.Drawing.Size(30, 10)
        Me.Floor24.TabIndex = 100
        Me.Floor24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor10
        '
        Me.Floor10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor10.BackColor = System.Drawing.Color.DarkGray
        Me.Floor10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor10.Location = New System.Drawing.Point(8, 233)
        Me.Floor10.Name = "Floor10"
        Me.Floor10.Size = New System.Drawing.Size(30, 10)
        Me.Floor10.TabIndex = 114
        Me.Floor10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor23
        '
        Me.Floor23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor23.BackColor = System.Drawing.Color.DarkGray
        Me.Floor23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor23.Location = New System.Drawing.Point(8, 90)
        Me.Floor23.Name = "Floor23"
        Me.Floor23.Size = New System.Drawing.Size(30, 10)
        Me.Floor23.TabIndex = 101
        Me.Floor23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor11
        '
        Me.Floor11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor11.BackColor = System.Drawing.Color.DarkGray
        Me.Floor11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor11.Location = New System.Drawing.Point(8, 222)
        Me.Floor11.Name = "Floor11"
        Me.Floor11.Size = New System.Drawing.Size(30, 10)
        Me.Floor11.TabIndex = 113
        Me.Floor11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor22
        '
        Me.Floor22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor22.BackColor = System.Drawing.Color.DarkGray
        Me.Floor22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor22.Location = New System.Drawing.Point(8, 101)
        Me.Floor22.Name = "Floor22"
        Me.Floor22.Size = New System.Drawing.Size(30, 10)
        Me.Floor22.TabIndex = 102
        Me.Floor22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor12
        '
        Me.Floor12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor12.BackColor = System.Drawing.Color.DarkGray
        Me.Floor12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor12.Location = New System.Drawing.Point(8, 211)
        Me.Floor12.Name = "Floor12"
        Me.Floor12.Size = New System.Drawing.Size(30, 10)
        Me.Floor12.TabIndex = 112
        Me.Floor12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor21
        '
        Me.Floor21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor21.BackColor = System.Drawing.Color.DarkGray
        Me.Floor21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor21.Location = New System.Drawing.Point(8, 112)
        Me.Floor21.Name = "Floor21"
        Me.Floor21.Size = New System.Drawing.Size(30, 10)
        Me.Floor21.TabIndex = 103
        Me.Floor21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor13
        '
        Me.Floor13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor13.BackColor = System.Drawing.Color.DarkGray
        Me.Floor13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor13.Location = New System.Drawing.Point(8, 200)
        Me.Floor13.Name = "Floor13"
        Me.Floor13.Size = New System.Drawing.Size(30, 10)
        Me.Floor13.TabIndex = 111
        Me.Floor13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor20
        '
        Me.Floor20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor20.BackColor = System.Drawing.Color.DarkGray
        Me.Floor20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor20.Location = New System.Drawing.Point(8, 123)
        Me.Floor20.Name = "Floor20"
        Me.Floor20.Size = New System.Drawing.Size(30, 10)
        Me.Floor20.TabIndex = 104
        Me.Floor20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor14
        '
        Me.Floor14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor14.BackColor = System.Drawing.Color.DarkGray
        Me.Floor14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor14.Location = New System.Drawing.Point(8, 189)
        Me.Floor14.Name = "Floor14"
        Me.Floor14.Size = New System.Drawing.Size(30, 10)
        Me.Floor14.TabIndex = 110
        Me.Floor14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor19
        '
        Me.Floor19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor19.BackColor = System.Drawing.Color.DarkGray
        Me.Floor19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor19.Location = New System.Drawing.Point(8, 134)
        Me.Floor19.Name = "Floor19"
        Me.Floor19.Size = New System.Drawing.Size(30, 10)
        Me.Floor19.TabIndex = 105
        Me.Floor19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor15
        '
        Me.Floor15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor15.BackColor = System.Drawing.Color.DarkGray
        Me.Floor15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor15.Location = New System.Drawing.Point(8, 178)
        Me.Floor15.Name = "Floor15"
        Me.Floor15.Size = New System.Drawing.Size(30, 10)
        Me.Floor15.TabIndex = 109
        Me.Floor15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor18
        '
        Me.Floor18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor18.BackColor = System.Drawing.Color.DarkGray
        Me.Floor18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor18.Location = New System.Drawing.Point(8, 145)
        Me.Floor18.Name = "Floor18"
        Me.Floor18.Size = New System.Drawing.Size(30, 10)
        Me.Floor18.TabIndex = 106
        Me.Floor18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor16
        '
        Me.Floor16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor16.BackColor = System.Drawing.Color.DarkGray
        Me.Floor16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor16.Location = New System.Drawing.Point(8, 167)
        Me.Floor16.Name = "Floor16"
        Me.Floor16.Size = New System.Drawing.Size(30, 10)
        Me.Floor16.TabIndex = 108
        Me.Floor16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Floor17
        '
        Me.Floor17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Floor17.BackColor = System.Drawing.Color.DarkGray
        Me.Floor17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Floor17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Floor17.Location = New System.Drawing.Point(8, 156)
        Me.Floor17.Name = "Floor17"
        Me.Floor17.Size = New System.Drawing.Size(30, 10)
        Me.Floor17.TabIndex = 107
        Me.Floor17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LiftTitle
        '
        Me.LiftTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LiftTitle.BackColor = System.Drawing.Color.Transparent
        Me.LiftTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiftTitle.ForeColor = System.Drawing.Color.Black
        Me.LiftTitle.Location = New System.Drawing.Point(2, 356)
        Me.LiftTitle.Name = "LiftTitle"
        Me.LiftTitle.Size = New System.Drawing.Size(46, 19)
        Me.LiftTitle.TabIndex = 125
        Me.LiftTitle.Text = "Lift"
        Me.LiftTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UC_ElevatorViewBS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LiftTitle)
        Me.Controls.Add(Me.Floor0)
        Me.Controls.Add(Me.Floor1)
        Me.Controls.Add(Me.Floor2)
        Me.Controls.Add(Me.Floor26)
        Me.Controls.Add(Me.Floor3)
        Me.Controls.Add(Me.Floor31)
        Me.Controls.Add(Me.Floor4)
        Me.Controls.Add(Me.Floor30)
        Me.Controls.Add(Me.Floor5)
        Me.Controls.Add(Me.Floor29)
        Me.Controls.Add(Me.Floor6)
        Me.Controls.Add(Me.Floor28)
        Me.Controls.Add(Me.Floor7)
        Me.Controls.Add(Me.Floor27)
        Me.Controls.Add(Me.Floor8)
        Me.Controls.Add(Me.Floor25)
        Me.Controls.Add(Me.Floor9)
        Me.Controls.Add(Me.Floor24)
        Me.Controls.Add(Me.Floor10)
        Me.Controls.Add(Me.Floor23)
        Me.Controls.Add(Me.Floor11)
        Me.Controls.Add(Me.Floor22)
        Me.Controls.Add(Me.Floor12)
        Me.Controls.Add(Me.Floor21)
        Me.Controls.Add(Me.Floor13)
        Me.Controls.Add(Me.Floor20)
        Me.Controls.Add(Me.Floor14)
        Me.Controls.Add(Me.Floor19)
        Me.Controls.Add(Me.Floor15)
        Me.Controls.Add(Me.Floor18)
        Me.Controls.Add(Me.Floor16)
        Me.Controls.Add(Me.Floor17)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(45, 375)
        Me.MinimumSize = New System.Drawing.Size(45, 375)
        Me.Name = "UC_ElevatorViewBS"
        Me.Size = New System.Drawing.Size(45, 375)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Floor0 As System.Windows.Forms.Label
    Friend WithEvents Floor1 As System.Windows.Forms.Label
    Friend WithEvents Floor2 As System.Windows.Forms.Label
    Friend WithEvents Floor26 As System.Windows.Forms.Label
    Friend WithEvents Floor3 As System.Windows.Forms.Label
    Friend WithEvents Floor31 As System.Windows.Forms.Label
    Friend WithEvents Floor4 As System.Windows.Forms.Label
    Friend WithEvents Floor30 As System.Windows.Forms.Label
    Friend WithEvents Floor5 As System.Windows.Forms.Label
    Friend WithEvents Floor29 As System.Windows.Forms.Label
    Friend WithEvents Floor6 As System.Windows.Forms.Label
    Friend WithEvents Floor28 As System.Windows.Forms.Label
    Friend WithEvents Floor7 As System.Windows.Forms.Label
    Friend WithEvents Floor27 As System.Windows.Forms.Label
    Friend WithEvents Floor8 As System.Windows.Forms.Label
    Friend WithEvents Floor25 As System.Windows.Forms.Label
    Friend WithEvents Floor9 As System.Windows.Forms.Label
    Friend WithEvents Floor24 As System.Windows.Forms.Label
    Friend WithEvents Floor10 As System.Windows.Forms.Label
    Friend WithEvents Floor23 As System.Windows.Forms.Label
    Friend WithEvents Floor11 As System.Windows.Forms.Label
    Friend WithEvents Floor22 As System.Windows.Forms.Label
    Friend WithEvents Floor12 As System.Windows.Forms.Label
    Friend WithEvents Floor21 As System.Windows.Forms.Label
    Friend WithEvents Floor13 As System.Windows.Forms.Label
    Friend WithEvents Floor20 As System.Windows.Forms.Label
    Friend WithEvents Floor14 As System.Windows.Forms.Label
    Friend WithEvents Floor19 As System.Windows.Forms.Label
    Friend WithEvents Floor15 As System.Windows.Forms.Label
    Friend WithEvents Floor18 As System.Windows.Forms.Label
    Friend WithEvents Floor16 As System.Windows.Forms.Label
    Friend WithEvents Floor17 As System.Windows.Forms.Label
    Friend WithEvents LiftTitle As System.Windows.Forms.Label

End Class
