' Declares the controls a Windows Forms form keeps as fields: two groups of Parameters and View
' Faults menu items with one child per lift 1 to 4, a connection item, a status strip with two
' labels, panels with arrow and floor-number user controls for lifts 2 to 4, and four I/O view
' controls. Each is declared Friend WithEvents, so other code in the assembly can reach it and
' methods can bind to its events with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SCADA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Within the suffix-1 group, the lift-1 fault item is the only child without the suffix, and
    ''' the suffixed lift-1 fault name belongs to the other group, so match handlers to items by
    ''' exact name.
    ''' </summary>
    Friend WithEvents ParametersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches every Handles-bound handler from the
    ''' old object and attaches it to the new one.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametersLift4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewFaultsLift4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The arrow and floor-number controls pair with a lift by their numeric suffix, which also
    ''' matches the panel number.
    ''' </summary>
    Friend WithEvents UC_Arrow2 As UC_Arrow
    Friend WithEvents UC_FloorNo2 As UC_FloorNo
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UC_Arrow4 As UC_Arrow
    Friend WithEvents UC_FloorNo4 As UC_FloorNo
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UC_Arrow3 As UC_Arrow
    Friend WithEvents UC_FloorNo3 As UC_FloorNo
    ''' <summary>
    ''' The four I/O views use the same suffix numbering, 1 to 4, as the per-lift menu items.
    ''' </summary>
    Friend WithEvents UC_IOView_IST1 As UC_IOView_IST
    Friend WithEvents UC_IOView_IST2 As UC_IOView_IST
    Friend WithEvents UC_IOView_IST3 As UC_IOView_IST
    Friend WithEvents UC_IOView_IST4 As UC_IOView_IST

End Class
