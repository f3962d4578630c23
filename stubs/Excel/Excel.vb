' Stand-in for the spreadsheet program's automation object ("Excel.Application"), with only the
' members the plug-in's reports call late-bound. It keeps each sheet's cell values and formats.
' The program leaves the application open for the user to keep the workbook, so each write of
' values also saves the sheet's values as a CSV file in the folder of the appSetting
' Excel.OutputFolder (default the temp folder) and prints the file's path.
Imports System.Configuration
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        ''' <summary>The instance last started, as the user finds the open window.</summary>
        Public Shared Property Running As Application
        ''' <summary>
        ''' Setting Visible only stores the flag and opens no window, unlike Excel, where True shows
        ''' the application.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub New()
            Running = Me
        End Sub

        ''' <summary>The sheets of the active (last added) workbook, from 1.</summary>
        Public ReadOnly Property Worksheets(index As Integer) As Worksheet
            Get
                Return Workbooks.Active.Sheets(index - 1)
            End Get
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly m_Books As New List(Of Workbook)

        Default Public ReadOnly Property Item(index As Integer) As Workbook
            Get
                Return m_Books(index - 1)
            End Get
        End Property

        Friend ReadOnly Property Active As Workbook
            Get
                Return m_Books.Last()
            End Get
        End Property

        Public Function Add() As Workbook
            m_Books.Add(New Workbook)
            Return Active
        End Function
    End Class

    ''' <summary>A new workbook has one sheet, saved as Mappe(n)_(time).csv.</summary>
    Public Class Workbook
        Private Shared s_Count As Integer
        Friend ReadOnly Sheets As New List(Of Worksheet)

        Public Sub New()
            s_Count += 1
            Sheets.Add(New Worksheet("Mappe" & s_Count & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".csv"))
        End Sub
    End Class

    Public Class Worksheet
        Friend Const MaxRows As Integer = 1048576
        Friend ReadOnly Values As New Dictionary(Of (Row As Integer, Col As Integer), Object)
        Friend ReadOnly Formats As New Dictionary(Of (Row As Integer, Col As Integer, Name As String), Object)
        Friend ReadOnly Widths As New Dictionary(Of Integer, Double)
        Private ReadOnly m_File As String

        Friend Sub New(fileName As String)
            m_File = fileName
        End Sub

        ''' <summary>A range by address ("A1", "A1:BZ12", "A:B") or the span of two ranges.</summary>
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                Dim a As Range = If(TypeOf cell1 Is Range, cell1, Parse(cell1))
                Dim b As Range = If(cell2 Is Nothing, a, If(TypeOf cell2 Is Range, cell2, Parse(cell2)))
                Return New Range(Me, Math.Min(a.Top, b.Top), Math.Min(a.Left, b.Left), Math.Max(a.Bottom, b.Bottom), Math.Max(a.Right, b.Right))
            End Get
        End Property

        Public ReadOnly Property Columns(address As String) As Range
            Get
                Return Range(address)
            End Get
        End Property

        ''' <summary>The span of all cells with a value or format; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim cells = Values.Keys.Concat(Formats.Keys.Select(Function(k) (k.Row, k.Col))).ToList()
                If cells.Count = 0 Then Return Range("A1")
                Return New Range(Me, cells.Min(Function(k) k.Row), cells.Min(Function(k) k.Col), cells.Max(Function(k) k.Row), cells.Max(Function(k) k.Col))
            End Get
        End Property

        ''' <summary>Activates the sheet: with one sheet per workbook there is nothing to switch.</summary>
        Public Sub [Select]()
        End Sub

        Private Function Parse(address As String) As Range
            ' Only plain letter-and-digit addresses match the pattern. "$A$1" and row addresses
            ' such as "1:3", which Excel accepts, fail here and give column 0 with the default
            ' first or last row.
            Dim cells = address.Split(":"c).Select(Function(a) Regex.Match(a.Trim().ToUpperInvariant(), "^([A-Z]+)(\d*)$")).ToList()
            Dim col = Function(m As Match) m.Groups(1).Value.Aggregate(0, Function(n, ch) n * 26 + AscW(ch) - 64)
            Dim row = Function(m As Match, whole As Integer) If(m.Groups(2).Value = "", whole, CInt(m.Groups(2).Value))
            Return New Range(Me, row(cells(0), 1), col(cells(0)), row(cells.Last(), MaxRows), col(cells.Last()))
        End Function

        ''' <summary>Writes the values as CSV (";", quoted where needed) and prints the path.</summary>
        Friend Sub Save()
            Dim folder = ConfigurationManager.AppSettings("Excel.OutputFolder")
            If String.IsNullOrEmpty(folder) Then folder = Path.GetTempPath()
            Directory.CreateDirectory(folder)
            Dim file = Path.Combine(folder, m_File)
            Dim lines As New List(Of String)
            For r = 1 To If(Values.Count = 0, 0, Values.Keys.Max(Function(k) k.Row))
                Dim row = r
                lines.Add(String.Join(";", Enumerable.Range(1, Values.Keys.Max(Function(k) k.Col)).Select(Function(c) Csv(Value(row, c)))))
            Next
            System.IO.File.WriteAllLines(file, lines, Text.Encoding.UTF8)
            Console.WriteLine(file)
        End Sub

        Friend Function Value(r As Integer, c As Integer) As Object
            Return If(Values.ContainsKey((r, c)), Values((r, c)), Nothing)
        End Function

        Private Shared Function Csv(value As Object) As String
            Dim s = Convert.ToString(value)
            If s.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return s
            Return """" & s.Replace("""", """""") & """"
        End Function
    End Class

    ''' <summary>A rectangle of cells of a sheet, from Top/Left to Bottom/Right (1-based).</summary>
    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Top, Left, Bottom, Right As Integer

        Friend Sub New(sheet As Worksheet, top As Integer, left As Integer, bottom As Integer, right As Integer)
            Me.Sheet = sheet
            Me.Top = Math.Min(top, bottom)
            Me.Bottom = Math.Max(top, bottom)
            Me.Left = Math.Min(left, right)
            Me.Right = Math.Max(left, right)
        End Sub

        ''' <summary>A cell counted from this range's top left cell.</summary>
        Public ReadOnly Property Cells(row As Integer, column As Integer) As Range
            Get
                Return New Range(Sheet, Top + row - 1, Left + column - 1, Top + row - 1, Left + column - 1)
            End Get
        End Property

        ''' <summary>One cell's value, or a 2D array from (1, 1) of all values; set from either.</summary>
        Public Property Value2 As Object
            Get
                ' Values come back exactly as stored, so a DateTime that was written is read back
                ' as a DateTime. Excel's Value2 returns dates as Double serial numbers instead.
                If Top = Bottom AndAlso Left = Right Then Return Sheet.Value(Top, Left)
                Dim a = Array.CreateInstance(GetType(Object), {Bottom - Top + 1, Right - Left + 1}, {1, 1})
                For r = Top To Bottom
                    For c = Left To Right
                        a.SetValue(Sheet.Value(r, c), r - Top + 1, c - Left + 1)
                    Next
                Next
                Return a
            End Get
            Set(value As Object)
                Dim a = TryCast(value, Array)
                For r = Top To Bottom
                    For c = Left To Right
                        ' A one-dimensional array throws here at GetLowerBound(1), and an array
                        ' smaller than the range throws at GetValue. Excel writes a
                        ' one-dimensional array across the row and fills cells beyond the array
                        ' with #N/A.
                        Dim v = If(a Is Nothing, value, a.GetValue(r - Top + a.GetLowerBound(0), c - Left + a.GetLowerBound(1)))
                        If v Is Nothing Then Sheet.Values.Remove((r, c)) Else Sheet.Values((r, c)) = v
                    Next
                Next
                Sheet.Save()
            End Set
        End Property

        ''' <summary>A format of the top left cell; setting it sets it on every cell of the range.</summary>
        Friend Property Format(name As String) As Object
            Get
                ' Excel returns Null for a format that the range's cells do not share. This stub
                ' returns the top left cell's value, or Nothing if that cell has none.
                Dim v As Object = Nothing
                Sheet.Formats.TryGetValue((Top, Left, name), v)
                Return v
            End Get
            Set(value As Object)
                For r = Top To Bottom
                    For c = Left To Right
                        Sheet.Formats((r, c, name)) = value
                    Next
                Next
            End Set
        End Property

        Public Property MergeCells As Object
            Get
                Return Format(NameOf(MergeCells))
            End Get
            Set(value As Object)
                Format(NameOf(MergeCells)) = value
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return Format(NameOf(NumberFormat))
            End Get
            Set(value As Object)
                Format(NameOf(NumberFormat)) = value
            End Set
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return Format(NameOf(HorizontalAlignment))
            End Get
            Set(value As Object)
                Format(NameOf(HorizontalAlignment)) = value
            End Set
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me, "Interior.")
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me, "Font.")
            End Get
        End Property

        ''' <summary>A border line: 7 left, 10 top, 8 bottom, 9 right edge; 11 and 12 the inner lines.</summary>
        Public ReadOnly Property Borders(index As Integer) As Border
            Get
                Dim cells = Me
                ' Excel's XlBordersIndex uses 8 for the top edge, 9 for the bottom and 10 for the
                ' right. This stub puts 10 on the top row, 8 on the bottom row and 9 on the right
                ' column, and any other index, 11 and 12 included, on every cell of the range.
                Select Case index
                    Case 7 : cells = New Range(Sheet, Top, Left, Bottom, Left)
                    Case 10 : cells = New Range(Sheet, Top, Left, Top, Right)
                    Case 8 : cells = New Range(Sheet, Bottom, Left, Bottom, Right)
                    Case 9 : cells = New Range(Sheet, Top, Right, Bottom, Right)
                End Select
                Return New Border(cells, "Borders(" & index & ").")
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, Left, Worksheet.MaxRows, Right)
            End Get
        End Property

        ''' <summary>Width of the first column; setting it sets every column of the range.</summary>
        Public Property ColumnWidth As Double
            Get
                ' Unlike Excel, which gives Null when the range's columns differ in width, only
                ' the first column's width is read here.
                Return If(Sheet.Widths.ContainsKey(Left), Sheet.Widths(Left), 8.43)
            End Get
            Set(value As Double)
                For c = Left To Right
                    Sheet.Widths(c) = value
                Next
            End Set
        End Property

        ''' <summary>Fits each column to its longest text (one character wider), else the default width.</summary>
        Public Sub AutoFit()
            For c = Left To Right
                Dim col = c
                Dim texts = Sheet.Values.Where(Function(v) v.Key.Col = col AndAlso v.Key.Row >= Top AndAlso v.Key.Row <= Bottom)
                Sheet.Widths(c) = If(texts.Any(), texts.Max(Function(v) Convert.ToString(v.Value).Length) + 1, 8.43)
            Next
        End Sub
    End Class

    ''' <summary>Formats of a range's cells kept under a name prefix ("Interior.", "Font.", "Borders(7).").</summary>
    Public MustInherit Class FormatGroup
        Private ReadOnly m_Range As Range
        Private ReadOnly m_Prefix As String

        Friend Sub New(range As Range, prefix As String)
            m_Range = range
            m_Prefix = prefix
        End Sub

        Protected Function [Get](<CallerMemberName> Optional name As String = "") As Object
            Return m_Range.Format(m_Prefix & name)
        End Function

        Protected Sub [Set](value As Object, <CallerMemberName> Optional name As String = "")
            m_Range.Format(m_Prefix & name) = value
        End Sub
    End Class

    Public Class Interior
        Inherits FormatGroup
        Friend Sub New(range As Range, prefix As String)
            MyBase.New(range, prefix)
        End Sub

        Public Property ThemeColor As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property

        Public Property TintAndShade As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property
    End Class

    Public Class Font
        Inherits FormatGroup
        Friend Sub New(range As Range, prefix As String)
            MyBase.New(range, prefix)
        End Sub

        Public Property Size As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property

        Public Property Bold As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property
    End Class

    Public Class Border
        Inherits FormatGroup
        Friend Sub New(range As Range, prefix As String)
            MyBase.New(range, prefix)
        End Sub

        Public Property ColorIndex As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property

        Public Property LineStyle As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return [Get]()
            End Get
            Set(value As Object)
                [Set](value)
            End Set
        End Property
    End Class

End Namespace
