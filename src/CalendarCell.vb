''' <summary>
''' Grid cell holding the lift clock's date and time, edited with a DateTimePicker.
''' </summary>
Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' "g" shows the stored Date as the culture's short date plus short time. The editor instead
    ''' shows a 24-hour HH:mm, so the two texts can differ in hour style.
    ''' </summary>
    Public Sub New()
        Style.Format = "g"
    End Sub

    ''' <summary>
    ''' When editing starts, the grid creates or reuses a control of this type.
    ''' InitializeEditingControl below depends on that when it casts DataGridView.EditingControl.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    ''' <summary>
    ''' Text coming back from the editor is parsed into a Date before it is stored in the cell.
    ''' </summary>
    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(Date)
        End Get
    End Property

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' Mono's text-box cell puts its own TextBox in place of this cell's control here.
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
        ' A new row or any non-Date Value (Nothing, DBNull, a string) opens the picker at the
        ' current time. A non-Date value would otherwise make CDate fail.
        If TypeOf Value Is Date Then ctl.Value = CDate(Value) Else ctl.Value = Date.Now
    End Sub
End Class

Public Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    Private grid As DataGridView
    Private changed As Boolean
    Private row As Integer

    Public Sub New()
        Format = DateTimePickerFormat.Custom
        ' The pattern has no seconds field. Seconds already in Value (for example from Date.Now)
        ' are kept but cannot be edited.
        CustomFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " HH:mm"
    End Sub

    ''' <summary>
    ''' Order matters here. First the control is flagged as changed for the grid to read through
    ''' EditingControlValueChanged. Then the grid is told the current cell is dirty; without this it
    ''' would not treat the edit as pending. The grid check covers value changes made before the
    ''' grid is attached.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        changed = True
        If grid IsNot Nothing Then grid.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' "g" drops seconds. A picked 14:05:37 comes back as the short date with 14:05, so the
            ' Date committed to the cell has zero seconds.
            Return Value.ToString("g")
        End Get
        Set(ByVal value As Object)
            Dim d As Date
            ' Text that does not parse is ignored: the picker keeps its value and nothing is
            ' thrown.
            If Date.TryParse(Convert.ToString(value), d) Then Me.Value = d
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = dataGridViewCellStyle.Font
        CalendarForeColor = dataGridViewCellStyle.ForeColor
        CalendarMonthBackground = dataGridViewCellStyle.BackColor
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
        ' Masking with KeyCode strips Shift, Ctrl and Alt, so Shift+Left is kept by the picker
        ' too. Navigation keys move between the picker's date fields. Any other key goes to the
        ' grid whenever the grid wants it.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    ''' <summary>
    ''' selectAll is ignored; the picker has no text selection to set.
    ''' </summary>
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' Mono's grid keeps the focus and acts on the arrow keys it passes on as well: the editor takes it.
        Focus()
    End Sub

    ''' <summary>
    ''' False: the grid leaves the picker where it is when the value changes.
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
