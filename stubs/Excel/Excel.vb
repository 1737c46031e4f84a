' Stand-in for Microsoft.Office.Interop.Excel: only what the Faults window uses to save its list.
' Cells, bold, column widths and alignment are kept, and SaveAs writes them as an .xls workbook with NPOI.
Imports NPOI.HSSF.UserModel

Public Enum XlWBATemplate
    xlWBATWorksheet = -4167
End Enum

Public Enum XlHAlign
    xlHAlignLeft = -4131
End Enum

Public Class ApplicationClass
    Public ReadOnly Property Workbooks As New Workbooks

    ''' <summary>
    ''' Empty here. Excel's Quit closes the Excel application, but this stub has nothing to close.
    ''' </summary>
    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    ''' <summary>
    ''' Template is ignored, and the workbook always starts with the single sheet "Sheet1". Excel
    ''' uses Template to choose the new workbook's sheets or the file to base it on.
    ''' </summary>
    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Return New Workbook
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Worksheets As New Sheets

    ''' <summary>
    ''' Only Filename is used, and the file is always written as an .xls workbook through NPOI,
    ''' whatever its extension. Excel's SaveAs also takes a file format and other options.
    ''' </summary>
    Public Sub SaveAs(Filename As Object)
        Dim book As New HSSFWorkbook
        For Each ws As Worksheet In Worksheets.List
            ws.WriteTo(book)
        Next
        Using f As New System.IO.FileStream(CStr(Filename), System.IO.FileMode.Create)
            book.Write(f)
        End Using
    End Sub
End Class

Public Class Sheets
    Friend List As New List(Of Worksheet) From {New Worksheet With {.Name = "Sheet1"}}

    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            ' Index must be a number here. Excel's Sheets also accepts a sheet name.
            Return List(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Friend Name As String
    Friend Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
    Friend Widths As New Dictionary(Of Integer, Double)
    Friend Formats As New List(Of Range)   ' ranges given bold or an alignment, in order

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 0, 0, False)
        End Get
    End Property

    Public ReadOnly Property Rows As Range
        Get
            Return New Range(Me, 0, 0, False)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Me, 0, 0, True)
        End Get
    End Property

    Friend Sub WriteTo(book As HSSFWorkbook)
        Dim sh = book.CreateSheet(Name)
        Dim styles As New Dictionary(Of String, NPOI.SS.UserModel.ICellStyle)
        For Each w In Widths
            sh.SetColumnWidth(w.Key - 1, CInt(w.Value * 256))
        Next
        For Each v In Values
            Dim r = v.Key.Item1, c = v.Key.Item2
            Dim bold As Boolean = False, align As Object = Nothing
            For Each f In Formats
                If (f.Row = 0 OrElse f.Row = r) AndAlso (f.Col = 0 OrElse f.Col = c) Then
                    If f.Bold IsNot Nothing Then bold = CBool(f.Bold)
                    If f.Align IsNot Nothing Then align = f.Align
                End If
            Next
            Dim row = If(sh.GetRow(r - 1), sh.CreateRow(r - 1))
            Dim cell = row.CreateCell(c - 1)
            If IsNumeric(v.Value) AndAlso Not TypeOf v.Value Is String Then
                cell.SetCellValue(CDbl(v.Value))
            Else
                cell.SetCellValue(CStr(v.Value))
            End If
            Dim key = bold & "/" & CStr(align)
            If Not styles.ContainsKey(key) Then
                Dim st = book.CreateCellStyle()
                Dim fn = book.CreateFont()
                fn.IsBold = bold
                st.SetFont(fn)
                If align IsNot Nothing AndAlso CInt(align) = XlHAlign.xlHAlignLeft Then st.Alignment = NPOI.SS.UserModel.HorizontalAlignment.Left
                styles(key) = st
            End If
            cell.CellStyle = styles(key)
        Next
    End Sub
End Class

' A cell (Row and Col set), a whole row (Col 0), a whole column (Row 0) or the whole sheet (both 0).
Public Class Range
    Friend Sheet As Worksheet
    Friend Row, Col As Integer
    Friend ByCol As Boolean
    Friend Bold, Align As Object

    Friend Sub New(sheet As Worksheet, row As Integer, col As Integer, byCol As Boolean)
        Me.Sheet = sheet : Me.Row = row : Me.Col = col : Me.ByCol = byCol
    End Sub

    ' Item(r, c) is a cell; Item(n) alone is row n, or column n on the Columns range. Setting it sets the cell's value.
    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            If ColumnIndex Is Nothing OrElse ColumnIndex Is Type.Missing Then
                If ByCol Then Return New Range(Sheet, 0, CInt(RowIndex), False)
                Return New Range(Sheet, CInt(RowIndex), 0, False)
            End If
            Return New Range(Sheet, CInt(RowIndex), CInt(ColumnIndex), False)
        End Get
        Set(value As Object)
            Sheet.Values(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex))) = value
        End Set
    End Property

    Public ReadOnly Property Cells As Range
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    Public Property ColumnWidth As Object
        Get
            Return Sheet.Widths(Col)
        End Get
        Set(value As Object)
            Sheet.Widths(Col) = CDbl(value)
        End Set
    End Property

    Public Property HorizontalAlignment As Object
        Get
            Return Align
        End Get
        Set(value As Object)
            Align = value
            If Not Sheet.Formats.Contains(Me) Then Sheet.Formats.Add(Me)
        End Set
    End Property
End Class

Public Class Font
    Private ReadOnly Owner As Range

    Friend Sub New(owner As Range)
        Me.Owner = owner
    End Sub

    Public Property Bold As Object
        Get
            Return Owner.Bold
        End Get
        Set(value As Object)
            Owner.Bold = value
            If Not Owner.Sheet.Formats.Contains(Owner) Then Owner.Sheet.Formats.Add(Owner)
        End Set
    End Property
End Class
