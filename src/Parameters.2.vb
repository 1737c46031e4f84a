' Builds the per-instance state for a Windows Forms dialog: a large set of ready-made DataGridView
' cells (combo box, calendar, button and numeric up/down), plus a few flags, indexes and small
' byte buffers. Every cell object is created by a field initializer, so all of them exist before
' the constructor calls InitializeComponent. None of them is placed in a grid here. Construction
' and teardown follow the designer pattern: the constructor builds the designer controls, and
' Dispose releases the designer's component container before handing off to the base Form.
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
#Region "PARAMETERS"
Partial Public Class Parameters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB runs the field initializers below after the implicit base Form constructor and before
    ''' this body. So every cell, the picker and the byte arrays already exist when
    ''' InitializeComponent runs, and code added after that call can rely on both the fields and the
    ''' designer controls.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Seventeen bytes fixed at construction, mixing hex literals with constant arithmetic. Every
    ''' element, including the computed ones, has to evaluate to 0–255, or the Byte array
    ''' initializer is rejected at compile time.
    ''' </summary>
    Private lockByte() As Byte = {&HAA, 85, 15, &HFF, &H9B, &HAA, 85, &HF0, _
                            &HC, 8 * 7, 10 + 161, 15, 85, 65, 90, 15 + 76, 10 * 9 + 2}

    ''' <summary>
    ''' Declared without a type, so these two index fields, like correct and conCorrect below, get
    ''' their type from the project's Option Infer and Option Strict settings. Both indexes start at
    ''' 0 and both flags start True for each new form.
    ''' </summary>
    Public indexPTS = 0
    Public indexCPTS = 0
    ''' <summary>
    ''' In VB the number is the upper index, so minute and second are each four-element Byte arrays
    ''' (indexes 0 to 3), zero-filled on creation. As Byte applies to both names in the list.
    ''' </summary>
    Dim minute(3), second(3) As Byte
    Dim correct = True
    Dim conCorrect = True
    ''' <summary>
    ''' Created with the form but not parented to any container by this constructor, so it stays
    ''' hidden until something adds it to a Controls collection.
    ''' </summary>
    Dim myDateTimePicker As New DateTimePicker
    ''' <summary>
    ''' Public and True by default, so code outside the form can read or clear it before or after
    ''' showing the form.
    ''' </summary>
    Public canSelectFirstCell As Boolean = True
    ''' <summary>
    ''' Forty-four combo box cells, each a distinct instance created with default settings and an
    ''' empty item list. Whatever fills their items or data source works on that one instance only.
    ''' </summary>
    Private combocell1 As New DataGridViewComboBoxCell()
    Private combocell2 As New DataGridViewComboBoxCell()
    Private combocell3 As New DataGridViewComboBoxCell()
    Private combocell4 As New DataGridViewComboBoxCell()
    Private combocell5 As New DataGridViewComboBoxCell()
    Private combocell6 As New DataGridViewComboBoxCell()
    Private combocell7 As New DataGridViewComboBoxCell()
    Private combocell8 As New DataGridViewComboBoxCell()
    Private combocell9 As New DataGridViewComboBoxCell()
    Private combocell10 As New DataGridViewComboBoxCell()
    Private combocell11 As New DataGridViewComboBoxCell()
    Private combocell12 As New DataGridViewComboBoxCell()
    Private combocell13 As New DataGridViewComboBoxCell()
    Private combocell14 As New DataGridViewComboBoxCell()
    Private combocell15 As New DataGridViewComboBoxCell()
    Private combocell16 As New DataGridViewComboBoxCell()
    Private combocell17 As New DataGridViewComboBoxCell()
    Private combocell18 As New DataGridViewComboBoxCell()
    Private combocell19 As New DataGridViewComboBoxCell()
    Private combocell20 As New DataGridViewComboBoxCell()
    Private combocell21 As New DataGridViewComboBoxCell()
    Private combocell22 As New DataGridViewComboBoxCell()
    Private combocell23 As New DataGridViewComboBoxCell()
    Private combocell24 As New DataGridViewComboBoxCell()
    Private combocell25 As New DataGridViewComboBoxCell()
    Private combocell26 As New DataGridViewComboBoxCell()
    Private combocell27 As New DataGridViewComboBoxCell()
    Private combocell28 As New DataGridViewComboBoxCell()
    Private combocell29 As New DataGridViewComboBoxCell()
    Private combocell30 As New DataGridViewComboBoxCell()
    Private combocell31 As New DataGridViewComboBoxCell()
    Private combocell32 As New DataGridViewComboBoxCell()
    Private combocell33 As New DataGridViewComboBoxCell()
    Private combocell34 As New DataGridViewComboBoxCell()
    Private combocell35 As New DataGridViewComboBoxCell()
    Private combocell36 As New DataGridViewComboBoxCell()
    Private combocell37 As New DataGridViewComboBoxCell()
    Private combocell38 As New DataGridViewComboBoxCell()
    Private combocell39 As New DataGridViewComboBoxCell()
    Private combocell40 As New DataGridViewComboBoxCell()
    Private combocell41 As New DataGridViewComboBoxCell()
    Private combocell42 As New DataGridViewComboBoxCell()
    Private combocell43 As New DataGridViewComboBoxCell()
    Private combocell44 As New DataGridViewComboBoxCell()
    ''' <summary>
    ''' One calendar cell and two button cells, also created empty at construction alongside the
    ''' combo cells.
    ''' </summary>
    Private datetime1 As New CalendarCell()
    Private buttonCell1 As New DataGridViewButtonCell()
    Private buttoncell2 As New DataGridViewButtonCell()
    ''' <summary>
    ''' Each numeric cell gets four literal arguments that stay fixed for the life of the form.
    ''' Cells built with identical arguments, such as numcell1, numcell3 and numcell10, are still
    ''' separate objects, so changing one leaves the others as they were.
    ''' </summary>
    Private numcell1 As New NumericUpDownCell(1, 0, 5, 99)
    Private numcell2 As New NumericUpDownCell(0.1, 1, 1, 9.9)
    Private numcell3 As New NumericUpDownCell(1, 0, 5, 99)
    Private numcell4 As New NumericUpDownCell(0.1, 1, 0, 9.9)
    Private numcell5 As New NumericUpDownCell(0.1, 1, -9.9, 9.9)
    Private numcell6 As New NumericUpDownCell(0.1, 1, -9.9, 9.9)
    Private numcell7 As New NumericUpDownCell(0.1, 1, 0, 7.5)
    Private numcell9 As New NumericUpDownCell(0.1, 1, 0, 7.5)
    Private numcell10 As New NumericUpDownCell(1, 0, 5, 99)
    Private numcell11 As New NumericUpDownCell(0.1, 1, 0, 7.5)
    ''' <summary>
    ''' Where the first argument is 0.001 the second is 3, and where it is 0.1 the second is 1. This
    ''' matches the three-decimal and one-decimal literals in the last two arguments, for example
    ''' -9.999 and 9.999 here.
    ''' </summary>
    Private numcell12 As New NumericUpDownCell(0.001, 3, -9.999, 9.999)
    Private numcell13 As New NumericUpDownCell(1, 0, 1, 999)
    Private numcell14 As New NumericUpDownCell(1, 0, 0, 9)
    Private numcell15 As New NumericUpDownCell(1, 0, 1, 9999)
    Private numcell16 As New NumericUpDownCell(1, 0, 1, 9999)
    Private numcell17 As New NumericUpDownCell(0.001, 3, 0.001, 9.999)
    Private numcell18 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell19 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell20 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell21 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell22 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell23 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell24 As New NumericUpDownCell(1, 0, 0, 99)
    ''' <summary>
    ''' This cell has the widest whole-number spread in the set, 0 to 999999 in its last two
    ''' arguments.
    ''' </summary>
    Private numcell25 As New NumericUpDownCell(1, 0, 0, 999999)
    Private numcell26 As New NumericUpDownCell(1, 0, 1, 4)
    Private numcell27 As New NumericUpDownCell(1, 0, 35, 250)
    Private numcell28 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    Private numcell29 As New NumericUpDownCell(0.001, 3, 0, 9.999)
    ''' <summary>
    ''' Sixty-four cells named in pairs ending 0 and 1 for each two-digit index from 00 to 31, so 32
    ''' indexes times 2 gives 64 fields. All of them are built with the same four arguments.
    ''' </summary>
    Private numcellMFA000 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA001 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA010 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA011 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA020 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA021 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA030 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA031 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA040 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA041 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA050 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA051 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA060 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA061 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA070 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA071 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA080 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA081 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA090 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA091 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA100 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA101 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA110 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA111 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA120 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA121 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA130 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA131 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA140 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA141 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA150 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA151 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA160 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA161 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA170 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA171 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA180 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA181 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA190 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA191 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA200 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA201 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA210 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA211 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA220 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA221 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA230 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA231 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA240 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA241 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA250 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA251 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA260 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA261 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA270 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA271 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA280 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA281 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA290 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA291 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA300 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA301 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA310 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)
    Private numcellMFA311 As New NumericUpDownCell(0.001, 3, -99.999, 99.999)

    ''' <summary>
    ''' Designer disposal pattern: it runs with disposing True on an explicit Dispose call and with
    ''' disposing False on the finalizer path. The attribute makes the debugger step over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on the explicit path. The Nothing check avoids a
            ' NullReferenceException when the component container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form releases its window handle and child controls
            ' even if components.Dispose throws. Skipping it would leave the native handle to the
            ' finalizer.
            MyBase.Dispose(disposing)
        End Try

    End Sub

End Class
#End Region
