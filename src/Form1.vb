''' <summary>
''' Imports a tank's calibration table from the first sheet of a workbook: the first row holds
''' SOUNDING or ULLAGE and then one trim value a column, the rows below the soundings or ullages
''' and their volumes.
''' </summary>
Public Class Form1
    Dim tblImport As DataTable

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tblImport = Nothing
        dgImport.DataSource = Nothing
        lblFile.Text = ""
        tbTankName.Text = ""
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim custDiag As New OpenFileDialog
        Try
            With custDiag
                .CheckFileExists = True
                .Filter = "Excel files (*.xls;*.xlsx)|*.xls;*.xlsx"
                .Multiselect = False
                .InitialDirectory = Application.StartupPath
                .Title = "Select the tank table to import."

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    tblImport = ReadTankTable(.FileName)
                    lblFile.Text = .FileName
                    dgImport.DataSource = tblImport
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The table takes the columns of frmTankSettings' tables: Int32 soundings or ullages, then one
    ''' String column a trim. A first header that is neither SOUNDING nor ULLAGE is asked for.
    ''' </summary>
    Function ReadTankTable(ByVal fileName As String) As DataTable
        Dim table As New DataTable
        Using stream As IO.FileStream = IO.File.Open(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            Using reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                reader.Read()
                Dim firstHeader As String = UCase(Trim(CStr(reader.GetValue(0))))
                If firstHeader <> "SOUNDING" And firstHeader <> "ULLAGE" Then
                    frmSoundUllage.ShowDialog()
                    firstHeader = FirstColName
                End If
                table.Columns.Add(firstHeader, Type.GetType("System.Int32"))
                For iCol As Integer = 1 To reader.FieldCount - 1
                    If reader.GetValue(iCol) IsNot Nothing Then table.Columns.Add(CStr(reader.GetValue(iCol)), Type.GetType("System.String"))
                Next

                While reader.Read()
                    If reader.GetValue(0) IsNot Nothing Then
                        Dim newRow As DataRow = table.NewRow
                        For iCol As Integer = 0 To table.Columns.Count - 1
                            If reader.GetValue(iCol) IsNot Nothing Then newRow(iCol) = reader.GetValue(iCol)
                        Next
                        table.Rows.Add(newRow)
                    End If
                End While
            End Using
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Adds the table under the typed name to dsSett and writes TankSettings.xml, as
    ''' frmTankSettings does.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If tblImport Is Nothing Or tbTankName.Text = "" Then Exit Sub

        If dsSett.Tables.Contains(tbTankName.Text) Then
            MsgBox("Table named " & tbTankName.Text & " exists.")
            Return
        End If

        tblImport.TableName = tbTankName.Text
        dsSett.Tables.Add(tblImport)
        dsSett.AcceptChanges()
        dsSett.WriteXml(FullPath, XmlWriteMode.WriteSchema)
        Me.Close()
    End Sub
End Class
