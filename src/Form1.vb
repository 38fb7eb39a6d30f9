' Compares two Excel workbooks, Nation A and Nation B, row by row on columns the user picks, and
' shows the rows that match. Each upload button copies the chosen workbook into the application
' folder as Data.xlsx or DataA.xlsx. A reader then pulls the first sheet through the ACE OLE DB
' provider into an XML file, and a loader reformats NSN values in that XML and binds it to
' C1TrueDBGrid1 or C1TrueDBGrid2. The Nation B upload fills C1MultiSelect1 with the column names
' both grids share, so that list reflects Nation A's columns only if Nation A was uploaded first.
' Button7 writes the matching rows of each side into C1TrueDBGrid3 and C1TrueDBGrid4 and merges
' them into C1TrueDBGrid5, whose layouts Form1_Load built.
Imports System.IO
Imports System
Imports System.Data.OleDb
Imports C1.Win.C1TrueDBGrid
Imports System.Xml
Imports System.IO.Path
Imports C1.Win.Input
Imports System.Xml.Linq
Imports System.Text.RegularExpressions

Public Class Form1

    ''' <summary>
    ''' Shared by both workbook readers; each call replaces it with a new connection and closes it
    ''' in Finally, so no connection stays open between calls.
    ''' </summary>
    Dim conn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Also replaced on each read, and nothing uses it after Fill.
    ''' </summary>
    Dim adap As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Only records the chosen path and enables Button3; nothing is copied until Button3 is
    ''' clicked.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        OpenFileDialog1.InitialDirectory = "C:temp"
        OpenFileDialog1.Filter = "Excel File (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        TextBox2.Text = OpenFileDialog1.FileName

        Button3.Enabled = True

    End Sub

    ''' <summary>
    ''' Copies the chosen Nation A workbook into the startup folder and renames it to Data.xlsx, the
    ''' only name makeDataTableFromSheetNameUpload reads. Example: picking Stock.xlsx copies it to
    ''' startup folder\Stock.xlsx, deletes the old Data.xlsx, then renames Stock.xlsx to Data.xlsx.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim File1Path = Path.Combine(Application.StartupPath, Path.GetFileName(TextBox2.Text))
        Dim File2Path = Path.Combine(Application.StartupPath, "Data.xlsx")
        ' A same-named copy already in the startup folder prompts first; answering No skips the
        ' copy and reload but still runs the row autosize below.
        If IO.File.Exists(File1Path) Then
            If MessageBox.Show("Destination already exists!" + vbCrLf + vbCrLf + "File: " + File1Path, "Replace File?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                'Copy with overwrite enabled
                System.IO.File.Copy(TextBox2.Text, File1Path, True)
                ' The case-insensitive compare keeps a picked file already named Data.xlsx from
                ' being deleted right after it was copied, and the rename below is skipped for the
                ' same reason.
                If System.IO.File.Exists(File2Path) AndAlso String.Compare(File1Path, File2Path, True) <> 0 Then

                    My.Computer.FileSystem.DeleteFile(File2Path)
                Else

                End If
                If String.Compare(File1Path, File2Path, True) <> 0 Then My.Computer.FileSystem.RenameFile(File1Path, "Data.xlsx")
                ' The reader returns Nothing after showing an error, so the grid is reloaded from
                ' Data.xml only when the sheet was read.
                If makeDataTableFromSheetNameUpload() IsNot Nothing Then loadgrid()
            End If
        Else

            'Copy with overwrite is disabled (default)
            IO.File.Copy(TextBox2.Text, File1Path)
            If System.IO.File.Exists(File2Path) AndAlso String.Compare(File1Path, File2Path, True) <> 0 Then

                My.Computer.FileSystem.DeleteFile(File2Path)

            Else

            End If
            If String.Compare(File1Path, File2Path, True) <> 0 Then My.Computer.FileSystem.RenameFile(File1Path, "Data.xlsx")
            If makeDataTableFromSheetNameUpload() IsNot Nothing Then loadgrid()
        End If
        For i = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
            C1TrueDBGrid1.Splits(0).Rows(i).AutoSize()
        Next
        C1MultiSelect1.TagWrap = True
    End Sub

    ''' <summary>
    ''' Nation B counterpart of Button4: stores the path in TextBox3 and enables Button6.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.InitialDirectory = "C:temp"
        OpenFileDialog1.Filter = "Excel File (*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        TextBox3.Text = OpenFileDialog1.FileName

        Button6.Enabled = True

    End Sub

    ''' <summary>
    ''' Same copy-and-rename sequence as Button3, but the target is DataA.xlsx and the grid is
    ''' C1TrueDBGrid2. Unlike Button3, answering No to the overwrite prompt leaves the sub at once,
    ''' so the shared-column list is not rebuilt.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim File1Path = Path.Combine(Application.StartupPath, Path.GetFileName(TextBox3.Text))
        Dim File2Path = Path.Combine(Application.StartupPath, "DataA.xlsx")
        If IO.File.Exists(File1Path) Then
            If MessageBox.Show("Destination already exists!" + vbCrLf + vbCrLf + "File: " + File1Path, "Replace File?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                'Copy with overwrite enabled
                System.IO.File.Copy(TextBox3.Text, File1Path, True)
                If System.IO.File.Exists(File2Path) AndAlso String.Compare(File1Path, File2Path, True) <> 0 Then

                    My.Computer.FileSystem.DeleteFile(File2Path)

                Else

                End If


                If String.Compare(File1Path, File2Path, True) <> 0 Then My.Computer.FileSystem.RenameFile(File1Path, "DataA.xlsx")
                If makeDataTableFromSheetNameUploadA() IsNot Nothing Then loadgridA()
            Else
                Exit Sub
            End If
        Else

            'Copy with overwrite is disabled (default)
            IO.File.Copy(TextBox3.Text, File1Path)
            If System.IO.File.Exists(File2Path) AndAlso String.Compare(File1Path, File2Path, True) <> 0 Then

                My.Computer.FileSystem.DeleteFile(File2Path)

            Else

            End If
            If String.Compare(File1Path, File2Path, True) <> 0 Then My.Computer.FileSystem.RenameFile(File1Path, "DataA.xlsx")
            If makeDataTableFromSheetNameUploadA() IsNot Nothing Then loadgridA()
        End If
        ' Offers only the columns whose names exist in both grids; Exit For stops at the first
        ' hit so a Nation A column is added once.
        C1MultiSelect1.Items.Clear()
        ' If Nation A was never uploaded, C1TrueDBGrid1 still has its load-time columns, and the
        ' list is built from those.
        For i = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
            For j = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                If C1TrueDBGrid1.Splits(0).DisplayColumns(i).Name = C1TrueDBGrid2.Splits(0).DisplayColumns(j).Name Then
                    C1MultiSelect1.Items.Add(C1TrueDBGrid1.Splits(0).DisplayColumns(i).Name)

                    Exit For
                End If
            Next j

        Next i
        C1MultiSelect1.TagWrap = True
    End Sub
    ''' <summary>
    ''' Reads the first sheet of Data.xlsx into a one-table DataSet and also writes that table to
    ''' Data.xml, which loadgrid reads instead of this DataSet. On any failure it shows the error
    ''' text and returns Nothing.
    ''' </summary>
    Private Function makeDataTableFromSheetNameUpload() As DataSet
        Try
            Dim ds As New DataSet
            Dim excelPath = Path.Combine(Application.StartupPath & "\Data.xlsx")
            ' HDR=YES takes the first sheet row as column names, and these become the XML element
            ' names, such as NSN. IMEX=1 tells the provider to read mixed-type columns as text.
            conn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; data source='" & excelPath & "';Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"" ")
            conn.Open()
            Dim dt As New DataTable
            Dim sheetname As String = getSheetName(conn)
            adap = New OleDbDataAdapter("select * from [" & sheetname & "]", conn)
            adap.Fill(dt)
            ds.Tables.Add(dt)
            ''''xml created from data extracted from Excel sheet.
            ds.Tables(0).WriteXml(Application.StartupPath & "\Data.xml")
            Return ds
        Catch ex As Exception
            MsgBox(Err.Description)
            Exit Function
        Finally
            ' Runs on both success and failure, so the workbook connection is closed before the
            ' caller goes on to loadgrid.
            conn?.Close()
        End Try
    End Function
    ''' <summary>
    ''' Nation B twin of makeDataTableFromSheetNameUpload: reads DataA.xlsx and writes DataA.xml,
    ''' and replaces the same conn and adap fields.
    ''' </summary>
    Private Function makeDataTableFromSheetNameUploadA() As DataSet
        Try
            Dim ds As New DataSet
            Dim excelPath = Path.Combine(Application.StartupPath & "\DataA.xlsx")
            conn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; data source='" & excelPath & "';Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"" ")
            conn.Open()
            Dim dt As New DataTable
            Dim sheetname As String = getSheetName(conn)
            adap = New OleDbDataAdapter("select * from [" & sheetname & "]", conn)
            adap.Fill(dt)
            ds.Tables.Add(dt)
            ''''xml created from data extracted from Excel sheet.
            ds.Tables(0).WriteXml(Application.StartupPath & "\DataA.xml")
            Return ds
        Catch ex As Exception
            MsgBox(Err.Description)
            Exit Function
        Finally
            conn?.Close()
        End Try
    End Function

    ''''it is use for get the sheet name from excel sheet where data is stored.
    Private Function getSheetName(ByVal objConn As OleDb.OleDbConnection) As String
        ' Returns TABLE_NAME from the first row of the provider's table schema, or an empty string
        ' when the workbook lists no tables. A worksheet name comes back ending in $, for example
        ' Sheet1$, which is the form the bracketed query uses.
        Dim sheetname As String = String.Empty
        Dim dtSchema As DataTable
        ' The restriction array filters on the fourth schema column, TABLE_TYPE, keeping only
        ' entries of type TABLE.
        dtSchema = objConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        If (dtSchema.Rows.Count > 0) Then
            With dtSchema.Rows
                sheetname = CType(.Item(0)("TABLE_NAME"), String)
            End With
        End If
        Return sheetname
    End Function
    ''' <summary>
    ''' Rewrites Data.xml in place and then binds it to C1TrueDBGrid1, so it depends on
    ''' makeDataTableFromSheetNameUpload having just written that file.
    ''' </summary>
    Private Sub loadgrid()


        Dim xmlDoc As XDocument
        xmlDoc = XDocument.Load(Application.StartupPath & "\Data.xml")

        Dim Descends = xmlDoc.Descendants("NSN")
        Dim list = (From nsc As XElement In Descends).ToList()

        ' Inserts hyphens into any run of 13 digits in an NSN element; for example, 5305001234567
        ' becomes 5305-00-123-4567. An already hyphenated value has no 13-digit run and is left
        ' unchanged, so a reload does not add more hyphens.
        list.ForEach(Sub(nsc) nsc.Value = Regex.Replace(nsc.Value, "(\d{4})(\d{2})(\d{3})(\d{4})", "$1-$2-$3-$4"))
        ' Saved to disk because the grid is filled by reading the file again below, not from
        ' xmlDoc.
        xmlDoc.Save(Application.StartupPath & "\Data.xml")

        Dim sourcePath As String
        Dim ds As New DataSet

        sourcePath = Path.Combine(Application.StartupPath & "\Data.xml")
        ds.Clear()
        ' No schema was written with the XML, so ReadXml infers the columns and they come back as
        ' string columns.
        ds.ReadXml(sourcePath)
        C1TrueDBGrid1.DataSource = ds.Tables(0)
        ' The grid is only ever enabled here, never disabled, so it stays enabled after a later
        ' empty load.
        If ds.Tables(0).Rows.Count > 0 Then
            C1TrueDBGrid1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Nation B twin of loadgrid that works on DataA.xml and C1TrueDBGrid2, but it leaves the
    ''' grid's Enabled state alone.
    ''' </summary>
    Private Sub loadgridA()


        Dim xmlDoc As XDocument
        xmlDoc = XDocument.Load(Application.StartupPath & "\DataA.xml")

        Dim Descends = xmlDoc.Descendants("NSN")
        Dim list = (From nsc As XElement In Descends).ToList()

        list.ForEach(Sub(nsc) nsc.Value = Regex.Replace(nsc.Value, "(\d{4})(\d{2})(\d{3})(\d{4})", "$1-$2-$3-$4"))
        xmlDoc.Save(Application.StartupPath & "\DataA.xml")

        Dim sourcePath As String
        Dim ds As New DataSet

        sourcePath = Path.Combine(Application.StartupPath & "\DataA.xml")
        ds.Clear()
        ds.ReadXml(sourcePath)
        C1TrueDBGrid2.DataSource = ds.Tables(0)
    End Sub

    ''' <summary>
    ''' Filters both sheets on the selected shared columns in two passes, Nation A into
    ''' C1TrueDBGrid3 and Nation B into C1TrueDBGrid4, then merges the results into C1TrueDBGrid5.
    ''' RadioButton2 keeps a row only when every selected column matches, and RadioButton1 keeps it
    ''' when at least one does. Example: with NSN and Qty selected, NSN equal and Qty unequal in row
    ''' j, RadioButton2 drops the row and RadioButton1 keeps it.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        For i = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
        Next

        C1TrueDBGrid3.Rows.Clear()
        ' Holds one flag per selected column and is reused by both passes; with nothing selected
        ' the array is empty and the checks below skip both passes.
        Dim Match1(C1MultiSelect1.SelectedItems.Count - 1) As Boolean

        C1TrueDBGrid4.Rows.Clear()

        If (C1MultiSelect1.SelectedItems.Count > 0) Then

            For j = 0 To Math.Min(C1TrueDBGrid1.Splits(0).Rows.Count, C1TrueDBGrid2.Splits(0).Rows.Count) - 1

                For i = 0 To C1MultiSelect1.SelectedItems.Count - 1
                    Match1(i) = False
                    ' Row j of Nation A is compared only with row j of Nation B, so matching is by
                    ' row position and both sheets need their rows in the same order; rows past the end
                    ' of the shorter sheet have no counterpart and are not compared.
                    If (C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(i).Value.ToString).CellText(j) = C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(i).Value.ToString).CellText(j)) Then
                        Match1(i) = True
                    End If
                Next

                If RadioButton2.Checked = True Then
                    Dim misMatches As Boolean = False
                    For i = 0 To Match1.Count - 1
                        If Not Match1(i) Then
                            misMatches = True
                            Exit For
                        End If
                    Next
                    If misMatches = False Then
                        Dim dr0 As DataRow
                        dr0 = C1TrueDBGrid3.NewRow
                        ' Cells are copied by display-column position into C1TrueDBGrid3, whose
                        ' columns Form1_Load built from C1TrueDBGrid1 in the same order.
                        For Ind As Integer = 0 To (C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1)
                            dr0(Ind) = C1TrueDBGrid1.Splits(0).DisplayColumns(Ind).DataColumn.CellText(j)
                        Next

                        C1TrueDBGrid3.Rows.Add(dr0)



                    End If
                    ' This also copies the Nation A row into C1TrueDBGrid4, but that grid is
                    ' cleared before the Nation B pass, so these rows never reach the merge.
                    If misMatches = False Then
                        Dim dr0 As DataRow
                        dr0 = C1TrueDBGrid4.NewRow
                        For Ind As Integer = 0 To (C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1)
                            dr0(Ind) = C1TrueDBGrid1.Splits(0).DisplayColumns(Ind).DataColumn.CellText(j)
                        Next

                        C1TrueDBGrid4.Rows.Add(dr0)



                    End If
                End If

                ' If neither radio button is checked, neither pass keeps any row.
                If RadioButton1.Checked = True Then
                    Dim misMatches As Boolean = True
                    For i = 0 To Match1.Count - 1
                        If Match1(i) Then
                            misMatches = False
                            Exit For
                        End If
                    Next
                    If misMatches = False Then
                        Dim dr0 As DataRow
                        dr0 = C1TrueDBGrid3.NewRow
                        For Ind As Integer = 0 To (C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1)
                            dr0(Ind) = C1TrueDBGrid1.Splits(0).DisplayColumns(Ind).DataColumn.CellText(j)
                        Next

                        C1TrueDBGrid3.Rows.Add(dr0)



                    End If

                End If

            Next

        End If

        For i = 0 To C1TrueDBGrid2.Splits(0).Rows.Count - 1
        Next
        C1TrueDBGrid4.Rows.Clear()

        If (C1MultiSelect1.SelectedItems.Count > 0) Then

            For j = 0 To Math.Min(C1TrueDBGrid1.Splits(0).Rows.Count, C1TrueDBGrid2.Splits(0).Rows.Count) - 1

                For i = 0 To C1MultiSelect1.SelectedItems.Count - 1
                    Match1(i) = False
                    ' Same comparison as in the first pass with the operands swapped, so Match1
                    ' ends up with the same flags for row j.
                    If (C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(i).Value.ToString).CellText(j) = C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(i).Value.ToString).CellText(j)) Then
                        Match1(i) = True
                    End If
                Next

                If RadioButton2.Checked = True Then
                    Dim misMatches As Boolean = False
                    For i = 0 To Match1.Count - 1
                        If Not Match1(i) Then
                            misMatches = True
                            Exit For
                        End If
                    Next

                    If misMatches = False Then
                        Dim dr0 As DataRow
                        dr0 = C1TrueDBGrid4.NewRow
                        ' Cells come from Nation B's C1TrueDBGrid2, matching the layout Form1_Load
                        ' gave C1TrueDBGrid4.
                        For Ind As Integer = 0 To (C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1)
                            dr0(Ind) = C1TrueDBGrid2.Splits(0).DisplayColumns(Ind).DataColumn.CellText(j)
                        Next

                        C1TrueDBGrid4.Rows.Add(dr0)



                    End If
                End If

                If RadioButton1.Checked = True Then
                    Dim misMatches As Boolean = True
                    For i = 0 To Match1.Count - 1
                        If Match1(i) Then
                            misMatches = False
                            Exit For
                        End If
                    Next

                    If misMatches = False Then
                        Dim dr0 As DataRow
                        dr0 = C1TrueDBGrid4.NewRow
                        For Ind As Integer = 0 To (C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1)
                            dr0(Ind) = C1TrueDBGrid2.Splits(0).DisplayColumns(Ind).DataColumn.CellText(j)
                        Next

                        C1TrueDBGrid4.Rows.Add(dr0)



                    End If
                End If
            Next

            ' The merge table takes its column names from Nation B's grid, and every column is
            ' given the data type of that grid's first display column.
            Dim dt As New DataTable
            Dim dc As DataColumn
            For i = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                dc = New DataColumn
                dc.ColumnName = C1TrueDBGrid2.Splits(0).DisplayColumns(i).Name
                dc.Caption = dc.ColumnName
                dc.DataType = C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType
                dt.Columns.Add(dc)
            Next

            ' Nation A result rows are written by position into these Nation B-named columns, so
            ' the merge lines up only when both sheets have their columns in the same order.
            For i = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                Dim dr As DataRow
                dr = dt.NewRow()
                For Ind As Integer = 0 To (C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1)
                    dr(Ind) = C1TrueDBGrid3.Splits(0).DisplayColumns(Ind).DataColumn.CellText(i)
                Next
                dt.Rows.Add(dr)
            Next

            For i = 0 To C1TrueDBGrid4.Splits(0).Rows.Count - 1
                Dim candidate As DataRow
                candidate = dt.NewRow()
                Dim differs As Boolean = True
                For Ind As Integer = 0 To (C1TrueDBGrid4.Splits(0).DisplayColumns.Count - 1)

                    candidate(Ind) = C1TrueDBGrid4.Splits(0).DisplayColumns(Ind).DataColumn.CellText(i)
                Next
                ' Appended only when it differs from every Nation A result row.
                For k = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                    ' Reset for each Nation A row. If C1TrueDBGrid3 is empty this loop never runs
                    ' and differs stays True, so every Nation B row is appended.
                    differs = False

                    For w = 0 To C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1


                        If (candidate(w) <> C1TrueDBGrid3.Splits(0).DisplayColumns(w).DataColumn.CellText(k)) Then
                            differs = True
                            Exit For
                        End If


                    Next
                    ' An exact match with any Nation A row ends the search and leaves differs
                    ' False.
                    If Not differs Then
                        Exit For

                    End If
                Next
                ' Example: a Nation B row identical to some Nation A result row is skipped, while
                ' one that differs in any single cell is added after all the Nation A rows.
                If differs Then dt.Rows.Add(candidate)
            Next

            ' Rebinds C1TrueDBGrid5 on each run; when no column is selected this block is skipped
            ' and the grid keeps its earlier contents.
            C1TrueDBGrid5.DataSource = dt


        End If



    End Sub

    ''' <summary>
    ''' Builds the result grids' columns from C1TrueDBGrid1 and C1TrueDBGrid2 as they stand at load,
    ''' before any workbook is uploaded. C1TrueDBGrid3 mirrors Nation A, while C1TrueDBGrid4 and
    ''' C1TrueDBGrid5 mirror Nation B, and every added column takes the data type of its source
    ''' grid's first column.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
            C1TrueDBGrid3.Columns.Add(New C1DataColumn(C1TrueDBGrid1.Splits(0).DisplayColumns(i).Name,
                         C1TrueDBGrid1.Splits(0).DisplayColumns(0).DataColumn.DataType))
        Next
        ' Called after the columns are added, so Button7 can then fill the grid through NewRow and
        ' Rows.Add.
        C1TrueDBGrid3.SetDataBinding()

        For i = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
            C1TrueDBGrid5.Columns.Add(New C1DataColumn(C1TrueDBGrid2.Splits(0).DisplayColumns(i).Name,
                     C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType))
            C1TrueDBGrid4.Columns.Add(New C1DataColumn(C1TrueDBGrid2.Splits(0).DisplayColumns(i).Name,
                     C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType))
        Next

        C1TrueDBGrid4.SetDataBinding()
        C1TrueDBGrid5.SetDataBinding()
    End Sub
End Class
