Partial Class Parameters
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parameters))
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Updatebtn = New System.Windows.Forms.Button()
        Me.FactorySettingsbtn = New System.Windows.Forms.Button()
        Me.Loadbtn = New System.Windows.Forms.Button()
        Me.Savebtn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiftsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SCADAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametersLift4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Undobtn = New System.Windows.Forms.Button()
        Me.TabControl_Parameters = New System.Windows.Forms.TabControl()
        Me.TabPage_Door = New System.Windows.Forms.TabPage()
        Me.DGV_0 = New System.Windows.Forms.DataGridView()
        Me.TabPage_Drive = New System.Windows.Forms.TabPage()
        Me.DGV_1 = New System.Windows.Forms.DataGridView()
        Me.TabPage_Site = New System.Windows.Forms.TabPage()
        Me.DGV_2 = New System.Windows.Forms.DataGridView()
        Me.TabPage_General = New System.Windows.Forms.TabPage()
        Me.DGV_3 = New System.Windows.Forms.DataGridView()
        Me.TabPage_DAP = New System.Windows.Forms.TabPage()
        Me.DGV_FloorPos = New System.Windows.Forms.DataGridView()
        Me.DGV_DAP = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_4 = New System.Windows.Forms.DataGridView()
        Me.TabPage_Connection = New System.Windows.Forms.TabPage()
        Me.DGV_5 = New System.Windows.Forms.DataGridView()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.myBoardAddress = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl_Parameters.SuspendLayout()
        Me.TabPage_Door.SuspendLayout()
        CType(Me.DGV_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Drive.SuspendLayout()
        CType(Me.DGV_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Site.SuspendLayout()
        CType(Me.DGV_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_General.SuspendLayout()
        CType(Me.DGV_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_DAP.SuspendLayout()
        CType(Me.DGV_FloorPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_DAP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Connection.SuspendLayout()
        CType(Me.DGV_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myBoardAddress.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Updatebtn
        '
        Me.Updatebtn.AccessibleRole = System.Windows.Forms.AccessibleRole.Chart
        Me.Updatebtn.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Updatebtn, "Updatebtn")
        Me.Updatebtn.ForeColor = System.Drawing.Color.Black
        Me.Updatebtn.Name = "Updatebtn"
        Me.Updatebtn.UseVisualStyleBackColor = True
        '
        'FactorySettingsbtn
        '
        Me.FactorySettingsbtn.AccessibleRole = System.Windows.Forms.AccessibleRole.Chart
        Me.FactorySettingsbtn.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.FactorySettingsbtn, "FactorySettingsbtn")
        Me.FactorySettingsbtn.ForeColor = System.Drawing.Color.Black
        Me.FactorySettingsbtn.Name = "FactorySettingsbtn"
        Me.FactorySettingsbtn.UseVisualStyleBackColor = True
        '
        'Loadbtn
        '
        Me.Loadbtn.AccessibleRole = System.Windows.Forms.AccessibleRole.Chart
        Me.Loadbtn.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Loadbtn, "Loadbtn")
        Me.Loadbtn.ForeColor = System.Drawing.Color.Black
        Me.Loadbtn.Name = "Loadbtn"
        Me.Loadbtn.UseVisualStyleBackColor = True
        '
        'Savebtn
        '
        Me.Savebtn.AccessibleRole = System.Windows.Forms.AccessibleRole.Chart
        Me.Savebtn.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Savebtn, "Savebtn")
        Me.Savebtn.ForeColor = System.Drawing.Color.Black
        Me.Savebtn.Name = "Savebtn"
        Me.Savebtn.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionToolStripMenuItem1, Me.LiftsToolStripMenuItem, Me.ParametersToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ConnectionToolStripMenuItem1
        '
        Me.ConnectionToolStripMenuItem1.Name = "ConnectionToolStripMenuItem1"
        resources.ApplyResources(Me.ConnectionToolStripMenuItem1, "ConnectionToolStripMenuItem1")
        '
        'LiftsToolStripMenuItem
        '
        Me.LiftsToolStripMenuItem.Name = "LiftsToolStripMenuItem"
        resources.ApplyResources(Me.LiftsToolStripMenuItem, "LiftsToolStripMenuItem")
        '
        'ParametersToolStripMenuItem1
        '
        Me.ParametersToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametersLift1ToolStripMenuItem1, Me.ParametersLift2ToolStripMenuItem1, Me.ParametersLift3ToolStripMenuItem1, Me.ParametersLift4ToolStripMenuItem1})
        resources.ApplyResources(Me.ParametersToolStripMenuItem1, "ParametersToolStripMenuItem1")
        Me.ParametersToolStripMenuItem1.Name = "ParametersToolStripMenuItem1"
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
        'ConnectionToolStripMenuItem
        '
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        resources.ApplyResources(Me.ConnectionToolStripMenuItem, "ConnectionToolStripMenuItem")
        '
        'SCADAToolStripMenuItem
        '
        Me.SCADAToolStripMenuItem.Name = "SCADAToolStripMenuItem"
        resources.ApplyResources(Me.SCADAToolStripMenuItem, "SCADAToolStripMenuItem")
        '
        'ParametersToolStripMenuItem
        '
        Me.ParametersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametersLift1ToolStripMenuItem, Me.ParametersLift2ToolStripMenuItem, Me.ParametersLift3ToolStripMenuItem, Me.ParametersLift4ToolStripMenuItem})
        resources.ApplyResources(Me.ParametersToolStripMenuItem, "ParametersToolStripMenuItem")
        Me.ParametersToolStripMenuItem.Name = "ParametersToolStripMenuItem"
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
        'Undobtn
        '
        Me.Undobtn.AccessibleRole = System.Windows.Forms.AccessibleRole.Chart
        Me.Undobtn.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Undobtn, "Undobtn")
        Me.Undobtn.ForeColor = System.Drawing.Color.Black
        Me.Undobtn.Name = "Undobtn"
        Me.Undobtn.UseVisualStyleBackColor = True
        '
        'TabControl_Parameters
        '
        resources.ApplyResources(Me.TabControl_Parameters, "TabControl_Parameters")
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_Door)
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_Drive)
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_Site)
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_General)
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_DAP)
        Me.TabControl_Parameters.Controls.Add(Me.TabPage_Connection)
        Me.TabControl_Parameters.Name = "TabControl_Parameters"
        Me.TabControl_Parameters.SelectedIndex = 0
        '
        'TabPage_Door
        '
        Me.TabPage_Door.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_Door.Controls.Add(Me.DGV_0)
        resources.ApplyResources(Me.TabPage_Door, "TabPage_Door")
        Me.TabPage_Door.Name = "TabPage_Door"
        Me.TabPage_Door.UseVisualStyleBackColor = True
        '
        'DGV_0
        '
        Me.DGV_0.AllowUserToAddRows = False
        Me.DGV_0.AllowUserToDeleteRows = False
        Me.DGV_0.AllowUserToResizeColumns = False
        Me.DGV_0.AllowUserToResizeRows = False
        Me.DGV_0.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.DGV_0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_0.DefaultCellStyle = DataGridViewCellStyle48
        Me.DGV_0.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_0.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_0, "DGV_0")
        Me.DGV_0.MultiSelect = False
        Me.DGV_0.Name = "DGV_0"
        Me.DGV_0.RowHeadersVisible = False
        Me.DGV_0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_0.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_0.ShowCellErrors = False
        Me.DGV_0.ShowEditingIcon = False
        Me.DGV_0.ShowRowErrors = False
        '
        'TabPage_Drive
        '
        Me.TabPage_Drive.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_Drive.Controls.Add(Me.DGV_1)
        resources.ApplyResources(Me.TabPage_Drive, "TabPage_Drive")
        Me.TabPage_Drive.Name = "TabPage_Drive"
        Me.TabPage_Drive.UseVisualStyleBackColor = True
        '
        'DGV_1
        '
        Me.DGV_1.AllowUserToAddRows = False
        Me.DGV_1.AllowUserToDeleteRows = False
        Me.DGV_1.AllowUserToResizeColumns = False
        Me.DGV_1.AllowUserToResizeRows = False
        Me.DGV_1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.DGV_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_1.DefaultCellStyle = DataGridViewCellStyle50
        Me.DGV_1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_1.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_1, "DGV_1")
        Me.DGV_1.MultiSelect = False
        Me.DGV_1.Name = "DGV_1"
        Me.DGV_1.RowHeadersVisible = False
        Me.DGV_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_1.ShowCellErrors = False
        Me.DGV_1.ShowEditingIcon = False
        Me.DGV_1.ShowRowErrors = False
        '
        'TabPage_Site
        '
        Me.TabPage_Site.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_Site.Controls.Add(Me.DGV_2)
        resources.ApplyResources(Me.TabPage_Site, "TabPage_Site")
        Me.TabPage_Site.Name = "TabPage_Site"
        Me.TabPage_Site.UseVisualStyleBackColor = True
        '
        'DGV_2
        '
        Me.DGV_2.AllowUserToAddRows = False
        Me.DGV_2.AllowUserToDeleteRows = False
        Me.DGV_2.AllowUserToResizeColumns = False
        Me.DGV_2.AllowUserToResizeRows = False
        Me.DGV_2.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.DGV_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_2.DefaultCellStyle = DataGridViewCellStyle52
        Me.DGV_2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_2.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_2, "DGV_2")
        Me.DGV_2.MultiSelect = False
        Me.DGV_2.Name = "DGV_2"
        Me.DGV_2.RowHeadersVisible = False
        Me.DGV_2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_2.ShowCellErrors = False
        Me.DGV_2.ShowEditingIcon = False
        Me.DGV_2.ShowRowErrors = False
        '
        'TabPage_General
        '
        Me.TabPage_General.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_General.Controls.Add(Me.DGV_3)
        resources.ApplyResources(Me.TabPage_General, "TabPage_General")
        Me.TabPage_General.Name = "TabPage_General"
        Me.TabPage_General.UseVisualStyleBackColor = True
        '
        'DGV_3
        '
        Me.DGV_3.AllowUserToAddRows = False
        Me.DGV_3.AllowUserToDeleteRows = False
        Me.DGV_3.AllowUserToResizeColumns = False
        Me.DGV_3.AllowUserToResizeRows = False
        Me.DGV_3.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.DGV_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_3.DefaultCellStyle = DataGridViewCellStyle54
        Me.DGV_3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_3.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_3, "DGV_3")
        Me.DGV_3.MultiSelect = False
        Me.DGV_3.Name = "DGV_3"
        Me.DGV_3.RowHeadersVisible = False
        Me.DGV_3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_3.ShowCellErrors = False
        Me.DGV_3.ShowEditingIcon = False
        Me.DGV_3.ShowRowErrors = False
        '
        'TabPage_DAP
        '
        Me.TabPage_DAP.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_DAP.Controls.Add(Me.DGV_FloorPos)
        Me.TabPage_DAP.Controls.Add(Me.DGV_DAP)
        Me.TabPage_DAP.Controls.Add(Me.DGV_4)
        resources.ApplyResources(Me.TabPage_DAP, "TabPage_DAP")
        Me.TabPage_DAP.Name = "TabPage_DAP"
        Me.TabPage_DAP.UseVisualStyleBackColor = True
        '
        'DGV_FloorPos
        '
        Me.DGV_FloorPos.AllowUserToAddRows = False
        Me.DGV_FloorPos.AllowUserToDeleteRows = False
        Me.DGV_FloorPos.AllowUserToResizeColumns = False
        Me.DGV_FloorPos.AllowUserToResizeRows = False
        Me.DGV_FloorPos.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV_FloorPos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_FloorPos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.DGV_FloorPos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_FloorPos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn9})
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_FloorPos.DefaultCellStyle = DataGridViewCellStyle55
        Me.DGV_FloorPos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_FloorPos.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_FloorPos, "DGV_FloorPos")
        Me.DGV_FloorPos.MultiSelect = False
        Me.DGV_FloorPos.Name = "DGV_FloorPos"
        Me.DGV_FloorPos.RowHeadersVisible = False
        Me.DGV_FloorPos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_FloorPos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_FloorPos.ShowCellErrors = False
        Me.DGV_FloorPos.ShowEditingIcon = False
        Me.DGV_FloorPos.ShowRowErrors = False
        '
        'DGV_DAP
        '
        Me.DGV_DAP.AllowUserToAddRows = False
        Me.DGV_DAP.AllowUserToDeleteRows = False
        Me.DGV_DAP.AllowUserToResizeColumns = False
        Me.DGV_DAP.AllowUserToResizeRows = False
        Me.DGV_DAP.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV_DAP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_DAP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_DAP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_DAP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_DAP.DefaultCellStyle = DataGridViewCellStyle31
        Me.DGV_DAP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_DAP.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_DAP, "DGV_DAP")
        Me.DGV_DAP.MultiSelect = False
        Me.DGV_DAP.Name = "DGV_DAP"
        Me.DGV_DAP.ReadOnly = True
        Me.DGV_DAP.RowHeadersVisible = False
        Me.DGV_DAP.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_DAP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_DAP.ShowCellErrors = False
        Me.DGV_DAP.ShowEditingIcon = False
        Me.DGV_DAP.ShowRowErrors = False
        '
        'Column1
        '
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'DGV_4
        '
        Me.DGV_4.AllowUserToAddRows = False
        Me.DGV_4.AllowUserToDeleteRows = False
        Me.DGV_4.AllowUserToResizeColumns = False
        Me.DGV_4.AllowUserToResizeRows = False
        Me.DGV_4.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGV_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_4.DefaultCellStyle = DataGridViewCellStyle34
        Me.DGV_4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_4.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_4, "DGV_4")
        Me.DGV_4.MultiSelect = False
        Me.DGV_4.Name = "DGV_4"
        Me.DGV_4.RowHeadersVisible = False
        Me.DGV_4.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_4.ShowCellErrors = False
        Me.DGV_4.ShowEditingIcon = False
        Me.DGV_4.ShowRowErrors = False
        '
        'TabPage_Connection
        '
        Me.TabPage_Connection.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage_Connection.Controls.Add(Me.DGV_5)
        resources.ApplyResources(Me.TabPage_Connection, "TabPage_Connection")
        Me.TabPage_Connection.Name = "TabPage_Connection"
        Me.TabPage_Connection.UseVisualStyleBackColor = True
        '
        'DGV_5
        '
        Me.DGV_5.AllowUserToAddRows = False
        Me.DGV_5.AllowUserToDeleteRows = False
        Me.DGV_5.AllowUserToResizeColumns = False
        Me.DGV_5.AllowUserToResizeRows = False
        Me.DGV_5.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.ButtonShadow
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGV_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_5.DefaultCellStyle = DataGridViewCellStyle36
        Me.DGV_5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV_5.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.DGV_5, "DGV_5")
        Me.DGV_5.MultiSelect = False
        Me.DGV_5.Name = "DGV_5"
        Me.DGV_5.RowHeadersVisible = False
        Me.DGV_5.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV_5.ShowCellErrors = False
        Me.DGV_5.ShowEditingIcon = False
        Me.DGV_5.ShowRowErrors = False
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
        'myBoardAddress
        '
        resources.ApplyResources(Me.myBoardAddress, "myBoardAddress")
        Me.myBoardAddress.BackColor = System.Drawing.Color.LightSlateGray
        Me.myBoardAddress.Controls.Add(Me.Undobtn)
        Me.myBoardAddress.Controls.Add(Me.TabControl_Parameters)
        Me.myBoardAddress.Controls.Add(Me.Updatebtn)
        Me.myBoardAddress.Controls.Add(Me.Savebtn)
        Me.myBoardAddress.Controls.Add(Me.FactorySettingsbtn)
        Me.myBoardAddress.Controls.Add(Me.Loadbtn)
        Me.myBoardAddress.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.myBoardAddress.Name = "myBoardAddress"
        Me.myBoardAddress.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        '
        'DataGridViewTextBoxColumn1
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn9
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'Parameters
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.myBoardAddress)
        Me.Name = "Parameters"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl_Parameters.ResumeLayout(False)
        Me.TabPage_Door.ResumeLayout(False)
        CType(Me.DGV_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Drive.ResumeLayout(False)
        CType(Me.DGV_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Site.ResumeLayout(False)
        CType(Me.DGV_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_General.ResumeLayout(False)
        CType(Me.DGV_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_DAP.ResumeLayout(False)
        CType(Me.DGV_FloorPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_DAP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Connection.ResumeLayout(False)
        CType(Me.DGV_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myBoardAddress.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
