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
        Upload("TextBox2", "Button3", "NationA.xlsx")

        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Truck|2", "8465-01-524-4855|Backpack|30", "5820-01-234-5670|Radio|4", "6135-01-555-1234|Battery|12"}, Shown("C1TrueDBGrid1"))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Data.xlsx")))
        Assert.Equal({"1005-01-234-5678", "2320-01-107-7155", "8465-01-524-4855", "5820-01-234-5670", "6135-01-555-1234"},
                     XDocument.Load(Path.Combine(Application.StartupPath, "Data.xml")).Descendants("NSN").Select(Function(n) n.Value))
    End Sub

    <Fact>
    Public Sub UploadNationBShowsItsRowsAndOffersTheSharedColumns()
        UploadBoth()

        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Lorry|3", "8465-01-524-4855|Backpack|25", "5820-99-999-9999|Radio|4", "6135-01-999-9999|Cell|12"}, Shown("C1TrueDBGrid2"))
        Assert.Equal({"NSN", "Item Name", "Quantity"}, Find(Of C1MultiSelect)("C1MultiSelect1").Items.Cast(Of String))
    End Sub

    ' Rows match by position: row 1 on both columns, row 2 on NSN only, row 3 on both, row 4 on Item Name only,
    ' row 5 on neither.
    ' Nation B's row 1 is the same as Nation A's, so it is never added.
    <Fact>
    Public Sub SearchShowsQualifyingNationARowsThenDifferingNationBRows()
        UploadBoth()

        Search("RadioButton1", "NSN", "Item Name")
        Assert.Equal({"1005-01-234-5678|Rifle sling|10", "2320-01-107-7155|Truck|2", "8465-01-524-4855|Backpack|30", "5820-01-234-5670|Radio|4",
                      "2320-01-107-7155|Lorry|3", "8465-01-524-4855|Backpack|25", "5820-99-999-9999|Radio|4"}, Shown("C1TrueDBGrid5"))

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
