' Stand-in for the Excel OLE DB provider (Microsoft.ACE.OLEDB.12.0) behind System.Data.OleDb, which exists
' on Windows only: under Mono, OleDb is not implemented. It reads the workbook named by the connection
' string's data source through ExcelDataReader, with only the members that Form1 calls. It is compiled
' into the program, so Visual Basic takes these types over System.Data's own.
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly dataSource As String
        ' One table a worksheet, named as the provider names it ("Sheet1$"), every cell as text.
        Friend Workbook As DataSet

        Public Sub New(connectionString As String)
            dataSource = Regex.Match(connectionString, "data source='([^']*)'", RegexOptions.IgnoreCase).Groups(1).Value
        End Sub

        Public Sub Open()
            Workbook = New DataSet
            Using stream = IO.File.OpenRead(dataSource), reader = ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim sheet = Workbook.Tables.Add(reader.Name & "$")
                    While reader.Read()
                        While sheet.Columns.Count < reader.FieldCount
                            sheet.Columns.Add()
                        End While
                        sheet.Rows.Add(Enumerable.Range(0, reader.FieldCount).Select(Function(c) reader.GetValue(c)?.ToString()).ToArray())
                    End While
                Loop While reader.NextResult()
            End Using
        End Sub

        Public Sub Close()
            Workbook = Nothing
        End Sub

        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            Dim tables As New DataTable
            tables.Columns.Add("TABLE_NAME")
            For Each sheet As DataTable In Workbook.Tables
                tables.Rows.Add(sheet.TableName)
            Next
            Return tables
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly selectCommandText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.selectCommandText = selectCommandText
            connection = selectConnection
        End Sub

        ' HDR=YES: the sheet's first row names the columns; IMEX=1: every value is read as text.
        Public Function Fill(dataTable As DataTable) As Integer
            Dim sheet = connection.Workbook.Tables(Regex.Match(selectCommandText, "\[(.*)\]").Groups(1).Value)
            For Each caption In sheet.Rows(0).ItemArray
                dataTable.Columns.Add(caption.ToString(), GetType(String))
            Next
            For i = 1 To sheet.Rows.Count - 1
                dataTable.Rows.Add(sheet.Rows(i).ItemArray)
            Next
            Return sheet.Rows.Count - 1
        End Function
    End Class
End Namespace
