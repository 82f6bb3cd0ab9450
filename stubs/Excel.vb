' Stand-in for Microsoft Excel, the host program reached late-bound through
' CreateObject("Excel.Application"). A sheet keeps its cells in memory; SaveAs writes them to the
' file as comma-separated text and Workbooks.Open reads that form back. Making the application
' visible shows each open sheet in a plain grid, which can be filled in and saved in that form
' (Save As...).
Imports System.Runtime.InteropServices

Namespace Global.Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Private mVisible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>
        ''' Fixed at 16 in this stub, whereas Excel's Version is a string naming the installed
        ''' version.
        ''' </summary>
        Public ReadOnly Property Version As Double = 16

        ''' <summary>
        ''' Setting False hides none of the grids already shown, unlike Excel.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If value Then
                    For Each wb In Workbooks.Open_
                        wb.Show()
                    Next
                End If
            End Set
        End Property

        Public Sub Quit()
            Workbooks.Open_.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Open_ As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim wb As New Workbook(Me, "Book" & (Open_.Count + 1))
            Open_.Add(wb)
            Return wb
        End Function

        ''' <summary>
        ''' Any file is parsed as comma-separated text, whereas Excel opens a file according to its
        ''' own format.
        ''' </summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim wb As New Workbook(Me, IO.Path.GetFileName(Filename))
            Dim sheet = wb.Worksheets(1)
            Dim r As Integer = 0
            Using reader As New FileIO.TextFieldParser(Filename)
                reader.SetDelimiters(",")
                reader.HasFieldsEnclosedInQuotes = True
                While Not reader.EndOfData
                    r += 1
                    Dim fields = reader.ReadFields()
                    For c = 0 To fields.Length - 1
                        If fields(c) <> "" Then sheet.Cells(r, c + 1) = fields(c)
                    Next
                End While
            End Using
            Open_.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly mOwner As Workbooks
        Public Property Name As String
        Public ReadOnly Property Worksheets As New Sheets

        Friend Sub New(ByVal owner As Workbooks, ByVal bookName As String)
            mOwner = owner
            Name = bookName
            Worksheets.List.Add(New Worksheet With {.Name = "Sheet1"})
        End Sub

        ''' <summary>
        ''' Writes only the first sheet, always as comma-separated text whatever the extension,
        ''' whereas Excel saves the whole workbook in a workbook format.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As String)
            Dim sheet = Worksheets(1)
            Dim text As New Text.StringBuilder
            For r = 1 To sheet.LastRow
                Dim fields As New List(Of String)
                For c = 1 To sheet.LastColumn
                    Dim v = Convert.ToString(sheet.Cells(r, c).Value)
                    If v.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then v = """" & v.Replace("""", """""") & """"
                    fields.Add(v)
                Next
                text.AppendLine(String.Join(",", fields))
            Next
            IO.File.WriteAllText(Filename, text.ToString())
            Name = IO.Path.GetFileName(Filename)
        End Sub

        Public Sub Close()
            mOwner.Open_.Remove(Me)
        End Sub

        Friend Sub Show()
            Dim sheet = Worksheets(1)
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ColumnCount = Math.Max(sheet.LastColumn, 1)}
            For r = 1 To sheet.LastRow
                grid.Rows.Add()
                For c = 1 To sheet.LastColumn
                    grid(c - 1, r - 1).Value = sheet.Cells(r, c).Value
                Next
            Next
            Dim win As New Form With {.Text = Name, .Width = 800, .Height = 500}
            ' The sheet can be filled in and saved, as a user does in Excel before an import.
            Dim save As New Button With {.Text = "Save As...", .Dock = DockStyle.Top}
            AddHandler save.Click,
                Sub()
                    Using dlg As New SaveFileDialog With {.FileName = Name}
                        If dlg.ShowDialog(win) <> DialogResult.OK Then Return
                        grid.EndEdit()
                        For Each row As DataGridViewRow In grid.Rows
                            If row.IsNewRow Then Continue For
                            For Each cell As DataGridViewCell In row.Cells
                                sheet.SetValue(row.Index + 1, cell.ColumnIndex + 1, cell.Value)
                            Next
                        Next
                        SaveAs(dlg.FileName)
                        win.Text = Name
                    End Using
                End Sub
            win.Controls.Add(grid)
            win.Controls.Add(save)
            win.Show()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        ' By position (from 1) or by sheet name.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found = List.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Subscript out of range")
                    Return found
                End If
                ' A position outside the list throws ArgumentOutOfRangeException here, not Excel's
                ' COMException.
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Private ReadOnly mCells As New Dictionary(Of Long, Object)
        Friend LastRow, LastColumn As Integer

        Friend Function GetValue(ByVal row As Integer, ByVal col As Integer) As Object
            Dim v As Object = Nothing
            mCells.TryGetValue(CLng(row) << 16 Or col, v)
            Return v
        End Function

        Friend Sub SetValue(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            If TypeOf value Is DBNull Then value = Nothing
            ' A leading apostrophe only marks the entry as text.
            If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then value = CStr(value).Substring(1)
            mCells(CLng(row) << 16 Or col) = value
            If value IsNot Nothing Then
                LastRow = Math.Max(LastRow, row)
                LastColumn = Math.Max(LastColumn, col)
            End If
        End Sub

        ' Reading gives the cell; assigning sets its value, as Excel's default property does.
        Public Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Object
            Get
                Return New Range(Me, Row, Column, Row, Column)
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is Range Then value = DirectCast(value, Range).Value
                SetValue(Row, Column, value)
            End Set
        End Property

        Public Function Range(ByVal Cell1 As String, Optional ByVal Cell2 As String = Nothing) As Range
            Dim a = Excel.Range.Parse(Cell1), b = Excel.Range.Parse(If(Cell2, Cell1))
            Return New Range(Me, a.Y, a.X, b.Y, b.X)
        End Function

        Public Function Columns(Optional ByVal Index As Object = Nothing) As Range
            If Index Is Nothing Then Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            Dim c = If(TypeOf Index Is String, Excel.Range.Parse(CStr(Index) & "1").X, CInt(Index))
            Return New Range(Me, 1, c, Integer.MaxValue, c)
        End Function

        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(Me, 1, 1, LastRow, LastColumn)
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mRow1, mCol1, mRow2, mCol2 As Integer
        Public ReadOnly Property Font As New Font
        Public Property ColumnWidth As Double

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            mSheet = sheet : mRow1 = row1 : mCol1 = col1 : mRow2 = row2 : mCol2 = col2
        End Sub

        ' "B12" -> (X = column 2, Y = row 12)
        Friend Shared Function Parse(ByVal address As String) As Point
            Dim s = address.Replace("$", "").Trim().ToUpperInvariant()
            Dim col = 0, i = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                col = col * 26 + (AscW(s(i)) - 64)
                i += 1
            End While
            Return New Point(col, CInt(s.Substring(i)))
        End Function

        ''' <summary>
        ''' Reading gives only the top-left cell even for a larger range, whereas Excel returns a
        ''' two-dimensional array of all its values.
        ''' </summary>
        Public Property Value As Object
            Get
                Return mSheet.GetValue(mRow1, mCol1)
            End Get
            Set(ByVal v As Object)
                For r = mRow1 To mRow2
                    For c = mCol1 To mCol2
                        mSheet.SetValue(r, c, v)
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(mSheet, mRow1, 1, mRow2, 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return (mRow2 - mRow1 + 1) * (mCol2 - mCol1 + 1)
            End Get
        End Property

        ' Column widths have no place in comma-separated text.
        Public Sub AutoFit()
        End Sub
    End Class

    ''' <summary>
    ''' Bold is kept on this Range object alone and never reaches the cells or the saved file.
    ''' </summary>
    Public Class Font
        Public Property Bold As Boolean
    End Class
End Namespace
