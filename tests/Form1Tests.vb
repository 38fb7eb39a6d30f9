Imports System.IO
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.Input
Imports Xunit

' Each test drives Form1 as a user does: fills a path box as Browse would, then clicks Upload or Search.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New WindowsAppTEST.Form1

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' What Browse leaves behind (the path in the box, Upload enabled), then Upload.
    Private Sub Upload(pathBox As String, uploadButton As String, workbook As String)
        Find(Of TextBox)(pathBox).Text = Path.Combine(Path.GetDirectoryName(GetType(Form1Tests).Assembly.Location), "data", workbook)
        Find(Of Button)(uploadButton).Enabled = True
        Find(Of Button)(uploadButton).PerformClick()
    End Sub

    ' Answers the next modal dialog, the file dialog or a message box, as a user would.
    Private Sub Answer(result As DialogResult)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If dialog IsNot Nothing Then
                                       timer.Dispose()
                                       dialog.DialogResult = result
                                   End If
                               End Sub
        timer.Start()
    End Sub

    Private Sub UploadBoth()
        Upload("TextBox2", "Button3", "NationA.xlsx")
        Upload("TextBox3", "Button6", "NationB.xlsx")
    End Sub

    Private Sub Search(mode As String, ParamArray columns As String())
        Dim chooser = Find(Of C1MultiSelect)("C1MultiSelect1")
        For i = 0 To chooser.Items.Count - 1
            chooser.SetItemChecked(i, columns.Contains(chooser.Items(i)))
        Next
        Find(Of RadioButton)(mode).Checked = True
        Find(Of Button)("Button7").PerformClick()
    End Sub

    ' The rows a grid shows on screen, one "cell|cell|cell" string a row.
    Private Function Shown(grid As String) As String()
        Return CType(Find(Of C1TrueDBGrid)(grid), DataGridView).Rows.Cast(Of DataGridViewRow) _
            .Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
    End Function

    <Fact>
    Public Sub StartGivesTheResultGridsTheDesignerColumns()
        For Each grid In {"C1TrueDBGrid3", "C1TrueDBGrid4", "C1TrueDBGrid5"}
            Assert.Equal({"NSN", "Item Name", "Quantity"},
                         CType(Find(Of C1TrueDBGrid)(grid), DataGridView).Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Next
    End Sub

    <Fact>
    Public Sub UploadNationARegroupsThirteenDigitNsnsInGridAndXml()
        Answer(DialogResult.Cancel)
        Find(Of Button)("Button4").PerformClick()
        Assert.False(Find(Of Button)("Button3").Enabled)

        Upload("TextBox2", "Button3", "NationA.xlsx")

        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Truck|2", "8465-01-524-4855|Backpack|30", "8465-01-524-4862|Backpack|4",
                      "6135-01-555-1234|Battery|12", "5820-01-234-5670|Radio|4"}, Shown("C1TrueDBGrid1"))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Data.xlsx")))
        Assert.Equal({"1005-01-234-5678", "2320-01-107-7155", "8465-01-524-4855", "8465-01-524-4862", "6135-01-555-1234", "5820-01-234-5670"},
                     XDocument.Load(Path.Combine(Application.StartupPath, "Data.xml")).Descendants("NSN").Select(Function(n) n.Value))
    End Sub

    <Fact>
    Public Sub UploadNationBShowsItsRowsAndOffersTheSharedColumns()
        Upload("TextBox2", "Button3", "NationA.xlsx")
        ' A file of the same name in the program's folder: the user answers Yes to "Replace File?".
        File.Copy(Path.Combine(Application.StartupPath, "data", "NationB.xlsx"), Path.Combine(Application.StartupPath, "NationB.xlsx"), True)
        Answer(DialogResult.Yes)
        Upload("TextBox3", "Button6", "NationB.xlsx")

        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Lorry|3", "8465-01-524-4855|Backpack|25", "8465-01-524-4855|Backpack|30", "6135-01-999-9999|Cell|12"}, Shown("C1TrueDBGrid2"))
        Assert.Equal({"NSN", "Item Name", "Quantity"}, Find(Of C1MultiSelect)("C1MultiSelect1").Items.Cast(Of String))
    End Sub

    ' Rows match by position: row 1 on both columns, row 2 on NSN only, row 3 on both, row 4 on Item Name only,
    ' row 5 on neither; Nation A's row 6 has no counterpart.
    ' Nation B's rows 1 and 4 are the same as Nation A's rows 1 and 3, so they are never added.
    <Fact>
    Public Sub SearchShowsQualifyingNationARowsThenDifferingNationBRows()
        UploadBoth()

        Search("RadioButton1", "NSN", "Item Name")
        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Truck|2", "8465-01-524-4855|Backpack|30", "8465-01-524-4862|Backpack|4",
                      "2320-01-107-7155|Lorry|3", "8465-01-524-4855|Backpack|25"}, Shown("C1TrueDBGrid5"))

        Search("RadioButton2", "NSN", "Item Name")
        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "8465-01-524-4855|Backpack|30", "8465-01-524-4855|Backpack|25"}, Shown("C1TrueDBGrid5"))
    End Sub

    <Fact>
    Public Sub SearchWithNoColumnTickedLeavesTheResultAsItWas()
        UploadBoth()
        Search("RadioButton2", "NSN", "Item Name")

        Search("RadioButton2")
        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "8465-01-524-4855|Backpack|30", "8465-01-524-4855|Backpack|25"}, Shown("C1TrueDBGrid5"))
    End Sub
End Class
