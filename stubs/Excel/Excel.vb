' Stand-in for Microsoft Excel, a host program this machine lacks. CreateObject("Excel.Application")
' finds this class by its ProgId when Excel.dll lies beside frmMain.exe. It holds only the members
' that the program calls, keeps the cells it is given and, when made visible, shows the workbook
' as text on standard output: the sheet name, then one line a row, cells separated by tabs.

<Runtime.InteropServices.ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    Public WriteOnly Property Visible As Boolean
        Set(value As Boolean)
            If Not value Then Exit Property
            For Each book As Workbook In Workbooks.Items
                Console.Out.Write(book.Worksheets(1).ToText())
            Next
            Console.Out.Flush()
        End Set
    End Property
End Class

Public Class Workbooks
    Friend ReadOnly Items As New List(Of Workbook)

    Public Function Add() As Workbook
        Items.Add(New Workbook)
        Return Items(Items.Count - 1)
    End Function
End Class

Public Class Workbook
    Private ReadOnly sheet As New Worksheet

    ''' <summary>A new workbook has one sheet.</summary>
    Public ReadOnly Property Worksheets(index As Object) As Worksheet
        Get
            If CInt(index) <> 1 Then Throw New ArgumentOutOfRangeException("index")
            Return sheet
        End Get
    End Property
End Class

Public Class Worksheet
    Public Property Name As String = "Sheet1"
    Private ReadOnly cellsByPlace As New Dictionary(Of Tuple(Of Integer, Integer), Range)

    Public ReadOnly Property Cells(row As Object, column As Object) As Range
        Get
            Dim place = Tuple.Create(CInt(row), CInt(column))
            If Not cellsByPlace.ContainsKey(place) Then cellsByPlace(place) = New Range
            Return cellsByPlace(place)
        End Get
    End Property

    Friend Function ToText() As String
        Dim text As New Text.StringBuilder(Name & Environment.NewLine)
        Dim rows As Integer = 0, columns As Integer = 0
        For Each place In cellsByPlace.Keys
            rows = Math.Max(rows, place.Item1)
            columns = Math.Max(columns, place.Item2)
        Next
        For row As Integer = 1 To rows
            Dim line As New List(Of String)
            For column As Integer = 1 To columns
                Dim cell As Range = Nothing
                line.Add(If(cellsByPlace.TryGetValue(Tuple.Create(row, column), cell), Convert.ToString(cell.Value), ""))
            Next
            text.AppendLine(String.Join(vbTab, line))
        Next
        Return text.ToString()
    End Function
End Class

Public Class Range
    Public Property Value As Object
End Class
