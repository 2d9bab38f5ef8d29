''' <summary>
''' Copy and Export for the grids of the main form, the tank settings and the sounding log.
''' </summary>
Module mdlExport

    ''' <summary>
    ''' Puts the whole grid, with its header text, on the clipboard; False when that failed.
    ''' </summary>
    Function CopyDataGrid(ByVal grid As DataGridView) As Boolean
        Try
            grid.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            grid.SelectAll()
            Clipboard.SetDataObject(grid.GetClipboardContent(), True)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes Title in the first row of a new Excel workbook's sheet SheetName, then the grid's
    ''' headers and rows, leaving out the column whose index is SkipColumn ("-1" leaves out none).
    ''' Excel is late bound, so any program registered as "Excel.Application" serves.
    ''' </summary>
    Sub ExportDataGridToExcel(ByVal grid As DataGridView, ByVal Visible As Boolean, ByVal Title As String, ByVal SheetName As String, ByVal SkipColumn As String)
        Try
            Dim xlApp As Object = CreateObject("Excel.Application")
            Dim xlBook As Object = xlApp.Workbooks.Add()
            Dim xlSheet As Object = xlBook.Worksheets(1)
            xlSheet.Name = SheetName
            xlSheet.Cells(1, 1).Value = Title

            Dim xlCol As Integer = 0
            For iCol As Integer = 0 To grid.Columns.Count - 1
                If iCol <> CInt(SkipColumn) Then
                    xlCol += 1
                    xlSheet.Cells(3, xlCol).Value = grid.Columns(iCol).HeaderText
                    For jRow As Integer = 0 To grid.Rows.Count - 1
                        xlSheet.Cells(jRow + 4, xlCol).Value = grid.Rows(jRow).Cells(iCol).FormattedValue
                    Next
                End If
            Next
            xlApp.Visible = Visible
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
