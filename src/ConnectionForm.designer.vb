Partial Class ConnectionForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnectionForm))
        Me.grpAddData = New System.Windows.Forms.GroupBox()
        Me.Combo_Descr = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstCOMPorts = New System.Windows.Forms.ComboBox()
        Me.btnAddRecord = New System.Windows.Forms.Button()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnDeleteRecord = New System.Windows.Forms.Button()
        Me.Combo_IDs = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPhoneNbre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.connectionOvalShape = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.grpConnection = New System.Windows.Forms.GroupBox()
        Me.btnRS232Check = New System.Windows.Forms.RadioButton()
        Me.btnGSMCheck = New System.Windows.Forms.RadioButton()
        Me.btnEthernetCheck = New System.Windows.Forms.RadioButton()
        Me.btnUSBCheck = New System.Windows.Forms.RadioButton()
        Me.btnLineModemCheck = New System.Windows.Forms.RadioButton()
        Me.FindPorts = New System.Windows.Forms.Timer(Me.components)
        Me.COMModem_Line_GSM = New System.Windows.Forms.Timer(Me.components)
        Me.Serial_Port = New System.IO.Ports.SerialPort(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConnectionToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiftsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift2ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift3ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift4ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiftsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Communication_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.counter = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiftsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiftsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpAddData.SuspendLayout()
        Me.grpConnection.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAddData
        '
        resources.ApplyResources(Me.grpAddData, "grpAddData")
        Me.grpAddData.BackColor = System.Drawing.Color.LightSlateGray
        Me.grpAddData.Controls.Add(Me.Combo_Descr)
        Me.grpAddData.Controls.Add(Me.Label3)
        Me.grpAddData.Controls.Add(Me.lstCOMPorts)
        Me.grpAddData.Controls.Add(Me.btnAddRecord)
        Me.grpAddData.Controls.Add(Me.btnDisconnect)
        Me.grpAddData.Controls.Add(Me.btnConnect)
        Me.grpAddData.Controls.Add(Me.btnDeleteRecord)
        Me.grpAddData.Controls.Add(Me.Combo_IDs)
        Me.grpAddData.Controls.Add(Me.Label8)
        Me.grpAddData.Controls.Add(Me.txtPhoneNbre)
        Me.grpAddData.Controls.Add(Me.Label2)
        Me.grpAddData.Controls.Add(Me.Label1)
        Me.grpAddData.Controls.Add(Me.ShapeContainer1)
        Me.grpAddData.ForeColor = System.Drawing.Color.Black
        Me.grpAddData.Name = "grpAddData"
        Me.grpAddData.TabStop = False
        '
        'Combo_Descr
        '
        Me.Combo_Descr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_Descr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Combo_Descr, "Combo_Descr")
        Me.Combo_Descr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo_Descr.FormattingEnabled = True
        Me.Combo_Descr.Name = "Combo_Descr"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'lstCOMPorts
        '
        Me.lstCOMPorts.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.lstCOMPorts, "lstCOMPorts")
        Me.lstCOMPorts.FormattingEnabled = True
        Me.lstCOMPorts.Name = "lstCOMPorts"
        '
        'btnAddRecord
        '
        Me.btnAddRecord.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnAddRecord, "btnAddRecord")
        Me.btnAddRecord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddRecord.Name = "btnAddRecord"
        Me.btnAddRecord.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnDisconnect, "btnDisconnect")
        Me.btnDisconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnConnect, "btnConnect")
        Me.btnConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnDeleteRecord
        '
        Me.btnDeleteRecord.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnDeleteRecord, "btnDeleteRecord")
        Me.btnDeleteRecord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteRecord.Name = "btnDeleteRecord"
        Me.btnDeleteRecord.UseVisualStyleBackColor = True
        '
        'Combo_IDs
        '
        Me.Combo_IDs.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.Combo_IDs, "Combo_IDs")
        Me.Combo_IDs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo_IDs.FormattingEnabled = True
        Me.Combo_IDs.Name = "Combo_IDs"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'txtPhoneNbre
        '
        resources.ApplyResources(Me.txtPhoneNbre, "txtPhoneNbre")
        Me.txtPhoneNbre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPhoneNbre.Name = "txtPhoneNbre"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.connectionOvalShape})
        Me.ShapeContainer1.TabStop = False
        '
        'connectionOvalShape
        '
        resources.ApplyResources(Me.connectionOvalShape, "connectionOvalShape")
        Me.connectionOvalShape.Name = "connectionOvalShape"
        '
        'grpConnection
        '
        resources.ApplyResources(Me.grpConnection, "grpConnection")
        Me.grpConnection.BackColor = System.Drawing.Color.LightSlateGray
        Me.grpConnection.Controls.Add(Me.btnRS232Check)
        Me.grpConnection.Controls.Add(Me.btnGSMCheck)
        Me.grpConnection.Controls.Add(Me.btnEthernetCheck)
        Me.grpConnection.Controls.Add(Me.btnUSBCheck)
        Me.grpConnection.Controls.Add(Me.btnLineModemCheck)
        Me.grpConnection.ForeColor = System.Drawing.Color.Black
        Me.grpConnection.Name = "grpConnection"
        Me.grpConnection.TabStop = False
        '
        'btnRS232Check
        '
        resources.ApplyResources(Me.btnRS232Check, "btnRS232Check")
        Me.btnRS232Check.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRS232Check.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRS232Check.Name = "btnRS232Check"
        Me.btnRS232Check.UseVisualStyleBackColor = True
        '
        'btnGSMCheck
        '
        resources.ApplyResources(Me.btnGSMCheck, "btnGSMCheck")
        Me.btnGSMCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGSMCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGSMCheck.Name = "btnGSMCheck"
        Me.btnGSMCheck.UseVisualStyleBackColor = True
        '
        'btnEthernetCheck
        '
        resources.ApplyResources(Me.btnEthernetCheck, "btnEthernetCheck")
        Me.btnEthernetCheck.Checked = True
        Me.btnEthernetCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEthernetCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEthernetCheck.Name = "btnEthernetCheck"
        Me.btnEthernetCheck.TabStop = True
        Me.btnEthernetCheck.UseVisualStyleBackColor = True
        '
        'btnUSBCheck
        '
        resources.ApplyResources(Me.btnUSBCheck, "btnUSBCheck")
        Me.btnUSBCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUSBCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUSBCheck.Name = "btnUSBCheck"
        Me.btnUSBCheck.UseVisualStyleBackColor = True
        '
        'btnLineModemCheck
        '
        resources.ApplyResources(Me.btnLineModemCheck, "btnLineModemCheck")
        Me.btnLineModemCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLineModemCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLineModemCheck.Name = "btnLineModemCheck"
        Me.btnLineModemCheck.UseVisualStyleBackColor = True
        '
        'FindPorts
        '
        Me.FindPorts.Enabled = True
        Me.FindPorts.Interval = 600
        '
        'COMModem_Line_GSM
        '
        Me.COMModem_Line_GSM.Interval = 150
        '
        'Serial_Port
        '
        Me.Serial_Port.BaudRate = 19200
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionToolStripMenuItem3, Me.LiftsToolStripMenuItem3, Me.ParametersToolStripMenuItem3})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ConnectionToolStripMenuItem3
        '
        resources.ApplyResources(Me.ConnectionToolStripMenuItem3, "ConnectionToolStripMenuItem3")
        Me.ConnectionToolStripMenuItem3.Name = "ConnectionToolStripMenuItem3"
        '
        'LiftsToolStripMenuItem3
        '
        Me.LiftsToolStripMenuItem3.Name = "LiftsToolStripMenuItem3"
        resources.ApplyResources(Me.LiftsToolStripMenuItem3, "LiftsToolStripMenuItem3")
        '
        'ParametersToolStripMenuItem3
        '
        Me.ParametersToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametersLift1ToolStripMenuItem2, Me.ParametersLift2ToolStripMenuItem2, Me.ParametersLift3ToolStripMenuItem2, Me.ParametersLift4ToolStripMenuItem2})
        Me.ParametersToolStripMenuItem3.Name = "ParametersToolStripMenuItem3"
        resources.ApplyResources(Me.ParametersToolStripMenuItem3, "ParametersToolStripMenuItem3")
        '
        'ParametersLift1ToolStripMenuItem2
        '
        Me.ParametersLift1ToolStripMenuItem2.Name = "ParametersLift1ToolStripMenuItem2"
        resources.ApplyResources(Me.ParametersLift1ToolStripMenuItem2, "ParametersLift1ToolStripMenuItem2")
        '
        'ParametersLift2ToolStripMenuItem2
        '
        Me.ParametersLift2ToolStripMenuItem2.Name = "ParametersLift2ToolStripMenuItem2"
        resources.ApplyResources(Me.ParametersLift2ToolStripMenuItem2, "ParametersLift2ToolStripMenuItem2")
        '
        'ParametersLift3ToolStripMenuItem2
        '
        Me.ParametersLift3ToolStripMenuItem2.Name = "ParametersLift3ToolStripMenuItem2"
        resources.ApplyResources(Me.ParametersLift3ToolStripMenuItem2, "ParametersLift3ToolStripMenuItem2")
        '
        'ParametersLift4ToolStripMenuItem2
        '
        Me.ParametersLift4ToolStripMenuItem2.Name = "ParametersLift4ToolStripMenuItem2"
        resources.ApplyResources(Me.ParametersLift4ToolStripMenuItem2, "ParametersLift4ToolStripMenuItem2")
        '
        'ConnectionToolStripMenuItem
        '
        resources.ApplyResources(Me.ConnectionToolStripMenuItem, "ConnectionToolStripMenuItem")
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        '
        'LiftsToolStripMenuItem
        '
        Me.LiftsToolStripMenuItem.Name = "LiftsToolStripMenuItem"
        resources.ApplyResources(Me.LiftsToolStripMenuItem, "LiftsToolStripMenuItem")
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
        'Communication_Timer
        '
        Me.Communication_Timer.Interval = 130
        '
        'counter
        '
        Me.counter.BackColor = System.Drawing.Color.Transparent
        Me.counter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.counter, "counter")
        Me.counter.Name = "counter"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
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
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ConnectionToolStripMenuItem1
        '
        Me.ConnectionToolStripMenuItem1.Name = "ConnectionToolStripMenuItem1"
        resources.ApplyResources(Me.ConnectionToolStripMenuItem1, "ConnectionToolStripMenuItem1")
        '
        'LiftsToolStripMenuItem1
        '
        Me.LiftsToolStripMenuItem1.Name = "LiftsToolStripMenuItem1"
        resources.ApplyResources(Me.LiftsToolStripMenuItem1, "LiftsToolStripMenuItem1")
        '
        'ParametersToolStripMenuItem1
        '
        Me.ParametersToolStripMenuItem1.Name = "ParametersToolStripMenuItem1"
        resources.ApplyResources(Me.ParametersToolStripMenuItem1, "ParametersToolStripMenuItem1")
        '
        'ConnectionToolStripMenuItem2
        '
        resources.ApplyResources(Me.ConnectionToolStripMenuItem2, "ConnectionToolStripMenuItem2")
        Me.ConnectionToolStripMenuItem2.Name = "ConnectionToolStripMenuItem2"
        '
        'LiftsToolStripMenuItem2
        '
        Me.LiftsToolStripMenuItem2.Name = "LiftsToolStripMenuItem2"
        resources.ApplyResources(Me.LiftsToolStripMenuItem2, "LiftsToolStripMenuItem2")
        '
        'ParametersToolStripMenuItem2
        '
        Me.ParametersToolStripMenuItem2.Name = "ParametersToolStripMenuItem2"
        resources.ApplyResources(Me.ParametersToolStripMenuItem2, "ParametersToolStripMenuItem2")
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
        'ConnectionForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.counter)
        Me.Controls.Add(Me.grpAddData)
        Me.Controls.Add(Me.grpConnection)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ConnectionForm"
        Me.grpAddData.ResumeLayout(False)
        Me.grpAddData.PerformLayout()
        Me.grpConnection.ResumeLayout(False)
        Me.grpConnection.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpAddData As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddRecord As System.Windows.Forms.Button
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnDeleteRecord As System.Windows.Forms.Button
    Friend WithEvents Combo_IDs As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNbre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpConnection As System.Windows.Forms.GroupBox
    Friend WithEvents btnRS232Check As System.Windows.Forms.RadioButton
End Class
