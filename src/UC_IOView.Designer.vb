<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_IOView
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.IOTitle = New System.Windows.Forms.GroupBox()
        Me.TitleO = New System.Windows.Forms.Label()
        Me.TitleSlash = New System.Windows.Forms.Label()
        Me.TitleI = New System.Windows.Forms.Label()
        Me.IP3 = New System.Windows.Forms.Label()
        Me.IP2 = New System.Windows.Forms.Label()
        Me.PTC = New System.Windows.Forms.Label()
        Me.IP1 = New System.Windows.Forms.Label()
        Me.NameI18 = New System.Windows.Forms.Label()
        Me.NameI17 = New System.Windows.Forms.Label()
        Me.NameI16 = New System.Windows.Forms.Label()
        Me.NameI15 = New System.Windows.Forms.Label()
        Me.NameI14 = New System.Windows.Forms.Label()
        Me.NameI13 = New System.Windows.Forms.Label()
        Me.NameI12 = New System.Windows.Forms.Label()
        Me.NameI11 = New System.Windows.Forms.Label()
        Me.NameI10 = New System.Windows.Forms.Label()
        Me.NameI9 = New System.Windows.Forms.Label()
        Me.NameI8 = New System.Windows.Forms.Label()
        Me.NameI7 = New System.Windows.Forms.Label()
        Me.NameI6 = New System.Windows.Forms.Label()
        Me.NameI5 = New System.Windows.Forms.Label()
        Me.NameI4 = New System.Windows.Forms.Label()
        Me.NameI3 = New System.Windows.Forms.Label()
        Me.NameI2 = New System.Windows.Forms.Label()
        Me.NameI1 = New System.Windows.Forms.Label()
        Me.NameI0 = New System.Windows.Forms.Label()
        Me.SOP4 = New System.Windows.Forms.Label()
        Me.SOP3 = New System.Windows.Forms.Label()
        Me.SOP2 = New System.Windows.Forms.Label()
        Me.SOP1 = New System.Windows.Forms.Label()
        Me.NameO6 = New System.Windows.Forms.Label()
        Me.NameO5 = New System.Windows.Forms.Label()
        Me.NameO4 = New System.Windows.Forms.Label()
        Me.NameO3 = New System.Windows.Forms.Label()
        Me.NameO2 = New System.Windows.Forms.Label()
        Me.NameO1 = New System.Windows.Forms.Label()
        Me.NameO0 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.I0 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I10 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I9 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I16 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I17 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I19 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I18 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I22 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I21 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I20 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O8 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O9 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I11 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O10 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I14 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I15 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I13 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.I12 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O5 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O7 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O6 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.O0 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.IOTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'IOTitle
        '
        Me.IOTitle.BackColor = System.Drawing.Color.Silver
        Me.IOTitle.Controls.Add(Me.TitleO)
        Me.IOTitle.Controls.Add(Me.TitleSlash)
        Me.IOTitle.Controls.Add(Me.TitleI)
        Me.IOTitle.Controls.Add(Me.IP3)
        Me.IOTitle.Controls.Add(Me.IP2)
        Me.IOTitle.Controls.Add(Me.PTC)
        Me.IOTitle.Controls.Add(Me.IP1)
        Me.IOTitle.Controls.Add(Me.NameI18)
        Me.IOTitle.Controls.Add(Me.NameI17)
        Me.IOTitle.Controls.Add(Me.NameI16)
        Me.IOTitle.Controls.Add(Me.NameI15)
        Me.IOTitle.Controls.Add(Me.NameI14)
        Me.IOTitle.Controls.Add(Me.NameI13)
        Me.IOTitle.Controls.Add(Me.NameI12)
        Me.IOTitle.Controls.Add(Me.NameI11)
        Me.IOTitle.Controls.Add(Me.NameI10)
        Me.IOTitle.Controls.Add(Me.NameI9)
        Me.IOTitle.Controls.Add(Me.NameI8)
        Me.IOTitle.Controls.Add(Me.NameI7)
        Me.IOTitle.Controls.Add(Me.NameI6)
        Me.IOTitle.Controls.Add(Me.NameI5)
        Me.IOTitle.Controls.Add(Me.NameI4)
        Me.IOTitle.Controls.Add(Me.NameI3)
        Me.IOTitle.Controls.Add(Me.NameI2)
        Me.IOTitle.Controls.Add(Me.NameI1)
        Me.IOTitle.Controls.Add(Me.NameI0)
        Me.IOTitle.Controls.Add(Me.SOP4)
        Me.IOTitle.Controls.Add(Me.SOP3)
        Me.IOTitle.Controls.Add(Me.SOP2)
        Me.IOTitle.Controls.Add(Me.SOP1)
        Me.IOTitle.Controls.Add(Me.NameO6)
        Me.IOTitle.Controls.Add(Me.NameO5)
        Me.IOTitle.Controls.Add(Me.NameO4)
        Me.IOTitle.Controls.Add(Me.NameO3)
        Me.IOTitle.Controls.Add(Me.NameO2)
        Me.IOTitle.Controls.Add(Me.NameO1)
        Me.IOTitle.Controls.Add(Me.NameO0)
        Me.IOTitle.Controls.Add(Me.ShapeContainer1)
        Me.IOTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IOTitle.ForeColor = System.Drawing.Color.Black
        Me.IOTitle.Location = New System.Drawing.Point(0, -1)
        Me.IOTitle.Name = "IOTitle"
        Me.IOTitle.Size = New System.Drawing.Size(710, 105)
        Me.IOTitle.TabIndex = 53
        Me.IOTitle.TabStop = False
        '
        'TitleO
        '
        Me.TitleO.AutoSize = True
        Me.TitleO.BackColor = System.Drawing.Color.Gainsboro
        Me.TitleO.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleO.ForeColor = System.Drawing.Color.DarkRed
        Me.TitleO.Location = New System.Drawing.Point(66, 0)
        Me.TitleO.Name = "TitleO"
        Me.TitleO.Size = New System.Drawing.Size(58, 18)
        Me.TitleO.TabIndex = 68
        Me.TitleO.Text = "Output"
        '
        'TitleSlash
        '
        Me.TitleSlash.AutoSize = True
        Me.TitleSlash.BackColor = System.Drawing.Color.Gainsboro
        Me.TitleSlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleSlash.Location = New System.Drawing.Point(53, 0)
        Me.TitleSlash.Name = "TitleSlash"
        Me.TitleSlash.Size = New System.Drawing.Size(13, 18)
        Me.TitleSlash.TabIndex = 67
        Me.TitleSlash.Text = "/"
        '
        'TitleI
        '
        Me.TitleI.AutoSize = True
        Me.TitleI.BackColor = System.Drawing.Color.Gainsboro
        Me.TitleI.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleI.ForeColor = System.Drawing.Color.SlateGray
        Me.TitleI.Location = New System.Drawing.Point(9, 0)
        Me.TitleI.Name = "TitleI"
        Me.TitleI.Size = New System.Drawing.Size(44, 18)
        Me.TitleI.TabIndex = 66
        Me.TitleI.Text = "Input"
        '
        'IP3
        '
        Me.IP3.AutoSize = True
        Me.IP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP3.ForeColor = System.Drawing.Color.DarkRed
        Me.IP3.Location = New System.Drawing.Point(679, 77)
        Me.IP3.Name = "IP3"
        Me.IP3.Size = New System.Drawing.Size(22, 12)
        Me.IP3.TabIndex = 62
        Me.IP3.Text = "IP3"
        Me.IP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IP2
        '
        Me.IP2.AutoSize = True
        Me.IP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP2.ForeColor = System.Drawing.Color.DarkRed
        Me.IP2.Location = New System.Drawing.Point(649, 77)
        Me.IP2.Name = "IP2"
        Me.IP2.Size = New System.Drawing.Size(22, 12)
        Me.IP2.TabIndex = 61
        Me.IP2.Text = "IP2"
        Me.IP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PTC
        '
        Me.PTC.AutoSize = True
        Me.PTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PTC.ForeColor = System.Drawing.Color.DarkRed
        Me.PTC.Location = New System.Drawing.Point(617, 77)
        Me.PTC.Name = "PTC"
        Me.PTC.Size = New System.Drawing.Size(26, 12)
        Me.PTC.TabIndex = 60
        Me.PTC.Text = "PTC"
        Me.PTC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IP1
        '
        Me.IP1.AutoSize = True
        Me.IP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP1.ForeColor = System.Drawing.Color.DarkRed
        Me.IP1.Location = New System.Drawing.Point(591, 77)
        Me.IP1.Name = "IP1"
        Me.IP1.Size = New System.Drawing.Size(22, 12)
        Me.IP1.TabIndex = 59
        Me.IP1.Text = "IP1"
        Me.IP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI18
        '
        Me.NameI18.AutoSize = True
        Me.NameI18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI18.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI18.Location = New System.Drawing.Point(552, 77)
        Me.NameI18.Name = "NameI18"
        Me.NameI18.Size = New System.Drawing.Size(38, 12)
        Me.NameI18.TabIndex = 58
        Me.NameI18.Text = "FRMN"
        Me.NameI18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI17
        '
        Me.NameI17.AutoSize = True
        Me.NameI17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI17.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI17.Location = New System.Drawing.Point(529, 77)
        Me.NameI17.Name = "NameI17"
        Me.NameI17.Size = New System.Drawing.Size(20, 12)
        Me.NameI17.TabIndex = 57
        Me.NameI17.Text = "DZ"
        Me.NameI17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI16
        '
        Me.NameI16.AutoSize = True
        Me.NameI16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI16.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI16.Location = New System.Drawing.Point(490, 77)
        Me.NameI16.Name = "NameI16"
        Me.NameI16.Size = New System.Drawing.Size(36, 24)
        Me.NameI16.TabIndex = 56
        Me.NameI16.Text = "VVVF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BR"
        Me.NameI16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI15
        '
        Me.NameI15.AutoSize = True
        Me.NameI15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI15.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI15.Location = New System.Drawing.Point(458, 77)
        Me.NameI15.Name = "NameI15"
        Me.NameI15.Size = New System.Drawing.Size(32, 12)
        Me.NameI15.TabIndex = 55
        Me.NameI15.Text = "FULL"
        Me.NameI15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI14
        '
        Me.NameI14.AutoSize = True
        Me.NameI14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI14.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI14.Location = New System.Drawing.Point(438, 77)
        Me.NameI14.Name = "NameI14"
        Me.NameI14.Size = New System.Drawing.Size(20, 24)
        Me.NameI14.TabIndex = 54
        Me.NameI14.Text = "LS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EC"
        Me.NameI14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI13
        '
        Me.NameI13.AutoSize = True
        Me.NameI13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI13.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI13.Location = New System.Drawing.Point(408, 77)
        Me.NameI13.Name = "NameI13"
        Me.NameI13.Size = New System.Drawing.Size(20, 24)
        Me.NameI13.TabIndex = 53
        Me.NameI13.Text = "LS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EO"
        Me.NameI13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI12
        '
        Me.NameI12.AutoSize = True
        Me.NameI12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI12.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI12.Location = New System.Drawing.Point(369, 77)
        Me.NameI12.Name = "NameI12"
        Me.NameI12.Size = New System.Drawing.Size(33, 12)
        Me.NameI12.TabIndex = 52
        Me.NameI12.Text = "CLSE"
        Me.NameI12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI11
        '
        Me.NameI11.AutoSize = True
        Me.NameI11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI11.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI11.Location = New System.Drawing.Point(345, 77)
        Me.NameI11.Name = "NameI11"
        Me.NameI11.Size = New System.Drawing.Size(28, 24)
        Me.NameI11.TabIndex = 51
        Me.NameI11.Text = "RE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OPN"
        Me.NameI11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI10
        '
        Me.NameI10.AutoSize = True
        Me.NameI10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI10.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI10.Location = New System.Drawing.Point(313, 77)
        Me.NameI10.Name = "NameI10"
        Me.NameI10.Size = New System.Drawing.Size(31, 24)
        Me.NameI10.TabIndex = 50
        Me.NameI10.Text = "SFTY" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ON"
        Me.NameI10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI9
        '
        Me.NameI9.AutoSize = True
        Me.NameI9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI9.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI9.Location = New System.Drawing.Point(280, 77)
        Me.NameI9.Name = "NameI9"
        Me.NameI9.Size = New System.Drawing.Size(35, 24)
        Me.NameI9.TabIndex = 49
        Me.NameI9.Text = "CONT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RDY"
        Me.NameI9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI8
        '
        Me.NameI8.AutoSize = True
        Me.NameI8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI8.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI8.Location = New System.Drawing.Point(255, 77)
        Me.NameI8.Name = "NameI8"
        Me.NameI8.Size = New System.Drawing.Size(25, 12)
        Me.NameI8.TabIndex = 48
        Me.NameI8.Text = "STP"
        Me.NameI8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI7
        '
        Me.NameI7.AutoSize = True
        Me.NameI7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI7.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI7.Location = New System.Drawing.Point(225, 77)
        Me.NameI7.Name = "NameI7"
        Me.NameI7.Size = New System.Drawing.Size(28, 12)
        Me.NameI7.TabIndex = 47
        Me.NameI7.Text = "RSV"
        Me.NameI7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI6
        '
        Me.NameI6.AutoSize = True
        Me.NameI6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI6.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI6.Location = New System.Drawing.Point(194, 77)
        Me.NameI6.Name = "NameI6"
        Me.NameI6.Size = New System.Drawing.Size(31, 24)
        Me.NameI6.TabIndex = 46
        Me.NameI6.Text = "INSP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EN"
        Me.NameI6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI5
        '
        Me.NameI5.AutoSize = True
        Me.NameI5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI5.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI5.Location = New System.Drawing.Point(164, 77)
        Me.NameI5.Name = "NameI5"
        Me.NameI5.Size = New System.Drawing.Size(31, 24)
        Me.NameI5.TabIndex = 45
        Me.NameI5.Text = "INSP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DN"
        Me.NameI5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI4
        '
        Me.NameI4.AutoSize = True
        Me.NameI4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI4.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI4.Location = New System.Drawing.Point(134, 77)
        Me.NameI4.Name = "NameI4"
        Me.NameI4.Size = New System.Drawing.Size(31, 24)
        Me.NameI4.TabIndex = 44
        Me.NameI4.Text = "INSP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UP"
        Me.NameI4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI3
        '
        Me.NameI3.AutoSize = True
        Me.NameI3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI3.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI3.Location = New System.Drawing.Point(106, 77)
        Me.NameI3.Name = "NameI3"
        Me.NameI3.Size = New System.Drawing.Size(27, 24)
        Me.NameI3.TabIndex = 43
        Me.NameI3.Text = "EOS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DN"
        Me.NameI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI2
        '
        Me.NameI2.AutoSize = True
        Me.NameI2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI2.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI2.Location = New System.Drawing.Point(77, 77)
        Me.NameI2.Name = "NameI2"
        Me.NameI2.Size = New System.Drawing.Size(27, 24)
        Me.NameI2.TabIndex = 42
        Me.NameI2.Text = "EOS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UP"
        Me.NameI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI1
        '
        Me.NameI1.AutoSize = True
        Me.NameI1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI1.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI1.Location = New System.Drawing.Point(44, 77)
        Me.NameI1.Name = "NameI1"
        Me.NameI1.Size = New System.Drawing.Size(34, 24)
        Me.NameI1.TabIndex = 41
        Me.NameI1.Text = "SDFS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DN"
        Me.NameI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NameI0
        '
        Me.NameI0.AutoSize = True
        Me.NameI0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameI0.ForeColor = System.Drawing.Color.DarkRed
        Me.NameI0.Location = New System.Drawing.Point(13, 77)
        Me.NameI0.Name = "NameI0"
        Me.NameI0.Size = New System.Drawing.Size(34, 24)
        Me.NameI0.TabIndex = 40
        Me.NameI0.Text = "SDFS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UP"
        Me.NameI0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SOP4
        '
        Me.SOP4.AutoSize = True
        Me.SOP4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOP4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SOP4.Location = New System.Drawing.Point(312, 20)
        Me.SOP4.Name = "SOP4"
        Me.SOP4.Size = New System.Drawing.Size(33, 12)
        Me.SOP4.TabIndex = 39
        Me.SOP4.Text = "SOP4"
        Me.SOP4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SOP3
        '
        Me.SOP3.AutoSize = True
        Me.SOP3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOP3.ForeColor = System.Drawing.Color.SteelBlue
        Me.SOP3.Location = New System.Drawing.Point(281, 20)
        Me.SOP3.Name = "SOP3"
        Me.SOP3.Size = New System.Drawing.Size(33, 12)
        Me.SOP3.TabIndex = 38
        Me.SOP3.Text = "SOP3"
        Me.SOP3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SOP2
        '
        Me.SOP2.AutoSize = True
        Me.SOP2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOP2.ForeColor = System.Drawing.Color.SteelBlue
        Me.SOP2.Location = New System.Drawing.Point(250, 20)
        Me.SOP2.Name = "SOP2"
        Me.SOP2.Size = New System.Drawing.Size(33, 12)
        Me.SOP2.TabIndex = 37
        Me.SOP2.Text = "SOP2"
        Me.SOP2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SOP1
        '
        Me.SOP1.AutoSize = True
        Me.SOP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOP1.ForeColor = System.Drawing.Color.SteelBlue
        Me.SOP1.Location = New System.Drawing.Point(220, 20)
        Me.SOP1.Name = "SOP1"
        Me.SOP1.Size = New System.Drawing.Size(33, 12)
        Me.SOP1.TabIndex = 36
        Me.SOP1.Text = "SOP1"
        Me.SOP1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO6
        '
        Me.NameO6.AutoSize = True
        Me.NameO6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO6.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO6.Location = New System.Drawing.Point(198, 20)
        Me.NameO6.Name = "NameO6"
        Me.NameO6.Size = New System.Drawing.Size(21, 12)
        Me.NameO6.TabIndex = 35
        Me.NameO6.Text = "DN"
        Me.NameO6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO5
        '
        Me.NameO5.AutoSize = True
        Me.NameO5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO5.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO5.Location = New System.Drawing.Point(169, 20)
        Me.NameO5.Name = "NameO5"
        Me.NameO5.Size = New System.Drawing.Size(20, 12)
        Me.NameO5.TabIndex = 34
        Me.NameO5.Text = "UP"
        Me.NameO5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO4
        '
        Me.NameO4.AutoSize = True
        Me.NameO4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO4.Location = New System.Drawing.Point(140, 20)
        Me.NameO4.Name = "NameO4"
        Me.NameO4.Size = New System.Drawing.Size(17, 12)
        Me.NameO4.TabIndex = 33
        Me.NameO4.Text = "HI"
        Me.NameO4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO3
        '
        Me.NameO3.AutoSize = True
        Me.NameO3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO3.Location = New System.Drawing.Point(104, 20)
        Me.NameO3.Name = "NameO3"
        Me.NameO3.Size = New System.Drawing.Size(29, 12)
        Me.NameO3.TabIndex = 32
        Me.NameO3.Text = "LOW"
        Me.NameO3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO2
        '
        Me.NameO2.AutoSize = True
        Me.NameO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO2.Location = New System.Drawing.Point(72, 20)
        Me.NameO2.Name = "NameO2"
        Me.NameO2.Size = New System.Drawing.Size(33, 12)
        Me.NameO2.TabIndex = 31
        Me.NameO2.Text = "CLSE"
        Me.NameO2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO1
        '
        Me.NameO1.AutoSize = True
        Me.NameO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO1.Location = New System.Drawing.Point(44, 20)
        Me.NameO1.Name = "NameO1"
        Me.NameO1.Size = New System.Drawing.Size(28, 12)
        Me.NameO1.TabIndex = 28
        Me.NameO1.Text = "OPN"
        Me.NameO1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NameO0
        '
        Me.NameO0.AutoSize = True
        Me.NameO0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameO0.ForeColor = System.Drawing.Color.SteelBlue
        Me.NameO0.Location = New System.Drawing.Point(12, 20)
        Me.NameO0.Name = "NameO0"
        Me.NameO0.Size = New System.Drawing.Size(33, 12)
        Me.NameO0.TabIndex = 26
        Me.NameO0.Text = "LGHT"
        Me.NameO0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 22)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.I0, Me.I1, Me.I3, Me.I2, Me.I7, Me.I8, Me.I6, Me.I4, Me.I5, Me.I10, Me.I9, Me.I16, Me.I17, Me.I19, Me.I18, Me.I22, Me.I21, Me.I20, Me.O8, Me.O9, Me.I11, Me.O10, Me.I14, Me.I15, Me.I13, Me.I12, Me.O4, Me.O5, Me.O7, Me.O6, Me.O2, Me.O3, Me.O1, Me.O0})
        Me.ShapeContainer1.Size = New System.Drawing.Size(704, 80)
        Me.ShapeContainer1.TabIndex = 65
        Me.ShapeContainer1.TabStop = False
        '
        'I0
        '
        Me.I0.BorderColor = System.Drawing.Color.Black
        Me.I0.BorderWidth = 2
        Me.I0.FillColor = System.Drawing.Color.Black
        Me.I0.FillGradientColor = System.Drawing.Color.White
        Me.I0.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I0.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I0.Location = New System.Drawing.Point(18, 40)
        Me.I0.Name = "I0"
        Me.I0.Size = New System.Drawing.Size(12, 12)
        '
        'I1
        '
        Me.I1.BorderColor = System.Drawing.Color.Black
        Me.I1.BorderWidth = 2
        Me.I1.FillColor = System.Drawing.Color.Black
        Me.I1.FillGradientColor = System.Drawing.Color.White
        Me.I1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I1.Location = New System.Drawing.Point(48, 40)
        Me.I1.Name = "I1"
        Me.I1.Size = New System.Drawing.Size(12, 12)
        '
        'I3
        '
        Me.I3.BorderColor = System.Drawing.Color.Black
        Me.I3.BorderWidth = 2
        Me.I3.FillColor = System.Drawing.Color.Black
        Me.I3.FillGradientColor = System.Drawing.Color.White
        Me.I3.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I3.Location = New System.Drawing.Point(108, 40)
        Me.I3.Name = "I3"
        Me.I3.Size = New System.Drawing.Size(12, 12)
        '
        'I2
        '
        Me.I2.BorderColor = System.Drawing.Color.Black
        Me.I2.BorderWidth = 2
        Me.I2.FillColor = System.Drawing.Color.Black
        Me.I2.FillGradientColor = System.Drawing.Color.White
        Me.I2.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I2.Location = New System.Drawing.Point(78, 40)
        Me.I2.Name = "I2"
        Me.I2.Size = New System.Drawing.Size(12, 12)
        '
        'I7
        '
        Me.I7.BorderColor = System.Drawing.Color.Black
        Me.I7.BorderWidth = 2
        Me.I7.FillColor = System.Drawing.Color.Black
        Me.I7.FillGradientColor = System.Drawing.Color.White
        Me.I7.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I7.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I7.Location = New System.Drawing.Point(228, 40)
        Me.I7.Name = "I7"
        Me.I7.Size = New System.Drawing.Size(12, 12)
        '
        'I8
        '
        Me.I8.BorderColor = System.Drawing.Color.Black
        Me.I8.BorderWidth = 2
        Me.I8.FillColor = System.Drawing.Color.Black
        Me.I8.FillGradientColor = System.Drawing.Color.White
        Me.I8.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I8.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I8.Location = New System.Drawing.Point(258, 40)
        Me.I8.Name = "I8"
        Me.I8.Size = New System.Drawing.Size(12, 12)
        '
        'I6
        '
        Me.I6.BorderColor = System.Drawing.Color.Black
        Me.I6.BorderWidth = 2
        Me.I6.FillColor = System.Drawing.Color.Black
        Me.I6.FillGradientColor = System.Drawing.Color.White
        Me.I6.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I6.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I6.Location = New System.Drawing.Point(198, 40)
        Me.I6.Name = "I6"
        Me.I6.Size = New System.Drawing.Size(12, 12)
        '
        'I4
        '
        Me.I4.BorderColor = System.Drawing.Color.Black
        Me.I4.BorderWidth = 2
        Me.I4.FillColor = System.Drawing.Color.Black
        Me.I4.FillGradientColor = System.Drawing.Color.White
        Me.I4.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I4.Location = New System.Drawing.Point(138, 40)
        Me.I4.Name = "I4"
        Me.I4.Size = New System.Drawing.Size(12, 12)
        '
        'I5
        '
        Me.I5.BorderColor = System.Drawing.Color.Black
        Me.I5.BorderWidth = 2
        Me.I5.FillColor = System.Drawing.Color.Black
        Me.I5.FillGradientColor = System.Drawing.Color.White
        Me.I5.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I5.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I5.Location = New System.Drawing.Point(168, 40)
        Me.I5.Name = "I5"
        Me.I5.Size = New System.Drawing.Size(12, 12)
        '
        'I10
        '
        Me.I10.BorderColor = System.Drawing.Color.Black
        Me.I10.BorderWidth = 2
        Me.I10.FillColor = System.Drawing.Color.Black
        Me.I10.FillGradientColor = System.Drawing.Color.White
        Me.I10.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I10.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I10.Location = New System.Drawing.Point(318, 40)
        Me.I10.Name = "I10"
        Me.I10.Size = New System.Drawing.Size(12, 12)
        '
        'I9
        '
        Me.I9.BorderColor = System.Drawing.Color.Black
        Me.I9.BorderWidth = 2
        Me.I9.FillColor = System.Drawing.Color.Black
        Me.I9.FillGradientColor = System.Drawing.Color.White
        Me.I9.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I9.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I9.Location = New System.Drawing.Point(288, 40)
        Me.I9.Name = "I9"
        Me.I9.Size = New System.Drawing.Size(12, 12)
        '
        'I16
        '
        Me.I16.BorderColor = System.Drawing.Color.Black
        Me.I16.BorderWidth = 2
        Me.I16.FillColor = System.Drawing.Color.Black
        Me.I16.FillGradientColor = System.Drawing.Color.White
        Me.I16.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I16.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I16.Location = New System.Drawing.Point(498, 39)
        Me.I16.Name = "I16"
        Me.I16.Size = New System.Drawing.Size(12, 12)
        '
        'I17
        '
        Me.I17.BorderColor = System.Drawing.Color.Black
        Me.I17.BorderWidth = 2
        Me.I17.FillColor = System.Drawing.Color.Black
        Me.I17.FillGradientColor = System.Drawing.Color.White
        Me.I17.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I17.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I17.Location = New System.Drawing.Point(528, 39)
        Me.I17.Name = "I17"
        Me.I17.Size = New System.Drawing.Size(12, 12)
        '
        'I19
        '
        Me.I19.BorderColor = System.Drawing.Color.Black
        Me.I19.BorderWidth = 2
        Me.I19.FillColor = System.Drawing.Color.Black
        Me.I19.FillGradientColor = System.Drawing.Color.White
        Me.I19.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I19.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I19.Location = New System.Drawing.Point(588, 39)
        Me.I19.Name = "I19"
        Me.I19.Size = New System.Drawing.Size(12, 12)
        '
        'I18
        '
        Me.I18.BorderColor = System.Drawing.Color.Black
        Me.I18.BorderWidth = 2
        Me.I18.FillColor = System.Drawing.Color.Black
        Me.I18.FillGradientColor = System.Drawing.Color.White
        Me.I18.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I18.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I18.Location = New System.Drawing.Point(558, 39)
        Me.I18.Name = "OvalShape83"
        Me.I18.Size = New System.Drawing.Size(12, 12)
        '
        'I22
        '
        Me.I22.BorderColor = System.Drawing.Color.Black
        Me.I22.BorderWidth = 2
        Me.I22.FillColor = System.Drawing.Color.Black
        Me.I22.FillGradientColor = System.Drawing.Color.White
        Me.I22.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I22.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I22.Location = New System.Drawing.Point(678, 39)
        Me.I22.Name = "I22"
        Me.I22.Size = New System.Drawing.Size(12, 12)
        '
        'I21
        '
        Me.I21.BorderColor = System.Drawing.Color.Black
        Me.I21.BorderWidth = 2
        Me.I21.FillColor = System.Drawing.Color.Black
        Me.I21.FillGradientColor = System.Drawing.Color.White
        Me.I21.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I21.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I21.Location = New System.Drawing.Point(648, 39)
        Me.I21.Name = "I21"
        Me.I21.Size = New System.Drawing.Size(12, 12)
        '
        'I20
        '
        Me.I20.BorderColor = System.Drawing.Color.Black
        Me.I20.BorderWidth = 2
        Me.I20.FillColor = System.Drawing.Color.Black
        Me.I20.FillGradientColor = System.Drawing.Color.White
        Me.I20.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I20.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I20.Location = New System.Drawing.Point(618, 39)
        Me.I20.Name = "I20"
        Me.I20.Size = New System.Drawing.Size(12, 12)
        '
        'O8
        '
        Me.O8.BorderColor = System.Drawing.Color.Black
        Me.O8.BorderWidth = 2
        Me.O8.FillColor = System.Drawing.Color.Black
        Me.O8.FillGradientColor = System.Drawing.Color.White
        Me.O8.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O8.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O8.Location = New System.Drawing.Point(258, 15)
        Me.O8.Name = "O8"
        Me.O8.Size = New System.Drawing.Size(12, 12)
        '
        'O9
        '
        Me.O9.BorderColor = System.Drawing.Color.Black
        Me.O9.BorderWidth = 2
        Me.O9.FillColor = System.Drawing.Color.Black
        Me.O9.FillGradientColor = System.Drawing.Color.White
        Me.O9.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O9.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O9.Location = New System.Drawing.Point(288, 15)
        Me.O9.Name = "O9"
        Me.O9.Size = New System.Drawing.Size(12, 12)
        '
        'I11
        '
        Me.I11.BorderColor = System.Drawing.Color.Black
        Me.I11.BorderWidth = 2
        Me.I11.FillColor = System.Drawing.Color.Black
        Me.I11.FillGradientColor = System.Drawing.Color.White
        Me.I11.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I11.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I11.Location = New System.Drawing.Point(348, 39)
        Me.I11.Name = "I11"
        Me.I11.Size = New System.Drawing.Size(12, 12)
        '
        'O10
        '
        Me.O10.BorderColor = System.Drawing.Color.Black
        Me.O10.BorderWidth = 2
        Me.O10.FillColor = System.Drawing.Color.Black
        Me.O10.FillGradientColor = System.Drawing.Color.White
        Me.O10.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O10.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O10.Location = New System.Drawing.Point(318, 15)
        Me.O10.Name = "O10"
        Me.O10.Size = New System.Drawing.Size(12, 12)
        '
        'I14
        '
        Me.I14.BorderColor = System.Drawing.Color.Black
        Me.I14.BorderWidth = 2
        Me.I14.FillColor = System.Drawing.Color.Black
        Me.I14.FillGradientColor = System.Drawing.Color.White
        Me.I14.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I14.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I14.Location = New System.Drawing.Point(438, 39)
        Me.I14.Name = "I14"
        Me.I14.Size = New System.Drawing.Size(12, 12)
        '
        'I15
        '
        Me.I15.BorderColor = System.Drawing.Color.Black
        Me.I15.BorderWidth = 2
        Me.I15.FillColor = System.Drawing.Color.Black
        Me.I15.FillGradientColor = System.Drawing.Color.White
        Me.I15.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I15.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I15.Location = New System.Drawing.Point(468, 39)
        Me.I15.Name = "I15"
        Me.I15.Size = New System.Drawing.Size(12, 12)
        '
        'I13
        '
        Me.I13.BorderColor = System.Drawing.Color.Black
        Me.I13.BorderWidth = 2
        Me.I13.FillColor = System.Drawing.Color.Black
        Me.I13.FillGradientColor = System.Drawing.Color.White
        Me.I13.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I13.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I13.Location = New System.Drawing.Point(408, 39)
        Me.I13.Name = "I13"
        Me.I13.Size = New System.Drawing.Size(12, 12)
        '
        'I12
        '
        Me.I12.BorderColor = System.Drawing.Color.Black
        Me.I12.BorderWidth = 2
        Me.I12.FillColor = System.Drawing.Color.Black
        Me.I12.FillGradientColor = System.Drawing.Color.White
        Me.I12.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.I12.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.I12.Location = New System.Drawing.Point(378, 39)
        Me.I12.Name = "I12"
        Me.I12.Size = New System.Drawing.Size(12, 12)
        '
        'O4
        '
        Me.O4.BorderColor = System.Drawing.Color.Black
        Me.O4.BorderWidth = 2
        Me.O4.FillColor = System.Drawing.Color.Black
        Me.O4.FillGradientColor = System.Drawing.Color.White
        Me.O4.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O4.Location = New System.Drawing.Point(138, 15)
        Me.O4.Name = "O4"
        Me.O4.Size = New System.Drawing.Size(12, 12)
        '
        'O5
        '
        Me.O5.BorderColor = System.Drawing.Color.Black
        Me.O5.BorderWidth = 2
        Me.O5.FillColor = System.Drawing.Color.Black
        Me.O5.FillGradientColor = System.Drawing.Color.White
        Me.O5.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O5.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O5.Location = New System.Drawing.Point(168, 15)
        Me.O5.Name = "O5"
        Me.O5.Size = New System.Drawing.Size(12, 12)
        '
        'O7
        '
        Me.O7.BorderColor = System.Drawing.Color.Black
        Me.O7.BorderWidth = 2
        Me.O7.FillColor = System.Drawing.Color.Black
        Me.O7.FillGradientColor = System.Drawing.Color.White
        Me.O7.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O7.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O7.Location = New System.Drawing.Point(228, 15)
        Me.O7.Name = "O7"
        Me.O7.Size = New System.Drawing.Size(12, 12)
        '
        'O6
        '
        Me.O6.BorderColor = System.Drawing.Color.Black
        Me.O6.BorderWidth = 2
        Me.O6.FillColor = System.Drawing.Color.Black
        Me.O6.FillGradientColor = System.Drawing.Color.White
        Me.O6.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O6.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O6.Location = New System.Drawing.Point(198, 15)
        Me.O6.Name = "O6"
        Me.O6.Size = New System.Drawing.Size(12, 12)
        '
        'O2
        '
        Me.O2.BorderColor = System.Drawing.Color.Black
        Me.O2.BorderWidth = 2
        Me.O2.FillColor = System.Drawing.Color.Black
        Me.O2.FillGradientColor = System.Drawing.Color.White
        Me.O2.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O2.Location = New System.Drawing.Point(78, 15)
        Me.O2.Name = "O2"
        Me.O2.Size = New System.Drawing.Size(12, 12)
        '
        'O3
        '
        Me.O3.BorderColor = System.Drawing.Color.Black
        Me.O3.BorderWidth = 2
        Me.O3.FillColor = System.Drawing.Color.Black
        Me.O3.FillGradientColor = System.Drawing.Color.White
        Me.O3.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O3.Location = New System.Drawing.Point(108, 15)
        Me.O3.Name = "O3"
        Me.O3.Size = New System.Drawing.Size(12, 12)
        '
        'O1
        '
        Me.O1.BorderColor = System.Drawing.Color.Black
        Me.O1.BorderWidth = 2
        Me.O1.FillColor = System.Drawing.Color.Black
        Me.O1.FillGradientColor = System.Drawing.Color.White
        Me.O1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O1.Location = New System.Drawing.Point(48, 15)
        Me.O1.Name = "O1"
        Me.O1.Size = New System.Drawing.Size(12, 12)
        '
        'O0
        '
        Me.O0.BorderColor = System.Drawing.Color.Black
        Me.O0.BorderWidth = 2
        Me.O0.FillColor = System.Drawing.Color.Black
        Me.O0.FillGradientColor = System.Drawing.Color.White
        Me.O0.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.O0.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.O0.Location = New System.Drawing.Point(18, 15)
        Me.O0.Name = "O0"
        Me.O0.Size = New System.Drawing.Size(12, 12)
        '
        'UC_IOView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.IOTitle)
        Me.DoubleBuffered = True
        Me.MaximumSize = New System.Drawing.Size(710, 105)
        Me.MinimumSize = New System.Drawing.Size(710, 105)
        Me.Name = "UC_IOView"
        Me.Size = New System.Drawing.Size(710, 105)
        Me.IOTitle.ResumeLayout(False)
        Me.IOTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IOTitle As System.Windows.Forms.GroupBox
    Friend WithEvents IP3 As System.Windows.Forms.Label
    Friend WithEvents IP2 As System.Windows.Forms.Label
    Friend WithEvents PTC As System.Windows.Forms.Label
    Friend WithEvents IP1 As System.Windows.Forms.Label
    Friend WithEvents NameI18 As System.Windows.Forms.Label
    Friend WithEvents NameI17 As System.Windows.Forms.Label
    Friend WithEvents NameI16 As System.Windows.Forms.Label
    Friend WithEvents NameI15 As System.Windows.Forms.Label
    Friend WithEvents NameI14 As System.Windows.Forms.Label
    Friend WithEvents NameI13 As System.Windows.Forms.Label
    Friend WithEvents NameI12 As System.Windows.Forms.Label
    Friend WithEvents NameI11 As System.Windows.Forms.Label
    Friend WithEvents NameI10 As System.Windows.Forms.Label
    Friend WithEvents NameI9 As System.Windows.Forms.Label
    Friend WithEvents NameI8 As System.Windows.Forms.Label
    Friend WithEvents NameI7 As System.Windows.Forms.Label
    Friend WithEvents NameI6 As System.Windows.Forms.Label
    Friend WithEvents NameI5 As System.Windows.Forms.Label
    Friend WithEvents NameI4 As System.Windows.Forms.Label
    Friend WithEvents NameI3 As System.Windows.Forms.Label
    Friend WithEvents NameI2 As System.Windows.Forms.Label
    Friend WithEvents NameI1 As System.Windows.Forms.Label
    Friend WithEvents NameI0 As System.Windows.Forms.Label
    Friend WithEvents SOP4 As System.Windows.Forms.Label
    Friend WithEvents SOP3 As System.Windows.Forms.Label
    Friend WithEvents SOP2 As System.Windows.Forms.Label
    Friend WithEvents SOP1 As System.Windows.Forms.Label
    Friend WithEvents NameO6 As System.Windows.Forms.Label
    Friend WithEvents NameO5 As System.Windows.Forms.Label
    Friend WithEvents NameO4 As System.Windows.Forms.Label
    Friend WithEvents NameO3 As System.Windows.Forms.Label
    Friend WithEvents NameO2 As System.Windows.Forms.Label
    Friend WithEvents NameO1 As System.Windows.Forms.Label
    Friend WithEvents NameO0 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents I0 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I7 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I8 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I6 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I10 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I9 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I16 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I17 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I19 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I18 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I22 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I21 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I20 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O8 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O9 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I11 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O10 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I14 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I15 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I13 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents I12 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O5 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O7 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O6 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents O0 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents TitleSlash As System.Windows.Forms.Label
    Friend WithEvents TitleI As System.Windows.Forms.Label
    Friend WithEvents TitleO As System.Windows.Forms.Label

End Class
