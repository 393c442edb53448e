' Stand-in for the Office Excel interop assembly (not served by the package registry here).
' Only what garmeria's grid export calls: ApplicationClass.Visible, Workbooks.Add, ActiveSheet and
' Cells(row, col). The sheet keeps its cells and writes them as CSV to excel-sheet.csv in the
' temporary folder (TMPDIR) on every cell set, so the export can be read.
Namespace Microsoft.Office.Interop.Excel
Public Class ApplicationClass
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New Workbooks
End Class

Public Class Workbooks
    Public Function Add() As Workbook
        Return New Workbook
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property ActiveSheet As New Worksheet
End Class

Public Class Worksheet
    Private ReadOnly CellValues As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

    Public Shared ReadOnly Property FileName As String
        Get
            Return IO.Path.Combine(IO.Path.GetTempPath(), "excel-sheet.csv")
        End Get
    End Property

    Public Property Cells(ByVal Row As Integer, ByVal Col As Integer) As Object
        Get
            If CellValues.ContainsKey(Row) AndAlso CellValues(Row).ContainsKey(Col) Then Return CellValues(Row)(Col)
            Return Nothing
        End Get
        Set(ByVal Value As Object)
            If Not CellValues.ContainsKey(Row) Then CellValues(Row) = New Dictionary(Of Integer, Object)
            CellValues(Row)(Col) = Value
            Save()
        End Set
    End Property

    Private Sub Save()
        Dim LastRow As Integer = 0, LastCol As Integer = 0
        For Each r In CellValues
            LastRow = Math.Max(LastRow, r.Key)
            For Each c In r.Value.Keys
                LastCol = Math.Max(LastCol, c)
            Next
        Next
        Dim Lines As New List(Of String)
        For r = 1 To LastRow
            Dim Fields As New List(Of String)
            For c = 1 To LastCol
                Dim Text As String = If(Cells(r, c) Is Nothing, "", Cells(r, c).ToString())
                If Text.Contains(",") OrElse Text.Contains("""") Then Text = """" & Text.Replace("""", """""") & """"
                Fields.Add(Text)
            Next
            Lines.Add(String.Join(",", Fields))
        Next
        IO.File.WriteAllLines(FileName, Lines)
    End Sub
End Class
End Namespace
