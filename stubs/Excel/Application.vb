' Stand-in for the Excel object model (Microsoft.Office.Interop.Excel), reading only: workbooks (.xls, .xlsx, .csv
' and other text) are read whole through the ExcelDataReader package; nothing is shown and nothing is written.
Imports ExcelDataReader
Namespace Microsoft.Office.Interop.Excel
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        ' .xls and .xlsx are told apart by their content; any other file is read as text, a .csv split at
        ' commas and other text at the separator found in it (tab, comma, semicolon...).
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing) As Workbook
            Dim book As New Workbook
            Using stream = IO.File.Open(Filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim ext = IO.Path.GetExtension(Filename).ToLowerInvariant()
                Dim reader As IExcelDataReader
                If ext.StartsWith(".xls") Then
                    reader = ExcelReaderFactory.CreateReader(stream)
                ElseIf ext = ".csv" Then
                    reader = ExcelReaderFactory.CreateCsvReader(stream, New ExcelReaderConfiguration With {.AutodetectSeparators = {","c}})
                Else
                    reader = ExcelReaderFactory.CreateCsvReader(stream)
                End If
                Using reader
                    Do
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            Dim values(reader.FieldCount - 1) As Object
                            reader.GetValues(values)
                            rows.Add(values)
                        End While
                        book.Sheets.Add(New Worksheet(reader.Name, rows))
                    Loop While reader.NextResult()
                End Using
            End Using
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets

        ' Nothing is ever saved: a request to save is refused.
        Public Sub Close(Optional SaveChanges As Object = False, Optional Filename As Object = "")
            If CBool(SaveChanges) Then Throw New NotSupportedException("Saving a workbook is not supported.")
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly List As New List(Of Worksheet)

        Friend Sub Add(Sheet As Worksheet)
            List.Add(Sheet)
        End Sub

        ' By position from 1, or by name.
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return List.First(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class _Worksheet
        Friend ReadOnly Name As String
        ' Cells(row - 1)(column - 1); a blank cell is Nothing.
        Friend ReadOnly Cells As List(Of Object())

        Friend Sub New(Name As String, Rows As List(Of Object()))
            Me.Name = Name
            Cells = Rows
        End Sub

        Friend Function Cell(Row As Integer, Column As Integer) As Object
            If Row > Cells.Count OrElse Column > Cells(Row - 1).Length Then Return Nothing
            Dim v = Cells(Row - 1)(Column - 1)
            Return If(TypeOf v Is String AndAlso CStr(v) = "", Nothing, v)
        End Function

        ' From the first to the last row and column that hold a value; A1 on an empty sheet.
        Public ReadOnly Property UsedRange As Range
            Get
                Dim r1 = Integer.MaxValue, c1 = Integer.MaxValue, r2 = 0, c2 = 0
                For r = 1 To Cells.Count
                    For c = 1 To Cells(r - 1).Length
                        If Cell(r, c) IsNot Nothing Then
                            r1 = Math.Min(r1, r) : c1 = Math.Min(c1, c) : r2 = r : c2 = Math.Max(c2, c)
                        End If
                    Next
                Next
                If r2 = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Return New Range(Me, r1, c1, r2, c2)
            End Get
        End Property

        ' An A1-style address of one cell or a block, such as "B2" or "A1:AZ1".
        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                Dim ends = CStr(Cell1).Replace("$", "").ToUpperInvariant().Split(":"c)
                Dim first = ParseCell(ends(0)), last = ParseCell(ends(ends.Length - 1))
                Return New Range(Me, first.Item1, first.Item2, last.Item1, last.Item2)
            End Get
        End Property

        Private Shared Function ParseCell(Address As String) As Tuple(Of Integer, Integer)
            Dim column = 0, i = 0
            While i < Address.Length AndAlso Char.IsLetter(Address(i))
                column = column * 26 + (AscW(Address(i)) - AscW("A"c) + 1)
                i += 1
            End While
            Return Tuple.Create(CInt(Address.Substring(i)), column)
        End Function
    End Class

    Public Class Worksheet
        Inherits _Worksheet

        Friend Sub New(Name As String, Rows As List(Of Object()))
            MyBase.New(Name, Rows)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly Sheet As _Worksheet
        Private ReadOnly Row1, Column1, Row2, Column2 As Integer
        Private ReadOnly Counting As Integer

        Friend Sub New(Sheet As _Worksheet, Row1 As Integer, Column1 As Integer, Row2 As Integer, Column2 As Integer, Optional Counting As Integer = 0)
            Me.Sheet = Sheet
            Me.Row1 = Row1 : Me.Column1 = Column1 : Me.Row2 = Row2 : Me.Column2 = Column2
            Me.Counting = Counting
        End Sub

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, Row1, Column1, Row2, Column2, 1)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, Row1, Column1, Row2, Column2, 2)
            End Get
        End Property

        ' Rows of a Rows range, columns of a Columns range, else cells.
        Public ReadOnly Property Count As Integer
            Get
                Dim r = Row2 - Row1 + 1, c = Column2 - Column1 + 1
                Return If(Counting = 1, r, If(Counting = 2, c, r * c))
            End Get
        End Property

        ' One cell gives its value; a block gives an array of values indexed (row, column) from 1.
        Public ReadOnly Property Value As Object
            Get
                If Row1 = Row2 AndAlso Column1 = Column2 Then Return Sheet.Cell(Row1, Column1)
                Dim a = Array.CreateInstance(GetType(Object), {Row2 - Row1 + 1, Column2 - Column1 + 1}, {1, 1})
                For r = Row1 To Row2
                    For c = Column1 To Column2
                        a.SetValue(Sheet.Cell(r, c), r - Row1 + 1, c - Column1 + 1)
                    Next
                Next
                Return a
            End Get
        End Property

        Public ReadOnly Property _Default As Object
            Get
                Return Value
            End Get
        End Property
    End Class
End Namespace
