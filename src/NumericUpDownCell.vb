''' <summary>
''' Grid cell of the parameter tables edited with a NumericUpDown that uses the cell's increment,
''' decimal places, minimum and maximum. The committed value is a Decimal.
''' </summary>
Public Class NumericUpDownCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' These defaults give step 1, no decimals and range 0 to 100. The parameterless constructor
    ''' keeps them.
    ''' </summary>
    Public Increment As Decimal = 1
    Public DecimalPlaces As Integer
    Public Minimum As Decimal
    Public Maximum As Decimal = 100

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The values land in fields that InitializeEditingControl copies into the editor each time
    ''' editing starts.
    ''' </summary>
    Public Sub New(ByVal increment As Decimal, ByVal decimalPlaces As Integer, ByVal minimum As Decimal, ByVal maximum As Decimal)
        Me.Increment = increment
        Me.DecimalPlaces = decimalPlaces
        Me.Minimum = minimum
        Me.Maximum = maximum
    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(NumericUpDownEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(Decimal)
        End Get
    End Property

    ''' <summary>
    ''' The base Clone creates a fresh cell through the parameterless constructor and copies only
    ''' the base properties. Without the copies below, rows built from a template cell would fall
    ''' back to the 0 to 100 defaults.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim cell As NumericUpDownCell = CType(MyBase.Clone(), NumericUpDownCell)
        cell.Increment = Increment
        cell.DecimalPlaces = DecimalPlaces
        cell.Minimum = Minimum
        cell.Maximum = Maximum
        Return cell
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Mono's text-box cell puts its own TextBox in place of this cell's control here.
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim ctl As NumericUpDownEditingControl = CType(DataGridView.EditingControl, NumericUpDownEditingControl)
        ' Increment, DecimalPlaces and the range are set before Value. This matters because
        ' NumericUpDown throws when Value is set outside Minimum..Maximum.
        ctl.Increment = Increment
        ctl.DecimalPlaces = DecimalPlaces
        ctl.Minimum = Minimum
        ctl.Maximum = Maximum
        Dim v As Decimal
        ' Nothing, DBNull or text that is not a number all start the editor at Minimum. For
        ' example, Value "abc" gives Minimum.
        If Not Decimal.TryParse(Convert.ToString(Value), v) Then v = Minimum
        ' Clamping keeps a stored value outside the current range from throwing. For example, 150
        ' with range 0 to 100 opens at 100, and -3 opens at 0.
        ctl.Value = Math.Max(Minimum, Math.Min(Maximum, v))
    End Sub
End Class

Public Class NumericUpDownEditingControl
    Inherits NumericUpDown
    Implements IDataGridViewEditingControl

    Private grid As DataGridView
    Private changed As Boolean
    Private row As Integer

    ''' <summary>
    ''' Same order as in the calendar editor: flag the change first, then mark the grid's current
    ''' cell dirty so the edit counts as pending.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
        changed = True
        If grid IsNot Nothing Then grid.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(e)
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The text uses Decimal's own digits in the current culture, not DecimalPlaces. The
            ' grid parses it back into the cell's Decimal value.
            Return Value.ToString()
        End Get
        Set(ByVal value As Object)
            Dim v As Decimal
            ' As in InitializeEditingControl, parsed values are clamped into the range. Text that
            ' does not parse leaves the value as it was.
            If Decimal.TryParse(Convert.ToString(value), v) Then Me.Value = Math.Max(Minimum, Math.Min(Maximum, v))
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = dataGridViewCellStyle.Font
        ForeColor = dataGridViewCellStyle.ForeColor
        BackColor = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return row
        End Get
        Set(ByVal value As Integer)
            row = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Up and Down stay with the control so they step the value by Increment instead of moving
        ' the grid's row. Modifiers are masked off first, as in the calendar editor.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' Mono's grid keeps the focus and acts on the arrow keys it passes on as well: the editor takes it.
        Focus()
        ' Selecting the whole text makes the first typed digit replace the old value instead of
        ' being inserted into it.
        If selectAll Then [Select](0, Text.Length)
    End Sub

    ''' <summary>
    ''' False: a value change never moves the control within the grid.
    ''' </summary>
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return grid
        End Get
        Set(ByVal value As DataGridView)
            grid = value
        End Set
    End Property

    ''' <summary>
    ''' The grid reads this to learn whether an edit happened and resets it after committing.
    ''' </summary>
    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return changed
        End Get
        Set(ByVal value As Boolean)
            changed = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property
End Class
