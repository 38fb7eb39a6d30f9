' Stand-in for ComponentOne's True DBGrid (C1.Win.C1TrueDBGrid), which no registry serves: a DataGridView
' with only the members that Form1 calls. It keeps its rows in a DataTable and shows that table; until a
' table is bound, its columns are the designer's, read from PropBag (one column caption a line).
Imports System.Drawing.Printing

Namespace Global.C1.Win.C1TrueDBGrid

    Public Class C1TrueDBGrid
        Inherits DataGridView

        Private table As New DataTable

        Public Sub New()
            AllowUserToAddRows = False
            DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End Sub

        Public Property GroupByCaption As String
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property UseCompatibleTextRendering As Boolean

        Public WriteOnly Property PropBag As String
            Set(value As String)
                table = New DataTable
                For Each caption In If(value, "").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    table.Columns.Add(caption, GetType(String))
                Next
                MyBase.DataSource = table
            End Set
        End Property

        Public Shadows WriteOnly Property DataSource As Object
            Set(value As Object)
                table = value
                MyBase.DataSource = table
            End Set
        End Property

        Public Shadows ReadOnly Property Columns As New C1DataColumnCollection(Me)

        Public Shadows ReadOnly Property Rows As DataRowCollection
            Get
                Return table.Rows
            End Get
        End Property

        ''' <summary>
        ''' The index is ignored in this stub, and each read gives a new Split that covers all of
        ''' the grid's columns and rows; the real grid returns the split at that position in its
        ''' collection.
        ''' </summary>
        Public ReadOnly Property Splits(index As Integer) As Split
            Get
                Return New Split(Me)
            End Get
        End Property

        Public Sub SetDataBinding()
            MyBase.DataSource = Nothing
            MyBase.DataSource = table
        End Sub

        Public Function NewRow() As DataRow
            Return table.NewRow()
        End Function

        Public Class C1DataColumnCollection
            Private ReadOnly grid As C1TrueDBGrid

            Friend Sub New(grid As C1TrueDBGrid)
                Me.grid = grid
            End Sub

            Default Public ReadOnly Property Item(name As String) As C1DataColumn
                Get
                    Return New C1DataColumn(grid.table.Columns(name))
                End Get
            End Property

            Public Sub Add(column As C1DataColumn)
                grid.table.Columns.Add(column.Column)
            End Sub
        End Class

        Public Class Split
            Private ReadOnly grid As C1TrueDBGrid

            Friend Sub New(grid As C1TrueDBGrid)
                Me.grid = grid
            End Sub

            Public ReadOnly Property DisplayColumns As List(Of C1DisplayColumn)
                Get
                    Return grid.table.Columns.Cast(Of DataColumn).Select(Function(c) New C1DisplayColumn(c)).ToList()
                End Get
            End Property

            Public ReadOnly Property Rows As List(Of ViewRow)
                Get
                    Return Enumerable.Range(0, grid.table.Rows.Count).Select(Function(i) New ViewRow(grid, i)).ToList()
                End Get
            End Property
        End Class

        Public Class ViewRow
            Private ReadOnly grid As C1TrueDBGrid
            Private ReadOnly index As Integer

            Friend Sub New(grid As C1TrueDBGrid, index As Integer)
                Me.grid = grid
                Me.index = index
            End Sub

            Public Sub AutoSize()
                grid.AutoResizeRow(index)
            End Sub
        End Class
    End Class

    Public Class C1DataColumn
        Friend ReadOnly Column As DataColumn

        Public Sub New(caption As String, dataType As Type)
            Column = New DataColumn(caption, dataType)
        End Sub

        Friend Sub New(column As DataColumn)
            Me.Column = column
        End Sub

        Public ReadOnly Property DataType As Type
            Get
                Return Column.DataType
            End Get
        End Property

        Public Function CellText(row As Integer) As String
            Return Column.Table.Rows(row)(Column).ToString()
        End Function
    End Class

    Public Class C1DisplayColumn
        Public ReadOnly Property DataColumn As C1DataColumn

        Friend Sub New(column As DataColumn)
            DataColumn = New C1DataColumn(column)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return DataColumn.Column.ColumnName
            End Get
        End Property
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Enum MeasurementDeviceEnum
            Screen
        End Enum

        Public Property MeasurementDevice As MeasurementDeviceEnum
        Public Property MeasurementPrinterName As String
        Public Property PageSettings As PageSettings
    End Class
End Namespace
