<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Records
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Records))
        Me.Description_Text = New System.Windows.Forms.TextBox
        Me.HUB_ID_Text = New System.Windows.Forms.TextBox
        Me.Description = New System.Windows.Forms.Label
        Me.HUB_ID = New System.Windows.Forms.Label
        Me.Addbtn = New System.Windows.Forms.Button
        Me.Cancelbtn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Description_Text
        '
        Me.Description_Text.Location = New System.Drawing.Point(155, 78)
        Me.Description_Text.MaxLength = 60
        Me.Description_Text.Name = "Description_Text"
        Me.Description_Text.Size = New System.Drawing.Size(201, 20)
        Me.Description_Text.TabIndex = 9
        '
        'HUB_ID_Text
        '
        Me.HUB_ID_Text.Location = New System.Drawing.Point(155, 37)
        Me.HUB_ID_Text.MaxLength = 6
        Me.HUB_ID_Text.Name = "HUB_ID_Text"
        Me.HUB_ID_Text.Size = New System.Drawing.Size(201, 20)
        Me.HUB_ID_Text.TabIndex = 8
        '
        'Description
        '
        Me.Description.AutoSize = True
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.Location = New System.Drawing.Point(35, 81)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(94, 18)
        Me.Description.TabIndex = 7
        Me.Description.Text = "Description"
        '
        'HUB_ID
        '
        Me.HUB_ID.AutoSize = True
        Me.HUB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HUB_ID.Location = New System.Drawing.Point(35, 44)
        Me.HUB_ID.Name = "HUB_ID"
        Me.HUB_ID.Size = New System.Drawing.Size(64, 18)
        Me.HUB_ID.TabIndex = 6
        Me.HUB_ID.Text = "HUB ID"
        '
        'Addbtn
        '
        Me.Addbtn.BackColor = System.Drawing.Color.Transparent
        Me.Addbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Addbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Addbtn.Location = New System.Drawing.Point(53, 146)
        Me.Addbtn.Name = "Addbtn"
        Me.Addbtn.Size = New System.Drawing.Size(114, 23)
        Me.Addbtn.TabIndex = 10
        Me.Addbtn.Text = "Add"
        Me.Addbtn.UseVisualStyleBackColor = False
        '
        'Cancelbtn
        '
        Me.Cancelbtn.BackColor = System.Drawing.Color.Transparent
        Me.Cancelbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancelbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelbtn.Location = New System.Drawing.Point(226, 146)
        Me.Cancelbtn.Name = "Cancelbtn"
        Me.Cancelbtn.Size = New System.Drawing.Size(114, 23)
        Me.Cancelbtn.TabIndex = 11
        Me.Cancelbtn.Text = "Cancel"
        Me.Cancelbtn.UseVisualStyleBackColor = False
        '
        'Records
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(392, 203)
        Me.Controls.Add(Me.Cancelbtn)
        Me.Controls.Add(Me.Addbtn)
        Me.Controls.Add(Me.Description_Text)
        Me.Controls.Add(Me.HUB_ID_Text)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.HUB_ID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Records"
        Me.Opacity = 0.9
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Records"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Description_Text As System.Windows.Forms.TextBox
    Friend WithEvents HUB_ID_Text As System.Windows.Forms.TextBox
    Friend WithEvents Description As System.Windows.Forms.Label
    Friend WithEvents HUB_ID As System.Windows.Forms.Label
    Friend WithEvents Addbtn As System.Windows.Forms.Button
    Friend WithEvents Cancelbtn As System.Windows.Forms.Button
End Class
