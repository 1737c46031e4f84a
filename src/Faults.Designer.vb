<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Faults
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Faults))
        Me.SaveFaultsbtn = New System.Windows.Forms.Button
        Me.EraseFaultsbtn = New System.Windows.Forms.Button
        Me.FaultsDGV = New System.Windows.Forms.DataGridView
        Me.Fault_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fault_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Floor_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.FaultsDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveFaultsbtn
        '
        Me.SaveFaultsbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveFaultsbtn.Location = New System.Drawing.Point(24, 417)
        Me.SaveFaultsbtn.Name = "SaveFaultsbtn"
        Me.SaveFaultsbtn.Size = New System.Drawing.Size(95, 25)
        Me.SaveFaultsbtn.TabIndex = 0
        Me.SaveFaultsbtn.Text = "Save Faults"
        Me.SaveFaultsbtn.UseVisualStyleBackColor = True
        '
        'EraseFaultsbtn
        '
        Me.EraseFaultsbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EraseFaultsbtn.Location = New System.Drawing.Point(183, 417)
        Me.EraseFaultsbtn.Name = "EraseFaultsbtn"
        Me.EraseFaultsbtn.Size = New System.Drawing.Size(95, 25)
        Me.EraseFaultsbtn.TabIndex = 1
        Me.EraseFaultsbtn.Text = "Erase Faults"
        Me.EraseFaultsbtn.UseVisualStyleBackColor = True
        '
        'FaultsDGV
        '
        Me.FaultsDGV.AllowUserToAddRows = False
        Me.FaultsDGV.AllowUserToDeleteRows = False
        Me.FaultsDGV.AllowUserToResizeColumns = False
        Me.FaultsDGV.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FaultsDGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.FaultsDGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.FaultsDGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FaultsDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FaultsDGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fault_No, Me.Fault_Name, Me.Floor_No, Me.DateTime})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FaultsDGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.FaultsDGV.Location = New System.Drawing.Point(0, 0)
        Me.FaultsDGV.MultiSelect = False
        Me.FaultsDGV.Name = "FaultsDGV"
        Me.FaultsDGV.ReadOnly = True
        Me.FaultsDGV.RowHeadersVisible = False
        Me.FaultsDGV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.FaultsDGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FaultsDGV.ShowCellErrors = False
        Me.FaultsDGV.ShowCellToolTips = False
        Me.FaultsDGV.Size = New System.Drawing.Size(464, 411)
        Me.FaultsDGV.TabIndex = 3
        '
        'Fault_No
        '
        Me.Fault_No.HeaderText = "Fault No"
        Me.Fault_No.Name = "Fault_No"
        Me.Fault_No.ReadOnly = True
        Me.Fault_No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fault_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Fault_No.Width = 40
        '
        'Fault_Name
        '
        Me.Fault_Name.HeaderText = "Fault Message"
        Me.Fault_Name.Name = "Fault_Name"
        Me.Fault_Name.ReadOnly = True
        Me.Fault_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fault_Name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Fault_Name.Width = 150
        '
        'Floor_No
        '
        Me.Floor_No.HeaderText = "Floor No"
        Me.Floor_No.Name = "Floor_No"
        Me.Floor_No.ReadOnly = True
        Me.Floor_No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Floor_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Floor_No.Width = 40
        '
        'DateTime
        '
        DataGridViewCellStyle3.Format = "F"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DateTime.DefaultCellStyle = DataGridViewCellStyle3
        Me.DateTime.HeaderText = "Date & Time"
        Me.DateTime.Name = "DateTime"
        Me.DateTime.ReadOnly = True
        Me.DateTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DateTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DateTime.Width = 230
        '
        'SaveFileDialog1
        '
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Fault No"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Fault Message"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Floor No"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "F"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Date & Time"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 110
        '
        'Faults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(291, 442)
        Me.Controls.Add(Me.FaultsDGV)
        Me.Controls.Add(Me.EraseFaultsbtn)
        Me.Controls.Add(Me.SaveFaultsbtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Faults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faults"
        CType(Me.FaultsDGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveFaultsbtn As System.Windows.Forms.Button
    Friend WithEvents EraseFaultsbtn As System.Windows.Forms.Button
    Friend WithEvents FaultsDGV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fault_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fault_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Floor_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
